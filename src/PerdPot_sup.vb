''' <summary>
''' A form that takes two temperatures, a thickness, two coefficients picked from combo boxes and an
''' area. It checks each value when its control loses focus or its selection changes, and clears the
''' value if it is rejected. Button1 stores the inputs in the shared Taria, Tfluido, Adduttanza and
''' AdduttanzaInt and calls CalcLambda. It then shows the DispPiano result and that result
''' multiplied by the area. Load reads the shared temperatures back, so a reopened form starts from
''' the last values calculated. Printing draws whatever the controls hold, so Button1 must run first
''' for the results to appear on the page.
''' </summary>
Public Class PerdPot_sup

    Private Sub PerdPot_sup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The area starts at 1, so the total equals the single result until the user enters an
        ' area.
        TextBox2.Text = 1
        TextBox1.Text = Taria
        TextBox3.Text = Tfluido

    End Sub

    '''<summary>[Sub] Validazione dati inseriti nelle textbox</summary>
    '''<remarks>Subroutine = metodo di generalizzazione</remarks>
    Protected Sub TextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Leave

        ' A failed conversion skips to the next statement, leaving tariaup at NaN, which no range
        ' accepts. The other handlers behave the same way.
        On Error Resume Next


        Dim tariaup As Single = Single.NaN
        tariaup = CType(TextBox1.Text, Single)
        If ValidateData(tariaup, MinTempAmb, MaxTempAmb, ErrorTempAmb) Then
            TextBox1.Text = tariaup
        Else
            TextBox1.Text = ""
        End If

    End Sub

    '''<summary>[Sub] Validazione dati inseriti nelle textbox</summary>
    '''<remarks>Subroutine = metodo di generalizzazione</remarks>
    Protected Sub TextBox3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.Leave

        On Error Resume Next


        Dim tfluid As Single = Single.NaN
        tfluid = CType(TextBox3.Text, Single)
        If ValidateData(tfluid, MinTempFl, MaxTempFl, ErrorTempFl) Then
            TextBox3.Text = tfluid
        Else
            TextBox3.Text = ""
        End If

    End Sub

    '''<summary>[Sub] Validazione dati inseriti nelle textbox</summary>
    '''<remarks>Subroutine = metodo di generalizzazione</remarks>
    Protected Sub TextBox6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.Leave

        On Error Resume Next


        ' The limits here are the literal 0 and 500, not named bounds like the other fields, and
        ' ErrorDiam is passed as the message.
        Dim spess As Single = CType(TextBox6.Text, Single)
        If ValidateData(spess, 0, 500, ErrorDiam) Then
            TextBox6.Text = spess
        Else
            TextBox6.Text = ""
        End If

    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        On Error Resume Next


        ' Val reads the leading number and gives 0 for text that does not start with one, so "12
        ' W" is checked as 12. Val takes only '.' as the decimal point, so "8,5" is checked as 8.
        ' This handler runs only when a list item is selected, so typed text is not checked until
        ' Button1.
        Dim adut As Single = CType(Val(ComboBox1.Text), Single)
        If ValidateData(adut, MinAddut, MaxAddut, ErrorAddut) Then
            ComboBox1.Text = adut
        Else
            ComboBox1.Text = ""
        End If

    End Sub

    '''<summary>[Sub] Validazione dati inseriti nelle textbox</summary>
    '''<remarks>Subroutine = metodo di generalizzazione</remarks>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        On Error Resume Next


        ' This behaves like ComboBox1's handler, but uses the internal-coefficient limits and
        ' message.
        Dim adutInt As Single = CType(Val(ComboBox2.Text), Single)
        If ValidateData(adutInt, MinAddutInt, MaxAddutInt, ErrorAddutInt) Then
            ComboBox2.Text = adutInt
        Else
            ComboBox2.Text = ""
        End If

    End Sub

    '''<summary>[Sub] Validazione dati inseriti nelle textbox</summary>
    '''<remarks>Subroutine = metodo di generalizzazione</remarks>
    Private Sub TextBox2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Leave

        On Error Resume Next


        ' An empty box is set back to 1 without a message, so this field is never left blank.
        If TextBox2.Text <> "" Then
            Dim nl As Single = Single.NaN
            nl = CType(TextBox2.Text, Single)
            ' The accepted range is 0 up to, but not including, 500. Unlike the other fields, a
            ' rejected area goes back to 1 after the message, as an empty one does.
            If nl >= MinArea And nl < MaxArea Then
                TextBox2.Text = nl
            Else
                MessageBox.Show(ErrorArea, ErrorCaption, MessageBoxButtons.OK)
                TextBox2.Text = 1
            End If
        Else
            TextBox2.Text = 1
        End If

    End Sub

    '''<summary>[Sub] Gestione bottone dispersioni piane</summary>
    '''<remarks>Subroutine = metodo di generalizzazione</remarks>
    Protected Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' TextBox2 is not tested because Load and its Leave handler always give it a number. `Or`
        ' evaluates every test, which does no harm here because none of them has side effects.
        If TextBox1.Text = "" Or TextBox3.Text = "" Or ComboBox1.Text = "" Or ComboBox2.Text = "" Or TextBox6.Text = "" Then
            MessageBox.Show(ErrorMandParams, ErrorCaption, MessageBoxButtons.OK)
        Else
            Taria = CType(TextBox1.Text, Single)
            Tfluido = CType(TextBox3.Text, Single)
            ' Commas become dots before Val, so "8,5" becomes 8.5 rather than the 8 that Val would
            ' read.
            Adduttanza = CType(Val(ComboBox1.Text.Replace(",", ".")), Single)
            AdduttanzaInt = CType(Val(ComboBox2.Text.Replace(",", ".")), Single)
            ' CalcLambda runs with the newly stored temperatures before DispPiano, which receives
            ' lambda on the next call.
            CalcLambda(Taria, Tfluido)

            Dim spess As Single = CType(TextBox6.Text, Single)
            TextBox5.Text = DispPiano(AdduttanzaInt, lambda, Adduttanza, spess, Taria, Tfluido)

            ' The total is computed from the unrounded result, so rounding happens only once. For
            ' example, an area of 2 times 10.456 gives 20.912, shown as "20.91". Formatting
            ' TextBox5 first would give 2 × 10.46 = "20.92".
            TextBox7.Text = CType(TextBox2.Text, Single) * CType(TextBox5.Text, Single)
            TextBox7.Text = String.Format("{0:N2}", CType(TextBox7.Text, Single))
            TextBox5.Text = String.Format("{0:N2}", CType(TextBox5.Text, Single))

        End If

    End Sub

    '''<summary>[Sub] Genera stampa delle dispersioni piane</summary>
    '''<remarks>Subroutine = metodo di generalizzazione</remarks>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' PrintHeader draws first. The body then uses fixed vertical positions: inputs go from 390
        ' to 490 in steps of 20, and a wider gap comes before the results at 520 to 560. Labels
        ' are drawn at tabLeft and values at tabRight.
        PrintHeader(e)
        ' Text is the form's own caption, used as the report title.
        e.Graphics.DrawString(Text, ReportLabelFont, Brushes.Black, tabLeft, startBody)
        e.Graphics.DrawString(Label2.Text, ReportDataFont, Brushes.Black, tabLeft, 390)
        e.Graphics.DrawString(TextBox1.Text, ReportDataFont, Brushes.Black, tabRight, 390)
        e.Graphics.DrawString(Label4.Text, ReportDataFont, Brushes.Black, tabLeft, 410)
        e.Graphics.DrawString(TextBox3.Text, ReportDataFont, Brushes.Black, tabRight, 410)
        e.Graphics.DrawString(Label5.Text, ReportDataFont, Brushes.Black, tabLeft, 430)
        e.Graphics.DrawString(TextBox6.Text, ReportDataFont, Brushes.Black, tabRight, 430)
        e.Graphics.DrawString(Label6.Text, ReportDataFont, Brushes.Black, tabLeft, 450)
        e.Graphics.DrawString(ComboBox1.Text, ReportDataFont, Brushes.Black, tabRight, 450)
        e.Graphics.DrawString(Label8.Text, ReportDataFont, Brushes.Black, tabLeft, 470)
        e.Graphics.DrawString(ComboBox2.Text, ReportDataFont, Brushes.Black, tabRight, 470)
        e.Graphics.DrawString(Label3.Text, ReportDataFont, Brushes.Black, tabLeft, 490)
        e.Graphics.DrawString(TextBox2.Text, ReportDataFont, Brushes.Black, tabRight, 490)
        e.Graphics.DrawString(Label9.Text, ReportDataFont, Brushes.Black, tabLeft, 520)
        e.Graphics.DrawString(Label7.Text, ReportDataFont, Brushes.Black, tabLeft, 540)
        e.Graphics.DrawString(TextBox5.Text, ReportDataFont, Brushes.Black, tabRight, 540)
        e.Graphics.DrawString(Label10.Text, ReportDataFont, Brushes.Black, tabLeft, 560)
        e.Graphics.DrawString(TextBox7.Text, ReportDataFont, Brushes.Black, tabRight, 560)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' The document is attached before the dialog opens, so the printer the user picks applies
        ' to PrintDocument1. HasMorePages is never set, so the report is one page.
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub

End Class
