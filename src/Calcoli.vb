Module Calcoli
    'Dati condivisi dalle finestre di calcolo (°C, %, mm, W/m²K, W/mK)
    Public Taria As Single = Utils.DefTempAmb
    Public tariaf As Single = Utils.DefTempAmbCong
    Public Tfluido As Single
    Public Umidita As Single
    Public Diametro As Single
    Public Adduttanza As Single
    Public AdduttanzaInt As Single
    Public lambda As Single

    ''' <summary>
    ''' Conductivity of the current product at the mean temperature of the insulation.
    ''' </summary>
    Public Sub CalcLambda(ByVal Ta As Single, ByVal Tf As Single)
        lambda = Products.currCondTerm1 + Products.currCondTerm2 * (Ta + Tf) / 2
    End Sub

    ''' <summary>
    ''' Dew point (°C) of air at temperature T and relative humidity UR (%), Magnus formula.
    ''' </summary>
    Public Function TempRugiada(ByVal UR As Single, ByVal T As Single) As Single
        Dim g As Double = Math.Log(UR / 100) + 17.62 * T / (243.12 + T)
        Return 243.12 * g / (17.62 - g)
    End Function

    'Tubi, per metro: D diametro esterno del tubo e s spessore isolante in mm
    Private Function ResTubi(ByVal hi As Single, ByVal lam As Single, ByVal he As Single, ByVal D As Single, ByVal s As Single) As Double
        Dim r1 As Double = D / 2000
        Dim r2 As Double = r1 + s / 1000
        Return 1 / (hi * 2 * Math.PI * r1) + Math.Log(r2 / r1) / (2 * Math.PI * lam) + 1 / (he * 2 * Math.PI * r2)
    End Function

    Public Function DispTubi(ByVal hi As Single, ByVal lam As Single, ByVal he As Single, ByVal D As Single, ByVal s As Single, ByVal Ta As Single, ByVal Tf As Single) As Single
        Return (Tf - Ta) / ResTubi(hi, lam, he, D, s)
    End Function

    Public Function TempSupTubi(ByVal Tf As Single, ByVal Ta As Single, ByVal hi As Single, ByVal he As Single, ByVal lam As Single, ByVal D As Single, ByVal s As Single) As Single
        Return Ta + DispTubi(hi, lam, he, D, s, Ta, Tf) / (he * Math.PI * (D + 2 * s) / 1000)
    End Function

    ''' <summary>
    ''' Thickness (mm) at which the surface reaches Tsup, by bisection; the internal film is
    ''' neglected. Infinity when Tsup cannot be reached within 1000 mm.
    ''' </summary>
    Public Function SpTempSupTubi(ByVal D As Single, ByVal Ta As Single, ByVal Tsup As Single, ByVal Tf As Single, ByVal lam As Single, ByVal he As Single) As Single
        Dim k As Double = (Tsup - Ta) / (Tf - Ta)
        If k >= 1 Then Return 0
        ' Share (Tsurface - Ta) / (Tf - Ta) at thickness s, falling as s grows.
        Dim rap = Function(s As Single) (TempSupTubi(Tf, Ta, Single.PositiveInfinity, he, lam, D, s) - Ta) / (Tf - Ta)
        Dim lo As Double = 0, hi As Double = 1000
        If Not k > 0 Or rap(hi) > k Then Return Single.PositiveInfinity
        For i = 1 To 60
            Dim s As Double = (lo + hi) / 2
            If rap(s) > k Then lo = s Else hi = s
        Next
        Return (lo + hi) / 2
    End Function

    ''' <summary>
    ''' Least thickness that keeps the surface at or above the dew point; 0 when the fluid is not
    ''' below it.
    ''' </summary>
    Public Function SpanticonTubi(ByVal D As Single, ByVal Ta As Single, ByVal UR As Single, ByVal Tf As Single, ByVal lam As Single, ByVal he As Single) As Single
        Return SpTempSupTubi(D, Ta, Math.Max(TempRugiada(UR, Ta), Tf), Tf, lam, he)
    End Function

    ''' <summary>
    ''' Seconds for water of volume V to cool from Tstart to Tend toward air at Ta, losing q watts
    ''' at Tstart (Newton cooling).
    ''' </summary>
    Public Function TempoCad(ByVal q As Single, ByVal cp As Single, ByVal rho As Single, ByVal V As Single, ByVal Ta As Single, ByVal Tstart As Single, ByVal Tend As Single) As Single
        Return (Tstart - Ta) / q * cp * rho * V * Math.Log((Tstart - Ta) / (Tend - Ta))
    End Function

    'Superfici piane e canali, per m²
    Public Function DispPiano(ByVal hi As Single, ByVal lam As Single, ByVal he As Single, ByVal s As Single, ByVal Ta As Single, ByVal Tf As Single) As Single
        Return (Tf - Ta) / (1 / hi + s / 1000 / lam + 1 / he)
    End Function

    Public Function TempSup(ByVal hi As Single, ByVal he As Single, ByVal lam As Single, ByVal s As Single, ByVal Tf As Single, ByVal Ta As Single) As Single
        Return Ta + DispPiano(hi, lam, he, s, Ta, Tf) / he
    End Function

    ''' <summary>
    ''' Thickness (mm) at which the surface reaches Tsup; 0 when the bare wall is already nearer
    ''' the air, Infinity when Tsup is not between the fluid and the air.
    ''' </summary>
    Public Function SpTempSup(ByVal hi As Single, ByVal he As Single, ByVal lam As Single, ByVal Tf As Single, ByVal Ta As Single, ByVal Tsup As Single) As Single
        Dim k As Double = (Tsup - Ta) / (Tf - Ta)
        If Not k > 0 Then Return Single.PositiveInfinity
        Return Math.Max(0, 1000 * lam * (1 / (he * k) - 1 / hi - 1 / he))
    End Function

End Module
