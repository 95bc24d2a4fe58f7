''' <summary>
''' Window titled with the current product that loads that product's data-sheet document.
''' </summary>
Public Class PdfTecSpec

    Private Sub PdfTecSpec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Products.currName
        AxAcroPDF1.LoadFile(Products.currDoc)
    End Sub
End Class
