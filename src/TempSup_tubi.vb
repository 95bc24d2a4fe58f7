''' <summary>
''' Windows form that computes either the surface temperature of an insulated pipe from an
''' insulation thickness, or the insulation thickness from a surface temperature, based on ambient
''' and fluid temperature, diameter and Adduttanza. Two check boxes choose the mode and store it in
''' Calc, which Button1_Click reads to pick CalcTempSuper or CalcSpessIsol. Each input is
''' range-checked with ValidateData when focus leaves it. Each calculation writes the parsed inputs
''' into the shared Taria, Tfluido, Diametro and Adduttanza, then calls CalcLambda before passing
''' lambda to the formula. The print handler lays the current field texts out on a report page.
''' </summary>
Public Class TempSup_tubi
    ''' <summary>
    ''' The selected calculation mode. Only the two check box handlers set it, and Button1_Click and
    ''' UpdateCalcLabels act on it.
    ''' </summary>
    Dim Calc As CalcType

    Private Sub TempSup_tubi_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Taria and Tfluido are overwritten by each successful calculation, so reopening the form
        ' shows the temperatures last used.
        TextBox1.Text = Taria
        TextBox3.Text = Tfluido
    End Sub

    Protected Sub TextBox1_Leave(sender As Object, e As System.EventArgs) Handles TextBox1.Leave
        ' If the text is not numeric, tmp stays NaN, which ValidateData rejects.
        On Error Resume Next
        ' An empty field is left empty without calling ValidateData, unlike TextBox3 and TextBox4.
        If TextBox1.Text <> "" Then
            Dim tmp As Single = Single.NaN
            tmp = CSng(TextBox1.Text)

            If ValidateData(tmp, MinTempAmb, MaxTempAmb, ErrorTempAmb) Then
                ' Writes the field back from the parsed Single, so the text shows the value that
                ' was accepted.
                TextBox1.Text = tmp
            Else
                TextBox1.Text = ""
            End If
        End If
    End Sub

    Protected Sub TextBox3_Leave(sender As Object, e As System.EventArgs) Handles TextBox3.Leave
        On Error Resume Next
        Dim tmp As Single = Single.NaN
        ' There is no empty check here: an empty field makes CSng fail, so tmp stays NaN and goes
        ' to ValidateData.
        tmp = CSng(TextBox3.Text)

        If ValidateData(tmp, MinTempFl, MaxTempFl, ErrorTempFl) Then
            TextBox3.Text = tmp
        Else
            TextBox3.Text = ""
        End If
    End Sub

    Protected Sub TextBox4_Leave(sender As Object, e As System.EventArgs) Handles TextBox4.Leave
        On Error Resume Next
        ' tmp is declared and converted in one statement, so if CSng fails, Resume Next leaves tmp
        ' at 0 rather than NaN, and 0 is what gets range-checked.
        Dim tmp As Single = CSng(TextBox4.Text)

        If ValidateData(tmp, MinDiam, MaxDiam, ErrorDiam) Then
            TextBox4.Text = tmp
        Else
            TextBox4.Text = ""
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        ' Val reads only the leading number and takes "." as the decimal point, so "12.5 W" gives
        ' 12.5 and "8,5" gives 8.
        Dim tmp As Single = Val(ComboBox1.Text)

        If ValidateData(tmp, MinAddut, MaxAddut, ErrorAddut) Then
            ComboBox1.Text = tmp
        Else
            ComboBox1.Text = ""
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Unchecking CheckBox2 here raises its own CheckedChanged. That handler sees CheckBox1
        ' checked and also sets CT_TempSuper, so the two boxes act as a mutually exclusive pair
        ' and UpdateCalcLabels runs twice. With both unchecked the mode is CT_None.
        If CheckBox1.Checked Then
            CheckBox2.Checked = False
            Calc = CalcType.CT_TempSuper
        ElseIf CheckBox2.Checked Then
            Calc = CalcType.CT_SpessIsol
        Else
            Calc = CalcType.CT_None
        End If

        UpdateCalcLabels(Calc)
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then
            CheckBox1.Checked = False
            Calc = CalcType.CT_SpessIsol
        ElseIf CheckBox1.Checked Then
            Calc = CalcType.CT_TempSuper
        Else
            Calc = CalcType.CT_None
        End If

        UpdateCalcLabels(Calc)
    End Sub

    ''' <summary>
    ''' Clears both boxes because the meaning of the input and result swaps between modes. The label
    ''' text changes only when the culture name is exactly "it-IT" or "en"; "en-US", for instance,
    ''' keeps whatever text the labels already have.
    ''' </summary>
    Private Sub UpdateCalcLabels(Calc As CalcType)
        ' Pulisce le textbox
        TextBox5_Input.Clear()
        TextBox6_Result.Clear()

        Select Case Calc
            Case CalcType.CT_None
                Label7_Input.Visible = False
                Label8_Result.Visible = False

            Case CalcType.CT_TempSuper
                If System.Threading.Thread.CurrentThread.CurrentCulture.Name = "it-IT" Then
                    Label7_Input.Text = "Spessore minimo isolante (mm)"
                    Label8_Result.Text = "Temperatura superficiale (°C)"
                ElseIf System.Threading.Thread.CurrentThread.CurrentCulture.Name = "en" Then
                    Label7_Input.Text = "Minimum insulation thickness (mm)"
                    Label8_Result.Text = "Surface temperature (°C)"
                End If
                Label7_Input.Visible = True
                Label8_Result.Visible = True

            Case CalcType.CT_SpessIsol
                If System.Threading.Thread.CurrentThread.CurrentCulture.Name = "it-IT" Then
                    Label7_Input.Text = "Temperatura superficiale (°C)"
                    Label8_Result.Text = "Spessore minimo isolante (mm)"
                ElseIf System.Threading.Thread.CurrentThread.CurrentCulture.Name = "en" Then
                    Label7_Input.Text = "Surface temperature (°C)"
                    Label8_Result.Text = "Minimum insulation thickness (mm)"
                End If
                Label7_Input.Visible = True
                Label8_Result.Visible = True

        End Select
    End Sub

    Protected Sub CalcSpessIsol()
        Dim spessIsol As Single
        Dim tempsup As Single

        ' IsNumeric is checked first so that the implicit string-to-Single assignment below cannot
        ' throw.
        If IsNumeric(TextBox5_Input.Text) Then
            tempsup = TextBox5_Input.Text
            If ValidateData(tempsup, MinTempSup, MaxTempSup, ErrorTempSup) Then
                TextBox5_Input.Text = tempsup
                ' All four inputs must be non-empty; fields cleared by their Leave handlers after
                ' failing validation fail here.
                If TextBox1.Text <> "" And TextBox3.Text <> "" And TextBox4.Text <> "" And ComboBox1.Text <> "" Then
                    Taria = TextBox1.Text
                    Tfluido = TextBox3.Text
                    Diametro = TextBox4.Text
                    ' Val only accepts "." as decimal separator, so "7,5" becomes "7.5" and gives
                    ' 7.5 instead of 7.
                    Adduttanza = Val(ComboBox1.Text.Replace(",", "."))
                    ' CalcLambda is called before lambda is passed on, with the same temperatures
                    ' just stored.
                    CalcLambda(Taria, Tfluido)
                    spessIsol = SpTempSupTubi(Diametro, Taria, tempsup, Tfluido, lambda, Adduttanza)

                    ' A computed thickness above MaxSpess is not shown; the result box is cleared
                    ' and ErrorSpess is displayed.
                    If spessIsol <= MaxSpess Then
                        TextBox6_Result.Text = spessIsol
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
        Dim spess As Single

        If IsNumeric(TextBox5_Input.Text) Then
            spess = TextBox5_Input.Text
            If ValidateData(spess, MinSpessIs, MaxSpess, ErrorSpess) Then
                TextBox5_Input.Text = spess
                If TextBox1.Text <> "" And TextBox3.Text <> "" And TextBox4.Text <> "" And ComboBox1.Text <> "" Then
                    Taria = TextBox1.Text
                    Tfluido = TextBox3.Text
                    Diametro = TextBox4.Text
                    Adduttanza = Val(ComboBox1.Text.Replace(",", "."))
                    CalcLambda(Taria, Tfluido)

                    TextBox6_Result.Text = TempSupTubi(Tfluido, Taria, 999, Adduttanza, lambda, Diametro, spess) 'format in base al culture info
                    ' The result text is parsed back with CSng and reformatted to two decimals in
                    ' the current culture, so 35.678 shows as "35.68", or "35,68" under it-IT.
                    TextBox6_Result.Text = String.Format("{0:N2}", CSng(TextBox6_Result.Text))
                Else
                    MessageBox.Show(ErrorMandParams, ErrorCaption, MessageBoxButtons.OK)
                End If
            Else
                ' Unlike CalcSpessIsol, a failed range check here also shows ErrorSpess.
                MessageBox.Show(ErrorSpess, ErrorCaption, MessageBoxButtons.OK)
            End If
        Else
            MessageBox.Show(ErrorInputSpess, ErrorCaption, MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' With CT_None no calculation runs and ErrorCalcType is shown instead.
        Select Case Calc
            Case CalcType.CT_None
                MessageBox.Show(ErrorCalcType, ErrorCaption, MessageBoxButtons.OK)

            Case CalcType.CT_TempSuper
                CalcTempSuper()

            Case CalcType.CT_SpessIsol
                CalcSpessIsol()

        End Select
    End Sub

    ''' <summary>
    ''' Prints each label at tabLeft with its value at tabRight on fixed rows from 390 to 520.
    ''' Label9 has no value beside it, and the rows come straight from the controls, so printing
    ''' before calculating leaves the result empty.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        'print the header
        PrintHeader(e)

        'print title
        e.Graphics.DrawString(Text, ReportLabelFont, Brushes.Black, tabLeft, startBody)
        e.Graphics.DrawString(Label2.Text, ReportDataFont, Brushes.Black, tabLeft, 390)
        e.Graphics.DrawString(TextBox1.Text, ReportDataFont, Brushes.Black, tabRight, 390)
        e.Graphics.DrawString(Label4.Text, ReportDataFont, Brushes.Black, tabLeft, 410)
        e.Graphics.DrawString(TextBox3.Text, ReportDataFont, Brushes.Black, tabRight, 410)
        e.Graphics.DrawString(Label6.Text, ReportDataFont, Brushes.Black, tabLeft, 430)
        e.Graphics.DrawString(ComboBox1.Text, ReportDataFont, Brushes.Black, tabRight, 430)
        e.Graphics.DrawString(Label5.Text, ReportDataFont, Brushes.Black, tabLeft, 450)
        e.Graphics.DrawString(TextBox4.Text, ReportDataFont, Brushes.Black, tabRight, 450)
        e.Graphics.DrawString(Label7_Input.Text, ReportDataFont, Brushes.Black, tabLeft, 470)
        e.Graphics.DrawString(TextBox5_Input.Text, ReportDataFont, Brushes.Black, tabRight, 470)
        e.Graphics.DrawString(Label9.Text, ReportDataFont, Brushes.Black, tabLeft, 500)
        e.Graphics.DrawString(Label8_Result.Text, ReportDataFont, Brushes.Black, tabLeft, 520)
        e.Graphics.DrawString(TextBox6_Result.Text, ReportDataFont, Brushes.Black, tabRight, 520)
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Binding the document before showing the dialog makes the printer chosen in the dialog
        ' apply to PrintDocument1 when Print runs.
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub
End Class
