''' <summary>
''' Holds the state of one anchor analysis: the unit system, a TDOF model and its properties,
''' substrate properties, general information, the anchor design, analysis results, a window summary
''' and the ID of the selected window. The constructor builds each part and creates AnalysisResults
''' and WindowSummary in the units it is given. After that, the properties read or replace each part
''' directly. Only SelectedWindowID raises PropertyChanged, so a binding to any other property sees
''' a change only if OnNotifyChanged is called for it.
''' </summary>
<Serializable()>
Public Class clsAnchorAnalysis
    Implements System.ComponentModel.INotifyPropertyChanged
    ''' <summary>
    ''' NonSerialized on an event applies to its hidden delegate field, so a deserialized copy
    ''' starts with no PropertyChanged subscribers until they attach again.
    ''' </summary>
    <NonSerialized()>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Protected _SoftwareUnits As frmMain.Units = frmMain.Units.Metric
    Protected _TDOF As clsTDOF
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so readers can compare it without a null
    ''' check.
    ''' </summary>
    Protected _SelectedWindowID As String = ""
    Protected _GeneralInformation As clsGeneralInformation
    Protected _TDOFProperties As clsTDOFProperties
    Protected _SubstrateProperties As clsSubstrate = New clsSubstrate
    ''' <summary>
    ''' Field initializers run before the constructor body, so this sees _SoftwareUnits as Metric;
    ''' New replaces it with results in the units passed to it.
    ''' </summary>
    Protected _AnalysisResults As AnalysisResults = New AnalysisResults(_SoftwareUnits)
    ''' <summary>
    ''' Has no initializer, so it stays Nothing until the constructor creates it in the chosen
    ''' units.
    ''' </summary>
    Protected _WindowSummary As WindowSummary
    Protected _AnchorDesign As AnchorDesign = New AnchorDesign
    ''' <summary>
    ''' Replaces the field-initialized AnchorDesign and AnalysisResults with fresh ones.
    ''' SubstrateProperties keeps its initializer instance.
    ''' </summary>
    Public Sub New(ByVal units As frmMain.Units)
        Me.TDOF = New clsTDOF
        ' Goes through the property, whose setter raises no notification. Changing SoftwareUnits
        ' later does not rebuild AnalysisResults or WindowSummary, which keep the units they were
        ' created with.
        Me.SoftwareUnits = units
        Me._AnalysisResults = New AnalysisResults(units)
        Me.GeneralInformation = New clsGeneralInformation
        Me._TDOFProperties = New clsTDOFProperties
        Me._AnchorDesign = New AnchorDesign
        Me._WindowSummary = New WindowSummary(units)
    End Sub
    Public Property AnchorDesign As AnchorDesign
        Get
            Return Me._AnchorDesign
        End Get
        Set(ByVal value As AnchorDesign)
            Me._AnchorDesign = value
        End Set
    End Property
    Public Property SoftwareUnits As frmMain.Units
        Get
            Return Me._SoftwareUnits
        End Get
        Set(ByVal value As frmMain.Units)
            Me._SoftwareUnits = value
        End Set
    End Property
    Public Property SelectedWindowID() As String
        Get
            Return Me._SelectedWindowID
        End Get
        Set(ByVal value As String)
            Me._SelectedWindowID = value
            OnNotifyChanged("SelectedWindowID")
        End Set
    End Property
    Public Property TDOF() As clsTDOF
        Get
            Return Me._TDOF
        End Get
        Set(ByVal value As clsTDOF)
            Me._TDOF = value
        End Set
    End Property

    Public Property TDOFProperties() As clsTDOFProperties
        Get
            Return Me._TDOFProperties
        End Get
        Set(ByVal value As clsTDOFProperties)
            Me._TDOFProperties = value
        End Set
    End Property

    Public Property SubstrateProperties() As clsSubstrate
        Get
            Return Me._SubstrateProperties
        End Get
        Set(ByVal value As clsSubstrate)
            Me._SubstrateProperties = value
        End Set
    End Property

    Public Property WindowSummary() As WindowSummary
        Get
            Return Me._WindowSummary
        End Get
        Set(ByVal value As WindowSummary)
            Me._WindowSummary = value
        End Set
    End Property
    Public Property AnalysisResults() As AnalysisResults
        Get
            Return Me._AnalysisResults
        End Get
        Set(ByVal value As AnalysisResults)
            Me._AnalysisResults = value
        End Set
    End Property
    Public Property GeneralInformation() As clsGeneralInformation
        Get
            Return Me._GeneralInformation
        End Get
        Set(ByVal value As clsGeneralInformation)
            Me._GeneralInformation = value
        End Set
    End Property
    ''' <summary>
    ''' Public so that code changing other parts of the analysis can raise PropertyChanged under any
    ''' property name, since those setters do not raise it themselves.
    ''' </summary>
    Public Sub OnNotifyChanged(pName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(pName))
    End Sub
End Class
