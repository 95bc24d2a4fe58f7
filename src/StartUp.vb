''' <summary>
''' Hidden startup form that sets the "en" culture and error strings, then opens Form1. On Form1's
''' ChangeLanguage event it clears AllowClose, closes Form1, applies the new culture, reloads the
''' error strings, re-subscribes to the event, sets AllowClose again and reopens Form1.
''' </summary>
Public Class Startup

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetCulture("en")
        Form1.NewCalcoliToolStripMenuItem.DropDownItems.Item(0).Visible = False
        LoadErrorString("en")
        AddHandler Form1.ChangeLanguage, AddressOf SelectLanguage
        AllowClose = True
        Form1.Show()
    End Sub

    Private Sub Opening() Handles Me.Shown
        Me.Hide()
    End Sub

    Private Sub SelectLanguage(ByVal lang As String)
        AllowClose = False
        Form1.Close()
        SetCulture(lang)
        If lang = "en" Then
            Form1.NewCalcoliToolStripMenuItem.DropDownItems.Item(0).Visible = False
        End If
        LoadErrorString(lang)
        AddHandler Form1.ChangeLanguage, AddressOf SelectLanguage
        AllowClose = True
        Form1.Show()
    End Sub
End Class
