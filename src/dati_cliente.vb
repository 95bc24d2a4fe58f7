''' <summary>
''' Stores the customer and project text from this form in shared state and in Form1's selection
''' boxes, showing a placeholder message for an empty field, then closes.
''' </summary>
Public Class dati_cliente

    '   Button1 -> modifica i dati del cliente.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' currClient keeps the raw text, so it stays empty even while the placeholder is shown.
        currClient = Me.TextBox1.Text
        If Me.TextBox1.Text.Equals("") Then
            Form1.TextBox5_SelCl.Text = ErrorNoCust
        Else
            Form1.TextBox5_SelCl.Text = Me.TextBox1.Text
        End If
        Form1.TextBox5_SelCl.Show()

        currProject = Me.TextBox2.Text
        If Me.TextBox2.Text.Equals("") Then
            Form1.TextBox3_SelProj.Text = ErrorNoProj
        Else
            Form1.TextBox3_SelProj.Text = Me.TextBox2.Text
        End If
        Form1.TextBox3_SelProj.Show()
        Me.Close()

    End Sub
End Class
