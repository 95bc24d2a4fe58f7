Public Class info

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("www.soldarel.it")
    End Sub

    Private Sub info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Appends to the label's existing text, so the text set on the form acts as a prefix
        ' before the version and description.
        Me.Label2.Text = Me.Label2.Text & My.Application.Info.Version.ToString & " " & My.Application.Info.Description
        Me.Label3.Text = My.Application.Info.Copyright
    End Sub
End Class
