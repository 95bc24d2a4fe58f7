' Computes either the surface temperature for a given insulation thickness or the minimum
' insulation thickness for a given surface temperature, and prints the inputs with the result. Two
' check boxes act as mutually exclusive choices that set the Calc field and relabel the shared
' input and result boxes, and Button1 then dispatches on Calc. The calculation methods copy the
' two temperatures and the two combo-box values from the controls into shared variables, which the
' load handler reads back into the text boxes when the form loads. Leave and selection handlers
' validate single fields as they are edited.
Imports System.Threading

Public Class TempSup_sup
    ''' <summary>
    ''' Written only by the two check-box handlers and read by Button1_Click to choose between
    ''' CalcTempSuper and CalcSpessIsol.
    ''' </summary>
    Dim Calc As Utils.CalcType

    Private Sub TempSup_sup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = Taria
        TextBox3.Text = Tfluido
    End Sub

    Protected Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        ' A failed conversion is skipped, so temp keeps NaN and that is what ValidateData
        ' receives; on rejection the box is emptied, which later makes the mandatory-field check
        ' in the calculation methods fail.
        On Error Resume Next
        Dim temp As Single = Single.NaN
        temp = CSng(TextBox1.Text)
        If ValidateData(temp, MinTempAmb, MaxTempAmb, ErrorTempAmb) = True Then
            TextBox1.Text = temp
        Else
            TextBox1.Text = ""
        End If
    End Sub

    Protected Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        ' Same pattern as TextBox1_Leave, checked against MinTempFl and MaxTempFl instead.
        On Error Resume Next
        Dim temp As Single = Single.NaN
        temp = CSng(TextBox3.Text)
        If ValidateData(temp, MinTempFl, MaxTempFl, ErrorTempFl) = True Then
            TextBox3.Text = temp
        Else
            TextBox3.Text = ""
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        Dim temp As Single
        ' Val reads only the leading number and always takes a period as the decimal separator, so
        ' "12,5" becomes 12 here, while the calculation methods replace the comma first and get
        ' 12.5; only a change of selected item runs this check, not typed text.
        temp = Val(ComboBox1.Text)
        If ValidateData(temp, MinAddut, MaxAddut, ErrorAddut) = True Then
            ComboBox1.Text = temp
        Else
            ComboBox1.Text = ""
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        On Error Resume Next
        Dim temp As Single
        temp = Val(ComboBox2.Text)
        ' Both bounds are exclusive, so a value equal to MinAddutInt or MaxAddutInt is rejected,
        ' and this handler shows the message itself.
        If temp > MinAddutInt And temp < MaxAddutInt Then
            ComboBox2.Text = temp
        Else
            MessageBox.Show(ErrorAddutInt, ErrorCaption, MessageBoxButtons.OK)
            ComboBox2.Text = ""
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            ' Clearing CheckBox2 when it was checked raises its CheckedChanged, which runs
            ' UpdateCalcLabels once before this handler sets Calc and runs it again; if it was
            ' already clear, no event fires.
            CheckBox2.Checked = False
            Calc = Utils.CalcType.CT_TempSuper
        ElseIf CheckBox2.Checked = True Then
            Calc = Utils.CalcType.CT_SpessIsol
        Else
            Calc = Utils.CalcType.CT_None
        End If
        UpdateCalcLabels(Calc)
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CheckBox1.Checked = False
            Calc = Utils.CalcType.CT_SpessIsol
        ElseIf CheckBox1.Checked = True Then
            Calc = Utils.CalcType.CT_TempSuper
        Else
            Calc = Utils.CalcType.CT_None
        End If
        UpdateCalcLabels(Calc)
    End Sub

    Private Sub UpdateCalcLabels(ByVal Calc As Utils.CalcType)
        ' Both boxes are cleared because their meanings swap between modes: thickness is the input
        ' for CT_TempSuper and the result for CT_SpessIsol.
        TextBox5_Input.Clear()
        TextBox6_Result.Clear()

        Select Case Calc
            Case Utils.CalcType.CT_None
                Label7_Input.Visible = False
                Label8_Result.Visible = False
            Case Utils.CalcType.CT_TempSuper
                ' Only the exact culture names "it-IT" and "en" set the text; under any other
                ' culture the labels keep their previous text but are still made visible.
                If Thread.CurrentThread.CurrentCulture.Name = "it-IT" Then
                    Label7_Input.Text = "Spessore minimo isolante (mm)"
                    Label8_Result.Text = "Temperatura superficiale (°C)"
                ElseIf Thread.CurrentThread.CurrentCulture.Name = "en" Then
                    Label7_Input.Text = "Minimum insulation thickness (mm)"
                    Label8_Result.Text = "Surface temperature (°C)"
                End If
                Label7_Input.Visible = True
                Label8_Result.Visible = True
            Case Utils.CalcType.CT_SpessIsol
                If Thread.CurrentThread.CurrentCulture.Name = "it-IT" Then
                    Label7_Input.Text = "Temperatura superficiale (°C)"
                    Label8_Result.Text = "Spessore minimo isolante (mm)"
                ElseIf Thread.CurrentThread.CurrentCulture.Name = "en" Then
                    Label7_Input.Text = "Surface temperature (°C)"
                    Label8_Result.Text = "Minimum insulation thickness (mm)"
                End If
                Label7_Input.Visible = True
                Label8_Result.Visible = True
        End Select
    End Sub

    Protected Sub CalcSpessIsol()
        Dim temp As Single
        Dim res As Single

        If IsNumeric(TextBox5_Input.Text) Then 'If textbox5 holds a number
            ' Implicit string to Single conversion; text that is not a number never reaches it.
            temp = TextBox5_Input.Text
            ' When ValidateData returns False the method ends without computing anything.
            If ValidateData(temp, MinTempSup, MaxTempSup, ErrorTempSup) = True Then
                TextBox5_Input.Text = temp
                If TextBox1.Text <> "" And TextBox3.Text <> "" And ComboBox1.Text <> "" And ComboBox2.Text <> "" Then
                    ' Field values are stored in the shared variables before computing, so
                    ' TempSup_sup_Load shows these temperatures again; commas become periods
                    ' because Val reads only a period as decimal separator.
                    Taria = TextBox1.Text
                    Tfluido = TextBox3.Text
                    Adduttanza = Val(ComboBox1.Text.Replace(",", "."))
                    AdduttanzaInt = Val(ComboBox2.Text.Replace(",", "."))

                    ' lambda is passed on only after CalcLambda has run with the two temperatures
                    ' just stored.
                    CalcLambda(Taria, Tfluido)
                    res = SpTempSup(AdduttanzaInt, Adduttanza, lambda, Tfluido, Taria, temp)

                    ' Above 500 mm the result box is emptied, so no earlier result stands beside
                    ' these inputs.
                    If res <= MaxSpess Then 'otherwise the result is not meaningful
                        ' Unlike CalcTempSuper, the thickness is shown without a rounding format.
                        TextBox6_Result.Text = res
                    Else
                        TextBox6_Result.Text = ""
                        MessageBox.Show(ErrorSpess, ErrorCaption, MessageBoxButtons.OK)
                    End If
                Else
                    MessageBox.Show(ErrorMandParams, ErrorCaption, MessageBoxButtons.OK)
                End If
            End If
        Else
            MessageBox.Show(ErrorInputTemp, ErrorCaption, MessageBoxButtons.OK)
        End If
    End Sub

    Protected Sub CalcTempSuper()
        Dim temp As Single

        If IsNumeric(TextBox5_Input.Text) Then 'If textbox5 holds a number
            temp = TextBox5_Input.Text
            ' Both thickness bounds are exclusive, whereas CalcSpessIsol accepts a result equal to
            ' MaxSpess.
            If temp > MinSpessIs And temp < MaxSpess Then
                TextBox5_Input.Text = temp
                If TextBox1.Text <> "" And TextBox3.Text <> "" And ComboBox1.Text <> "" And ComboBox2.Text <> "" Then
                    Taria = TextBox1.Text
                    Tfluido = TextBox3.Text
                    Adduttanza = Val(ComboBox1.Text.Replace(",", "."))
                    AdduttanzaInt = Val(ComboBox2.Text.Replace(",", "."))

                    CalcLambda(Taria, Tfluido)
                    TextBox6_Result.Text = TempSup(AdduttanzaInt, Adduttanza, lambda, temp, Tfluido, Taria)
                    ' The result is read back from the box and rewritten with two decimals in the
                    ' current culture, e.g. 45.678 becomes 45.68, or 45,68 under it-IT.
                    TextBox6_Result.Text = String.Format("{0:N2}", CSng(TextBox6_Result.Text))

                Else
                    MessageBox.Show(ErrorMandParams, ErrorCaption, MessageBoxButtons.OK)
                End If
            Else
                MessageBox.Show(ErrorSpess, ErrorCaption, MessageBoxButtons.OK)
            End If
        Else
            MessageBox.Show(ErrorInputSpess, ErrorCaption, MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' With neither check box ticked only an error message is shown.
        Select Case Calc
            Case Utils.CalcType.CT_None
                MessageBox.Show(ErrorCalcType, ErrorCaption, MessageBoxButtons.OK)
            Case Utils.CalcType.CT_TempSuper
                CalcTempSuper()    'temp superf = f(spes.isol.)
            Case Utils.CalcType.CT_SpessIsol
                CalcSpessIsol()    'spess.isol. = f(temp superf.)
        End Select
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        PrintHeader(e)
        ' Rows sit at fixed vertical positions 20 units apart from 390 to 470, then at 500 and
        ' 520; labels go at tabLeft and values at tabRight, Label9 has no value, and HasMorePages
        ' is never set, so one page prints.
        e.Graphics.DrawString(Me.Text, ReportLabelFont, Brushes.Black, tabLeft, startBody)
        e.Graphics.DrawString(Me.Label2.Text, ReportDataFont, Brushes.Black, tabLeft, 390)
        e.Graphics.DrawString(Me.TextBox1.Text, ReportDataFont, Brushes.Black, tabRight, 390)
        e.Graphics.DrawString(Me.Label4.Text, ReportDataFont, Brushes.Black, tabLeft, 410)
        e.Graphics.DrawString(Me.TextBox3.Text, ReportDataFont, Brushes.Black, tabRight, 410)
        e.Graphics.DrawString(Me.Label6.Text, ReportDataFont, Brushes.Black, tabLeft, 430)
        e.Graphics.DrawString(Me.ComboBox1.Text, ReportDataFont, Brushes.Black, tabRight, 430)
        e.Graphics.DrawString(Me.Label5.Text, ReportDataFont, Brushes.Black, tabLeft, 450)
        e.Graphics.DrawString(Me.ComboBox2.Text, ReportDataFont, Brushes.Black, tabRight, 450)
        e.Graphics.DrawString(Me.Label7_Input.Text, ReportDataFont, Brushes.Black, tabLeft, 470)
        e.Graphics.DrawString(Me.TextBox5_Input.Text, ReportDataFont, Brushes.Black, tabRight, 470)
        e.Graphics.DrawString(Me.Label9.Text, ReportDataFont, Brushes.Black, tabLeft, 500)
        e.Graphics.DrawString(Me.Label8_Result.Text, ReportDataFont, Brushes.Black, tabLeft, 520)
        e.Graphics.DrawString(Me.TextBox6_Result.Text, ReportDataFont, Brushes.Black, tabRight, 520)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Assigning the document before showing the dialog lets the chosen printer settings apply
        ' to PrintDocument1; Print then raises PrintDocument1_PrintPage, which draws whatever the
        ' controls currently hold.
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub
End Class
