''' <summary>
''' A form that takes two temperatures, a diameter, a thickness, an adduttanza value and a length,
''' and computes a result per unit length and in total. Each input box checks its value with
''' ValidateData when focus leaves it and clears the box if the value is rejected. Button1_Click
''' requires every input, stores the temperatures, diameter and adduttanza in shared variables, and
''' calls CalcLambda before DispTubi. The shared variables also prefill the form on load. Button2
''' prints the labels and values.
''' </summary>
Public Class PerdPot_tubi

    Private Sub PerdPot_tubi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The length starts at 1, the same fallback TextBox2_Leave uses when the box is emptied.
        TextBox2.Text = 1
        ' Temperatures come from the shared Taria and Tfluido, which Button1_Click overwrites on
        ' each calculation.
        TextBox1.Text = Taria
        TextBox3.Text = Tfluido


    End Sub

    Protected Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        ' With On Error Resume Next, non-numeric text makes the assignment fail, so localtemp
        ' keeps NaN, which no range accepts.
        On Error Resume Next
        Dim localtemp As Single = Single.NaN
        localtemp = TextBox1.Text
        If ValidateData(localtemp, MinTempAmb, MaxTempAmb, ErrorTempAmb) Then
            ' The accepted Single is written back, so the box shows the converted number rather
            ' than the typed text.
            TextBox1.Text = localtemp
        Else
            TextBox1.Text = ""
        End If

    End Sub

    Protected Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        On Error Resume Next
        Dim tempfl As Single = Single.NaN
        tempfl = TextBox3.Text
        If ValidateData(tempfl, MinTempFl, MaxTempFl, ErrorTempFl) Then
            TextBox3.Text = tempfl
        Else
            TextBox3.Text = ""
        End If

    End Sub

    Protected Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        On Error Resume Next
        ' Unlike the temperature handlers, this starts at 0, not NaN, so text that fails to
        ' convert is tested as 0 against the diameter range.
        Dim localdiam As Single
        localdiam = TextBox4.Text
        If ValidateData(localdiam, MinDiam, MaxDiam, ErrorDiam) Then
            TextBox4.Text = localdiam
        Else
            TextBox4.Text = ""
        End If

    End Sub

    Private Sub TextBox6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.Leave

        On Error Resume Next
        ' Starts at 0, so text that fails to convert is tested as 0 against the thickness range.
        Dim localspess As Single
        localspess = TextBox6.Text
        If ValidateData(localspess, MinSpessIs, MaxSpessIs, ErrorInputSpess) Then
            TextBox6.Text = localspess
        Else
            TextBox6.Text = ""
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        Dim localaddu As Single
        ' Val stops at the first character it cannot read, so "7,5" gives 7 here, while
        ' Button1_Click replaces the comma and reads 7.5.
        localaddu = Val(ComboBox1.Text)
        If ValidateData(localaddu, MinAddut, MaxAddut, ErrorAddut) Then
            ' Adduttanza is stored as soon as it is chosen, while the other shared values are
            ' stored only by Button1_Click.
            Adduttanza = localaddu
            ComboBox1.Text = Adduttanza
        Else
            ComboBox1.Text = ""
        End If
    End Sub

    Private Sub TextBox2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Leave

        On Error Resume Next

        If TextBox2.Text <> "" Then

            Dim locallen As Single = Single.NaN
            ' Text that fails to convert leaves NaN, and both comparisons with NaN are false, so
            ' the else branch runs.
            locallen = TextBox2.Text
            ' The length must be at least 0 and less than 500. A value out of range shows a
            ' message and the box goes back to 1, as when it is emptied.
            If locallen >= MinLen And locallen < MaxLen Then
                TextBox2.Text = locallen
            Else
                MessageBox.Show(ErrorLen, ErrorCaption, MessageBoxButtons.OK)
                TextBox2.Text = 1
            End If
        Else
            TextBox2.Text = 1
        End If

    End Sub

    Protected Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' TextBox2 is not checked because its Leave handler puts 1 back in it whenever it is
        ' emptied.
        If TextBox1.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or ComboBox1.Text = "" Or TextBox6.Text = "" Then
            MessageBox.Show(ErrorMandParams, ErrorCaption, MessageBoxButtons.OK)
            Exit Sub
        End If

        ' These conversions have no On Error guard, so text that cannot convert raises an error
        ' here.
        Taria = TextBox1.Text
        Tfluido = TextBox3.Text
        Diametro = TextBox4.Text
        Adduttanza = Val(ComboBox1.Text.Replace(",", "."))
        Dim spess As Single = TextBox6.Text

        ' CalcLambda runs first with the two temperatures, and lambda is passed to DispTubi right
        ' after.
        CalcLambda(Taria, Tfluido)

        ' Calcolo della dispersione

        TextBox5.Text = DispTubi(999, lambda, Adduttanza, Diametro, spess, Taria, Tfluido)

        ' The total is length times the per-unit result: with a length of 10 and 3.5 it is 35. It
        ' is computed before TextBox5 is rounded, so the product uses the unrounded value.
        TextBox7.Text = CSng(TextBox2.Text) * CSng(TextBox5.Text)

        TextBox7.Text = String.Format("{0:N2}", CSng(TextBox7.Text))
        TextBox5.Text = String.Format("{0:N2}", CSng(TextBox5.Text))

    End Sub

    ''' <summary>
    ''' Each label is drawn at tabLeft and its value at tabRight, in rows 20 units apart. The extra
    ''' gap before 520 separates the results from the inputs.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        PrintHeader(e)

        e.Graphics.DrawString(Me.Text, ReportLabelFont, Brushes.Black, tabLeft, startBody)
        e.Graphics.DrawString(Me.Label2.Text, ReportDataFont, Brushes.Black, tabLeft, 390)
        e.Graphics.DrawString(TextBox1.Text, ReportDataFont, Brushes.Black, tabRight, 390)
        e.Graphics.DrawString(Me.Label4.Text, ReportDataFont, Brushes.Black, tabLeft, 410)
        e.Graphics.DrawString(Me.TextBox3.Text, ReportDataFont, Brushes.Black, tabRight, 410)
        e.Graphics.DrawString(Me.Label5.Text, ReportDataFont, Brushes.Black, tabLeft, 430)
        e.Graphics.DrawString(Me.TextBox4.Text, ReportDataFont, Brushes.Black, tabRight, 430)
        e.Graphics.DrawString(Me.Label8.Text, ReportDataFont, Brushes.Black, tabLeft, 450)
        e.Graphics.DrawString(Me.TextBox6.Text, ReportDataFont, Brushes.Black, tabRight, 450)
        e.Graphics.DrawString(Me.Label6.Text, ReportDataFont, Brushes.Black, tabLeft, 470)
        e.Graphics.DrawString(Me.ComboBox1.Text, ReportDataFont, Brushes.Black, tabRight, 470)
        e.Graphics.DrawString(Me.Label3.Text, ReportDataFont, Brushes.Black, tabLeft, 490)
        e.Graphics.DrawString(Me.TextBox2.Text, ReportDataFont, Brushes.Black, tabRight, 490)
        e.Graphics.DrawString(Me.Label9.Text, ReportDataFont, Brushes.Black, tabLeft, 520)
        e.Graphics.DrawString(Me.Label7.Text, ReportDataFont, Brushes.Black, tabLeft, 540)
        e.Graphics.DrawString(Me.TextBox5.Text, ReportDataFont, Brushes.Black, tabRight, 540)
        e.Graphics.DrawString(Me.Label10.Text, ReportDataFont, Brushes.Black, tabLeft, 560)
        e.Graphics.DrawString(Me.TextBox7.Text, ReportDataFont, Brushes.Black, tabRight, 560)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' stampa
        PrintDialog1.Document = PrintDocument1
        ' Printing happens only when the dialog is confirmed.
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub
End Class
