''' <summary>
''' End-to-end print test: it sets customer data, runs the pipe anti-condensation calculation, and
''' prints through the window's Print button. It then checks the resulting PDF with pdfinfo and
''' pdftotext.
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' Prints through the window's Print button to the default printer, the PDF printer that
    ''' .ci/run installs, and reads the page back.
    ''' </summary>
    <Fact>
    Public Sub ReportPrintsOnePageWithHeaderAndTheWindowsValues()
        Dim folder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Files already in the folder are remembered, so only a new file counts as the printout.
        Dim before = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder), {})
        Dim dewPoint As String = Nothing
        Ui.Run(Sub()
                   Dim main = Ui.OpenForm(Of Form1)()
                   main.DatiClienteToolStripMenuItem.PerformClick()
                   Ui.OpenForm(Of dati_cliente)().TextBox1.Text = "Bianchi Spa"
                   Ui.OpenForm(Of dati_cliente)().Button1.PerformClick()
                   main.AnticondensaToolStripMenuItem1.PerformClick()
                   Dim f = Ui.OpenForm(Of AntiCond_tubi)()
                   f.TextBox1.Text = "25" : f.TextBox2.Text = "70" : f.TextBox3.Text = "5" : f.TextBox4.Text = "30"
                   f.ComboBox1.SelectedIndex = 1
                   f.Button1.PerformClick()
                   dewPoint = f.TextBox5.Text
                   Assert.Empty(Ui.Messages(Sub() f.Button2.PerformClick()))
               End Sub)
        Dim pdf As String = Nothing
        ' Polls up to 60 times, 500 ms apart (about 30 seconds), until a new non-empty file
        ' appears.
        For i = 1 To 60
            pdf = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder).Except(before).FirstOrDefault(), Nothing)
            If pdf IsNot Nothing AndAlso New IO.FileInfo(pdf).Length > 0 Then Exit For
            Thread.Sleep(500)
        Next
        Assert.NotNull(pdf)
        Thread.Sleep(500)
        Dim info = Process.Start(New ProcessStartInfo("pdfinfo", pdf) With {.RedirectStandardOutput = True, .UseShellExecute = False}).StandardOutput.ReadToEnd()
        ' The report must fit on exactly one page.
        Assert.Matches("Pages:\s+1\s", info)
        Dim text = Process.Start(New ProcessStartInfo("pdftotext", pdf & " -") With {.RedirectStandardOutput = True, .UseShellExecute = False}).StandardOutput.ReadToEnd()
        ' dewPoint was captured inside Ui.Run, so the printed value is compared with the one shown
        ' on screen.
        For Each expected In {"Insulation calculations", "Customer data", "Bianchi Spa", "IT-FLEX C1", "Anti-condensation - pipes", "Dew point", dewPoint, "Minimum insulation thickness"}
            Assert.Contains(expected, text)
        Next
        ' The PDF is removed, so the next run's before-list stays small.
        IO.File.Delete(pdf)
    End Sub
End Class
