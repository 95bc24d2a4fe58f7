<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class isol_legge
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(isol_legge))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.IsolDiam = New System.Windows.Forms.ComboBox
        Me.IsolCateg = New System.Windows.Forms.ComboBox
        Me.IsolSpessore = New System.Windows.Forms.TextBox
        Me.IsolButton1 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'IsolDiam
        '
        Me.IsolDiam.FormattingEnabled = True
        Me.IsolDiam.Items.AddRange(New Object() {resources.GetString("IsolDiam.Items"), resources.GetString("IsolDiam.Items1"), resources.GetString("IsolDiam.Items2"), resources.GetString("IsolDiam.Items3"), resources.GetString("IsolDiam.Items4"), resources.GetString("IsolDiam.Items5"), resources.GetString("IsolDiam.Items6"), resources.GetString("IsolDiam.Items7"), resources.GetString("IsolDiam.Items8"), resources.GetString("IsolDiam.Items9"), resources.GetString("IsolDiam.Items10"), resources.GetString("IsolDiam.Items11"), resources.GetString("IsolDiam.Items12"), resources.GetString("IsolDiam.Items13"), resources.GetString("IsolDiam.Items14"), resources.GetString("IsolDiam.Items15"), resources.GetString("IsolDiam.Items16"), resources.GetString("IsolDiam.Items17"), resources.GetString("IsolDiam.Items18"), resources.GetString("IsolDiam.Items19"), resources.GetString("IsolDiam.Items20"), resources.GetString("IsolDiam.Items21"), resources.GetString("IsolDiam.Items22")})
        resources.ApplyResources(Me.IsolDiam, "IsolDiam")
        Me.IsolDiam.Name = "IsolDiam"
        '
        'IsolCateg
        '
        Me.IsolCateg.FormattingEnabled = True
        Me.IsolCateg.Items.AddRange(New Object() {resources.GetString("IsolCateg.Items"), resources.GetString("IsolCateg.Items1"), resources.GetString("IsolCateg.Items2")})
        resources.ApplyResources(Me.IsolCateg, "IsolCateg")
        Me.IsolCateg.Name = "IsolCateg"
        '
        'IsolSpessore
        '
        resources.ApplyResources(Me.IsolSpessore, "IsolSpessore")
        Me.IsolSpessore.Name = "IsolSpessore"
        Me.IsolSpessore.ReadOnly = True
        Me.IsolSpessore.TabStop = False
        '
        'IsolButton1
        '
        resources.ApplyResources(Me.IsolButton1, "IsolButton1")
        Me.IsolButton1.Name = "IsolButton1"
        Me.IsolButton1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'isol_legge
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.IsolButton1)
        Me.Controls.Add(Me.IsolSpessore)
        Me.Controls.Add(Me.IsolCateg)
        Me.Controls.Add(Me.IsolDiam)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "isol_legge"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents IsolDiam As System.Windows.Forms.ComboBox
    Friend WithEvents IsolCateg As System.Windows.Forms.ComboBox
    Friend WithEvents IsolSpessore As System.Windows.Forms.TextBox
    Friend WithEvents IsolButton1 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
End Class
