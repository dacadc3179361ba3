''' <summary>
''' Stores one set of edge results for a reaction-history row: time, window displacement, window
''' resistance, and the short-edge and long-edge shears. A flag marks whether the row counts in the
''' design. It is a plain property bag with no calculations or validation.
''' </summary>
Public Class clsDesignEdgeForces

    Protected _bolConsider As Boolean
    Property ConsiderInDesign() As Boolean
        Get
            Return Me._bolConsider
        End Get
        Set(ByVal value As Boolean)
            Me._bolConsider = value
        End Set
    End Property

    ''' <summary>
    ''' New rows take part in the design unless ConsiderInDesign is later set to False.
    ''' </summary>
    Public Sub New()
        Me._bolConsider = True

    End Sub

    ''' <summary>
    ''' Left at 0 until assigned, like every numeric field here. Nothing in this class checks it
    ''' against an actual row.
    ''' </summary>
    Protected _ReactionHistoryRow As Integer
    Property ReactionHistoryRow() As Integer
        Get
            Return _ReactionHistoryRow
        End Get
        Set(ByVal value As Integer)
            _ReactionHistoryRow = value
        End Set
    End Property

    Protected _Time As Double
    Property Time() As Double
        Get
            Return _Time
        End Get
        Set(ByVal value As Double)
            _Time = value
        End Set
    End Property

    Protected _WindowDisplacement As Double
    Property WindowDisplacement() As Double
        Get
            Return _WindowDisplacement
        End Get
        Set(ByVal value As Double)
            _WindowDisplacement = value
        End Set
    End Property

    Protected _WindowResistance As Double
    Property WindowResistance() As Double
        Get
            Return _WindowResistance
        End Get
        Set(ByVal value As Double)
            _WindowResistance = value
        End Set
    End Property

    Protected _VaShortEdgeShear As Double
    Property VaShortEdgeShear() As Double
        Get
            Return Me._VaShortEdgeShear
        End Get
        Set(ByVal value As Double)
            Me._VaShortEdgeShear = value
        End Set
    End Property


    Protected _VbLongEdgeShear As Double
    Property VbLongEdgeShear() As Double
        Get
            Return Me._VbLongEdgeShear
        End Get
        Set(ByVal value As Double)
            Me._VbLongEdgeShear = value
        End Set
    End Property

End Class
