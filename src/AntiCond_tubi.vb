''' <summary>
''' Public Class AntiCond_tubi reads Taria, Umidita, Tfluido, a diameter and a ComboBox1 value. It
''' checks each field through ValidateData as soon as focus leaves it, and a rejected value empties
''' its box. Button1 requires the four text boxes to be filled and writes their parsed values back
''' into the shared variables. It then fills TextBox5 from TempRugiada and TextBox6 from
''' SpanticonTubi. Button2 prints the same labels and values through PrintDocument1.
''' </summary>
Public Class AntiCond_tubi

    ''' <summary>
    ''' Only three boxes are filled from the shared values, so TextBox4 and ComboBox1 start empty
    ''' each time the form loads.
    ''' </summary>
    Private Sub AntiCond_tubi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBox1.Text = Taria
        TextBox2.Text = Umidita
        TextBox3.Text = Tfluido
    End Sub

    Protected Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        ' Should CSng fail on text that is not a number, temp_tmp stays NaN, which no range
        ' accepts, so the message shows and the box is emptied.
        On Error Resume Next
        Dim temp_tmp As Single = Single.NaN
        temp_tmp = CSng(TextBox1.Text)
        If ValidateData(temp_tmp, MinTempAmb, MaxTempAmb, ErrorTempAmb) Then
            ' Writing the Single back replaces the typed text with the number's own string form,
            ' so "020" becomes "20".
            TextBox1.Text = temp_tmp
        Else
            TextBox1.Text = ""
        End If
    End Sub

    Protected Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        On Error Resume Next
        Dim temp_tmp As Single
        temp_tmp = CSng(TextBox2.Text)
        If ValidateData(temp_tmp, MinUmid, MaxUmid, ErrorUmid) Then
            TextBox2.Text = temp_tmp
        Else
            TextBox2.Text = ""
        End If
    End Sub

    Protected Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        On Error Resume Next
        Dim temp_tmp As Single = Single.NaN
        temp_tmp = CSng(TextBox3.Text)
        If ValidateData(temp_tmp, MinTempFl, MaxTempFl, ErrorTempFl) Then
            TextBox3.Text = temp_tmp
        Else
            TextBox3.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' TextBox4 gets no value on Load, and what it holds here becomes Diametro when Button1 is
    ''' clicked.
    ''' </summary>
    Protected Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        On Error Resume Next
        Dim temp_tmp As Single
        temp_tmp = CSng(TextBox4.Text)
        If ValidateData(temp_tmp, MinDiam, MaxDiam, ErrorDiam) Then
            TextBox4.Text = temp_tmp
        Else
            TextBox4.Text = ""
        End If
    End Sub

    Private Sub Anti_Conv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        Dim temp_tmp As Single
        ' Val reads leading digits and stops at the first character it cannot use, and it accepts
        ' only a period as decimal mark, so "12,5" yields 12.
        temp_tmp = Val(ComboBox1.Text)
        If ValidateData(temp_tmp, MinAddut, MaxAddut, ErrorAddut) Then
            ComboBox1.Text = temp_tmp
        Else
            ComboBox1.Text = ""
        End If
    End Sub

    Protected Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ComboBox1 is not required here, and an empty combo gives Val("") = 0 for Adduttanza.
        If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Then
            MessageBox.Show(ErrorMandParams, ErrorCaption, MessageBoxButtons.OK)
        Else
            ' These assignments update the shared variables, so the next Load of this form shows
            ' the values just computed with.
            Taria = CSng(TextBox1.Text)
            Umidita = CSng(TextBox2.Text)
            Tfluido = CSng(TextBox3.Text)
            Diametro = CSng(TextBox4.Text)
            ' The comma is swapped for a period because Val ignores a comma: "8,5" becomes "8.5"
            ' and gives 8.5 rather than 8.
            Adduttanza = Val(ComboBox1.Text.Replace(",", "."))

            TextBox5.Text = TempRugiada(Umidita, Taria)

            ' The dew point is written, read back and formatted with N2 in the current culture, so
            ' 12.3456 shows as "12.35".
            TextBox5.Text = String.Format("{0:N2}", (CSng(TextBox5.Text)))

            ' lambda is passed to SpanticonTubi only after CalcLambda(Taria, Tfluido) has run, so
            ' keep this order.
            CalcLambda(Taria, Tfluido)

            Dim temp_tmp As Single
            temp_tmp = SpanticonTubi(Diametro, Taria, Umidita, Tfluido, lambda, Adduttanza)

            ' A result over 500 shows a message instead, and TextBox6 is emptied so that no
            ' earlier result stands beside these inputs.
            If temp_tmp <= MaxSpess Then
                ' CStr applies no rounding, unlike the N2 format used for TextBox5.
                TextBox6.Text = CStr(temp_tmp)
            Else
                TextBox6.Text = ""
                MessageBox.Show(ErrorSpess, ErrorCaption, MessageBoxButtons.OK)
            End If
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The body title sits at startBody, and each label and value pair follows at fixed heights
        ' 20 units apart. Labels go at tabLeft and values at tabRight, and Label9 stands alone at
        ' 500 above the results.
        PrintHeader(e)
        e.Graphics.DrawString(Me.Text, ReportLabelFont, Brushes.Black, tabLeft, startBody)
        e.Graphics.DrawString(Label2.Text, ReportDataFont, Brushes.Black, tabLeft, 390)
        e.Graphics.DrawString(TextBox1.Text, ReportDataFont, Brushes.Black, tabRight, 390)
        e.Graphics.DrawString(Label3.Text, ReportDataFont, Brushes.Black, tabLeft, 410)
        e.Graphics.DrawString(TextBox2.Text, ReportDataFont, Brushes.Black, tabRight, 410)
        e.Graphics.DrawString(Label4.Text, ReportDataFont, Brushes.Black, tabLeft, 430)
        e.Graphics.DrawString(TextBox3.Text, ReportDataFont, Brushes.Black, tabRight, 430)
        e.Graphics.DrawString(Label5.Text, ReportDataFont, Brushes.Black, tabLeft, 450)
        e.Graphics.DrawString(TextBox4.Text, ReportDataFont, Brushes.Black, tabRight, 450)
        e.Graphics.DrawString(Label6.Text, ReportDataFont, Brushes.Black, tabLeft, 470)
        e.Graphics.DrawString(ComboBox1.Text, ReportDataFont, Brushes.Black, tabRight, 470)
        e.Graphics.DrawString(Label9.Text, ReportDataFont, Brushes.Black, tabLeft, 500)
        e.Graphics.DrawString(Label7.Text, ReportDataFont, Brushes.Black, tabLeft, 520)
        e.Graphics.DrawString(TextBox5.Text, ReportDataFont, Brushes.Black, tabRight, 520)
        e.Graphics.DrawString(Label8.Text, ReportDataFont, Brushes.Black, tabLeft, 540)
        e.Graphics.DrawString(TextBox6.Text, ReportDataFont, Brushes.Black, tabRight, 540)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Linking the dialog to PrintDocument1 makes the printer chosen there apply to Print.
        ' PrintPage then runs once, since HasMorePages is left false.
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub
End Class
