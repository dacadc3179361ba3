''' <summary>
''' Carries two kinds of analysis data: per-anchor placement and check results, and information
''' about the analysis as a whole. Each clsIndividualAnchor keeps its ID, position and force share
''' behind plain properties, plus public result fields grouped as Pre or Post and Inbound or
''' Rebound. clsGeneralInformation is serializable and raises PropertyChanged from each text setter
''' through OnNotifyChanged, so bound controls refresh on edits. Its two date properties raise no
''' such event.
''' </summary>
Public Class clsIndividualAnchor
    Protected _ID As Integer
    Protected _AnchorPosition As Double 'distance from X1 = 0 edge to current anchor
    Protected _PercentTotalForce As Double 'total force expected on that anchor

    Public Sub New()

    End Sub
    Public Property ID As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property
    Public Property AnchorPosition As Double 'distance from X1 = 0 edge to current anchor
        Get
            Return _AnchorPosition
        End Get
        Set(ByVal value As Double)
            _AnchorPosition = value
        End Set
    End Property

    Public Property PercentTotalForce As Double
        Get
            Return _PercentTotalForce
        End Get
        Set(ByVal value As Double)
            _PercentTotalForce = value
        End Set
    End Property

    'Support Demand

    Public PreInboundFactoredDemand As Double
    ''' <summary>
    ''' Each of the four groups holds a factored demand, an OK flag, and window-edge and Sub shear,
    ''' tension and moment values. The flags start False and nothing in this class sets them, so
    ''' they read False until outside code stores a result.
    ''' </summary>
    Public PreInboundOK As Boolean = False
    Public PreInboundWindowEdgeShear As Double
    Public PreInboundWindowEdgeTension As Double
    Public PreInboundSubShear As Double
    Public PreInboundSubTension As Double
    Public PreInboundSubMoment As Double

    Public PreReboundFactoredDemand As Double
    Public PreReboundOK As Boolean = False
    Public PreReboundWindowEdgeShear As Double
    Public PreReboundWindowEdgeTension As Double
    Public PreReboundSubShear As Double
    Public PreReboundSubTension As Double
    Public PreReboundSubMoment As Double

    Public PostInboundFactoredDemand As Double
    Public PostInboundOK As Boolean = False
    Public PostInboundWindowEdgeShear As Double
    Public PostInboundWindowEdgeTension As Double
    Public PostInboundSubShear As Double
    Public PostInboundSubTension As Double
    Public PostInboundSubMoment As Double

    Public PostReboundFactoredDemand As Double
    Public PostReboundOK As Boolean = False
    Public PostReboundWindowEdgeShear As Double
    Public PostReboundWindowEdgeTension As Double
    Public PostReboundSubShear As Double
    Public PostReboundSubTension As Double
    Public PostReboundSubMoment As Double

End Class

<Serializable>
Public Class clsGeneralInformation
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized on the event keeps its subscriber list out of the serialized data. Without it,
    ''' serializing would also try to serialize every listening object, such as a form.
    ''' </summary>
    <NonSerialized>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The text fields start as empty strings, so a new object's getters return "" rather than
    ''' Nothing, though a setter can still store Nothing.
    ''' </summary>
    Protected _AnalysisTitle As String = ""    'Name of analysis
    Protected _ProjectName As String = ""      'project name
    Protected _Author As String = ""           'author of this document, and may access it later
    Protected _Customer As String = ""           'customer for anchor design
    Protected _Comments As String = ""           'general comments pertaining to this particular anchor design analysis
    ''' <summary>
    ''' These stay at the Date type's default until set, because no constructor assigns them.
    ''' </summary>
    Protected _DateCreated As Date
    Protected _DateLastModified As Date

    Public Sub New()

    End Sub

    Public Property AnalysisTitle As String
        Get
            Return Me._AnalysisTitle
        End Get
        Set(ByVal value As String)
            ' The event is raised on every assignment, even when the value is unchanged.
            Me._AnalysisTitle = value
            OnNotifyChanged("AnalysisTitle")
        End Set
    End Property
    Public Property ProjectName As String
        Get
            Return Me._ProjectName
        End Get
        Set(ByVal value As String)
            Me._ProjectName = value
            OnNotifyChanged("ProjectName")
        End Set
    End Property
    Public Property Author As String
        Get
            Return Me._Author
        End Get
        Set(ByVal value As String)
            Me._Author = value
            OnNotifyChanged("Author")
        End Set
    End Property
    Public Property Customer As String
        Get
            Return Me._Customer
        End Get
        Set(ByVal value As String)
            Me._Customer = value
            OnNotifyChanged("Customer")
        End Set
    End Property
    Public Property Comments As String
        Get
            Return Me._Comments
        End Get
        Set(ByVal value As String)
            Me._Comments = value
            OnNotifyChanged("Comments")
        End Set
    End Property
    Public Property DateCreated As Date
        Get
            Return _DateCreated
        End Get
        Set(ByVal value As Date)
            ' Unlike the text setters, this raises no PropertyChanged, so bound controls showing a
            ' date will not refresh when it changes.
            _DateCreated = value
        End Set
    End Property
    Public Property DateLastModified As Date
        Get
            Return _DateLastModified
        End Get
        Set(ByVal value As Date)
            _DateLastModified = value
        End Set
    End Property

    ''' <summary>
    ''' This is Public, so outside code can raise a change for any name, but a binding only reacts
    ''' when pName matches a property name. With no subscribers, RaiseEvent does nothing.
    ''' </summary>
    Public Sub OnNotifyChanged(pName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(pName))
    End Sub

End Class
