''' <summary>
''' Models the force–displacement resistance of a substrate anchor from a stored curve of points,
''' each holding δ, R and kLM. With ConsiderHysteresis off (it defaults to on), resistance is looked
''' up on the curve. With it on, the result also depends on state kept between calls: the yield
''' point, the furthest positive and negative displacements reached with their resistances, the
''' zero-force displacement δzero, and the previous δ and R. The expected order is to load the curve
''' into Rd_kLM, call SetYieldResistance, call ResetHystereticVariables, and then call
''' GetSubstrateResistance or GetGlassResistance once per displacement step. With the corrector flag
''' set, a concrete call still updates Yield and the envelope maxima, but leaves δzero and the
''' previous point unchanged.
''' </summary>
<Serializable()>
Public Class clsResistanceCurve
    Implements System.ComponentModel.INotifyPropertyChanged
    <NonSerialized()>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    '********************************************************************************************
    'hysteretic properties below
    Private _δy_pos As Double
    Private _Ry_pos As Double
    Private _δy_neg As Double
    Private _Ry_neg As Double
    Private _unloadingstiffness As Double
    Private _δpos_max As Double
    Private _Rpos_max As Double
    Private _δneg_max As Double
    Private _Rneg_max As Double
    Private _δzero As Double
    Private _δ_residual As Double
    Private _previousδ As Double
    Private _previousR As Double
    '********************************************************************************************

    Private _yield As Boolean
    Private _rdklm As List(Of ResistancePoint)
    Public Property δ_residual As Double
        Get
            Return Me._δ_residual
        End Get
        Set(ByVal value As Double)
            Me._δ_residual = value
        End Set
    End Property
    Public Property δzero As Double
        Get
            Return Me._δzero
        End Get
        Set(ByVal value As Double)
            Me._δzero = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without a type, so the property is Object, and the setter's value is converted to
    ''' Double when it is stored. The same holds for the next three properties.
    ''' </summary>
    Property Rneg_max
        Get
            Return Me._Rneg_max
        End Get
        Set(ByVal value)
            Me._Rneg_max = value
        End Set
    End Property
    Property δneg_max
        Get
            Return Me._δneg_max
        End Get
        Set(ByVal value)
            Me._δneg_max = value
        End Set
    End Property
    Property Rpos_max
        Get
            Return Me._Rpos_max
        End Get
        Set(ByVal value)
            Me._Rpos_max = value
        End Set
    End Property
    Property δpos_max
        Get
            Return Me._δpos_max
        End Get
        Set(ByVal value)
            Me._δpos_max = value
        End Set
    End Property
    ''' <summary>
    ''' A value type, so copying a point copies its numbers, and changing the copy leaves the list
    ''' entry unchanged.
    ''' </summary>
    <Serializable()>
    Public Structure ResistancePoint
        Dim δ As Double
        Dim R As Double
        Dim kLM As Double
        Public Overrides Function ToString() As String
            Return δ.ToString & "," & R.ToString & "," & kLM.ToString
        End Function
    End Structure
    Public Property Yield As Boolean
        Get
            Return Me._yield
        End Get
        Set(ByVal value As Boolean)
            Me._yield = value
        End Set
    End Property
    Public Property Rd_kLM As List(Of ResistancePoint)
        Get
            Return Me._rdklm
        End Get
        Set(ByVal value As List(Of ResistancePoint))
            Me._rdklm = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new list on every read, so editing the result never changes the stored curve. For
    ''' example, a point at 0.002 m and 1500 N comes out as 2 mm and 1.5 kN, with kLM unchanged.
    ''' </summary>
    Public ReadOnly Property GetRd_kLM As List(Of ResistancePoint)
        Get
            Dim Rd_klm_unitconversion As New List(Of ResistancePoint)
            For Each point In Me._rdklm
                Dim point_converted As New ResistancePoint
                point_converted.δ = point.δ * 1000 'm to mm
                point_converted.R = point.R / 1000 'N to kN
                point_converted.kLM = point.kLM
                Rd_klm_unitconversion.Add(point_converted)
            Next

            Return Rd_klm_unitconversion

        End Get


    End Property
    ''' <summary>
    ''' The backing field is declared further down with a default of True, so hysteresis is on
    ''' unless a caller turns it off.
    ''' </summary>
    Public Property ConsiderHysteresis As Boolean
        Get
            Return Me._ConsiderHystersis
        End Get
        Set(ByVal value As Boolean)
            Me._ConsiderHystersis = value

            OnNotifyChanged("ConsiderHysteresis")

        End Set
    End Property
    Public Property δy_pos As Double
        Get
            Return Me._δy_pos
        End Get
        Set(ByVal value As Double)
            Me._δy_pos = value
        End Set
    End Property
    Public Property Ry_pos As Double
        Get
            Return Me._Ry_pos
        End Get
        Set(ByVal value As Double)
            Me._Ry_pos = value
        End Set
    End Property
    Public Property δy_neg As Double
        Get
            Return Me._δy_neg
        End Get
        Set(ByVal value As Double)
            Me._δy_neg = value
        End Set
    End Property
    Public Property Ry_neg As Double
        Get
            Return Me._Ry_neg
        End Get
        Set(ByVal value As Double)
            Me._Ry_neg = value
        End Set
    End Property
    Public Property UnloadingStiffness As Double
        Get
            Return Me._unloadingstiffness
        End Get
        Set(ByVal value As Double)
            Me._unloadingstiffness = value
        End Set
    End Property
    Public Property Previousδ As Double
        Get
            Return Me._previousδ
        End Get
        Set(ByVal value As Double)
            Me._previousδ = value
        End Set
    End Property
    Public Property PreviousR As Double
        Get
            Return Me._previousR
        End Get
        Set(ByVal value As Double)
            Me._previousR = value
        End Set
    End Property
    ''' <summary>
    ''' Requires δy_pos, Ry_pos, δy_neg and Ry_neg to be set first, because the envelope maxima
    ''' start at the yield point. GetConcreteResistance treats a displacement as new loading only
    ''' once it passes these maxima.
    ''' </summary>
    Public Sub ResetHystereticVariables()
        δpos_max = δy_pos
        Rpos_max = Ry_pos
        δneg_max = δy_neg
        Rneg_max = Ry_neg
        δ_residual = 0.0
        Previousδ = 0.0
        PreviousR = 0.0
        δzero = 0
        Yield = False
    End Sub
    ''' <summary>
    ''' The yield resistances are read from the stored curve in its own units, not in the mm/kN of
    ''' GetRd_kLM. On an empty curve the method shows a message box and leaves every yield value as
    ''' it was.
    ''' </summary>
    Public Sub SetYieldResistance(ByVal dy_pos As Double, ByVal dy_neg As Double)

        Dim n As Integer = Me.Rd_kLM.Count
        If n <> 0 Then
            Me.δy_pos = dy_pos
            Me.Ry_pos = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, Me._δy_pos)
            Me.δy_neg = dy_neg
            Me.Ry_neg = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, Me._δy_neg)
        Else
            MsgBox("Please set a resistance curve")
        End If

    End Sub

    Public Function getkLM(ByVal d As Double) As Double
        Return Functions.Linterp_Standard_Binary_Search_klm(Me.Rd_kLM, d)
    End Function
    ''' <summary>
    ''' With hysteresis on, the result comes from GetConcreteResistance and may change the
    ''' hysteretic state, so calling it twice with the same d can return different values.
    ''' </summary>
    Public Function GetSubstrateResistance(ByVal d As Double, ByVal corrector As Boolean) As Double
        Dim R As Double
        If Me.ConsiderHysteresis = False Then
            R = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, d)
        Else
            R = GetConcreteResistance(d, corrector)
        End If
        Return R
    End Function
    ''' <summary>
    ''' On the hysteretic path this model has no unloading branch. Displacements inside the yield
    ''' range follow the curve before yield and a straight line through the origin after it.
    ''' Displacements past the envelope push the envelope out, and everything else is read from the
    ''' curve.
    ''' </summary>
    Public Function GetGlassResistance(ByVal d As Double, ByVal corrector As Boolean) As Double

        Dim R As Double
        If Me.ConsiderHysteresis = False Then
            R = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, d)
        Else
            Dim currentpoint(1, 1) As Double
            currentpoint(0, 0) = d
            If ((d > 0 And d <= Me._δy_pos) And Me.Yield = False) Or ((d < 0 And d >= Me._δy_neg) And Me.Yield = False) Then
                currentpoint(0, 1) = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, d)
            ElseIf ((d > 0 And d <= Me._δy_pos) And Me.Yield = True) Or ((d < 0 And d >= Me._δy_neg) And Me.Yield = True) Then
                'following the backbone curve which is currently set to be straight line elastic behavior
                If (d > 0 And d <= Me._δy_pos) And Me.Yield = True Then
                    ' Secant stiffness through the yield point. For example, Ry_pos = 3000 and
                    ' δy_pos = 0.003 give 1500 at d = 0.0015.
                    currentpoint(0, 1) = (Me._Ry_pos / Me._δy_pos) * d
                ElseIf (d < 0 And d >= Me._δy_neg) And Me.Yield = True Then
                    currentpoint(0, 1) = (Me._Ry_neg / Me._δy_neg) * d
                Else
                    currentpoint(0, 1) = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, d)

                End If
            ElseIf (d > 0 And d >= Me._δpos_max) Or (d < 0 And d <= Me._δneg_max) Then
                ' Reached once d passes the yield displacement, because ResetHystereticVariables
                ' starts δpos_max and δneg_max at the yield displacements.
                Me.Yield = True
                If (d > 0 And d >= Me._δpos_max) Then
                    Me._δpos_max = d
                    Me._Rpos_max = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, Me._δpos_max)
                ElseIf (d < 0 And d <= Me._δneg_max) Then
                    Me._δneg_max = d
                    Me._Rneg_max = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, Me._δneg_max)
                End If
                currentpoint(0, 1) = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, d)
            Else
                currentpoint(0, 1) = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, d)

            End If
            Me._previousδ = d
            Me._previousR = currentpoint(0, 1)
            If corrector = False Then
                Me._previousδ = d
                Me._previousR = currentpoint(0, 1)
            End If
            R = currentpoint(0, 1)
        End If
        Return R
    End Function

    Public ReadOnly Property HasYielded As Boolean
        Get
            Return Me._yield
        End Get
    End Property
    ''' <summary>
    ''' Lets the caller set the point that the unloading and reloading branches of
    ''' GetConcreteResistance extrapolate from, whatever corrector flag the last call used.
    ''' </summary>
    Public Sub StorePreviousδR(ByVal δprev As Double, ByVal Rprev As Double)

        Me._previousδ = δprev
        Me._previousR = Rprev
    End Sub

    ''' <summary>
    ''' The curve starts empty. SetYieldResistance refuses to run until points are added to Rd_kLM.
    ''' </summary>
    Public Sub New()
        Me._rdklm = New List(Of ResistancePoint)

    End Sub
    Public Sub OnNotifyChanged(pName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(pName))
    End Sub


    Private _ConsiderHystersis As Boolean = True


    ''' <summary>
    ''' The branches are tried in order: elastic loading before yield, new loading past the
    ''' envelope, unloading along UnloadingStiffness, and reloading toward an envelope maximum. A d
    ''' of exactly 0 fails the first two tests. The 2×2 array starts at zero, so if no branch
    ''' matches, the result is 0.
    ''' </summary>
    Private Function GetConcreteResistance(ByVal d As Double, ByVal corrector As Boolean) As Double
        Dim currentpoint(1, 1) As Double
        currentpoint(0, 0) = d
        If ((d > 0 And d <= Me._δy_pos) And Me.Yield = False) Or ((d < 0 And d >= Me._δy_neg) And Me.Yield = False) Then
            currentpoint(0, 1) = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, d)
        ElseIf (d > 0 And d >= Me._δpos_max) Or (d < 0 And d <= Me._δneg_max) Then
            Me.Yield = True
            If (d > 0 And d >= Me._δpos_max) Then
                Me._δpos_max = d
                Me._Rpos_max = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, Me._δpos_max)

            ElseIf (d < 0 And d <= Me._δneg_max) Then
                Me._δneg_max = d
                Me._Rneg_max = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, Me._δneg_max)

            End If
            currentpoint(0, 1) = Functions.Linterp_Standard_Binary_Search_R(Me.Rd_kLM, d)

            '********************************************************************************************
            'calculation for residual displacement and zero force point
            If d > 0 Then
                If corrector = False Then

                    ' Zero-force point of the unloading line through the current point. For
                    ' example, d = 0.004, R = 2000 and UnloadingStiffness = 1e6 give δzero =
                    ' 0.002.
                    Me.δzero = d - (currentpoint(0, 1) / Me._unloadingstiffness)
                End If
            ElseIf d < 0 Then
                If corrector = False Then
                    Me.δzero = d - (currentpoint(0, 1) / Me._unloadingstiffness)
                End If
            End If
            '********************************************************************************************
        ElseIf ((d >= Me.δzero) And (d <= Me._δpos_max) And (d <= Me._previousδ) And ((Me._previousR + (d - Me._previousδ) * Me._unloadingstiffness) * Me._previousR) >= 0) Or ((d <= Me.δzero) And (d >= Me._δneg_max) And (d >= Me._previousδ) And ((Me._previousR + (d - Me._previousδ) * Me._unloadingstiffness) * Me._previousR) >= 0) Then
            If ((d >= Me.δzero) And (d <= Me._δpos_max) And (d <= Me._previousδ) And ((Me._previousR + (d - Me._previousδ) * Me._unloadingstiffness) * Me._previousR) >= 0) Then
                currentpoint(0, 1) = Me._previousR + (d - Me._previousδ) * Me._unloadingstiffness
                If d <> Me.δzero Then
                    If corrector = False Then
                        ' Recomputing δzero along the same line keeps it where the previous step
                        ' put it, up to rounding. In the example above it stays at 0.002.
                        Me.δzero = d - (currentpoint(0, 1) / Me._unloadingstiffness)
                    End If
                End If
            ElseIf ((d <= Me.δzero) And (d >= Me._δneg_max) And (d >= Me._previousδ) And ((Me._previousR + (d - Me._previousδ) * Me._unloadingstiffness) * Me._previousR) >= 0) Then
                currentpoint(0, 1) = Me._previousR + (d - Me._previousδ) * Me._unloadingstiffness

                If d <> Me.δzero Then
                    If corrector = False Then
                        Me.δzero = d - (currentpoint(0, 1) / Me._unloadingstiffness)
                    End If
                End If
            End If
        ElseIf (d >= Me._δneg_max And d < Me.δzero) Or ((d <= Me._δpos_max) And (d > Me.δzero)) Then
            If d >= Me._previousδ Then

                ' For example, δzero = 0.002, δpos_max = 0.004, Rpos_max = 2000 and d = 0.003 give
                ' 1000. When d equals the previous δ, this positive-side line is the one chosen.
                currentpoint(0, 1) = ((Me._Rpos_max - 0) / (Me._δpos_max - Me.δzero)) * (d - Me.δzero)

            ElseIf d <= Me._previousδ Then
                ' Passes through (δzero, 0) and reaches Rneg_max at d = δneg_max, since there the
                ' factor (δzero − d) cancels the denominator.
                currentpoint(0, 1) = (-Me._Rneg_max / (Me._δneg_max - Me.δzero)) * (Me._δzero - d)

            End If

        End If

        ' Corrector calls skip this, so repeated trial evaluations of one step all extrapolate
        ' from the same accepted point.
        If corrector = False Then
            Me._previousδ = d
            Me._previousR = currentpoint(0, 1)
        End If
        Return currentpoint(0, 1)
    End Function

End Class
