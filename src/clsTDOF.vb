<System.Serializable()>
Public Class clsTDOF

    Protected _results As New List(Of Double())
    Protected _HystereticLoop1 As New List(Of Double())
    Protected _HystereticLoop2 As New List(Of Double())
    Private _TDOFAnalysisOK As Boolean

    Protected _Failed As Boolean

    Private _TDOFRunTime As Double
    Private _AnalysisStatus As String
    Protected _GlassBreak As Boolean

    'Post-analysis calculations 
    Protected _TimeToMaxDisplacement As Double
    Protected _MaxPreBreakDisplacement As Double
    Protected _MaxPreBreakResistance As Double

    Protected _MaxPostBreakDisplacement As Double
    Protected _MaxPostBreakResistance As Double

    Protected _PreBreakInboundForces As clsDesignEdgeForces
    Protected _PreBreakReboundForces As clsDesignEdgeForces
    Protected _PostBreakInboundForces As clsDesignEdgeForces
    Protected _PostBreakReboundForces As clsDesignEdgeForces

#Region "TDOF Results"

    ''' <summary>
    ''' The units argument is not read; the same list is returned or replaced whatever is passed.
    ''' </summary>
    Default Public Property [TDOFResults](units As frmMain.Units) As List(Of Double())
        Get
            Return _results
        End Get
        Set(value As List(Of Double()))
            _results = value
        End Set
    End Property
    '_results(j)(0) = time
    '_results(j)(1) = applied pressure
    '_results(j)(2) = applied load pane 1
    '_results(j)(3) = applied load pane 2
    '_results(j)(4) = displacement window 1
    '_results(j)(5) = velocity window 1
    '_results(j)(6) = acceleration window 1
    '_results(j)(7) = displacement window 2
    '_results(j)(8) = velocity window 2
    '_results(j)(9) = acceleration window 2
    '_results(j)(10) = delta 2 - 1
    '_results(j)(11) = resistance R/2
    '_results(j)(12) = Va force, short edges
    '_results(j)(13) = Va force, long edges
    '_results(j)(14) = Vb force, short edges
    '_results(j)(15) = Vb force, long edges

    Public WriteOnly Property Results As List(Of Double())
        Set(value As List(Of Double()))
            _results = value
        End Set
    End Property

    Public Property HystereticLoop1 As List(Of Double())
        Get
            Return _HystereticLoop1
        End Get
        Set(value As List(Of Double()))
            _HystereticLoop1 = value
        End Set
    End Property
    '_HystereticLoop1(j)(0) = X1 (displacement) at step j 
    '_HystereticLoop1(j)(1) = Y1 (resistance) at step j

    Public Property HystereticLoop2 As List(Of Double())
        Get
            Return _HystereticLoop2
        End Get
        Set(value As List(Of Double()))
            _HystereticLoop2 = value
        End Set
    End Property
    '_HystereticLoop2(j)(0) = X2 (displacement) at step j 
    '_HystereticLoop2(j)(1) = Y2 (resistance) at step j

    Public Function GetReducedTDOFResults() As List(Of Double())

        Dim reducedTDOF_resutls As New List(Of Double())
        '_results(j)(0) = time
        '_results(j)(1) = applied pressure
        '_results(j)(2) = applied load pane 1
        '_results(j)(3) = applied load pane 2
        '_results(j)(4) = displacement window 1
        '_results(j)(5) = velocity window 1
        '_results(j)(6) = acceleration window 1
        '_results(j)(7) = displacement window 2
        '_results(j)(8) = velocity window 2
        '_results(j)(9) = acceleration window 2
        '_results(j)(10) = delta 2 - 1
        '_results(j)(11) = resistance R/2
        '_results(j)(12) = Va force, short edges
        '_results(j)(13) = Va force, long edges
        '_results(j)(14) = Vb force, short edges
        '_results(j)(15) = Vb force, long edges
        For j = 0 To _results.Count - 1
            ' Eleven slots are created; slot 10 is never set and stays 0.
            Dim arrData(10) As Double
            arrData(0) = _results(j)(0) * 1000           'Time in miliseconds
            arrData(1) = _results(j)(4) * 1000           'Displacement window 1
            arrData(2) = _results(j)(7) * 1000           'Displacement window 2
            arrData(3) = _results(j)(10) * 1000          'Delta2 - Delta1
            arrData(4) = _results(j)(1) / 1000           'Pressure
            arrData(5) = _results(j)(11) / 1000          'Resistance
            arrData(6) = _results(j)(12) * 0.001         'VaShortEdgeforce
            arrData(7) = _results(j)(13) * 0.001         'VaLongEdgeforce
            arrData(8) = _results(j)(14) * 0.001         'VbShortEdgeforce
            arrData(9) = _results(j)(15) * 0.001         'VbLongEdgeforce
            reducedTDOF_resutls.Add(arrData)
        Next
        Return reducedTDOF_resutls
    End Function

    Public Sub ClearResults()

        ' The lists are cleared in place, so any caller holding a list obtained from these
        ' properties sees it emptied.
        _results.Clear()
        _HystereticLoop1.Clear()
        _HystereticLoop2.Clear()

    End Sub

    <System.ComponentModel.Browsable(False)>
    Public Property TDOFAnalysisOK As Boolean
        Get
            Return _TDOFAnalysisOK
        End Get
        Set(value As Boolean)
            _TDOFAnalysisOK = value
        End Set
    End Property

    ' TDOF
    Public Sub New()
        ' Only a run that ends at stable equilibrium sets this to True.
        TDOFAnalysisOK = False
    End Sub

    ''' <summary>
    ''' True only after a blowout; the time limit and stable equilibrium both set it to False.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property Failed As Boolean
        Get
            Return _Failed
        End Get
        Set(value As Boolean)
            _Failed = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property TDOFRunTime As Double
        Get
            Return _TDOFRunTime
        End Get
        Set(value As Double)
            _TDOFRunTime = value
        End Set
    End Property
    <System.ComponentModel.Category("4.0 TDOF Results"),
        System.ComponentModel.Browsable(True),
        System.ComponentModel.ReadOnly(False),
        System.ComponentModel.Bindable(False),
        System.ComponentModel.DefaultValue(""),
        System.ComponentModel.DesignOnly(False),
        System.ComponentModel.DisplayName("TDOF analysis run time"),
        System.ComponentModel.Description("Time required to complete the two-degree-of-freedom analysis.")>
    Public ReadOnly Property TDOFRunTime_Wrapper As String
        Get
            Return _TDOFRunTime.ToString("n1") & " ms"
        End Get
    End Property

    <System.ComponentModel.Category("4.0 TDOF Results"),
        System.ComponentModel.Browsable(True),
        System.ComponentModel.ReadOnly(False),
        System.ComponentModel.Bindable(False),
        System.ComponentModel.DefaultValue(""),
        System.ComponentModel.DesignOnly(False),
        System.ComponentModel.DisplayName("Analysis status"),
        System.ComponentModel.Description("Status of the two-degree-of-freedom analysis run. Assess whether a stable displacement equilbirum was achieved, or if the window capacity was exceeded.")>
    Public Property AnalysisStatus As String
        Get
            Return _AnalysisStatus
        End Get
        Set(value As String)
            _AnalysisStatus = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property GlassBreak As Boolean
        Get
            Return _GlassBreak
        End Get
        Set(value As Boolean)
            _GlassBreak = value
        End Set
    End Property
    <System.ComponentModel.Category("4.0 TDOF Results"),
        System.ComponentModel.Browsable(True),
        System.ComponentModel.ReadOnly(False),
        System.ComponentModel.Bindable(False),
        System.ComponentModel.DefaultValue(""),
        System.ComponentModel.DesignOnly(False),
        System.ComponentModel.DisplayName("Glass break?"),
        System.ComponentModel.Description("Yes, if the response of the window is in the post-break region." & vbCrLf &
                                          "No, if the response of the window is in the pre-break region.")>
    Public ReadOnly Property GlassBreak_Wrapper As String
        Get
            If _GlassBreak Then
                Return "Yes, glass has broken."
            Else
                Return "No, glass has not broken."
            End If
        End Get
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property TimeToMaxDisplacement As Double
        Get
            Return _TimeToMaxDisplacement
        End Get
        Set(value As Double)
            _TimeToMaxDisplacement = value
        End Set
    End Property

    <System.ComponentModel.Category("4.0 TDOF Results"),
        System.ComponentModel.Browsable(True),
        System.ComponentModel.ReadOnly(False),
        System.ComponentModel.Bindable(False),
        System.ComponentModel.DefaultValue(""),
        System.ComponentModel.DesignOnly(False),
        System.ComponentModel.DisplayName("Time-to-max. 𝛿"),
        System.ComponentModel.Description("time-to-maximum displacement of the window.")>
    Public ReadOnly Property TimeToMaxWrapper As String
        Get
            Return _TimeToMaxDisplacement.ToString("n1") & " ms"
        End Get
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property MaxPreBreakDisplacement As Double
        Get
            Return _MaxPreBreakDisplacement
        End Get
        Set(value As Double)
            _MaxPreBreakDisplacement = value
        End Set
    End Property

    <System.ComponentModel.Category("4.0 TDOF Results"),
        System.ComponentModel.Browsable(True),
        System.ComponentModel.ReadOnly(False),
        System.ComponentModel.Bindable(False),
        System.ComponentModel.DefaultValue(""),
        System.ComponentModel.DesignOnly(False),
        System.ComponentModel.DisplayName("Max. Pre-Break 𝛿"),
        System.ComponentModel.Description("Maximum pre-break displacement of the window.")>
    Public ReadOnly Property MaxPreBreakDisplacementWrapper As String
        Get
            Return _MaxPreBreakDisplacement.ToString("n1") & " mm"
        End Get
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property MaxPreBreakResistance As Double
        Get
            Return _MaxPreBreakResistance
        End Get
        Set(value As Double)
            _MaxPreBreakResistance = value
        End Set
    End Property

    <System.ComponentModel.Category("4.0 TDOF Results"),
        System.ComponentModel.Browsable(True),
        System.ComponentModel.ReadOnly(False),
        System.ComponentModel.Bindable(False),
        System.ComponentModel.DefaultValue(""),
        System.ComponentModel.DesignOnly(False),
        System.ComponentModel.DisplayName("Max. Pre-Break R"),
        System.ComponentModel.Description("Maximum pre-break displacement of the window.")>
    Public ReadOnly Property MaxPreBreakResistanceWrapper As String
        Get
            Return _MaxPreBreakResistance.ToString("n1") & " kN"
        End Get
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property MaxPostBreakDisplacement As Double
        Get
            Return _MaxPostBreakDisplacement
        End Get
        Set(value As Double)
            _MaxPostBreakDisplacement = value
        End Set
    End Property

    <System.ComponentModel.Category("4.0 TDOF Results"),
        System.ComponentModel.Browsable(True),
        System.ComponentModel.ReadOnly(False),
        System.ComponentModel.Bindable(False),
        System.ComponentModel.DefaultValue(""),
        System.ComponentModel.DesignOnly(False),
        System.ComponentModel.DisplayName("Max. Post-Break 𝛿"),
        System.ComponentModel.Description("Maximum post-break displacement of the window.")>
    Public ReadOnly Property MaxPostBreakDisplacementWrapper As String
        Get
            Return _MaxPostBreakDisplacement.ToString("n1") & " mm"
        End Get
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property MaxPostBreakResistance As Double
        Get
            Return _MaxPostBreakResistance
        End Get
        Set(value As Double)
            _MaxPostBreakResistance = value
        End Set
    End Property

    <System.ComponentModel.Category("4.0 TDOF Results"),
        System.ComponentModel.Browsable(True),
        System.ComponentModel.ReadOnly(False),
        System.ComponentModel.Bindable(False),
        System.ComponentModel.DefaultValue(""),
        System.ComponentModel.DesignOnly(False),
        System.ComponentModel.DisplayName("Max. Post-Break R"),
        System.ComponentModel.Description("Maximum post-break resistance of the window.")>
    Public ReadOnly Property MaxPostBreakResistanceWrapper As String
        Get
            Return _MaxPostBreakResistance.ToString("n1") & " kN"
        End Get
    End Property

    Public Property PreBreakInboundForces As clsDesignEdgeForces
        Get
            Return _PreBreakInboundForces
        End Get
        Set(value As clsDesignEdgeForces)
            _PreBreakInboundForces = value
        End Set
    End Property

    Public Property PreBreakReboundForces As clsDesignEdgeForces
        Get
            Return _PreBreakReboundForces
        End Get
        Set(value As clsDesignEdgeForces)
            _PreBreakReboundForces = value
        End Set
    End Property

    Public Property PostBreakInboundForces As clsDesignEdgeForces
        Get
            Return _PostBreakInboundForces
        End Get
        Set(value As clsDesignEdgeForces)
            _PostBreakInboundForces = value
        End Set
    End Property

    Public Property PostBreakReboundForces As clsDesignEdgeForces
        Get
            Return _PostBreakReboundForces
        End Get
        Set(value As clsDesignEdgeForces)
            _PostBreakReboundForces = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Discards earlier results, then steps from time 0 until blowout, MaxTime or, with hysteresis,
    ''' a settled lite 2 velocity. It fills _results and both loops, then sets the break flag, peak
    ''' values and the four design edge-force sets.
    ''' </summary>
    Public Sub TDOF_Analysis(ByRef Properties As clsTDOFProperties, ByRef win As Window, ByRef DRC As clsDynamicCoefficients)
        ' Reset results
        ClearResults()

        Dim VelocityPeaks As New List(Of Double)
        Dim First_threshold As Integer = 10

        ' This version has no dynamic damping.

        Dim inc As Double = Properties.TimeStep * 0.001 'TimeStep's unit is ms. Need to be in 's' when all added up
        Dim max_t As Double = Properties.MaxTime * 0.001

        ' Note that TDOF analysis here differs from the guide in that the known loading (change in pressure, (change in load)) is taken at the beginning of the time step
        ' rather than at the end. Also, the position history is recorded for time 0

        ' The first and last points of Rd_kLM are taken as the rebound and inbound blowout limits,
        ' scaled by 1000 to match X(10) * 1000 below, so the list must be non-empty and ordered by
        ' δ.
        Dim InboundBlowoutLimit As Double = Properties.Resistance2.Rd_kLM(Properties.Resistance2.Rd_kLM.Count - 1).δ * 1000
        Dim ReboundBlowoutLimit As Double = Properties.Resistance2.Rd_kLM(0).δ * 1000

        'get pressure history 
        Dim pressureHistory(,) As Double
        Dim LastPressureRow As Integer = Properties.Pressure.GetAppliedPressure.GetUpperBound(0)
        ReDim pressureHistory(LastPressureRow, 1)
        For j As Integer = 0 To LastPressureRow
            ' Column 0 is divided by 1000 like TimeStep and MaxTime, so it is compared with X(0)
            ' on the same scale.
            pressureHistory(j, 0) = Properties.Pressure.GetAppliedPressure(j, 0) / 1000
            pressureHistory(j, 1) = Properties.Pressure.GetAppliedPressure(j, 1) * 1000
        Next

        Dim glassBroke As Boolean = False

        Dim r As Integer = 0    ' Counts the number of time steps (counts rows)
        Dim GlassDisplacement As Double = 0 'Glass Displacement(Delta_Glass), this variable is different from previous __ results(j)(10)__
        Dim SI_AR As Double = DRC.GetNearestAR(win.AspectRatio)
        Dim R1, R2 As Double 'resistances of lite 1 and lite 2

        ' Slot 16 holds the lite 1 substrate resistance, beyond the 0 to 15 layout listed at
        ' TDOFResults.
        Dim X(16) As Double
        Dim m1kLM, m2kLM, m2kLMPostBreak As Double 'Array of m_2(kLM^2)  

        ' Mass times klm2; the post-break value is used for lite 2 once Resistance2.HasYielded is
        ' true.
        m2kLM = Properties.Mass2PreBreak * Properties.klm2  'Mass*klm^2
        m2kLMPostBreak = Properties.Mass2PostBreak * Properties.klm2

        Dim PeakDelta_2 As Double = 0.0
        ' Row 0 is time 0 with zero displacement and velocity for both masses; only the pressure,
        ' loads and accelerations can be nonzero.
        X(0) = 0.0
        ' The last argument is the row count, one more than the upper bound.
        X(1) = Functions.Linterp_Standard_Binary_Search(pressureHistory, 0, 1, 0, LastPressureRow + 1)
        X(2) = X(1) * Properties.Area1
        X(3) = X(1) * Properties.Area2
        X(4) = 0.0
        X(5) = 0.0
        X(7) = 0.0
        X(8) = 0.0
        X(10) = X(7) - X(4)
        R2 = Properties.Resistance2.GetGlassResistance(X(10), False)    ' response of lite 2 is governed by window's resistance. 
        R1 = Properties.Resistance1.GetSubstrateResistance(X(4), False) ' response of lite 1 consist of window's and substrate resistance      
        m1kLM = Properties.Mass1 * Properties.Resistance1.getkLM(X(4))      ' response of lite 1 cannot be calculated from window's reisstance 

        'Once m1kLM is computed, use its input on ΣF = m*a to compute acceleration of lite 1
        X(6) = (X(2) - (Properties.Damping1 * X(5)) + (Properties.Damping2 * (X(8) - X(5))) - R1 + R2) / m1kLM
        ' Acceleration of lite 2 is compuited from lite 2 since ΣF has a derivation from assuming looking from lite 1 while the opposite direction.
        X(9) = (X(3) - (Properties.Damping2 * (X(8) - X(5))) - R2) / m2kLM

        X(11) = R2
        X(12) = 0.0
        X(13) = 0.0
        X(14) = 0.0
        X(15) = 0.0
        X(16) = R1
        ' Edge forces at time 0 are recorded as 0.
        _results.Add(X)

        Dim _Ydata(2) As Double 'Hysteris loop2
        ' Loop points store displacement times 1000 and resistance divided by 1000; slot 2 stays
        ' 0.
        _Ydata(0) = X(10) * 1000
        _Ydata(1) = R2 / 1000
        Me._HystereticLoop2.Add(_Ydata)
        Dim _Ydata1(2) As Double 'Hysteresis loop1
        _Ydata1(0) = X(4) * 1000
        _Ydata1(1) = R1 / 1000
        Me._HystereticLoop1.Add(_Ydata1)
        ' r only selects the start formula on the first pass and is never used as a row index.
        r = 1

        Do Until glassBroke

            ' A new array is needed each step because every X is stored by reference in _results.
            X = New Double(16) {}   ' reset variable
            Dim k As Integer = _results.Count - 1
            ' Times outside 0 to the last tabulated time get zero pressure on the next line, so
            ' the pulse ends at the table's last time.
            X(0) = _results(k)(0) + inc
            'Standard binary search
            If X(0) >= 0 And X(0) <= pressureHistory(pressureHistory.GetUpperBound(0), 0) Then X(1) = Functions.Linterp_Standard_Binary_Search(pressureHistory, 0, 1, X(0), LastPressureRow + 1) Else X(1) = 0

            X(2) = X(1) * Properties.Area1
            X(3) = X(1) * Properties.Area2
            ' With only row 0 available there is no k - 1 row, so the first step uses a start
            ' formula. Row 0 has zero displacement, so X(5) reduces to a*inc/2; e.g. a = 200 and
            ' inc = 0.0001 give X(4) = 1e-6 and X(5) = 0.01.
            If r = 1 Then
                ' Since Ve = 0 and Xe = 0, the first delta_e = 0.5 * a[k] * t^2, Xe + Ve * t = 0.5 * a[k] * t^2 + 0 * t
                X(4) = 0.5 * _results(k)(6) * inc ^ 2
                ' velocity requires additional t in its equation.
                X(5) = _results(k)(4) / inc + _results(k)(6) * inc / 2
                ' Since Ve = 0 and Xe = 0, the first delta_e = 0.5 * a[k] * t^2, Xe + Ve * t = 0.5 * a[k] * t^2 + 0 * t
                X(7) = 0.5 * _results(k)(9) * inc ^ 2
                ' velocity requires additional t in its equation.
                X(8) = _results(k)(7) / inc + _results(k)(9) * inc / 2
            Else
                ' From Xk + 1(1) = 2*Xk(1) - Xk - 1(1) + 0.5 * a[k] * t^2, 
                ' where Xk(1) is the displacement of mass 1 at time k but in above code, k is k - 1.
                X(4) = 2 * _results(k)(4) - _results(k - 1)(4) + _results(k)(6) * inc ^ 2
                ' Velocity is the backward difference over the last step plus a*inc/2; the
                ' accelerations below use these velocities in the damping terms.
                X(5) = (_results(k)(4) - _results(k - 1)(4)) / inc + _results(k)(6) * inc / 2
                ' From Xk + 1(2) = 2*Xk(2) - Xk - 1(2) + 0.5 * a[k] * t^2, 
                ' where Xk(2) is the displacement of mass 2 at time k but in above code, k is k - 1.
                X(7) = 2 * _results(k)(7) - _results(k - 1)(7) + _results(k)(9) * inc ^ 2
                X(8) = (_results(k)(7) - _results(k - 1)(7)) / inc + _results(k)(9) * inc / 2
            End If
            ' Must be computed before the resistance lookups that take it as input; the blowout
            ' and break checks also read it.
            X(10) = X(7) - X(4) ' delta_2 - 1
            R2 = Properties.Resistance2.GetGlassResistance(X(10), False)    ' response of lite 2 is governed by window's resistance. 
            R1 = Properties.Resistance1.GetSubstrateResistance(X(4), False) ' response of lite 1 consist of window's and substrate resistance      
            ' Recomputed every step because getkLM depends on the current X(4); the lite 2 mass
            ' only switches once after yielding.
            m1kLM = Properties.Mass1 * Properties.Resistance1.getkLM(X(4))      ' response of lite 1 cannot be calculated from window's reisstance 

            'Once m1kLM is computed, use its input on ΣF = m*a to compute acceleration of lite 1
            X(6) = (X(2) - (Properties.Damping1 * X(5)) + (Properties.Damping2 * (X(8) - X(5))) - R1 + R2) / m1kLM

            ' Acceleration of lite 2 is compuited from lite 2 since ΣF has a derivation from assuming looking from lite 1 while the opposite direction.
            If Properties.Resistance2.HasYielded = False Then
                ' HasYielded is read after GetGlassResistance has been given this step's X(10);
                ' once it is true, lite 2 uses Mass2PostBreak.
                X(9) = (X(3) - (Properties.Damping2 * (X(8) - X(5))) - R2) / m2kLM
            ElseIf Properties.Resistance2.HasYielded = True Then
                X(9) = (X(3) - (Properties.Damping2 * (X(8) - X(5))) - R2) / m2kLMPostBreak
            End If

            X(11) = R2
            X(16) = R1

            ' Deflection over pane thickness, used as the argument of the edge coefficients; e.g.
            ' X(10) = -0.012 and PaneThickness = 6 give 2.
            GlassDisplacement = Math.Abs((X(10) / win.PaneThickness) * 1000)
            ' Only slots 12 and 14 are filled; 13 and 15 stay 0 from the fresh array, and any
            ' other Edges value leaves all four at 0.
            Select Case win.Edges '0 = AAAA | 1 = SSSS | 2 = LLLL | 3 = LLSS
                Case 0
                    ' Each edge force is a coefficient times the pane 2 load X(3) plus a
                    ' coefficient times the resistance X(11). Each coefficient set is matched on
                    ' an AR exactly equal to SI_AR from GetNearestAR.
                    X(12) = DRC.VF_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11)
                    X(14) = DRC.VF_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11)
                Case 1
                    If Properties.Resistance2.HasYielded = False Then
                        X(12) = DRC.VF_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11)
                        X(14) = DRC.VF_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11)
                    ElseIf Properties.Resistance2.HasYielded = True Then
                        If win.Height < win.Width Then
                            ' After yielding, the A and B contributions are summed onto one edge
                            ' and the other edge is set to 0. Which edge is used depends on Height
                            ' < Width, and case 2 picks the opposite edge from case 1.
                            X(12) = DRC.VF_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11) + DRC.VF_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11)
                            X(14) = 0
                        Else
                            X(12) = 0
                            X(14) = DRC.VF_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11) + DRC.VF_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11)
                        End If
                    End If
                Case 2
                    If Properties.Resistance2.HasYielded = False Then
                        X(12) = DRC.VF_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11)
                        X(14) = DRC.VF_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11)
                    ElseIf Properties.Resistance2.HasYielded = True Then
                        If win.Height < win.Width Then
                            X(12) = 0
                            X(14) = DRC.VF_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11) + DRC.VF_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11)
                        Else
                            X(12) = DRC.VF_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11) + DRC.VF_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11)

                            X(14) = 0
                        End If
                    End If
                Case 3
                    X(12) = DRC.VF_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_A.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11)
                    X(14) = DRC.VF_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(3) + DRC.VR_B.Find(Function(p) p.AR = SI_AR).Coefficient(GlassDisplacement) * X(11)
            End Select

            _results.Add(X)

            Dim Ydata(2) As Double 'Hysteris loop2
            Ydata(0) = X(10) * 1000
            Ydata(1) = R2 / 1000
            Me._HystereticLoop2.Add(Ydata)
            Dim Ydata1(2) As Double 'Hysteresis loop1
            Ydata1(0) = X(4) * 1000
            Ydata1(1) = R1 / 1000
            Me._HystereticLoop1.Add(Ydata1)

            'check for peak displacement of delta_2
            ' If X(10) is larger than PeakDelta_2 then the new value is the larger peak.
            If X(10) * 1000 > PeakDelta_2 Then PeakDelta_2 = X(10) * 1000

            ' Blowout in either direction ends the loop with Failed set. glassBroke only ends the
            ' loop; it is also set by the time limit and the stability test below.
            If X(10) * 1000 > InboundBlowoutLimit Then
                Failed = True
                AnalysisStatus = "Window blowout during inbound displacement."
                TDOFAnalysisOK = False
                glassBroke = True
            ElseIf X(10) * 1000 < ReboundBlowoutLimit Then
                Failed = True
                AnalysisStatus = "Window blowout during rebound displacement."
                TDOFAnalysisOK = False
                glassBroke = True
            End If

            ' Checked after the blowout test, so if both happen on the same step, this status and
            ' Failed = False are what remain.
            If X(0) >= max_t Then
                Failed = False
                AnalysisStatus = "OK, but insuffient analysis time to complete simulation. Increase maximum analysis time."
                TDOFAnalysisOK = False
                glassBroke = True
            End If

            'When hysteresis is considered, the peaks of the velocity of lite 2 are collected.
            'Once enough peaks are found and the last peak is small, the window has reached a stable equilibrium and the analysis stops.
            If Properties.Resistance2.ConsiderHysteresis = True Then
                ' Needs three rows to test whether the second-to-last |velocity of lite 2| is a
                ' local peak, so a peak is found one step after it occurs. The signed velocity is
                ' stored.
                If _results.Count > 2 Then
                    If Math.Abs(_results(_results.Count - 2)(8)) > Math.Abs(_results(_results.Count - 1)(8)) And Math.Abs(_results(_results.Count - 2)(8)) > Math.Abs(_results(_results.Count - 3)(8)) Then
                        VelocityPeaks.Add(_results(_results.Count - 2)(8))
                    End If
                End If
                ' From the eleventh peak on, every step checks the latest peak against 0.05.
                ' Without ConsiderHysteresis this test never runs, and the loop ends only on
                ' blowout or MaxTime.
                If VelocityPeaks.Count > First_threshold Then
                    If Math.Abs(VelocityPeaks(VelocityPeaks.Count - 1)) < 0.05 Then
                        Failed = False
                        AnalysisStatus = "OK: stable equilibrium achieved."
                        TDOFAnalysisOK = True
                        glassBroke = True
                    End If
                End If
            End If
            r = r + 1

        Loop

        'Return the window's resistance (at R/2)
        Dim BreakCoordinateNumber As Integer = FindPreBeakMaxRow(Properties.Resistance2.Rd_kLM, Properties.Resistance2.δy_pos)
        Dim MaxR_Units As Double = Properties.Resistance2.Rd_kLM(BreakCoordinateNumber).R / 1000
        Dim MaxR_delta_Units As Double = Properties.Resistance2.Rd_kLM(BreakCoordinateNumber).δ * 1000
        Dim TargetPos_R As Double = Properties.Resistance2.Rpos_max / 1000
        Dim TargetPos_δ As Double = Properties.Resistance2.δpos_max * 1000

        ' PeakDelta_2 starts at 0 and only tracks positive X(10), so a break is judged on inbound
        ' displacement alone, against the δ of the highest pre-break resistance point.
        If PeakDelta_2 <= MaxR_delta_Units Then
            GlassBreak = False
        Else
            GlassBreak = True
        End If

        If GlassBreak = True Then
            ' The pre-break maxima come from the resistance curve, not from the simulated history,
            ' and are the same whether or not the glass broke.
            MaxPreBreakDisplacement = MaxR_delta_Units
            MaxPreBreakResistance = MaxR_Units

            MaxPostBreakDisplacement = TargetPos_δ
            MaxPostBreakResistance = TargetPos_R
        Else
            MaxPreBreakDisplacement = MaxR_delta_Units
            MaxPreBreakResistance = MaxR_Units
            MaxPostBreakDisplacement = 0
            MaxPostBreakResistance = 0
        End If

        'The following code determines the pre and post-break maximum and minimum design edge forces according
        'to the procedure of familia and durodola.
        BreakCoordinateNumber = FindRowCorrespondingToBreakDisplacement(_results, 10, Properties.Resistance2.δy_pos) + 1

        ' BreakCoordinateNumber is the first row whose X(10) reaches δy_pos. If X(10) never
        ' reaches it, the value is _results.Count. The post-break searches below then cover no
        ' rows and return row 0, where both shears are 0, so the post-break forces are marked as
        ' not for design.
        Me.PreBreakInboundForces = New clsDesignEdgeForces
        With PreBreakInboundForces
            ' The search skips its max_row, so the row at BreakCoordinateNumber is left to the
            ' post-break range and an index of _results.Count is never read.
            .ReactionHistoryRow = FindRowOfMaxShearWithinRange(_results, 0, BreakCoordinateNumber)
            .WindowDisplacement = _results(.ReactionHistoryRow)(10) * 1000      'Convert displacement to mm from m
            .WindowResistance = _results(.ReactionHistoryRow)(11) * 0.001       'Convert resistance to N from mN
            .Time = _results(.ReactionHistoryRow)(0) * 1000                     'Convert time to ms from s
            .VaShortEdgeShear = _results(.ReactionHistoryRow)(12) * 0.001       'Convert to N from mN
            .VbLongEdgeShear = _results(.ReactionHistoryRow)(14) * 0.001        'Convert to N from mN
            ' Inbound forces with no positive shear on either edge are excluded from design; the
            ' rebound sets below use the opposite test.
            If .VaShortEdgeShear <= 0 And .VbLongEdgeShear <= 0 Then .ConsiderInDesign = False
        End With


        Me.PreBreakReboundForces = New clsDesignEdgeForces
        With PreBreakReboundForces
            .ReactionHistoryRow = FindRowOfMinShearWithinRange(_results, 0, BreakCoordinateNumber)
            .WindowDisplacement = _results(.ReactionHistoryRow)(10) * 1000      'Convert displacement to mm from m
            .WindowResistance = _results(.ReactionHistoryRow)(11) * 0.001       'Convert resistance to N from mN
            .Time = _results(.ReactionHistoryRow)(0) * 1000                     'Convert time to ms from s
            .VaShortEdgeShear = _results(.ReactionHistoryRow)(12) * 0.001       'Convert to N from mN
            .VbLongEdgeShear = _results(.ReactionHistoryRow)(14) * 0.001        'Convert to N from mN
            If .VaShortEdgeShear >= 0 And .VbLongEdgeShear >= 0 Then .ConsiderInDesign = False
        End With


        Me.PostBreakInboundForces = New clsDesignEdgeForces
        With PostBreakInboundForces
            ' Searches from the first row at or beyond δy_pos to the end; max_row = Count - 1 is
            ' skipped, so the final row is never chosen.
            .ReactionHistoryRow = FindRowOfMaxShearWithinRange(_results, BreakCoordinateNumber, _results.Count - 1)
            .WindowDisplacement = _results(.ReactionHistoryRow)(10) * 1000      'Convert displacement to mm from m
            .WindowResistance = _results(.ReactionHistoryRow)(11) * 0.001       'Convert resistance to N from mN
            .Time = _results(.ReactionHistoryRow)(0) * 1000                     'Convert time to ms from s
            .VaShortEdgeShear = _results(.ReactionHistoryRow)(12) * 0.001       'Convert to N from mN
            .VbLongEdgeShear = _results(.ReactionHistoryRow)(14) * 0.001        'Convert to N from mN
            If .VaShortEdgeShear <= 0 And .VbLongEdgeShear <= 0 Then .ConsiderInDesign = False
        End With

        Me.PostBreakReboundForces = New clsDesignEdgeForces
        With PostBreakReboundForces
            .ReactionHistoryRow = FindRowOfMinShearWithinRange(_results, BreakCoordinateNumber, _results.Count - 1)
            .WindowDisplacement = _results(.ReactionHistoryRow)(10) * 1000      'Convert displacement to mm from m
            .WindowResistance = _results(.ReactionHistoryRow)(11) * 0.001       'Convert resistance to N from mN
            .Time = _results(.ReactionHistoryRow)(0) * 1000                     'Convert time to ms from s
            .VaShortEdgeShear = _results(.ReactionHistoryRow)(12) * 0.001       'Convert to N from mN
            .VbLongEdgeShear = _results(.ReactionHistoryRow)(14) * 0.001        'Convert to N from mN
            If .VaShortEdgeShear >= 0 And .VbLongEdgeShear >= 0 Then .ConsiderInDesign = False
        End With
        ' Reused here for the row of maximum X(10).
        BreakCoordinateNumber = modTools.FindMax(_results, 10)
        TimeToMaxDisplacement = _results(BreakCoordinateNumber)(0) * 1000           'This is actually the time-to-maximum displacement, not the time-to-max resistance (not the same thing)

    End Sub

    ''' <summary>
    ''' Returns the row with the largest 2*Va + 2*Vb from min_row to max_row - 1; max_row itself is
    ''' never examined and ties keep the earlier row. If min_row &gt; max_row the loop does not run and
    ''' 0 is returned.
    ''' </summary>
    Public Function FindRowOfMaxShearWithinRange(ByVal r As List(Of Double()), ByVal min_row As Integer, ByVal max_row As Integer) As Integer
        Dim current_max As Double
        Dim current_loc As Integer = 0

        For c = min_row To max_row
            If c = min_row Then
                'start the current max at value stored in the listr's first position
                current_max = 2 * r(c)(12) + 2 * r(c)(14)
                current_loc = c
            ElseIf c = max_row Then
                Continue For
            Else
                If 2 * r(c)(12) + 2 * r(c)(14) > current_max Then
                    current_max = 2 * r(c)(12) + 2 * r(c)(14)
                    current_loc = c
                End If
            End If
        Next

        Return current_loc

    End Function

    ''' <summary>
    ''' Same scan as FindRowOfMaxShearWithinRange but for the most negative 2*Va + 2*Vb, with the
    ''' same exclusions.
    ''' </summary>
    Public Function FindRowOfMinShearWithinRange(ByVal r As List(Of Double()), ByVal min_row As Integer, ByVal max_row As Integer) As Integer
        Dim current_min As Double = 0
        Dim current_loc As Integer = 0

        For c = min_row To max_row
            If c = min_row Then
                'start the current min at value stored in the listr's first position
                current_min = 2 * r(c)(12) + 2 * r(c)(14)
                current_loc = c
            ElseIf c = max_row Then
                Continue For
            Else
                If 2 * r(c)(12) + 2 * r(c)(14) < current_min Then
                    current_min = 2 * r(c)(12) + 2 * r(c)(14)
                    current_loc = c
                End If
            End If
        Next

        Return current_loc

    End Function

    ''' <summary>This function implements the two-way tension membrane solution in pyschia 2013 sourced from gieis in his 2005 article</summary>
    Public Function TwoWayTensionMembrane(ByVal AR As Double, ByVal δm As Double, ByVal Rt As Double, ByVal Vb_Va As Double) As Double
        'All units in kN, meters

        Dim xn As Double = 1000
        ' The secant search starts from Tb guesses of 1000 and 5000; δm and Rt are scaled by 1000
        ' before every evaluation.
        Dim fn As Double = ParkGambleMembraneSolution(xn, AR, δm * 1000, Vb_Va, Rt * 1000)
        Dim xn1 As Double = 5000
        Dim fn1 As Double = ParkGambleMembraneSolution(xn1, AR, δm * 1000, Vb_Va, Rt * 1000)
        Dim xn2 As Double

        Dim fn2 As Double

        ' Stops when two successive residuals differ by 0.1 or less, not when a residual is near
        ' zero. If δm is 0, both starting residuals equal Rt*1000, the loop never runs and 5000 is
        ' returned.
        Do While Math.Abs(fn1 - fn) > 0.1

            xn2 = xn1 - (((xn1 - xn) / (fn1 - fn)) * fn1)
            fn2 = ParkGambleMembraneSolution(xn2, AR, δm * 1000, Vb_Va, Rt * 1000)

            xn = xn1
            fn = fn1

            xn1 = xn2
            fn1 = fn2

        Loop

        ' A NaN root is reported as 0; any other value, including infinity, is returned as is.
        If Double.IsNaN(xn1) Then
            TwoWayTensionMembrane = 0
        Else
            TwoWayTensionMembrane = xn1
        End If

    End Function

    ''' <summary>This function implements the two-way tension membrane solution in pyschia 2013 sourced from gieis in his 2005 article</summary>
    Public Function ParkGambleMembraneSolution(ByVal Tb As Double, ByVal AR As Double, ByVal δm As Double, ByVal Vb_Va As Double, ByVal Rt As Double) As Double

        Dim k1, k2, k3 As Double

        ' Terms n = 1, 3, 5 of a series with alternating signs and 1/n^3 weights; each is 1 -
        ' sech(n·3.14159/(2·AR)·√Vb_Va).
        k1 = 1 * (1 - (1 / Math.Cosh((1 * 3.14159 / 2) / AR * Math.Sqrt(Vb_Va))))
        k2 = (-1 / 27) * (1 - (1 / Math.Cosh((3 * 3.14159 / 2) / AR * Math.Sqrt(Vb_Va))))
        k3 = (1 / 125) * (1 - (1 / Math.Cosh((5 * 3.14159 / 2) / AR * Math.Sqrt(Vb_Va))))

        ' The residual is linear in Tb, so the first secant step in TwoWayTensionMembrane already
        ' lands on the root and the next step only confirms it.
        ParkGambleMembraneSolution = Rt - ((δm * 31.006198110721677 * Tb) / AR / 4 / (k1 + k2 + k3))

    End Function

    ''' <summary>
    ''' Returns the index of the highest R among points up to and including the first point with δ
    ''' &gt;= max_d; on equal R the later point wins. An empty list gives 0.
    ''' </summary>
    Public Function FindPreBeakMaxRow(ByVal r As List(Of clsResistanceCurve.ResistancePoint), ByVal max_d As Double) As Integer
        Dim current_max_loc As Integer = 0

        For c = 0 To r.Count - 1
            If c = 0 Then
                current_max_loc = 0
            Else
                If r(current_max_loc).R <= r(c).R Then
                    current_max_loc = c
                End If
            End If
            If r(c).δ >= max_d Then
                Exit For
            End If
        Next

        Return current_max_loc

    End Function

    ''' <summary>
    ''' Returns the row just before the first row whose column j reaches break_D, or that row itself
    ''' when it equals break_D exactly. Row 0 is never tested. If no row reaches break_D, the last
    ''' row is returned.
    ''' </summary>
    Public Function FindRowCorrespondingToBreakDisplacement(ByVal r As List(Of Double()), ByVal j As Integer, ByVal break_D As Double) As Integer

        Dim loc As Integer = 0

        For c = 0 To r.Count - 1
            If c = 0 Then
                loc = 0
            Else

                If r(c)(j) <= break_D Then
                    loc = c
                End If
                If r(c)(j) >= break_D Then
                    Exit For
                End If
            End If

        Next

        Return loc

    End Function

End Class
