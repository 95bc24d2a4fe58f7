Imports System.Drawing.Printing

Public Class isol_legge
    ''' <summary>
    ''' Each table holds one entry per IsolDiam item, 23 in all, read by SelectedIndex; adding a
    ''' diameter means extending all three tables.
    ''' </summary>
    Private Sub IsolButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IsolButton1.Click
        'I diametri sono espressi in mm e riferiti alla combo box IsolDiam
        Dim diamCat1() As String = {"nd", "nd", 19, 19, 19, 19, 19, 29, 29, 29, 38.5, 38.5, 38.5, 48, 48, 48, 53, 58, 58, 58, 58, 58, 58}
        ' The arrays are String, so each number is converted to text when stored.
        Dim diamCat2() As String = {9.5, 9.5, 9.5, 9.5, 9.5, 9.5, 9.5, 14.5, 14.5, 14.5, 19.5, 19.5, 19.5, 24, 24, 24, 26.5, 29, 29, 29, 29, 29, 29}
        Dim diamCat3() As String = {6, 6, 6, 6, 6, 6, 6, 9, 9, 9, 11.5, 11.5, 11.5, 14.5, 14.5, 14.5, 16, 17.5, 17.5, 17.5, 17.5, 17.5, 17.5}
        ' Categoria  diam combo
        ' 0          mm
        ' 1          "
        ' 2          "
        'passo1 controllo che tutti i parametri siano stati inseriti
        If IsNothing(IsolCateg.SelectedItem) _
        Or IsNothing(IsolDiam.SelectedItem) Then
            MessageBox.Show(ErrorMandParams, ErrorCaption, System.Windows.Forms.MessageBoxButtons.OK)
        Else
            ' Indexes 0, 1 and 2 follow the three IsolCateg items; any other index leaves the
            ' shown thickness unchanged.
            Select Case IsolCateg.SelectedIndex
                Case 0
                    IsolSpessore.Text = diamCat1(IsolDiam.SelectedIndex)
                Case 1
                    IsolSpessore.Text = diamCat2(IsolDiam.SelectedIndex)
                Case 2
                    IsolSpessore.Text = diamCat3(IsolDiam.SelectedIndex)
            End Select
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' One page only, since HasMorePages stays false. Labels sit at x 100 and values at x 450, with
    ''' rows 20 units apart from y 390.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        'Stampo LOGO e Intestazione
        PrintHeader(e)
        'Stampo titolo e fattori
        e.Graphics.DrawString(Me.Text, ReportLabelFont, Brushes.Black, tabLeft, startBody)
        e.Graphics.DrawString(Me.Label2.Text, ReportDataFont, Brushes.Black, tabLeft, 390)
        e.Graphics.DrawString(Me.IsolDiam.Text, ReportDataFont, Brushes.Black, tabRight, 390)
        e.Graphics.DrawString(Me.Label4.Text, ReportDataFont, Brushes.Black, tabLeft, 410)
        e.Graphics.DrawString(Me.IsolCateg.Text, ReportDataFont, Brushes.Black, tabRight, 410)
        e.Graphics.DrawString(Me.Label5.Text, ReportDataFont, Brushes.Black, tabLeft, 430)
        e.Graphics.DrawString(Me.IsolSpessore.Text, ReportDataFont, Brushes.Black, tabRight, 430)
    End Sub

    Private Sub isol_legge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
