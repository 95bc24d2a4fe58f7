''' <summary>
''' Unit tests for the Calcoli heat-transfer functions: pipe and flat losses, surface temperatures,
''' their thickness solvers, dew point, conductivity and cooling time. Most tests call the functions
''' with plain numbers. The lambda test drives the product menu, because CalcLambda reads the
''' selected product's coefficients. An internal coefficient of 999 or 1.0E+9 makes the internal
''' film term negligible.
''' </summary>
Public Class CalcoliTests

    <Fact>
    Public Sub MoreInsulationGivesLessLossAndASurfaceNearerTheAir()
        Dim thin = DispTubi(999, 0.04, 9, 50, 10, 20, 80)
        Dim thick = DispTubi(999, 0.04, 9, 50, 40, 20, 80)
        ' The thicker layer must still lose heat, and at least 1 W less than the thin one.
        Assert.InRange(thick, 0.01, thin - 1)
        Assert.True(TempSupTubi(80, 20, 999, 9, 0.04, 50, 40) < TempSupTubi(80, 20, 999, 9, 0.04, 50, 10))
        Assert.InRange(DispPiano(999, 0.04, 9, 40, 20, 80), 0.01, DispPiano(999, 0.04, 9, 10, 20, 80) - 1)
        Assert.True(TempSup(999, 9, 0.04, 40, 80, 20) < TempSup(999, 9, 0.04, 10, 80, 20))
        ' A fluid colder than the air takes heat in: the loss is negative, the surface below the air.
        Assert.True(DispTubi(999, 0.04, 9, 50, 10, 20, -10) < 0)
        Assert.True(TempSup(999, 9, 0.04, 10, -10, 20) < 20)
    End Sub

    <Fact>
    Public Sub PipeLossPerMetreMatchesTheSeriesResistances()
        ' r1 = 0.025 m, r2 = 0.045 m: ln(1.8)/(2π·0.04) + 1/(9·2π·0.045), internal film neglected.
        Dim r = Math.Log(1.8) / (2 * Math.PI * 0.04) + 1 / (9 * 2 * Math.PI * 0.045)
        ' The 60 K difference is 80 − 20; in the flat case, 1/10 comes from hi = 10 and 0.02/0.04
        ' from 20 mm of insulation.
        Assert.Equal(60 / r, DispTubi(1.0E+9, 0.04, 9, 50, 20, 20, 80), 3)
        Assert.Equal(60 / (1 / 10 + 0.02 / 0.04 + 1 / 9), DispPiano(10, 0.04, 9, 20, 20, 80), 3)
    End Sub

    <Fact>
    Public Sub ThicknessForASurfaceTemperatureUndoesTheSurfaceTemperature()
        ' Solving for a 30 °C surface and feeding the thickness back must give 30 °C again.
        Dim s = SpTempSupTubi(60, 20, 30, 90, 0.04, 9)
        Assert.Equal(30, TempSupTubi(90, 20, 1.0E+9, 9, 0.04, 60, s), 2)
        Dim p = SpTempSup(50, 9, 0.04, 90, 20, 30)
        Assert.Equal(30, TempSup(50, 9, 0.04, p, 90, 20), 3)
    End Sub

    <Fact>
    Public Sub UnreachableSurfaceTemperaturesHaveNoThickness()
        ' Beyond the air, or past the bare pipe: no thickness reaches it / none is needed.
        Assert.Equal(Single.PositiveInfinity, SpTempSupTubi(60, 20, 15, 90, 0.04, 9))
        Assert.Equal(Single.PositiveInfinity, SpTempSup(50, 9, 0.04, 90, 20, 15))
        ' 95 °C lies past the 90 °C fluid, so k ≥ 1 gives 0. For the flat wall, 89.9 gives a
        ' negative thickness, which is clamped to 0.
        Assert.Equal(0, SpTempSupTubi(60, 20, 95, 90, 0.04, 9))
        Assert.Equal(0, SpTempSup(50, 9, 0.04, 90, 20, 89.9))
    End Sub

    <Fact>
    Public Sub DewPointFollowsTheHumidity()
        ' At 100 % humidity ln(1) = 0, so the dew point equals the air temperature.
        Assert.Equal(20, TempRugiada(100, 20), 3)
        Assert.Equal(9.26, TempRugiada(50, 20), 1)
        Assert.True(TempRugiada(80, 20) > TempRugiada(50, 20))
    End Sub

    <Fact>
    Public Sub AntiCondensationKeepsTheSurfaceAtTheDewPoint()
        Dim s = SpanticonTubi(30, 25, 70, 5, 0.035, 9)
        Assert.True(s > 0)
        Assert.Equal(TempRugiada(70, 25), TempSupTubi(5, 25, 1.0E+9, 9, 0.035, 30, s), 2)
        Assert.True(SpanticonTubi(30, 25, 90, 5, 0.035, 9) > s)
        ' A fluid above the dew point needs none.
        Assert.Equal(0, SpanticonTubi(30, 25, 40, 15, 0.035, 9))
    End Sub

    <Fact>
    Public Sub LambdaFollowsTheSelectedProductAtTheMeanTemperature()
        Ui.Run(Sub()
                   Dim main = Ui.OpenForm(Of Form1)()
                   Ui.Messages(Sub() main.Prodotto3ToolStripMenuItem.PerformClick())
                   CalcLambda(20, 60)
                   ' The mean temperature (20 + 60)/2 = 40 multiplies the second coefficient of
                   ' the chosen product.
                   Assert.Equal(0.0361 + 0.000094615 * 40, lambda, 6)
                   Ui.Messages(Sub() main.Prodotto1ToolStripMenuItem.PerformClick())
                   CalcLambda(20, 60)
                   Assert.Equal(0.0359 + 0.000049615 * 40, lambda, 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub CoolingTimeFollowsNewtonsLaw()
        ' C = 4186·1000·0.001 J/K, R = 10/20 K/W: halfway to the air takes R·C·ln 2.
        Assert.Equal(0.5 * 4186 * Math.Log(2), TempoCad(20, 4186, 1000, 0.001, 0, 10, 5), 1)
        ' Doubling the starting loss halves the time needed to reach 0 °C.
        Assert.True(TempoCad(20, 4186, 1000, 0.001, -5, 10, 0) > TempoCad(40, 4186, 1000, 0.001, -5, 10, 0))
    End Sub
End Class
