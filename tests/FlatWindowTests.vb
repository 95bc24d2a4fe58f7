''' <summary>
''' UI tests for the flat-surface windows: surface temperature and thickness, heat loss per square
''' metre, and anti-condensation. Each test runs inside Ui.Run and finds the open form through
''' Ui.OpenForm. It then fills the boxes and presses the buttons, while Ui.Messages collects any
''' message boxes a call raises. The language and the shared Calcoli values carry over between the
''' steps of a test, so the order of actions matters.
''' </summary>
Public Class FlatWindowTests

    <Fact>
    Public Sub FlatSurfaceTemperatureFromThicknessAndThicknessFromSurfaceTemperature()
        Ui.Run(Sub()
                   Ui.OpenForm(Of Form1)().TemperaturaSuperficialeToolStripMenuItem1.PerformClick()
                   Dim f = Ui.OpenForm(Of TempSup_sup)()
                   f.TextBox1.Text = "20" : f.TextBox3.Text = "80"
                   f.ComboBox1.SelectedIndex = 1
                   f.ComboBox2.SelectedIndex = 2
                   Assert.Equal("25", f.ComboBox2.Text)
                   f.CheckBox1.Checked = True
                   f.TextBox5_Input.Text = "30"
                   ' With CheckBox1 ticked, the input is a 30 mm thickness and the result a
                   ' surface temperature between the air and 30 °C.
                   f.Button1.PerformClick()
                   Dim surface = CDbl(f.TextBox6_Result.Text)
                   Assert.InRange(surface, 20.5, 30)

                   f.CheckBox2.Checked = True
                   ' Feeding that temperature back with CheckBox2 ticked must return about 30 mm,
                   ' within 0.1.
                   f.TextBox5_Input.Text = surface.ToString()
                   f.Button1.PerformClick()
                   Assert.Equal(30, CDbl(f.TextBox6_Result.Text), 0.1)

                   ' Text that is not a number: the input asks for one in either mode, and the
                   ' temperature boxes refuse it.
                   f.TextBox5_Input.Text = "abc"
                   Assert.Equal({"Enter Surface Temperature"}, Ui.Messages(Sub() f.Button1.PerformClick()))
                   f.CheckBox1.Checked = True
                   f.TextBox5_Input.Text = "abc"
                   Assert.Equal({"Enter Insulation Thickness"}, Ui.Messages(Sub() f.Button1.PerformClick()))
                   f.TextBox1.Text = "abc" : f.TextBox3.Text = "abc"
                   f.TextBox1.Focus()
                   ' Moving focus from TextBox1 to TextBox3 fires TextBox1's Leave handler, so the
                   ' ambient message comes first; moving back then fires TextBox3's handler.
                   Assert.Equal({"Ambient Temperature out of range"}, Ui.Messages(Sub() f.TextBox3.Focus()))
                   Assert.Equal({"Fluid Temperature out of range"}, Ui.Messages(Sub() f.TextBox1.Focus()))
               End Sub)
    End Sub

    <Fact>
    Public Sub TypedCoefficientKeepsItsDecimalCommaInItalian()
        Ui.Run(Sub()
                   Ui.OpenForm(Of Form1)().ItalianoToolStripMenuItem.PerformClick()
                   Ui.OpenForm(Of Form1)().TemperaturaSuperficialeToolStripMenuItem1.PerformClick()
                   Dim f = Ui.OpenForm(Of TempSup_sup)()
                   f.TextBox1.Text = "20" : f.TextBox3.Text = "80" : f.ComboBox2.Text = "25"
                   f.CheckBox1.Checked = True
                   f.TextBox5_Input.Text = "30"
                   f.ComboBox1.Text = "7.5"
                   f.Button1.PerformClick()
                   Dim withDot = f.TextBox6_Result.Text
                   ' In Italian, the coefficient typed with a comma must give exactly the same
                   ' result as the one typed with a dot.
                   f.ComboBox1.Text = "7,5"
                   f.Button1.PerformClick()
                   Assert.Equal(withDot, f.TextBox6_Result.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FlatHeatLossPerSquareMetreAndForTheArea()
        Ui.Run(Sub()
                   Ui.OpenForm(Of Form1)().PerditaDiPotenzaToolStripMenuItem2.PerformClick()
                   Dim f = Ui.OpenForm(Of PerdPot_sup)()
                   f.TextBox1.Text = "20" : f.TextBox3.Text = "80" : f.TextBox6.Text = "30" : f.TextBox2.Text = "4"
                   f.ComboBox1.SelectedIndex = 1
                   f.ComboBox2.SelectedIndex = 1
                   ' The internal coefficient goes through its check, which leaves the number alone.
                   Assert.Equal("50", f.ComboBox2.Text)
                   f.Button1.PerformClick()
                   Dim perSquareMetre = CDbl(f.TextBox5.Text)
                   Assert.InRange(perSquareMetre, 50, 90)
                   ' TextBox7 must hold the loss for the 4 m² area in TextBox2, within 0.02.
                   Assert.Equal(4 * perSquareMetre, CDbl(f.TextBox7.Text), 0.02)

                   f.TextBox1.Text = "abc"
                   f.TextBox1.Focus()
                   Assert.Equal({"Ambient Temperature out of range"}, Ui.Messages(Sub() f.TextBox3.Focus()))
               End Sub)
    End Sub

    <Fact>
    Public Sub FlatAntiCondensationGivesTheDewPointAndTheMinimumThickness()
        Ui.Run(Sub()
                   Ui.OpenForm(Of Form1)().AnticondensaToolStripMenuItem2.PerformClick()
                   Dim f = Ui.OpenForm(Of AntiCond_sup)()
                   Assert.Equal("Anti-condensation - flat surfaces/ducts", f.Text)
                   f.TextBox1.Text = "25" : f.TextBox2.Text = "70" : f.TextBox3.Text = "5"
                   f.ComboBox1.SelectedIndex = 1
                   ' Only the external coefficient has been chosen, so the empty internal one
                   ' brings up the mandatory-data message.
                   Assert.Equal({"Enter all data"}, Ui.Messages(Sub() f.Button1.PerformClick()))

                   f.ComboBox2.SelectedIndex = 0
                   f.Button1.PerformClick()
                   ' 25 °C air at 70 % humidity gives a dew point between 19.1 and 19.2 °C.
                   Assert.InRange(CDbl(f.TextBox5.Text), 19.1, 19.2)
                   Dim s = CSng(f.TextBox6.Text)
                   Assert.InRange(s, 3, 30)
                   ' At the returned thickness, with the lambda the form set, the flat surface
                   ' must sit at the dew point within 0.05.
                   Assert.Equal(19.14, TempSup(999, 9, lambda, s, 5, 25), 0.05)

                   ' Above the dew point the fluid needs no insulation.
                   f.TextBox3.Text = "22"
                   f.Button1.PerformClick()
                   ' 22 °C lies above the 19.14 °C dew point, so the target becomes the fluid
                   ' temperature and the thickness comes out as 0.
                   Assert.Equal("0", f.TextBox6.Text)
               End Sub)
    End Sub
End Class
