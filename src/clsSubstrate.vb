Imports System.ComponentModel

''' <summary>
''' The wall (lite 1) that the window sits in: the user's inputs and the lite 1 properties of the
''' analysis (mass, loaded area, damping and a resistance curve with kLM, in SI units). Inputs are in
''' the units of the main window: mm, kN, kg, m², MPa and %.
''' </summary>
<Serializable()>
Public Class clsSubstrate

    <Browsable(False)> Friend Property SubstrateType As Substrate = Substrate.Concrete

    ' Custom (inelastic) substrate
    <Browsable(False)> Public Property TotalMass As Double = 2000
    <Browsable(False)> Public Property NetLoadedArea As Double = 8
    <Browsable(False)> Public Property YieldDisplacement As Double = 10
    <Browsable(False)> Public Property YieldResistance As Double = 1000
    <Browsable(False)> Public Property kLMe As Double = 0.78
    <Browsable(False)> Public Property kLMp As Double = 0.66
    <Browsable(False)> Public Property DampingRatio As Double = 2

    ' Predefined substrate
    <Browsable(False)> Public Property Thickness As Double = 200
    <Browsable(False)> Public Property Strength As Double = 30
    <Browsable(False)> Public Property Height As Double = 3000
    <Browsable(False)> Public Property Width As Double = 3000
    <Browsable(False)> Friend Property Supports As SubstratedSupportedEdges = SubstratedSupportedEdges.AllSides
    ''' <summary>Rotational fixity of the supports, 0 (simple) to 100 % (fixed).</summary>
    <Browsable(False)> Public Property Fixity As Double = 0

    ''' <summary>Area of the chosen window (m²); a predefined wall is loaded over its own area less this.</summary>
    <Browsable(False)> Public Property WindowArea As Double

    ''' <summary>A curve (SI) edited by the user in frmSubtrateRd; it replaces the computed one until the inputs change.</summary>
    <Browsable(False)> Public Property EditedCurve As List(Of clsResistanceCurve.ResistancePoint)

    ''' <summary>Steel is taken as rigid: a very stiff elastic wall (N/m).</summary>
    Private Const RigidStiffness As Double = 1000000000.0

    <Category("Substrate"), DisplayName("Substrate type")>
    Public ReadOnly Property TypeText As String
        Get
            Return GetDescription(SubstrateType)
        End Get
    End Property

    ''' <summary>Mass of lite 1 (kg): the input for a custom wall, density × T × H × W for a predefined one.</summary>
    <Category("Substrate"), DisplayName("Mass (kg)")>
    Public ReadOnly Property Mass As Double
        Get
            Select Case SubstrateType
                Case Substrate.CustomElastic : Return TotalMass
                Case Substrate.Concrete : Return 2400 * Thickness * Height * Width / 1000000000.0
                Case Substrate.Masonry : Return 2000 * Thickness * Height * Width / 1000000000.0
                Case Else : Return 7850 * Thickness * Height * Width / 1000000000.0
            End Select
        End Get
    End Property

    ''' <summary>Area loaded by the blast on lite 1 (m²).</summary>
    <Category("Substrate"), DisplayName("Loaded area (m²)")>
    Public ReadOnly Property LoadedArea As Double
        Get
            If SubstrateType = Substrate.CustomElastic Then Return NetLoadedArea
            Return Height * Width / 1000000.0 - WindowArea
        End Get
    End Property

    ''' <summary>
    ''' Elastic stiffness (N/m), total load over mid-span deflection. One-way (top and bottom) walls
    ''' span the height as a beam under uniform load: K = c·E·I/H³ with c = 384/5 simply supported and
    ''' 384 fixed (beam tables). Two-way walls (all sides) are plates under uniform load: w = α·q·a⁴/D,
    ''' D = E·T³/(12(1 − ν²)), with α from Timoshenko and Woinowsky-Krieger, Theory of Plates and
    ''' Shells, tables 8 (simply supported) and 35 (clamped). Fixity interpolates between the two.
    ''' E = 4700√f'c for concrete (ACI 318) and 900 f'm for masonry (TMS 402).
    ''' </summary>
    <Category("Substrate"), DisplayName("Elastic stiffness (N/m)")>
    Public ReadOnly Property Stiffness As Double
        Get
            Select Case SubstrateType
                Case Substrate.CustomElastic
                    Return YieldResistance * 1000 / (YieldDisplacement / 1000)
                Case Substrate.SteelRigid
                    Return RigidStiffness
            End Select
            Dim E As Double = If(SubstrateType = Substrate.Concrete, 4700 * Math.Sqrt(Strength), 900 * Strength) * 1000000.0
            Dim t As Double = Thickness / 1000, h As Double = Height / 1000, w As Double = Width / 1000
            Dim f As Double = Fixity / 100
            If Supports = SubstratedSupportedEdges.TopBottom Then
                Dim c As Double = 384 / 5 + f * (384 - 384 / 5)
                Return c * E * (w * t ^ 3 / 12) / h ^ 3
            End If
            Dim a As Double = Math.Min(h, w), ratio As Double = Math.Max(h, w) / a
            Dim ratios As Double(,) = {{1.0, 0.00406, 0.00126}, {1.2, 0.00564, 0.00172}, {1.4, 0.00705, 0.00207},
                                       {1.6, 0.0083, 0.0023}, {1.8, 0.00931, 0.00245}, {2.0, 0.01013, 0.00254}, {1000, 0.01302, 0.0026}}
            Dim alpha As Double = Functions.Linterp_Standard_Binary_Search(ratios, 0, 1, ratio, 7) * (1 - f) + Functions.Linterp_Standard_Binary_Search(ratios, 0, 2, ratio, 7) * f
            Dim D As Double = E * t ^ 3 / (12 * (1 - 0.2 ^ 2))
            Return h * w * D / (alpha * a ^ 4)
        End Get
    End Property

    ''' <summary>
    ''' Elastic load-mass factor: the input for a custom wall; Biggs, Introduction to Structural
    ''' Dynamics, tables 5.1 (one-way, 0.78) and 5.5 (two-way, 0.68) for a predefined one.
    ''' </summary>
    <Category("Substrate"), DisplayName("Elastic load-mass factor kLM")>
    Public ReadOnly Property ElasticKLM As Double
        Get
            If SubstrateType = Substrate.CustomElastic Then Return kLMe
            Return If(Supports = SubstratedSupportedEdges.TopBottom, 0.78, 0.68)
        End Get
    End Property

    <Category("Substrate"), DisplayName("Damping ratio (%)")>
    Public ReadOnly Property DampingRatioText As Double
        Get
            Return DampingRatio
        End Get
    End Property

    ''' <summary>Viscous damping (N·s/m): 2ζ√(K·M·kLM).</summary>
    <Category("Substrate"), DisplayName("Damping (N·s/m)")>
    Public ReadOnly Property Damping As Double
        Get
            Return 2 * DampingRatio / 100 * Math.Sqrt(Stiffness * Mass * ElasticKLM)
        End Get
    End Property

    ''' <summary>
    ''' The resistance curve of lite 1 in m and N. A custom wall is elastic-plastic (δy, Ry) with
    ''' kLMe up to yield and kLMp beyond, unloading at the elastic stiffness; a predefined wall is
    ''' linear. An edited curve replaces the computed one.
    ''' </summary>
    Public Function ResistanceCurve() As clsResistanceCurve
        Dim curve As New clsResistanceCurve
        If EditedCurve IsNot Nothing Then
            curve.Rd_kLM = New List(Of clsResistanceCurve.ResistancePoint)(EditedCurve)
        ElseIf SubstrateType = Substrate.CustomElastic Then
            Dim dy As Double = YieldDisplacement / 1000, ry As Double = YieldResistance * 1000
            For Each p In {(-20 * dy, -ry, kLMp), (-dy, -ry, kLMp), (-dy, -ry, kLMe), (0.0, 0.0, kLMe), (dy, ry, kLMe), (dy, ry, kLMp), (20 * dy, ry, kLMp)}
                curve.Rd_kLM.Add(New clsResistanceCurve.ResistancePoint With {.δ = p.Item1, .R = p.Item2, .kLM = p.Item3})
            Next
        Else
            Dim k As Double = Stiffness
            For Each d In {-0.1, 0.0, 0.1}
                curve.Rd_kLM.Add(New clsResistanceCurve.ResistancePoint With {.δ = d, .R = k * d, .kLM = ElasticKLM})
            Next
        End If
        If SubstrateType = Substrate.CustomElastic Then
            curve.UnloadingStiffness = Stiffness
            curve.SetYieldResistance(YieldDisplacement / 1000, -YieldDisplacement / 1000)
        Else
            ' Elastic walls do not yield: the curve is followed both ways.
            curve.ConsiderHysteresis = False
        End If
        curve.ResetHystereticVariables()
        Return curve
    End Function

End Class
