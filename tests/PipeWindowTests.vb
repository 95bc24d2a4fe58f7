''' <summary>
''' UI tests for the pipe windows: anti-condensation, surface temperature, heat loss per metre and
''' freezing time. Each test opens its window through the main menu, fills the inputs, presses the
''' calculate button, and checks the results and the messages caught by Ui.Messages. The tests also
''' check that leaving an input box validates only that box and leaves the shared air temperature in
''' Calcoli unchanged.
''' </summary>
Public Class PipeWindowTests

    <Fact>
    Public Sub AntiCondensationGivesTheDewPointAndTheMinimumThickness()
        Ui.Run(Sub()
                   Ui.OpenForm(Of Form1)().AnticondensaToolStripMenuItem1.PerformClick()
                   Dim f = Ui.OpenForm(Of AntiCond_tubi)()
                   f.TextBox1.Text = "25" : f.TextBox2.Text = "70" : f.TextBox3.Text = "5" : f.TextBox4.Text = "30"
                   f.ComboBox1.SelectedIndex = 1
                   Assert.Equal("9", f.ComboBox1.Text)
                   ' An empty message list shows that every input was accepted.
                   Assert.Empty(Ui.Messages(Sub() f.Button1.PerformClick()))
                   Assert.InRange(CDbl(f.TextBox5.Text), 19.1, 19.2)
                   Dim s = CSng(f.TextBox6.Text)
                   Assert.InRange(s, 3, 15)
                   ' At the computed thickness, using the lambda the form left, the pipe surface
                   ' must reach the dew point within 0.05.
                   Assert.Equal(19.14, TempSupTubi(5, 25, 999, 9, lambda, 30, s), 0.05)

                   f.TextBox4.Text = ""
                   ' A blank diameter alone is enough to block the calculation.
                   Assert.Equal({"Enter all data"}, Ui.Messages(Sub() f.Button1.PerformClick()))

                   ' Leaving the fluid and diameter boxes keeps the stored air temperature; text
                   ' that is not a number is refused, not taken as 0.
                   f.TextBox4.Text = "30"
                   ' Each Focus call fires the Leave handler of the box it moves away from;
                   ' afterwards Taria must still be 25.
                   f.TextBox3.Focus() : f.TextBox4.Focus() : f.TextBox1.Focus()
                   Assert.Equal(25.0F, Taria)
                   f.TextBox1.Text = "abc"
                   Assert.Equal({"Ambient Temperature out of range"}, Ui.Messages(Sub() f.TextBox2.Focus()))
                   ' The refused text is cleared, not kept and not taken as 0.
                   Assert.Equal("", f.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SurfaceTemperatureFromThicknessAndThicknessFromSurfaceTemperature()
        Ui.Run(Sub()
                   Ui.OpenForm(Of Form1)().TemperaturaSuperficialeToolStripMenuItem.PerformClick()
                   Dim f = Ui.OpenForm(Of TempSup_tubi)()
                   f.TextBox1.Text = "20" : f.TextBox3.Text = "80" : f.TextBox4.Text = "60"
                   f.ComboBox1.SelectedIndex = 1
                   ' Neither calculation mode is ticked yet.
                   Assert.Equal({"Calculation Type non selected"}, Ui.Messages(Sub() f.Button1.PerformClick()))

                   f.CheckBox1.Checked = True
                   Assert.Equal("Minimum insulation thickness (mm)", f.Label7_Input.Text)
                   f.TextBox5_Input.Text = "30"
                   f.Button1.PerformClick()
                   Dim surface = CDbl(f.TextBox6_Result.Text)
                   Assert.InRange(surface, 20.5, 30)

                   f.CheckBox2.Checked = True
                   ' The two mode boxes exclude each other, and switching mode clears the old
                   ' result.
                   Assert.False(f.CheckBox1.Checked)
                   Assert.Equal("", f.TextBox6_Result.Text)
                   f.TextBox5_Input.Text = surface.ToString()
                   f.Button1.PerformClick()
                   Assert.Equal(30, CDbl(f.TextBox6_Result.Text), 0.1)

                   ' An input that is not a number asks for one in either mode.
                   f.TextBox5_Input.Text = "abc"
                   Assert.Equal({"Enter Surface Temperature"}, Ui.Messages(Sub() f.Button1.PerformClick()))
                   f.CheckBox1.Checked = True
                   f.TextBox5_Input.Text = "abc"
                   Assert.Equal({"Enter Insulation Thickness"}, Ui.Messages(Sub() f.Button1.PerformClick()))
               End Sub)
    End Sub

    <Fact>
    Public Sub HeatLossPerMetreAndForTheLength()
        Ui.Run(Sub()
                   Ui.OpenForm(Of Form1)().PerditaDiPotenzaToolStripMenuItem1.PerformClick()
                   Dim f = Ui.OpenForm(Of PerdPot_tubi)()
                   Assert.Equal("1", f.TextBox2.Text)
                   f.TextBox1.Text = "20" : f.TextBox3.Text = "80" : f.TextBox4.Text = "60" : f.TextBox6.Text = "30"
                   ' A length of 2.5 m replaces the default of 1 shown at load.
                   f.TextBox2.Text = "2.5"
                   f.ComboBox1.SelectedIndex = 1
                   f.Button1.PerformClick()
                   Dim perMetre = CDbl(f.TextBox5.Text)
                   Assert.InRange(perMetre, 5, 50)
                   ' The total must equal the length times the loss per metre, within 0.02.
                   Assert.Equal(2.5 * perMetre, CDbl(f.TextBox7.Text), 0.02)

                   ' Leaving the fluid box keeps the stored air temperature.
                   f.TextBox3.Focus() : f.TextBox4.Focus()
                   Assert.Equal(20.0F, Taria)
               End Sub)
    End Sub

    <Fact>
    Public Sub FreezingTimeFromThicknessAndThicknessFromTime()
        Ui.Run(Sub()
                   Ui.OpenForm(Of Form1)().TempoDiCongelamentoToolStripMenuItem1.PerformClick()
                   Dim f = Ui.OpenForm(Of TempCong_tubi)()
                   ' The freezing window opens with -5 in its air box, not the general ambient
                   ' default.
                   Assert.Equal("-5", f.TextBox1.Text)
                   f.TextBox1.Text = "-10" : f.TextBox3.Text = "15" : f.TextBox4.Text = "28"
                   f.ComboBox1.SelectedIndex = 2
                   f.CheckBox1.Checked = True
                   f.TextBox5_Input.Text = "158"
                   f.Button1.PerformClick()
                   Dim hours = CDbl(f.TextBox6_Result.Text)
                   ' A 158 mm layer gives a freezing time of 20 to 20.1 hours.
                   Assert.InRange(hours, 20, 20.1)

                   ' A time past 100 mm of insulation, and one that 500 mm does not reach.
                   f.CheckBox2.Checked = True
                   f.TextBox5_Input.Text = (hours - 0.01).ToString()
                   f.Button1.PerformClick()
                   ' A time slightly below the 158 mm result must round back to 158 mm.
                   Assert.Equal("158", f.TextBox6_Result.Text)
                   f.TextBox5_Input.Text = "40"
                   ' 40 hours is refused with the thickness-range message.
                   Assert.Equal({"Thickness out of range"}, Ui.Messages(Sub() f.Button1.PerformClick()))

                   ' Text that is not a number: the input asks for one in either mode, and the
                   ' fluid box refuses it.
                   f.TextBox5_Input.Text = "abc"
                   Assert.Equal({"Enter Time"}, Ui.Messages(Sub() f.Button1.PerformClick()))
                   f.CheckBox1.Checked = True
                   f.TextBox5_Input.Text = "abc"
                   Assert.Equal({"Enter Insulation Thickness"}, Ui.Messages(Sub() f.Button1.PerformClick()))
                   f.TextBox3.Text = "abc"
                   f.TextBox3.Focus()
                   ' Leaving the fluid box with text that is not a number raises the fluid range
                   ' message.
                   Assert.Equal({"Fluid Temperature out of range"}, Ui.Messages(Sub() f.TextBox4.Focus()))
               End Sub)
    End Sub
End Class
