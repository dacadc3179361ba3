''' <summary>
''' Stores one point of a resistance curve as a displacement and the resistance at that
''' displacement; the two-argument constructor sets both values, while the empty one leaves both at
''' zero.
''' </summary>
<Serializable>
Public Class ResistancePoint
    Private _Displacement As Double
    Property Displacement As Double
        Set(value As Double)
            _Displacement = value
        End Set
        Get
            Return _Displacement
        End Get
    End Property
    Private _Resistance As Double

    Public Sub New()

    End Sub
    Public Sub New(d As Double, r As Double)
        _Displacement = d
        _Resistance = r

    End Sub
    Property Resistance As Double
        Set(value As Double)
            _Resistance = value
        End Set
        Get
            Return _Resistance
        End Get
    End Property
End Class
