Public Class TempCong_tubi
    Private Calc As Utils.CalcType

    Private Sub TempCong_tubi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Values stored by the last calculation are shown again when the form is reopened.
        TextBox1.Text = tariaf
        TextBox3.Text = Tfluido
    End Sub

    Protected Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        On Error Resume Next
        ' Leaving the box parses the text and writes the parsed value back, so the box shows the
        ' number that will be used. Air must be at or below 0 to be accepted.
        Dim value As Single = TextBox1.Text
        If Utils.ValidateData(value, Utils.MinTempAmbCong, Utils.MaxTempAmbCong, Utils.ErrorTempAmb) Then
            TextBox1.Text = value
        Else
            TextBox1.Text = ""
        End If
    End Sub

    Protected Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        On Error Resume Next
        Dim value As Single = Single.NaN
        value = TextBox3.Text
        ' The fluid temperature may lie between -200 and 200.
        If Utils.ValidateData(value, Utils.MinTempFl, Utils.MaxTempFl, Utils.ErrorTempFl) Then
            TextBox3.Text = value
        Else
            TextBox3.Text = ""
        End If
    End Sub

    Protected Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        On Error Resume Next
        Dim value As Single = TextBox4.Text
        ' The diameter is in millimetres, from 0 to 500.
        If Utils.ValidateData(value, Utils.MinDiam, Utils.MaxDiam, Utils.ErrorDiam) Then
            TextBox4.Text = value
        Else
            TextBox4.Text = ""
        End If
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        ' Val reads only the leading number of the text, with a dot as decimal separator, so
        ' trailing units in an item do not block parsing.
        Dim value As Single = Val(ComboBox1.Text)
        If Utils.ValidateData(value, Utils.MinAddut, Utils.MaxAddut, Utils.ErrorAddut) Then
            ComboBox1.Text = value
        Else
            ComboBox1.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' The two boxes act as a pair: checking one unchecks the other, which fires its handler; that
    ''' handler sees this box checked and sets the same mode. With both unchecked the mode is
    ''' CT_None.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            CheckBox2.Checked = False
            Calc = Utils.CalcType.CT_Tempo
        ElseIf CheckBox2.Checked = True Then
            Calc = Utils.CalcType.CT_SpessIsol
        Else
            Calc = Utils.CalcType.CT_None
        End If
        UpdateCalcLabels(Calc)
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CheckBox1.Checked = False
            Calc = Utils.CalcType.CT_SpessIsol
        ElseIf CheckBox1.Checked = True Then
            Calc = Utils.CalcType.CT_Tempo
        Else
            Calc = Utils.CalcType.CT_None
        End If
        UpdateCalcLabels(Calc)
    End Sub

    ''' <summary>
    ''' Input and result are cleared because the same boxes change meaning between modes.
    ''' </summary>
    Private Sub UpdateCalcLabels(ByVal Calc As Utils.CalcType)
        TextBox5_Input.Clear()
        TextBox6_Result.Clear()

        Select Case Calc
            Case Utils.CalcType.CT_None
                Label7_Input.Visible = False
                Label8_Result.Visible = False

            Case Utils.CalcType.CT_Tempo
                ' Only the culture names "it-IT" and "en" change this label; any other culture
                ' keeps the label's last text.
                If Threading.Thread.CurrentThread.CurrentCulture.Name = "it-IT" Then
                    Label7_Input.Text = "Spessore minimo isolante (mm)"
                ElseIf Threading.Thread.CurrentThread.CurrentCulture.Name = "en" Then
                    Label7_Input.Text = "Minimum insulation thickness (mm)"
                End If
                Label7_Input.Visible = True
                Label8_Result.Text = "Tempo (h)"
                Label8_Result.Visible = True

            Case Utils.CalcType.CT_SpessIsol
                Label7_Input.Text = "Tempo (h)"
                Label7_Input.Visible = True
                If Threading.Thread.CurrentThread.CurrentCulture.Name = "it-IT" Then
                    Label8_Result.Text = "Spessore minimo isolante (mm)"
                ElseIf Threading.Thread.CurrentThread.CurrentCulture.Name = "en" Then
                    Label8_Result.Text = "Minimum insulation thickness (mm)"
                End If
                Label8_Result.Visible = True

        End Select

    End Sub

    Protected Sub CalcSpessIsol()
        'VALUTARE LO SPESSORE MINIMO DI MATERIALE ISOLANTE O LA DURATA NECESSARIA DI SOSTA PER IL BLOCCAGGIO
        Dim DispCong, Disp, Tempo, Spessore As Single
        ' The requested time must be a number above 0 and below 120 hours. The other four fields
        ' must be non-empty.
        If IsNumeric(TextBox5_Input.Text) Then
            Tempo = TextBox5_Input.Text
            If Tempo > Utils.MinTempo And Tempo < Utils.MaxTempo Then
                TextBox5_Input.Text = Tempo
                If TextBox1.Text <> "" And TextBox3.Text <> "" And TextBox4.Text <> "" And ComboBox1.Text <> "" Then
                    tariaf = TextBox1.Text
                    Tfluido = TextBox3.Text
                    Diametro = TextBox4.Text
                    Adduttanza = Val(ComboBox1.Text.Replace(",", "."))
                    Dim VolAcqua As Single
                    ' Water volume per metre of pipe: a 20 mm pipe gives 0.01^2 * 3.1415 =
                    ' 0.000314 m3, about 0.314 kg.
                    VolAcqua = ((Diametro / 1000) / 2) ^ 2 * 3.1415 * 1
                    'Volume d'acqua contenuto in 1 metro di tubo (m3)
                    Call CalcLambda(tariaf, Tfluido)
                    Spessore = 0.5
                    ' The thickness is tried from 0.5 in steps of 0.5 up to 500, and the first one
                    ' whose total time exceeds the requested time is kept.
                    Do
                        Disp = DispTubi(999, lambda, Adduttanza, Diametro, Spessore, tariaf, Tfluido)
                        'calcola la dispersione prevista
                        DispCong = DispTubi(999, lambda, Adduttanza, Diametro, Spessore, tariaf, 0)
                        'calcola lo spessore di isolante che soddisfi le condizioni
                        'R25 = 4186 J/kg°C
                        '   1 m^3 = 1000 kg
                        '   333500J per fondere 1 Kg di acqua
                        'R26 , tempo per fondere 1 metro di tubo (esternamente isolato)
                        'H27, tempo totale = somma dei due tempi precedenti
                        If Tempo < ((TempoCad(Disp, 4186S, 1000S, VolAcqua, tariaf, Tfluido, 0) / 3600) + (VolAcqua * 1000 * 333500.0 * 0.2 / DispCong / 3600)) Then
                            'se il tempo totale supera il tempo assegnato, esci dal ciclo
                            Exit Do
                        End If

                        ' The second term is the latent heat of a fifth of the water mass divided
                        ' by DispCong, in hours. For 0.314 kg: 0.314 * 333500 * 0.2 = about 20950,
                        ' then / DispCong / 3600.
                        Spessore = Spessore + 0.5

                    Loop While Spessore <= Utils.MaxSpess
                    If Spessore <= Utils.MaxSpess Then
                        TextBox6_Result.Text = Spessore
                    Else
                        TextBox6_Result.Text = ""
                        MessageBox.Show(Utils.ErrorSpess, Utils.ErrorCaption, MessageBoxButtons.OK)
                    End If
                Else
                    MessageBox.Show(Utils.ErrorMandParams, Utils.ErrorCaption, MessageBoxButtons.OK)
                End If
            Else
                MessageBox.Show(Utils.ErrorTempo, Utils.ErrorCaption, MessageBoxButtons.OK)
            End If
        Else
            MessageBox.Show(Utils.ErrorInputTempo, Utils.ErrorCaption, MessageBoxButtons.OK)
        End If
    End Sub

    Protected Sub CalcTempo()
        'VALUTARE LO SPESSORE MINIMO DI MATERIALE ISOLANTE O LA DURATA NECESSARIA DI SOSTA PER IL BLOCCAGGIO
        Dim Disp, TempoC, Spessore, VolAcqua As Single
        If IsNumeric(TextBox5_Input.Text) Then
            Spessore = TextBox5_Input.Text
            ' The thickness must be above 0 and below 500 mm.
            If Spessore > Utils.MinSpessIs And Spessore < Utils.MaxSpess Then
                TextBox5_Input.Text = Spessore
                If TextBox1.Text <> "" And TextBox3.Text <> "" And TextBox4.Text <> "" And ComboBox1.Text <> "" Then
                    tariaf = TextBox1.Text
                    Tfluido = TextBox3.Text
                    Diametro = TextBox4.Text
                    Adduttanza = Val(ComboBox1.Text.Replace(",", "."))
                    ' CalcLambda runs with the current temperatures before lambda is passed to
                    ' DispTubi.
                    Call CalcLambda(tariaf, Tfluido)
                    'calcola la conducibilità del materiale isolante (in lambda)
                    Disp = DispTubi(999, lambda, Adduttanza, Diametro, Spessore, tariaf, Tfluido)
                    VolAcqua = ((Diametro / 1000) / 2) ^ 2 * 3.1415 * 1
                    'Volume d'acqua contenuto in 1 metro di tubo (m3)
                    'R25 = 4186 J/kg°C
                    '   1 m3 = 1000 kg
                    '   333500J per fondere 1 Kg di acqua
                    '   1 litro circa 1 Kg
                    'R26 è il tempo per fondere 1 metro di tubo (esternamente isolato)
                    ' R27 = R26/3600 ore
                    TempoC = TempoCad(Disp, 4186S, 1000S, VolAcqua, tariaf, Tfluido, 0)
                    ' TempoCad gives seconds; dividing by 3600 turns them into hours before the
                    ' freezing time is added.
                    TempoC = TempoC / 3600
                    'R28= Secondo il nostro file excel corrisponde al tempo necessario per raggiungere
                    'le temperature corrispondenti alla soglia di congelamento cui si trovano la maggior parte
                    'le condotte idriche nell'ambiente reale
                    Disp = DispTubi(999, lambda, Adduttanza, Diametro, Spessore, tariaf, 0)
                    ' The second DispTubi call uses 0 as fluid temperature for the freezing phase,
                    ' added to the cooling time.
                    TempoC = TempoC + VolAcqua * 1000 * 333500.0 * 0.2 / Disp / 3600
                    ' Two decimals with grouping, so 1234.5 shows as 1,234.50 in a culture with
                    ' comma grouping.
                    TextBox6_Result.Text = Format(TempoC, "##,##0.00")
                Else
                    MessageBox.Show(Utils.ErrorMandParams, Utils.ErrorCaption, MessageBoxButtons.OK)
                End If
            Else
                MessageBox.Show(Utils.ErrorSpess, Utils.ErrorCaption, MessageBoxButtons.OK)
            End If
        Else
            MessageBox.Show(Utils.ErrorInputSpess, Utils.ErrorCaption, MessageBoxButtons.OK)
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Select Case Calc
            Case Utils.CalcType.CT_None
                MessageBox.Show(Utils.ErrorCalcType, Utils.ErrorCaption, MessageBoxButtons.OK)
            Case Utils.CalcType.CT_Tempo
                Call CalcTempo()
            Case Utils.CalcType.CT_SpessIsol
                Call CalcSpessIsol()

        End Select
    End Sub

    ''' <summary>
    ''' One page only; labels sit at x=100 and values at x=450, 20 units per row.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Print Header
        Utils.PrintHeader(e)

        ' Print Body
        e.Graphics.DrawString(Me.Text, Utils.ReportLabelFont, Brushes.Black, Utils.tabLeft, Utils.startBody)

        e.Graphics.DrawString(Me.Label2.Text, Utils.ReportDataFont, Brushes.Black, Utils.tabLeft, 390)
        e.Graphics.DrawString(Me.TextBox1.Text, Utils.ReportDataFont, Brushes.Black, Utils.tabRight, 390)
        e.Graphics.DrawString(Me.Label4.Text, Utils.ReportDataFont, Brushes.Black, Utils.tabLeft, 410)
        e.Graphics.DrawString(Me.TextBox3.Text, Utils.ReportDataFont, Brushes.Black, Utils.tabRight, 410)
        e.Graphics.DrawString(Me.Label6.Text, Utils.ReportDataFont, Brushes.Black, Utils.tabLeft, 430)
        e.Graphics.DrawString(Me.ComboBox1.Text, Utils.ReportDataFont, Brushes.Black, Utils.tabRight, 430)
        e.Graphics.DrawString(Me.Label5.Text, Utils.ReportDataFont, Brushes.Black, Utils.tabLeft, 450)
        e.Graphics.DrawString(Me.TextBox4.Text, Utils.ReportDataFont, Brushes.Black, Utils.tabRight, 450)
        e.Graphics.DrawString(Me.Label7_Input.Text, Utils.ReportDataFont, Brushes.Black, Utils.tabLeft, 470)
        e.Graphics.DrawString(Me.TextBox5_Input.Text, Utils.ReportDataFont, Brushes.Black, Utils.tabRight, 470)

        e.Graphics.DrawString(Me.Label9.Text, Utils.ReportDataFont, Brushes.Black, Utils.tabLeft, 500)
        e.Graphics.DrawString(Me.Label8_Result.Text, Utils.ReportDataFont, Brushes.Black, Utils.tabLeft, 520)
        e.Graphics.DrawString(Me.TextBox6_Result.Text, Utils.ReportDataFont, Brushes.Black, Utils.tabRight, 520)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The document is attached before the dialog opens so the chosen printer settings apply to
        ' it, and printing happens only on OK.
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub
End Class
