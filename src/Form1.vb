
''' <summary>
''' Main window of the application. On load it prepares the shared product data and the product
''' menu, then clears the current client and project. Most menu items open another form through its
''' default instance. All ten product items share one handler, which uses the clicked item's
''' position to copy that product's fields into the current-selection fields of Products and to open
''' the spec viewer. The language items raise ChangeLanguage, and closing this window may also close
''' Startup.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub FormLoad(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Product data is initialised before the menu step. Both are shared members of Products,
        ' whose state the product click handler reads later.
        Products.InitProducts()
        Products.InitProductsMenu()

        ' Resets the shared client and project fields, so each load starts with neither selected.
        Utils.currClient = ""
        Utils.currProject = ""

    End Sub

    ''' <summary>
    ''' Raised with a culture name, "it-IT" or "en", by the two language items. This form only
    ''' raises it and does not change its own culture.
    ''' </summary>
    Event ChangeLanguage(ByVal lang As String)


    Private Sub IsolamentoDiLeggeToolStripMenuItem_Click(sender As Object, e As EventArgs)
        isol_legge.Show()
    End Sub

    Private Sub AnticondensaToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub TubiToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles TubiToolStripMenuItem3.Click

    End Sub

    Private Sub IsolamentoDiLeggeToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles IsolamentoDiLeggeToolStripMenuItem1.Click
        isol_legge.Show()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        System.Diagnostics.Process.Start("www.soldarel.it")
    End Sub

    Private Sub AnticondensaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AnticondensaToolStripMenuItem1.Click
        AntiCond_tubi.Show()
    End Sub

    Private Sub ItalianoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItalianoToolStripMenuItem.Click
        RaiseEvent ChangeLanguage("it-IT")

    End Sub

    Private Sub EnglishToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnglishToolStripMenuItem.Click
        RaiseEvent ChangeLanguage("en")

    End Sub

    Private Sub InformazioniToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformazioniToolStripMenuItem.Click
        ' BringToFront also raises the window above others when it was already open.
        info.Show()
        info.BringToFront()
    End Sub

    Private Sub AnticondensaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles AnticondensaToolStripMenuItem2.Click
        AntiCond_sup.Show()
    End Sub

    Private Sub TemperaturaSuperficialeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TemperaturaSuperficialeToolStripMenuItem.Click
        TempSup_tubi.Show()
    End Sub

    Private Sub TemperaturaSuperficialeToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TemperaturaSuperficialeToolStripMenuItem1.Click
        TempSup_sup.Show()
    End Sub

    Private Sub PerditaDiPotenzaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PerditaDiPotenzaToolStripMenuItem1.Click
        PerdPot_tubi.Show()
    End Sub

    Private Sub PerditaDiPotenzaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles PerditaDiPotenzaToolStripMenuItem2.Click
        PerdPot_sup.Show()
    End Sub

    Private Sub TempoDiCongelamentoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TempoDiCongelamentoToolStripMenuItem1.Click
        TempCong_tubi.Show()
    End Sub

    Private Sub DatiClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatiClienteToolStripMenuItem.Click
        dati_cliente.Show()

    End Sub


    ''' <summary>
    ''' One handler serves every product item, and sender tells which item was clicked.
    ''' </summary>
    Private Sub Prodotto1ToolStripMenuItem_Click(ByVal sender As Object, _
ByVal e As EventArgs) _
Handles Prodotto10ToolStripMenuItem.Click, Prodotto9ToolStripMenuItem.Click, Prodotto8ToolStripMenuItem.Click, Prodotto7ToolStripMenuItem.Click, Prodotto6ToolStripMenuItem.Click, Prodotto5ToolStripMenuItem.Click, Prodotto4ToolStripMenuItem.Click, Prodotto3ToolStripMenuItem.Click, Prodotto2ToolStripMenuItem.Click, Prodotto1ToolStripMenuItem.Click
        Dim tsi As System.Windows.Forms.ToolStripMenuItem = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
        Dim ddi As System.Windows.Forms.ToolStripMenuItem = _
            DirectCast(tsi.OwnerItem, System.Windows.Forms.ToolStripMenuItem)
        ' The position within the parent drop-down selects the product, so menu order must match
        ' productList order. For example, the third item gives index 2 and reads productList(2).
        Dim index As Integer = ddi.DropDownItems.IndexOf(tsi)
        ' Positions above Products.initProd are ignored, leaving the previous selection unchanged.
        If index <= Products.initProd Then
            Products.currCondTerm1 = Products.productList(index).condTerm1
            Products.currCondTerm2 = Products.productList(index).condTerm2
            Products.currFormato = Products.productList(index).formato
            Products.currName = Products.productList(index).name
            Products.currDoc = Products.productList(index).specDoc
            TextBox2_SelProd.Text = Products.currName
            TextBox2_SelProd.Show()

            ' The selection and its displayed name are updated even when the spec file is missing.
            ' In that case only the error message appears instead of the viewer.
            If My.Computer.FileSystem.FileExists(Products.productList(index).specDoc) Then
                PdfTecSpec.Show()
            Else
                MessageBox.Show(Utils.ErrorTecSpec, Utils.ErrorCaption, MessageBoxButtons.OK)
            End If
        End If

    End Sub

    Private Sub AxAcroPDF1_Enter(sender As Object, e As EventArgs)

    End Sub

    Private Sub ProdottoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProdottoToolStripMenuItem.Click


    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Startup is closed only when Utils.AllowClose is True. Otherwise it stays open after this
        ' window closes.
        If soldarel.Utils.AllowClose Then Startup.Close()

    End Sub

End Class
