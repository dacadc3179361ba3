' Holds one window's properties as raw numbers and presents them in a property grid as formatted
' text with unit labels. Each value is stored in a hidden property and shown through a read-only
' *_Wrapper companion that carries the grid's category, display name and description. The Units
' value passed to the constructor decides, for every wrapper that converts, whether it shows
' metric text or a converted imperial figure. Nothing in this class changes Units afterwards, so
' showing a different unit system needs a new instance.
Imports System.ComponentModel

<Serializable>
Public Class WindowSummary
    ''' <summary>
    ''' Every converting wrapper reads this on each get, and any value other than Metric takes the
    ''' imperial branch. The only constructor overwrites the Metric initializer.
    ''' </summary>
    Protected Units As frmMain.Units = frmMain.Units.Metric
    Public Sub New(ByVal valUnits As frmMain.Units)
        Units = valUnits
    End Sub

    ''' <summary>
    ''' Raw properties are hidden from the grid so that only the formatted wrapper below each one is
    ''' listed. Values are set through the raw property, and the wrapper only reads it.
    ''' </summary>
    <Browsable(False)>
    Public Property WindowType As String
    <BrowsableAttribute(True), CategoryAttribute("1.0 Window"), ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), DesignOnlyAttribute(False), DisplayNameAttribute("Window type"), DescriptionAttribute("Window type varies depending on the windows contained in the database.")>
    Public ReadOnly Property WindowType_Wrapper As String
        Get
            ' The text is shown unchanged, and a Nothing value comes back as Nothing.
            Return WindowType
        End Get
    End Property

    <Browsable(False)>
    Public Property AttachmentType As String
    <BrowsableAttribute(True), CategoryAttribute("1.0 Window"), ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), DesignOnlyAttribute(False), DisplayNameAttribute("Film/Laminated edge attachment"), DescriptionAttribute("Type of edge attachment for film or laminate.")>
    Public ReadOnly Property AttachmentType_Wrapper As String
        Get
            Return AttachmentType
        End Get
    End Property

    <Browsable(False)>
    Public Property WindowHeight As Double
    <BrowsableAttribute(True), CategoryAttribute("1.0 Window"), ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), DesignOnlyAttribute(False), DisplayNameAttribute("Height"), DescriptionAttribute("Window height (mm or inches)")>
    Public ReadOnly Property WindowHeight_Wrapper As String
        Get
            If Units = frmMain.Units.Metric Then
                ' "n0" rounds to whole units and adds the culture's group separator, so 1500 gives
                ' "1,500 mm" under an English culture.
                Return WindowHeight.ToString("n0") & " mm"
            Else
                ' 0.0393701 is inches per millimetre: 1500 mm × 0.0393701 = 59.06, which "n0"
                ' rounds to "59 in". The width wrapper uses the same steps.
                Return (WindowHeight * 0.0393701).ToString("n0") & " in"
            End If
        End Get
    End Property

    <Browsable(False)>
    Public Property WindowWidth As Double
    <BrowsableAttribute(True), CategoryAttribute("1.0 Window"), ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), DesignOnlyAttribute(False), DisplayNameAttribute("Width"), DescriptionAttribute("Window width (mm or inches)")>
    Public ReadOnly Property WindowWidth_Wrapper As String
        Get
            If Units = frmMain.Units.Metric Then
                Return WindowWidth.ToString("n0") & " mm"
            Else
                Return (WindowWidth * 0.0393701).ToString("n0") & " in"
            End If
        End Get
    End Property

    <Browsable(False)>
    Public Property WindowAR As Double
    <BrowsableAttribute(True), CategoryAttribute("1.0 Window"), ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), DesignOnlyAttribute(False), DisplayNameAttribute("Aspect ratio (H/W)"), DescriptionAttribute("Window aspect ratio (H/W)")>
    Public ReadOnly Property WindowAR_Wrapper As String
        Get
            ' A ratio needs no unit conversion, and "n2" keeps two decimals, so 1.5 shows as
            ' "1.50".
            Return WindowAR.ToString("n2")
        End Get
    End Property

    <Browsable(False)>
    Public Property WindowArea As Double
    <BrowsableAttribute(True), CategoryAttribute("1.0 Window"), ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), DesignOnlyAttribute(False), DisplayNameAttribute("Area"), DescriptionAttribute("Area of the window.")>
    Public ReadOnly Property WindowArea_Wrapper As String
        Get
            If Units = frmMain.Units.Metric Then
                Return WindowArea.ToString("n1") & " m" & ChrW(&HB2)
            Else
                ' 10.7639111056 is square feet per square metre, and ChrW(&HB2) appends a
                ' superscript two: 2.5 m² becomes 26.91, shown as "26.9 ft²".
                Return (WindowArea * 10.7639111056).ToString("n1") & " ft" & ChrW(&HB2)
            End If
        End Get
    End Property

    <Browsable(False)>
    Public Property PreBreakMass As Double
    <BrowsableAttribute(True), CategoryAttribute("1.0 Window"), ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), DesignOnlyAttribute(False), DisplayNameAttribute("Pre-break mass"), DescriptionAttribute("Mass of the window before the glass breaks.")>
    Public ReadOnly Property PreBreakMass_Wrapper As String
        Get
            If Units = frmMain.Units.Metric Then
                Return PreBreakMass.ToString("n1") & " kg"
            Else
                ' 2.20462 is pounds per kilogram: 100 kg gives 220.462, shown with one decimal as
                ' "220.5 lbs". The post-break mass wrapper uses the same factor.
                Return (PreBreakMass * 2.20462).ToString("n1") & " lbs"
            End If
        End Get
    End Property

    <Browsable(False)>
    Public Property PostBreakMass As Double
    <BrowsableAttribute(True), CategoryAttribute("1.0 Window"), ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), DesignOnlyAttribute(False), DisplayNameAttribute("Post-break mass"), DescriptionAttribute("Mass of the window after the glass breaks.")>
    Public ReadOnly Property PostBreakMass_Wrapper As String
        Get
            If Units = frmMain.Units.Metric Then
                Return PostBreakMass.ToString("n1") & " kg"
            Else
                Return (PostBreakMass * 2.20462).ToString("n1") & " lbs"
            End If
        End Get
    End Property

    <Browsable(False)>
    Public Property WindowDampingRatio As Double
    <BrowsableAttribute(True), CategoryAttribute("1.0 Window"), ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), DesignOnlyAttribute(False), DisplayNameAttribute("Damping ratio"), DescriptionAttribute("Damping ratio, % of critical.")>
    Public ReadOnly Property WindowDampingRatio_Wrapper As String
        Get
            ' The stored number is printed without scaling, so it must already be a percentage: 5
            ' shows as "5.0 %".
            Return WindowDampingRatio.ToString("n1") & " %"
        End Get
    End Property

    <Browsable(False)>
    Public Property WindowStiffness As Double
    <BrowsableAttribute(True), CategoryAttribute("1.0 Window"), ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), DesignOnlyAttribute(False), DisplayNameAttribute("Stiffness"), DescriptionAttribute("Elastic stiffness of the window.")>
    Public ReadOnly Property WindowStiffness_Wrapper As String
        Get
            If Units = frmMain.Units.Metric Then
                ' Dividing twice by 1000 turns N/m into kN/mm, so 1,000,000 shows as "1.0 kN/mm".
                Return (WindowStiffness / 1000 / 1000).ToString("n1") & " kN/mm"
            Else
                ' 0.224808943 is pounds-force per newton and 0.0254 metres per inch. The same stored
                ' 1,000,000 N/m gives 1e6 × 0.224808943 × 0.0254 / 1000, about "5.7 kips/in".
                Return (WindowStiffness * 0.224808943 * 0.0254 / 1000).ToString("n1") & " kips/in"
            End If
        End Get
    End Property

    <Browsable(False)>
    Public Property GlassBreakDisplacement As Double
    <BrowsableAttribute(True), CategoryAttribute("1.0 Window"), ReadOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute(""), DesignOnlyAttribute(False), DisplayNameAttribute("Glass break displacement"), DescriptionAttribute("Displacement of the window when the glass will first break.")>
    Public ReadOnly Property GlassBreakDisplacement_Wrapper As String
        Get
            If Units = frmMain.Units.Metric Then
                Return GlassBreakDisplacement.ToString("n1") & " mm"
            Else
                ' This uses the same inch factor as the size wrappers but keeps one decimal: 12.7
                ' mm × 0.0393701 = 0.50, shown as "0.5 in".
                Return (GlassBreakDisplacement * 0.0393701).ToString("n1") & " in"
            End If
        End Get
    End Property

End Class
