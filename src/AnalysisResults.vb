Option Compare Text

Imports System.ComponentModel

''' <summary>
''' Holds the TDOF results and the anchor design inputs and results for display in a PropertyGrid.
''' Each value has a raw property hidden with Browsable(False) and a read-only *_Wrapper string that
''' adds units and formatting. Lengths, forces and stresses are stored in mm, kN and MPa, and only
''' the wrappers convert to imperial, so values must always be assigned in metric.
''' </summary>
<Serializable>
Public Class AnalysisResults

    ''' <summary>
    ''' Only selects the display units of the wrappers. Stored values are not rescaled when this
    ''' changes, and the wrappers follow the new setting on their next read.
    ''' </summary>
    Private _Units As frmMain.Units
    ''' <summary>
    ''' Hidden from the grid so the units choice can't be edited there. Each length, force and
    ''' stress wrapper compares the backing field with Metric and treats any other value as
    ''' imperial.
    ''' </summary>
    <Browsable(False)> _
    Property Units() As frmMain.Units
        Get
            Return Me._Units
        End Get
        Set(ByVal value As frmMain.Units)
            Me._Units = value
        End Set
    End Property

    ''' <summary>
    ''' The constructor sets this to False, and after that only the setter changes it. Nothing in
    ''' this class reads it, so no wrapper's output depends on it.
    ''' </summary>
    Private _TDOFAnalysisOK As Boolean
    <Browsable(False)> _
    Property TDOFAnalysisOK() As Boolean
        Get
            Return Me._TDOFAnalysisOK
        End Get
        Set(ByVal value As Boolean)
            Me._TDOFAnalysisOK = value
        End Set
    End Property


    ''' <summary>
    ''' The only constructor, so every instance must be given a units setting. Fields not set here
    ''' start at their type defaults: numbers at 0, flags at False and strings at Nothing, so
    ''' AnalysisStatus, DesignStatus and FrameType hold Nothing until a caller assigns them.
    ''' </summary>
    Public Sub New(ByVal softwareunits As frmMain.Units)
        'If performing new analysis, then set to false.
        Units = softwareunits
        TDOFAnalysisOK = False

    End Sub

    ''' <summary>
    ''' Hidden raw run time. Its wrapper appends " ms" with no unit conversion in either system, so
    ''' the value must already be in milliseconds when assigned.
    ''' </summary>
    Private _TDOFRunTime As Double
    <Browsable(False)> _
    Public Property TDOFRunTime() As Double
        Get
            Return Me._TDOFRunTime
        End Get
        Set(ByVal value As Double)
            Me._TDOFRunTime = value
        End Set
    End Property


    ''' <summary>
    ''' Category names start with "4.0", "5.0" and "6.0" because the PropertyGrid sorts categories
    ''' alphabetically. The prefixes keep TDOF results ahead of the anchor inputs and results, so a
    ''' new category needs a prefix as well.
    ''' </summary>
    <CategoryAttribute("4.0 TDOF Results"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("TDOF analysis run time"), _
    DescriptionAttribute("Time required to complete the two-degree-of-freedom analysis.")> _
    Public ReadOnly Property TDOFRunTime_Wrapper() As String
        Get
            ' "n1" gives one decimal with the current culture's group separator, e.g. 1234.56
            ' shows as "1,234.6 ms".
            Return Me._TDOFRunTime.ToString("n1") & " ms"
        End Get
    End Property

    ''' <summary>
    ''' Free text. The class never sets or checks it, so its content comes only from the caller or
    ''' from edits made in the grid.
    ''' </summary>
    Private _AnalysisStatus As String
    ''' <summary>
    ''' Browsable with a public setter, so the PropertyGrid lets this text, like DesignStatus, be
    ''' edited in place. The wrappers have no setter and are shown read-only.
    ''' </summary>
    <CategoryAttribute("4.0 TDOF Results"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Analysis status"), _
    DescriptionAttribute("Status of the two-degree-of-freedom analysis run. Assess whether a stable displacement equilbirum was achieved, or if the window capacity was exceeded.")> _
    Public Property AnalysisStatus() As String
        Get
            Return Me._AnalysisStatus
        End Get
        Set(ByVal value As String)
            Me._AnalysisStatus = value
        End Set
    End Property


    ''' <summary>
    ''' Protected rather than Private, so a derived class can read and write the flag directly
    ''' without going through the property. The same holds for the other Protected result fields
    ''' below.
    ''' </summary>
    Protected _GlassBreak As Boolean
    <Browsable(False)> Public Property GlassBreak() As Boolean
        Get
            Return Me._GlassBreak
        End Get
        Set(ByVal value As Boolean)
            Me._GlassBreak = value
        End Set
    End Property

    ''' <summary>
    ''' DefaultValueAttribute is the empty string, and this wrapper never returns an empty string.
    ''' The grid therefore always treats the value as changed from its default and shows it in bold.
    ''' </summary>
    <CategoryAttribute("4.0 TDOF Results"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Glass break?"), _
    DescriptionAttribute("Yes, if the response of the window is in the post-break region." & vbNewLine & _
                         "No, if the response of the window is in the pre-break region.")> _
    Public ReadOnly Property GlassBreak_Wrapper() As String
        Get
            ' Only two texts can come back, one for each state of the flag. Unlike the code-based
            ' wrappers further down, there is no case that yields an empty string.
            If Me._GlassBreak = True Then
                Return "Yes, glass has broken."
            Else
                Return "No, glass has not broken."
            End If
        End Get
    End Property


    ''' <summary>
    ''' Time has no unit-dependent form, so its wrapper ignores Units. Like the run time, it is
    ''' shown with one decimal and " ms", so it must be stored in milliseconds.
    ''' </summary>
    Protected _TimeToMaxDisplacement As Double
    <Browsable(False)> Public Property TimeToMaxDisplacement() As Double
        Get
            Return Me._TimeToMaxDisplacement
        End Get
        Set(ByVal value As Double)
            Me._TimeToMaxDisplacement = value
        End Set
    End Property

    <CategoryAttribute("4.0 TDOF Results"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Time-to-max. 𝛿"), _
    DescriptionAttribute("time-to-maximum displacement of the window.")> _
    Public ReadOnly Property TimeToMaxWrapper() As String
        Get
            ' For example, 12.345 gives "12.3 ms" whatever the Units setting is.
            Return Me._TimeToMaxDisplacement.ToString("n1") & " ms"
        End Get
    End Property

    Protected _MaxPreBreakDisplacement As Double

    ''' <summary>
    ''' Default makes this the class's default property, so results(units) on an instance reads or
    ''' writes the maximum pre-break displacement. A class may have only one Default property.
    ''' </summary>
    <Browsable(False)> Default Public Property MaxPreBreakDisplacement(ByVal unitSystem As frmMain.Units) As Double
        Get
            ' The unitSystem argument is accepted but never used by the getter or setter. Whatever
            ' unit value is passed, the same millimetre field is read or written, so the argument
            ' does not switch the stored units.
            Return Me._MaxPreBreakDisplacement
        End Get
        Set(ByVal value As Double)
            Me._MaxPreBreakDisplacement = value
        End Set
    End Property

    <CategoryAttribute("4.0 TDOF Results"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Max. Pre-Break 𝛿"), _
    DescriptionAttribute("Maximum pre-break displacement of the window.")> _
    Public ReadOnly Property MaxPreBreakDisplacementWrapper() As String
        Get
            ' Only the Metric value takes this branch, and any other Units value falls through to
            ' the inch conversion. For example, 254.4 mm rounds with "n0" to "254 mm".
            If Me._Units = frmMain.Units.Metric Then
                Return Me._MaxPreBreakDisplacement.ToString("n0") & " mm"
            Else
                ' Stored in mm. The factor 0.0393701 in/mm turns 254 mm into 10 in, and "n0"
                ' rounds to whole units.
                Return (Me._MaxPreBreakDisplacement * 0.0393701).ToString("n0") & " in"
            End If
        End Get
    End Property

    Protected _MaxPreBreakResistance As Double
    ''' <summary>
    ''' Follows the same pattern as the default property: a parameterized property whose unitSystem
    ''' argument is ignored. It is written as MaxPreBreakResistance(anyUnits) = value and always
    ''' holds kilonewtons.
    ''' </summary>
    <Browsable(False)> Public Property MaxPreBreakResistance(ByVal unitSystem As frmMain.Units) As Double
        Get
            Return Me._MaxPreBreakResistance
        End Get
        Set(ByVal value As Double)
            Me._MaxPreBreakResistance = value
        End Set
    End Property

    <CategoryAttribute("4.0 TDOF Results"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Max. Pre-Break R"), _
    DescriptionAttribute("Maximum pre-break displacement of the window.")> _
    Public ReadOnly Property MaxPreBreakResistanceWrapper() As String
        Get
            ' Metric shows whole kilonewtons, so 85.6 kN becomes "86 kN". The kN-to-kips factor in
            ' the other branch is the same one the post-break resistance wrapper uses.
            If Me._Units = frmMain.Units.Metric Then
                Return Me._MaxPreBreakResistance.ToString("n0") & " kN"
            Else
                ' Stored in kN. The factor 0.224808943 kips/kN turns 100 kN into 22.48, shown as
                ' "22 kips".
                Return (Me._MaxPreBreakResistance * 0.224808943).ToString("n0") & " kips"
            End If
        End Get
    End Property

    Protected _MaxPostBreakDisplacement As Double
    ''' <summary>
    ''' Hidden store for the peak post-break displacement in millimetres. Like the pre-break
    ''' properties, it ignores its unitSystem argument.
    ''' </summary>
    <Browsable(False)> Public Property MaxPostBreakDisplacement(ByVal unitSystem As frmMain.Units) As Double
        Get
            Return Me._MaxPostBreakDisplacement
        End Get
        Set(ByVal value As Double)
            Me._MaxPostBreakDisplacement = value
        End Set
    End Property

    <CategoryAttribute("4.0 TDOF Results"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Max. Post-Break 𝛿"), _
    DescriptionAttribute("Maximum post-break displacement of the window.")> _
    Public ReadOnly Property MaxPostBreakDisplacementWrapper() As String
        Get
            ' Same mm-or-inch branch as the pre-break displacement. For example, 508 mm times
            ' 0.0393701 is 20.00 in, shown as "20 in".
            If Me._Units = frmMain.Units.Metric Then
                Return Me._MaxPostBreakDisplacement.ToString("n0") & " mm"
            Else
                Return (Me._MaxPostBreakDisplacement * 0.0393701).ToString("n0") & " in"
            End If
        End Get
    End Property

    Protected _MaxPostBreakResistance As Double
    ''' <summary>
    ''' Post-break resistance in kilonewtons; the unitSystem argument is again unused.
    ''' </summary>
    <Browsable(False)> Public Property MaxPostBreakResistance(ByVal unitSystem As frmMain.Units) As Double
        Get
            Return Me._MaxPostBreakResistance
        End Get
        Set(ByVal value As Double)
            Me._MaxPostBreakResistance = value
        End Set
    End Property

    <CategoryAttribute("4.0 TDOF Results"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Max. Post-Break R"), _
    DescriptionAttribute("Maximum post-break resistance of the window.")> _
    Public ReadOnly Property MaxPostBreakResistanceWrapper() As String
        Get
            ' For example, 40 kN shows as "40 kN" in metric. Otherwise 40 × 0.224808943 = 8.99,
            ' which rounds to "9 kips".
            If Me._Units = frmMain.Units.Metric Then
                Return Me._MaxPostBreakResistance.ToString("n0") & " kN"
            Else
                Return (Me._MaxPostBreakResistance * 0.224808943).ToString("n0") & " kips"
            End If

        End Get
    End Property

    ''' <summary>
    ''' Holds the frame type as text rather than a number, so the wrapper below depends on it
    ''' holding numeric text.
    ''' </summary>
    Private _FrameType As String
    <Browsable(False)> Public Property FrameType() As String
        Get
            Return Me._FrameType
        End Get
        Set(ByVal value As String)
            Me._FrameType = value
        End Set
    End Property

    <CategoryAttribute("5.0 Anchor Design Inputs"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Frame Type"), _
    DescriptionAttribute("Rigid (Linear force distribution), Semi-rigid (trapezoidal force distribution), Flexible (Sinusoidal force distribution)")> _
    Public ReadOnly Property FrameType_Wrapper() As String
        Get
            Dim outstring As String = ""
            ' FrameType is a String compared against numeric cases, so it must hold text such as
            ' "0", "1" or "2", which is converted to a number for the comparison. The codes start
            ' at 0, while the displayed text is numbered from 1. Any other number leaves the
            ' result as an empty string.
            Select Case Me.FrameType

                ' The Select Case compares the String field with Integer cases, so the comparison
                ' is numeric. Text that cannot be converted to a number raises an
                ' InvalidCastException when the grid reads this wrapper.
                Case 0
                    outstring = "1. Rigid (Linear force distribution)"
                Case 1
                    outstring = "2. Semi-rigid (trapezoidal force distribution)"
                Case 2
                    outstring = "3. Flexible (Sinusoidal force distribution)"
            End Select
            Return outstring
        End Get
    End Property

    ''' <summary>
    ''' Count of anchors per vertical side. The wrapper below reserves -1 as the marker shown as
    ''' "N/A".
    ''' </summary>
    Private _NumSideAnchors As Integer
    <Browsable(False)> Public Property NumSideAnchors() As Integer
        Get
            Return Me._NumSideAnchors
        End Get
        Set(ByVal value As Integer)
            Me._NumSideAnchors = value
        End Set
    End Property

    <CategoryAttribute("5.0 Anchor Design Inputs"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("# Anchors per Side Edge"), _
    DescriptionAttribute("Number of anchors on each of the vertical (left and right) sides of the frame.")> _
    Public ReadOnly Property NumSideAnchors_Wrapper() As String
        Get
            ' -1 marks that no side anchors apply and is shown as "N/A". Any other value,
            ' including 0, is shown as the number.
            If Me.NumSideAnchors = -1 Then
                Return "N/A"
            Else
                ' The Integer becomes the String result by implicit conversion in the current
                ' culture.
                Return Me._NumSideAnchors
            End If
        End Get
    End Property

    ''' <summary>
    ''' Count of anchors per horizontal edge. Its wrapper maps no marker value, so -1 stored here is
    ''' displayed as "-1" rather than "N/A".
    ''' </summary>
    Private _NumEndAnchors As Integer
    <Browsable(False)> Public Property NumEndAnchors() As Integer
        Get
            Return Me._NumEndAnchors
        End Get
        Set(ByVal value As Integer)
            Me._NumEndAnchors = value
        End Set
    End Property

    <CategoryAttribute("5.0 Anchor Design Inputs"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("# Anchors per End Edge"), _
    DescriptionAttribute("Number of anchors on each of the horizontal (top and bottom) edges of the frame.")> _
    Public ReadOnly Property NumEndAnchors_Wrapper() As String
        Get
            ' Returned through implicit Integer-to-String conversion, so 4 shows as "4", with no
            ' unit or format applied.
            Return Me._NumEndAnchors
        End Get
    End Property

    ''' <summary>
    ''' Integer code from 0 to 2 that selects the anchor support case. It also decides whether the
    ''' xV2 wrapper shows a distance or "N/A".
    ''' </summary>
    Private _AnchorType As Integer
    <Browsable(False)> Public Property AnchorType() As Integer
        Get
            Return Me._AnchorType
        End Get
        Set(ByVal value As Integer)
            Me._AnchorType = value
        End Set
    End Property

    <CategoryAttribute("5.0 Anchor Design Inputs"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Anchor Type"), _
    DescriptionAttribute("The type of anchor and boundary conditions defines the shear and moment distribution." & vbNewLine & _
                         "1. Cantilever" & vbNewLine & _
                         "2. Propped cantilever with an overhang" & vbNewLine & _
                         "3. Cantilever with no end rotation.")> _
    Public ReadOnly Property AnchorType_Wrapper() As String
        Get
            Dim outstring As String = ""
            ' AnchorType codes start at 0 and are shown numbered from 1, matching the list in the
            ' grid description. Values outside 0–2 show as an empty string.
            Select Case Me.AnchorType

                Case 0
                    outstring = "1. Cantilever"
                Case 1
                    outstring = "2. Propped cantilever with overhang"
                Case 2
                    outstring = "3. Cantilever with no end rotation"
            End Select
            Return outstring
        End Get
    End Property
    ''' <summary>
    ''' First shear moment arm, stored in millimetres and shown for every anchor type.
    ''' </summary>
    Private _xV1 As Double
    <Browsable(False)> Public Property xV1() As Double
        Get
            Return Me._xV1
        End Get
        Set(ByVal value As Double)
            Me._xV1 = value
        End Set
    End Property
    <CategoryAttribute("5.0 Anchor Design Inputs"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Distance xV1"), _
    DescriptionAttribute("Shear force moment arm xV1 (mm or inches)")> _
    Public ReadOnly Property xV1_Wrapper() As String
        Get
            ' For example, 150 mm shows as "150 mm" in metric. Otherwise 150 × 0.0393701 = 5.91,
            ' which rounds to "6 in".
            If Me._Units = frmMain.Units.Metric Then
                Return Me._xV1.ToString("n0") & " mm"
            Else
                Return (Me._xV1 * 0.0393701).ToString("n0") & " in"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Second shear moment arm in millimetres. It is stored whatever the anchor type, but the
    ''' wrapper only displays it when AnchorType is 1.
    ''' </summary>
    Private _xV2 As Double
    <Browsable(False)> Public Property xV2() As Double
        Get
            Return Me._xV2
        End Get
        Set(ByVal value As Double)
            Me._xV2 = value
        End Set
    End Property
    <CategoryAttribute("5.0 Anchor Design Inputs"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Distance xV2"), _
    DescriptionAttribute("Shear force moment arm xV2 (mm or inches)")> _
    Public ReadOnly Property xV2_Wrapper() As String
        Get
            ' xV2 is only shown for AnchorType 1, the propped cantilever with an overhang. For the
            ' other types the stored value is kept but displayed as "N/A".
            If Me._AnchorType = 1 Then
                ' Reached only when AnchorType is 1. The units check then follows the same
                ' mm-or-inch rule as xV1.
                If Me._Units = frmMain.Units.Metric Then
                    Return Me._xV2.ToString("n0") & " mm"
                Else
                    Return (Me._xV2 * 0.0393701).ToString("n0") & " in"
                End If
            Else
                Return "N/A"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Tension moment arm in millimetres. The kr description says the factor applies to this arm,
    ''' but this class keeps the two values separate and does no scaling.
    ''' </summary>
    Private _xT As Double
    <Browsable(False)> Public Property xT() As Double
        Get
            Return Me._xT
        End Get
        Set(ByVal value As Double)
            Me._xT = value
        End Set
    End Property
    <CategoryAttribute("5.0 Anchor Design Inputs"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Distance xT"), _
    DescriptionAttribute("Tension force moment arm xT (mm or inches)")> _
    Public ReadOnly Property xT_Wrapper() As String
        Get
            If Me._Units = frmMain.Units.Metric Then
                Return Me._xT.ToString("n0") & " mm"
            Else
                Return (Me._xT * 0.0393701).ToString("n0") & " in"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Dimensionless rigidity factor, stored as assigned. Nothing here derives it from FrameType or
    ''' checks that the two agree.
    ''' </summary>
    Private _Framekr As Double
    <Browsable(False)> Public Property Framekr() As Double
        Get
            Return Me._Framekr
        End Get
        Set(ByVal value As Double)
            Me._Framekr = value
        End Set
    End Property
    <CategoryAttribute("5.0 Anchor Design Inputs"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Frame Rigidity Factor, kr"), _
    DescriptionAttribute("The frame rigidity factor is applied to the tension force moment arm xT to account for frame flexibility." & vbNewLine & _
                         "kr=1.0 (Rigid - Linear force distribution)" & vbNewLine & _
                         "kr=0.5 (Semi-rigid - Trapezoidal force distribution)" & vbNewLine & _
                         "kr=0 (Flexible - Sinusoidal force distribution)")> _
    Public ReadOnly Property Framekr_Wrapper() As String
        Get
            ' "N1" keeps one decimal, so the kr values 1.0, 0.5 and 0 listed in the description
            ' show as "1.0", "0.5" and "0.0".
            Return Me._Framekr.ToString("N1")
        End Get
    End Property

    ''' <summary>
    ''' Dimensionless safety factor, stored and shown as assigned, with no range check.
    ''' </summary>
    Private _SF As Double
    <Browsable(False)> Public Property SF() As Double
        Get
            Return Me._SF
        End Get
        Set(ByVal value As Double)
            Me._SF = value
        End Set
    End Property
    <CategoryAttribute("5.0 Anchor Design Inputs"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Anchor force safety factor ϕ"), _
    DescriptionAttribute("Safety factor used in design of window anchow systems. As per CSA S852, this value should be taken as 1.50 to ensure a balanced failure.")> _
    Public ReadOnly Property SF_Wrapper() As String
        Get
            ' Implicit Double-to-String conversion with no fixed format, so 1.50 shows as "1.5".
            ' The factor has no units and is never converted.
            Return Me._SF
        End Get
    End Property
    ''' <summary>
    ''' Bolt diameter in millimetres, kept in a field whose name differs from its property name.
    ''' </summary>
    Private _Diameter As Double
    <Browsable(False)> Public Property AnchorDiameter() As Double
        Get
            Return Me._Diameter
        End Get
        Set(ByVal value As Double)
            Me._Diameter = value
        End Set
    End Property
    <CategoryAttribute("5.0 Anchor Design Inputs"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Anchor Diameter Ø"), _
    DescriptionAttribute("Diameter of the window anchor bolt (mm or inches)")> _
    Public ReadOnly Property AnchorDiameter_Wrapper() As String
        Get
            ' Whole-unit rounding is coarse for small bolts in inches. A 19 mm bolt is 0.748 in
            ' and shows as "1 in", while a 12 mm bolt is 0.472 in and shows as "0 in".
            If Me._Units = frmMain.Units.Metric Then
                Return Me._Diameter.ToString("n0") & " mm"
            Else
                Return (Me._Diameter * 0.0393701).ToString("n0") & " in"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Anchor material strength, stored in MPa and only converted to ksi for display.
    ''' </summary>
    Private _fs As Double
    <Browsable(False)> Public Property fs() As Double
        Get
            Return Me._fs
        End Get
        Set(ByVal value As Double)
            Me._fs = value
        End Set
    End Property
    <CategoryAttribute("5.0 Anchor Design Inputs"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Static material capacity fs"), _
    DescriptionAttribute("Static material capacity (usually yield stress) of the anchor (MPa or ksi)")> _
    Public ReadOnly Property fs_Wrapper() As String
        Get
            ' For example, 345 MPa shows as "345 MPa" in metric.
            If Me._Units = frmMain.Units.Metric Then
                Return Me._fs.ToString("n0") & " MPa"
            Else
                ' Stored in MPa. The factor 0.14503773773020923 ksi/MPa turns 895 MPa into 129.8,
                ' shown as "130 ksi".
                Return (Me._fs * 0.14503773773020923).ToString("n0") & " ksi"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Holds one combined factor, so SIF and DIF are not kept separately; only their product is
    ''' stored.
    ''' </summary>
    Private _SIFDIF As Double
    <Browsable(False)> Public Property SIFDIF() As Double
        Get
            Return Me._SIFDIF
        End Get
        Set(ByVal value As Double)
            Me._SIFDIF = value
        End Set
    End Property
    <CategoryAttribute("5.0 Anchor Design Inputs"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Increase factor SIF×DIF"), _
    DescriptionAttribute("Material increase factor SIF×DIF to account for in-situ strength and potential for high" & _
                         " strain rate effects.  As per CSA S852, SIF=1.1 and DIF=1.0.")> _
    Public ReadOnly Property SIFDIF_Wrapper() As String
        Get
            ' SIF×DIF is a dimensionless product, e.g. 1.1 × 1.0 = 1.1, so it is shown without
            ' units or conversion.
            Return Me._SIFDIF
        End Get
    End Property

    ''' <summary>
    ''' Stored as assigned. The class does not compute it from fs and SIFDIF, even though the
    ''' description names that product, so changing either of those leaves this value unchanged.
    ''' </summary>
    Private _AnchorCapacity As Double
    <Browsable(False)> Public Property AnchorCapacity() As Double
        Get
            Return Me._AnchorCapacity
        End Get
        Set(ByVal value As Double)
            Me._AnchorCapacity = value
        End Set
    End Property

    <CategoryAttribute("5.0 Anchor Design Inputs"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Anchor design capacity"), _
    DescriptionAttribute("Anchor design capacity, SIF×DIF×fs (MPa or ksi)")> _
    Public ReadOnly Property AnchorCapacity_Wrapper() As String
        Get
            If Me._Units = frmMain.Units.Metric Then
                Return Me._AnchorCapacity.ToString("n0") & " MPa"
            Else
                ' Same MPa-to-ksi factor as fs, e.g. 984.5 MPa × 0.14504 = 142.8, shown as "143
                ' ksi".
                Return (Me._AnchorCapacity * 0.14503773773020923).ToString("n0") & " ksi"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Visible and editable in the grid like AnalysisStatus. The class itself neither sets nor
    ''' reads it.
    ''' </summary>
    Private _DesignStatus As String
    <CategoryAttribute("6.0 Anchor Design Results"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Design status"), _
    DescriptionAttribute("Status of the anchor design process.")> _
    Public Property DesignStatus() As String
        Get
            Return Me._DesignStatus
        End Get
        Set(ByVal value As String)
            Me._DesignStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Anchor count for the whole frame. Nothing here checks it against the per-side and per-edge
    ''' counts.
    ''' </summary>
    Private _TotalNumAnchors As Integer
    <Browsable(False)> Public Property TotalNumAnchors() As Integer
        Get
            Return Me._TotalNumAnchors
        End Get
        Set(ByVal value As Integer)
            Me._TotalNumAnchors = value
        End Set
    End Property

    <CategoryAttribute("6.0 Anchor Design Results"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Total no. of anchors"), _
    DescriptionAttribute("Total number of anchors around the perimeter of the frame")> _
    Public ReadOnly Property TotalNumAnchors_Wrapper() As String
        Get
            ' Reads through the property rather than the field, which gives the same Integer. The
            ' value reaches the String result by implicit conversion.
            Return Me.TotalNumAnchors
        End Get
    End Property

    ''' <summary>
    ''' Count of anchors that passed design. The class does not compare it with TotalNumAnchors.
    ''' </summary>
    Private _NumOKAnchors As Integer
    <Browsable(False)> Public Property NumOKAnchors() As Integer
        Get
            Return Me._NumOKAnchors
        End Get
        Set(ByVal value As Integer)
            Me._NumOKAnchors = value
        End Set
    End Property

    <CategoryAttribute("6.0 Anchor Design Results"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("No. properly designed anchors"), _
    DescriptionAttribute("Total number of properly design anchors around the perimeter of the frame")> _
    Public ReadOnly Property NumOKAnchors_Wrapper() As String
        Get
            Return Me._NumOKAnchors
        End Get
    End Property

    ''' <summary>
    ''' Average demand over capacity, stored as a fraction rather than a percentage. The wrapper
    ''' does the scaling by 100.
    ''' </summary>
    Private _AnchorDemandRatio As Double
    <Browsable(False)> Public Property AnchorDemandRatio() As Double
        Get
            Return Me._AnchorDemandRatio
        End Get
        Set(ByVal value As Double)
            Me._AnchorDemandRatio = value
        End Set
    End Property

    <CategoryAttribute("6.0 Anchor Design Results"), BrowsableAttribute(True), _
    ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), _
    DesignOnlyAttribute(False), DisplayNameAttribute("Anchor demand-to-capacity ratio"), _
    DescriptionAttribute("Ratio of anchor demand to anchor capacity averaged for all anchors around the perimeter of the frame." & _
                         " Average anchor demand is the average peak combined stress for all anchors. Anchor" & _
                         " capacity is the design strength of an anchor. A ratio less than 100% indicates there" & _
                         " is reserve capacity, and the design is acceptable.")> _
   Public ReadOnly Property AnchorDemandRatio_Wrapper() As String
        Get
            ' Stored as a fraction and scaled by 100, so 0.853 shows as "85%". Anything over 100%
            ' means average demand exceeds capacity.
            Return (Me._AnchorDemandRatio * 100).ToString("N0") & "%"
        End Get
    End Property

    ''' <summary>
    ''' Hidden flag with no wrapper, so it never appears in the grid. Like GlassBreak, it is
    ''' Protected so derived classes can use the field directly.
    ''' </summary>
    Protected _Failed As Boolean
    <Browsable(False)> Public Property Failed() As Boolean
        Get
            Return Me._Failed
        End Get
        Set(ByVal value As Boolean)
            Me._Failed = value
        End Set
    End Property


End Class
