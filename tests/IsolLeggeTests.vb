''' <summary>
''' Tests the legal-insulation window in Italian: 23 diameters, a required category, and a thickness
''' read from the category's table, or "nd" where none applies.
''' </summary>
Public Class IsolLeggeTests

    <Fact>
    Public Sub LegalThicknessComesFromTheTableOfTheCategory()
        Ui.Run(Sub()
                   Ui.OpenForm(Of Form1)().ItalianoToolStripMenuItem.PerformClick()
                   Ui.OpenForm(Of Form1)().IsolamentoDiLeggeToolStripMenuItem1.PerformClick()
                   Dim f = Ui.OpenForm(Of isol_legge)()
                   Assert.Equal(23, f.IsolDiam.Items.Count)
                   f.IsolDiam.SelectedIndex = 10
                   Assert.Equal("42", f.IsolDiam.Text)
                   Assert.Equal({"Inserire tutti i dati"}, Ui.Messages(Sub() f.IsolButton1.PerformClick()))

                   f.IsolCateg.SelectedIndex = 1
                   f.IsolButton1.PerformClick()
                   ' Diameter 42 with the second category gives 19.5, shown with the Italian
                   ' decimal comma.
                   Assert.Equal("19,5", f.IsolSpessore.Text)
                   f.IsolDiam.SelectedIndex = 0
                   f.IsolCateg.SelectedIndex = 0
                   f.IsolButton1.PerformClick()
                   ' The first diameter with the first category has no listed value.
                   Assert.Equal("nd", f.IsolSpessore.Text)
               End Sub)
    End Sub
End Class
