' Stand-in for Adobe's PDF reader control (AxAcroPDFLib.AxAcroPDF), which needs Windows and COM.
' It shows the path of the file it is given instead of rendering the PDF.
Namespace Global.AxAcroPDFLib
    Public Class AxAcroPDF
        Inherits System.Windows.Forms.Label

        Public Function LoadFile(ByVal fileName As String) As Boolean
            Text = fileName
            Return System.IO.File.Exists(fileName)
        End Function
    End Class
End Namespace
