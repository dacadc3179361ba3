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

End Class
