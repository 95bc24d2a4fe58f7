''' <summary>
''' UI tests for the main window: startup, the product menu with and without a data sheet, customer
''' data, the language switch and the info box. Each test runs in Ui.Run and reaches forms through
''' Ui.OpenForm, which gives Nothing when no form of that type is open. Tests that choose another
''' product select the first one again at the end, because the selected product is shared state that
''' other tests read.
''' </summary>
Public Class ProgramTests

    <Fact>
    Public Sub StartupShowsMainWindowWithTheProductsAndTheFirstSelected()
        Ui.Run(Sub()
                   Dim main = Ui.OpenForm(Of Form1)()
                   Assert.True(main.Visible)
                   ' The startup form stays hidden once the main window is shown.
                   Assert.False(Ui.Forms.Startup.Visible)
                   Dim items = main.ProdottoToolStripMenuItem.DropDownItems
                   Assert.Equal({"IT-FLEX C1", "IT-FLEX HF", "IT-FLEX AT"}, Enumerable.Range(0, 3).Select(Function(i) items(i).Text))
                   ' All three product entries must be available, not just listed.
                   Assert.Equal(3, items.Cast(Of ToolStripItem).Count(Function(i) i.Available))
                   Assert.Equal("IT-FLEX C1", main.TextBox2_SelProd.Text)
                   Assert.Equal("Product:", main.TextBox2_SelProd_lbl.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingAProductWithoutDataSheetSelectsItAndSaysSo()
        Ui.Run(Sub()
                   Dim main = Ui.OpenForm(Of Form1)()
                   Dim shown = Ui.Messages(Sub() main.Prodotto2ToolStripMenuItem.PerformClick())
                   Assert.Equal({"Technical Specification document not present"}, shown)
                   Assert.Equal("IT-FLEX HF", main.TextBox2_SelProd.Text)
                   ' Even without a data sheet, the product's first conductivity coefficient,
                   ' 0.0369, is loaded.
                   Assert.Equal(0.0369F, CSng(Products.currCondTerm1))
                   ' No viewer window is opened.
                   Assert.Null(Ui.OpenForm(Of PdfTecSpec)())
                   Ui.Messages(Sub() main.Prodotto1ToolStripMenuItem.PerformClick())
               End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingAProductWithDataSheetOpensItInPdfTecSpec()
        ' A small file holding only a PDF header is written under Allegati in the working
        ' directory, so that the AT product finds a data sheet.
        Dim folder = IO.Path.Combine(IO.Directory.GetCurrentDirectory(), "Allegati")
        Dim sheet = IO.Path.Combine(folder, "IT-FLEX_en-AT.pdf")
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(sheet, "%PDF-1.4")
        Try
            Ui.Run(Sub()
                       Dim main = Ui.OpenForm(Of Form1)()
                       Dim shown = Ui.Messages(Sub() main.Prodotto3ToolStripMenuItem.PerformClick())
                       Assert.Empty(shown)
                       Assert.Equal("IT-FLEX AT", main.TextBox2_SelProd.Text)
                       Dim viewer = Ui.OpenForm(Of PdfTecSpec)()
                       Assert.True(viewer.Visible)
                       ' LoadFile puts the path it gets into the control's Text, so this shows
                       ' that the viewer loaded the current product's document.
                       Assert.Equal(Products.currDoc, viewer.AxAcroPDF1.Text)
                       Assert.EndsWith("IT-FLEX_en-AT.pdf", viewer.AxAcroPDF1.Text)
                       Ui.Messages(Sub() main.Prodotto1ToolStripMenuItem.PerformClick())
                   End Sub)
        Finally
            ' The folder is removed even when an assertion fails, so other tests do not find a
            ' data sheet.
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub CustomerDataIsStoredAndShownInTheMainWindow()
        Ui.Run(Sub()
                   Dim main = Ui.OpenForm(Of Form1)()
                   main.DatiClienteToolStripMenuItem.PerformClick()
                   Dim data = Ui.OpenForm(Of dati_cliente)()
                   data.TextBox1.Text = "Rossi Srl"
                   data.TextBox2.Text = "Depot heating"
                   data.Button1.PerformClick()
                   Assert.Equal("Rossi Srl", main.TextBox5_SelCl.Text)
                   Assert.Equal("Depot heating", main.TextBox3_SelProj.Text)
                   Assert.Equal("Rossi Srl", Utils.currClient)
                   ' Confirming closes the customer window.
                   Assert.Null(Ui.OpenForm(Of dati_cliente)())

                   main.DatiClienteToolStripMenuItem.PerformClick()
                   ' Confirming with empty boxes brings back the placeholder texts and leaves
                   ' currClient empty.
                   Ui.OpenForm(Of dati_cliente)().Button1.PerformClick()
                   Assert.Equal("no customer selected", main.TextBox5_SelCl.Text)
                   Assert.Equal("no project selected", main.TextBox3_SelProj.Text)
                   Assert.Equal("", Utils.currClient)
               End Sub)
    End Sub

    <Fact>
    Public Sub LanguageMenuSwitchesTheMainWindowBetweenEnglishAndItalian()
        Ui.Run(Sub()
                   Ui.OpenForm(Of Form1)().ItalianoToolStripMenuItem.PerformClick()
                   Dim main = Ui.OpenForm(Of Form1)()
                   Assert.True(main.Visible)
                   Assert.Equal("Dati cliente", main.DatiClienteToolStripMenuItem.Text)
                   Assert.Equal("Prodotto:", main.TextBox2_SelProd_lbl.Text)
                   ' The legal-insulation menu is available only in Italian.
                   Assert.True(main.IsolamentoDiLeggeToolStripMenuItem1.Available)
                   Assert.Equal("Inserire tutti i dati", Utils.ErrorMandParams)

                   main.EnglishToolStripMenuItem.PerformClick()
                   ' The main window is looked up again after the switch.
                   main = Ui.OpenForm(Of Form1)()
                   Assert.Equal("Customer data", main.DatiClienteToolStripMenuItem.Text)
                   Assert.False(main.IsolamentoDiLeggeToolStripMenuItem1.Available)
                   ' The hidden startup form must still exist and must not be disposed.
                   Assert.True(Ui.Forms.Startup.IsHandleCreated AndAlso Not Ui.Forms.Startup.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub InfoShowsVersionDescriptionAndCopyright()
        Ui.Run(Sub()
                   Ui.OpenForm(Of Form1)().InformazioniToolStripMenuItem.PerformClick()
                   Dim about = Ui.OpenForm(Of info)()
                   ' The info label starts with the version and also names the program's purpose.
                   Assert.StartsWith("Version 0.1", about.Label2.Text)
                   Assert.Contains("Insulation thickness", about.Label2.Text)
                   Assert.StartsWith("Copyright", about.Label3.Text)
               End Sub)
    End Sub
End Class
