''' <summary>
''' The blast load on the window and wall: the inputs of the three kinds of load in the main window
''' and the pressure history they give, time (ms) against pressure (kPa).
''' </summary>
<Serializable()>
Public Class clsPressure

    ''' <summary>As the items of cboPressureType.</summary>
    Public Enum PressureTypes
        PressureImpulse
        TNTStandoff
        Custom
    End Enum

    Public Property PressureType As PressureTypes = PressureTypes.PressureImpulse

    ' Pressure-Impulse: peaks in kPa, impulses in kPa-ms; the negative phase is given in negative numbers.
    Public Property PeakPositivePressure As Double = 20
    Public Property PositiveImpulse As Double = 100
    Public Property PeakNegativePressure As Double = -3
    Public Property NegativeImpulse As Double = -50

    ' TNT and stand-off distance: kg and m.
    Public Property TNTMass As Double = 100
    Public Property Standoff As Double = 50

    ''' <summary>Rows of time (ms) and pressure (kPa) of a custom history.</summary>
    Public Property CustomHistory As Double(,) = {{0, 0}}

    Public Function GetAppliedPressure() As Double(,)
        Select Case PressureType
            Case PressureTypes.Custom
                Return CustomHistory
            Case PressureTypes.TNTStandoff
                Return BlastHistory()
            Case Else
                Return TriangularHistory(PeakPositivePressure, PositiveImpulse, PeakNegativePressure, NegativeImpulse)
        End Select
    End Function

    ''' <summary>
    ''' A triangular positive phase, P+ falling to zero at td+ = 2·I+/P+, then a triangular negative
    ''' phase of duration td- = 2·I-/P- that peaks at 0.27·td- after its start, as UFC 3-340-02
    ''' (section 2-15.3) idealises it. Without a negative pressure or impulse the history ends at td+.
    ''' </summary>
    Public Shared Function TriangularHistory(Ppos As Double, Ipos As Double, Pneg As Double, Ineg As Double) As Double(,)
        Dim tdPos As Double = 2 * Ipos / Ppos
        If Pneg = 0 Or Ineg = 0 Then Return {{0, Ppos}, {tdPos, 0}}
        Dim tdNeg As Double = 2 * Ineg / Pneg
        Return {{0, Ppos}, {tdPos, 0}, {tdPos + 0.27 * tdNeg, Pneg}, {tdPos + tdNeg, 0}}
    End Function

    ''' <summary>Scaled distance Z = R / W^(1/3) (m/kg^⅓).</summary>
    Public ReadOnly Property ScaledDistance As Double
        Get
            Return Standoff / TNTMass ^ (1 / 3)
        End Get
    End Property

    ''' <summary>
    ''' Kingery-Bulmash fits for a hemispherical surface burst of TNT, metric, in the simplified form
    ''' of M. M. Swisdak, Simplified Kingery Airblast Calculations (NSWC Indian Head, 1994): ln Y =
    ''' Σ cᵢ (ln Z)ⁱ. Each row is the upper Z of its range, then c₀, c₁, ...; past the last range the
    ''' last row is used.
    ''' </summary>
    Private Shared Function KingeryBulmash(Z As Double, rows As Double()()) As Double
        Dim row = If(rows.FirstOrDefault(Function(r) Z <= r(0)), rows.Last())
        Dim lnY As Double = 0
        For i = 1 To row.Length - 1
            lnY += row(i) * Math.Log(Z) ^ (i - 1)
        Next
        Return Math.Exp(lnY)
    End Function

    ''' <summary>Peak normally reflected pressure (kPa), Swisdak (1994) table for reflected pressure.</summary>
    Public ReadOnly Property ReflectedPressure As Double
        Get
            Return KingeryBulmash(ScaledDistance, {New Double() {2.0, 9.006, -2.6893, -0.6295, 0.1011, 0.29255, 0.13505, 0.019736},
                                                   New Double() {40, 8.8396, -1.733, -2.64, 2.293, -0.8232, 0.14247, -0.0099}})
        End Get
    End Property

    ''' <summary>Reflected positive impulse (kPa-ms), Swisdak (1994) table for reflected impulse, scaled by W^⅓.</summary>
    Public ReadOnly Property ReflectedImpulse As Double
        Get
            Return KingeryBulmash(ScaledDistance, {New Double() {40, 6.7853, -1.3466, 0.101, 0.01123}}) * TNTMass ^ (1 / 3)
        End Get
    End Property

    ''' <summary>Positive phase duration (ms), Swisdak (1994) table for positive phase duration, scaled by W^⅓.</summary>
    Public ReadOnly Property PositiveDuration As Double
        Get
            Return KingeryBulmash(ScaledDistance, {New Double() {1.02, 0.5426, 3.2299, -1.5931, -5.9667, -4.0815, -0.9149},
                                                   New Double() {2.8, 0.544, 2.7082, -9.7354, 14.3425, -9.7791, 2.8535},
                                                   New Double() {40, -2.4608, 7.1639, -5.6215, 2.2711, -0.44994, 0.03486}}) * TNTMass ^ (1 / 3)
        End Get
    End Property

    ''' <summary>Impulse of the Friedlander wave p = P(1 − t/td)·e^(−θt/td) over the positive phase, per P·td.</summary>
    Private Shared Function FriedlanderImpulseRatio(theta As Double) As Double
        If Math.Abs(theta) < 0.000001 Then Return 0.5 - theta / 6
        Return 1 / theta - (1 - Math.Exp(-theta)) / theta ^ 2
    End Function

    ''' <summary>
    ''' Waveform parameter θ of the exponential (Friedlander) positive phase whose peak, duration and
    ''' impulse are the reflected values: the root of I = P·td·(1/θ − (1 − e^−θ)/θ²), by bisection
    ''' (the ratio falls steadily with θ; a negative θ fits an impulse above the triangle's P·td/2).
    ''' </summary>
    Public ReadOnly Property WaveformParameter As Double
        Get
            Dim target = ReflectedImpulse / (ReflectedPressure * PositiveDuration)
            Dim lo As Double = -20, hi As Double = 100
            For i = 1 To 100
                Dim mid = (lo + hi) / 2
                If FriedlanderImpulseRatio(mid) > target Then lo = mid Else hi = mid
            Next
            Return (lo + hi) / 2
        End Get
    End Property

    ''' <summary>
    ''' Peak negative pressure (kPa, negative): −0.35/Z bar beyond Z = 3.5 and −0.1 bar nearer, as
    ''' given by Smith and Hetherington, Blast and Ballistic Loading of Structures (1994), for the
    ''' charts of UFC 3-340-02 figure 2-16.
    ''' </summary>
    Public ReadOnly Property ReflectedNegativePressure As Double
        Get
            Return -If(ScaledDistance > 3.5, 35 / ScaledDistance, 10)
        End Get
    End Property

    ''' <summary>Negative impulse (kPa-ms, negative): i− ≈ i+(1 − 1/(2Z)), Smith and Hetherington (1994).</summary>
    Public ReadOnly Property ReflectedNegativeImpulse As Double
        Get
            Return -ReflectedImpulse * Math.Max(0, 1 - 1 / (2 * ScaledDistance))
        End Get
    End Property

    ''' <summary>Negative phase duration (ms) of the triangular negative phase of UFC 3-340-02 (section 2-15.3): 2·i−/P−.</summary>
    Public ReadOnly Property NegativeDuration As Double
        Get
            Return 2 * ReflectedNegativeImpulse / ReflectedNegativePressure
        End Get
    End Property

    ''' <summary>The Friedlander positive phase in 50 steps, then the triangular negative phase.</summary>
    Private Function BlastHistory() As Double(,)
        Const steps As Integer = 50
        Dim P = ReflectedPressure, td = PositiveDuration, theta = WaveformParameter, tdNeg = NegativeDuration
        Dim history(steps + 2, 1) As Double
        For k = 0 To steps
            Dim t = td * k / steps
            history(k, 0) = t
            history(k, 1) = P * (1 - t / td) * Math.Exp(-theta * t / td)
        Next
        history(steps + 1, 0) = td + 0.27 * tdNeg
        history(steps + 1, 1) = ReflectedNegativePressure
        history(steps + 2, 0) = td + tdNeg
        Return history
    End Function

End Class
