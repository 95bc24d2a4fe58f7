<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ProdottoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Prodotto1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Prodotto2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Prodotto3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Prodotto4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Prodotto5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Prodotto6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Prodotto7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Prodotto8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Prodotto9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Prodotto10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatiClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewCalcoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IsolamentoDiLeggeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TubiToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnticondensaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemperaturaSuperficialeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerditaDiPotenzaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TempoDiCongelamentoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuperficiPianeCanaliToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnticondensaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemperaturaSuperficialeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerditaDiPotenzaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguaLanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItalianoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.TextBox2_SelProd = New System.Windows.Forms.TextBox()
        Me.TextBox2_SelProd_lbl = New System.Windows.Forms.TextBox()
        Me.TextBox1_SelProj_lbl = New System.Windows.Forms.TextBox()
        Me.TextBox3_SelProj = New System.Windows.Forms.TextBox()
        Me.TextBox4_SelCl_lbl = New System.Windows.Forms.TextBox()
        Me.TextBox5_SelCl = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProdottoToolStripMenuItem, Me.DatiClienteToolStripMenuItem, Me.NewCalcoliToolStripMenuItem, Me.LinguaLanguageToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ProdottoToolStripMenuItem
        '
        resources.ApplyResources(Me.ProdottoToolStripMenuItem, "ProdottoToolStripMenuItem")
        Me.ProdottoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Prodotto1ToolStripMenuItem, Me.Prodotto2ToolStripMenuItem, Me.Prodotto3ToolStripMenuItem, Me.Prodotto4ToolStripMenuItem, Me.Prodotto5ToolStripMenuItem, Me.Prodotto6ToolStripMenuItem, Me.Prodotto7ToolStripMenuItem, Me.Prodotto8ToolStripMenuItem, Me.Prodotto9ToolStripMenuItem, Me.Prodotto10ToolStripMenuItem})
        Me.ProdottoToolStripMenuItem.Name = "ProdottoToolStripMenuItem"
        '
        'Prodotto1ToolStripMenuItem
        '
        resources.ApplyResources(Me.Prodotto1ToolStripMenuItem, "Prodotto1ToolStripMenuItem")
        Me.Prodotto1ToolStripMenuItem.Name = "Prodotto1ToolStripMenuItem"
        '
        'Prodotto2ToolStripMenuItem
        '
        resources.ApplyResources(Me.Prodotto2ToolStripMenuItem, "Prodotto2ToolStripMenuItem")
        Me.Prodotto2ToolStripMenuItem.Name = "Prodotto2ToolStripMenuItem"
        '
        'Prodotto3ToolStripMenuItem
        '
        resources.ApplyResources(Me.Prodotto3ToolStripMenuItem, "Prodotto3ToolStripMenuItem")
        Me.Prodotto3ToolStripMenuItem.Name = "Prodotto3ToolStripMenuItem"
        '
        'Prodotto4ToolStripMenuItem
        '
        resources.ApplyResources(Me.Prodotto4ToolStripMenuItem, "Prodotto4ToolStripMenuItem")
        Me.Prodotto4ToolStripMenuItem.Name = "Prodotto4ToolStripMenuItem"
        '
        'Prodotto5ToolStripMenuItem
        '
        resources.ApplyResources(Me.Prodotto5ToolStripMenuItem, "Prodotto5ToolStripMenuItem")
        Me.Prodotto5ToolStripMenuItem.Name = "Prodotto5ToolStripMenuItem"
        '
        'Prodotto6ToolStripMenuItem
        '
        resources.ApplyResources(Me.Prodotto6ToolStripMenuItem, "Prodotto6ToolStripMenuItem")
        Me.Prodotto6ToolStripMenuItem.Name = "Prodotto6ToolStripMenuItem"
        '
        'Prodotto7ToolStripMenuItem
        '
        resources.ApplyResources(Me.Prodotto7ToolStripMenuItem, "Prodotto7ToolStripMenuItem")
        Me.Prodotto7ToolStripMenuItem.Name = "Prodotto7ToolStripMenuItem"
        '
        'Prodotto8ToolStripMenuItem
        '
        resources.ApplyResources(Me.Prodotto8ToolStripMenuItem, "Prodotto8ToolStripMenuItem")
        Me.Prodotto8ToolStripMenuItem.Name = "Prodotto8ToolStripMenuItem"
        '
        'Prodotto9ToolStripMenuItem
        '
        resources.ApplyResources(Me.Prodotto9ToolStripMenuItem, "Prodotto9ToolStripMenuItem")
        Me.Prodotto9ToolStripMenuItem.Name = "Prodotto9ToolStripMenuItem"
        '
        'Prodotto10ToolStripMenuItem
        '
        resources.ApplyResources(Me.Prodotto10ToolStripMenuItem, "Prodotto10ToolStripMenuItem")
        Me.Prodotto10ToolStripMenuItem.Name = "Prodotto10ToolStripMenuItem"
        '
        'DatiClienteToolStripMenuItem
        '
        resources.ApplyResources(Me.DatiClienteToolStripMenuItem, "DatiClienteToolStripMenuItem")
        Me.DatiClienteToolStripMenuItem.Name = "DatiClienteToolStripMenuItem"
        '
        'NewCalcoliToolStripMenuItem
        '
        resources.ApplyResources(Me.NewCalcoliToolStripMenuItem, "NewCalcoliToolStripMenuItem")
        Me.NewCalcoliToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IsolamentoDiLeggeToolStripMenuItem1, Me.TubiToolStripMenuItem3, Me.SuperficiPianeCanaliToolStripMenuItem3})
        Me.NewCalcoliToolStripMenuItem.Name = "NewCalcoliToolStripMenuItem"
        '
        'IsolamentoDiLeggeToolStripMenuItem1
        '
        resources.ApplyResources(Me.IsolamentoDiLeggeToolStripMenuItem1, "IsolamentoDiLeggeToolStripMenuItem1")
        Me.IsolamentoDiLeggeToolStripMenuItem1.Name = "IsolamentoDiLeggeToolStripMenuItem1"
        '
        'TubiToolStripMenuItem3
        '
        resources.ApplyResources(Me.TubiToolStripMenuItem3, "TubiToolStripMenuItem3")
        Me.TubiToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnticondensaToolStripMenuItem1, Me.TemperaturaSuperficialeToolStripMenuItem, Me.PerditaDiPotenzaToolStripMenuItem1, Me.TempoDiCongelamentoToolStripMenuItem1})
        Me.TubiToolStripMenuItem3.Name = "TubiToolStripMenuItem3"
        '
        'AnticondensaToolStripMenuItem1
        '
        resources.ApplyResources(Me.AnticondensaToolStripMenuItem1, "AnticondensaToolStripMenuItem1")
        Me.AnticondensaToolStripMenuItem1.Name = "AnticondensaToolStripMenuItem1"
        '
        'TemperaturaSuperficialeToolStripMenuItem
        '
        resources.ApplyResources(Me.TemperaturaSuperficialeToolStripMenuItem, "TemperaturaSuperficialeToolStripMenuItem")
        Me.TemperaturaSuperficialeToolStripMenuItem.Name = "TemperaturaSuperficialeToolStripMenuItem"
        '
        'PerditaDiPotenzaToolStripMenuItem1
        '
        resources.ApplyResources(Me.PerditaDiPotenzaToolStripMenuItem1, "PerditaDiPotenzaToolStripMenuItem1")
        Me.PerditaDiPotenzaToolStripMenuItem1.Name = "PerditaDiPotenzaToolStripMenuItem1"
        '
        'TempoDiCongelamentoToolStripMenuItem1
        '
        resources.ApplyResources(Me.TempoDiCongelamentoToolStripMenuItem1, "TempoDiCongelamentoToolStripMenuItem1")
        Me.TempoDiCongelamentoToolStripMenuItem1.Name = "TempoDiCongelamentoToolStripMenuItem1"
        '
        'SuperficiPianeCanaliToolStripMenuItem3
        '
        resources.ApplyResources(Me.SuperficiPianeCanaliToolStripMenuItem3, "SuperficiPianeCanaliToolStripMenuItem3")
        Me.SuperficiPianeCanaliToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnticondensaToolStripMenuItem2, Me.TemperaturaSuperficialeToolStripMenuItem1, Me.PerditaDiPotenzaToolStripMenuItem2})
        Me.SuperficiPianeCanaliToolStripMenuItem3.Name = "SuperficiPianeCanaliToolStripMenuItem3"
        '
        'AnticondensaToolStripMenuItem2
        '
        resources.ApplyResources(Me.AnticondensaToolStripMenuItem2, "AnticondensaToolStripMenuItem2")
        Me.AnticondensaToolStripMenuItem2.Name = "AnticondensaToolStripMenuItem2"
        '
        'TemperaturaSuperficialeToolStripMenuItem1
        '
        resources.ApplyResources(Me.TemperaturaSuperficialeToolStripMenuItem1, "TemperaturaSuperficialeToolStripMenuItem1")
        Me.TemperaturaSuperficialeToolStripMenuItem1.Name = "TemperaturaSuperficialeToolStripMenuItem1"
        '
        'PerditaDiPotenzaToolStripMenuItem2
        '
        resources.ApplyResources(Me.PerditaDiPotenzaToolStripMenuItem2, "PerditaDiPotenzaToolStripMenuItem2")
        Me.PerditaDiPotenzaToolStripMenuItem2.Name = "PerditaDiPotenzaToolStripMenuItem2"
        '
        'LinguaLanguageToolStripMenuItem
        '
        resources.ApplyResources(Me.LinguaLanguageToolStripMenuItem, "LinguaLanguageToolStripMenuItem")
        Me.LinguaLanguageToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LinguaLanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItalianoToolStripMenuItem, Me.EnglishToolStripMenuItem})
        Me.LinguaLanguageToolStripMenuItem.Name = "LinguaLanguageToolStripMenuItem"
        '
        'ItalianoToolStripMenuItem
        '
        resources.ApplyResources(Me.ItalianoToolStripMenuItem, "ItalianoToolStripMenuItem")
        Me.ItalianoToolStripMenuItem.Name = "ItalianoToolStripMenuItem"
        '
        'EnglishToolStripMenuItem
        '
        resources.ApplyResources(Me.EnglishToolStripMenuItem, "EnglishToolStripMenuItem")
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        '
        'InfoToolStripMenuItem
        '
        resources.ApplyResources(Me.InfoToolStripMenuItem, "InfoToolStripMenuItem")
        Me.InfoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformazioniToolStripMenuItem})
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        '
        'InformazioniToolStripMenuItem
        '
        resources.ApplyResources(Me.InformazioniToolStripMenuItem, "InformazioniToolStripMenuItem")
        Me.InformazioniToolStripMenuItem.Name = "InformazioniToolStripMenuItem"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'MenuStrip2
        '
        resources.ApplyResources(Me.MenuStrip2, "MenuStrip2")
        Me.MenuStrip2.Name = "MenuStrip2"
        '
        'TextBox2_SelProd
        '
        resources.ApplyResources(Me.TextBox2_SelProd, "TextBox2_SelProd")
        Me.TextBox2_SelProd.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2_SelProd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2_SelProd.Name = "TextBox2_SelProd"
        Me.TextBox2_SelProd.TabStop = False
        '
        'TextBox2_SelProd_lbl
        '
        resources.ApplyResources(Me.TextBox2_SelProd_lbl, "TextBox2_SelProd_lbl")
        Me.TextBox2_SelProd_lbl.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2_SelProd_lbl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2_SelProd_lbl.Name = "TextBox2_SelProd_lbl"
        Me.TextBox2_SelProd_lbl.ReadOnly = True
        Me.TextBox2_SelProd_lbl.TabStop = False
        '
        'TextBox1_SelProj_lbl
        '
        resources.ApplyResources(Me.TextBox1_SelProj_lbl, "TextBox1_SelProj_lbl")
        Me.TextBox1_SelProj_lbl.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1_SelProj_lbl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1_SelProj_lbl.Name = "TextBox1_SelProj_lbl"
        Me.TextBox1_SelProj_lbl.ReadOnly = True
        Me.TextBox1_SelProj_lbl.TabStop = False
        '
        'TextBox3_SelProj
        '
        resources.ApplyResources(Me.TextBox3_SelProj, "TextBox3_SelProj")
        Me.TextBox3_SelProj.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox3_SelProj.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3_SelProj.Name = "TextBox3_SelProj"
        Me.TextBox3_SelProj.TabStop = False
        '
        'TextBox4_SelCl_lbl
        '
        resources.ApplyResources(Me.TextBox4_SelCl_lbl, "TextBox4_SelCl_lbl")
        Me.TextBox4_SelCl_lbl.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox4_SelCl_lbl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4_SelCl_lbl.Name = "TextBox4_SelCl_lbl"
        Me.TextBox4_SelCl_lbl.ReadOnly = True
        Me.TextBox4_SelCl_lbl.TabStop = False
        '
        'TextBox5_SelCl
        '
        resources.ApplyResources(Me.TextBox5_SelCl, "TextBox5_SelCl")
        Me.TextBox5_SelCl.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox5_SelCl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5_SelCl.Name = "TextBox5_SelCl"
        Me.TextBox5_SelCl.ShortcutsEnabled = False
        Me.TextBox5_SelCl.TabStop = False
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TextBox4_SelCl_lbl)
        Me.Controls.Add(Me.TextBox5_SelCl)
        Me.Controls.Add(Me.TextBox1_SelProj_lbl)
        Me.Controls.Add(Me.TextBox3_SelProj)
        Me.Controls.Add(Me.TextBox2_SelProd_lbl)
        Me.Controls.Add(Me.TextBox2_SelProd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ProdottoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewCalcoliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IsolamentoDiLeggeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TubiToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnticondensaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TemperaturaSuperficialeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuperficiPianeCanaliToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnticondensaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TemperaturaSuperficialeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerditaDiPotenzaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TempoDiCongelamentoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerditaDiPotenzaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LinguaLanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalianoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents DatiClienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Prodotto2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Prodotto3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Prodotto1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Prodotto4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Prodotto5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Prodotto6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Prodotto7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Prodotto8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Prodotto9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Prodotto10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox2_SelProd As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2_SelProd_lbl As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_SelProj_lbl As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3_SelProj As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4_SelCl_lbl As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5_SelCl As System.Windows.Forms.TextBox

End Class
