' Holds the inputs for an anchor design and two lists of anchor results, with defaults set in the
' constructor. Most setters raise PropertyChanged through OnNotifyChanged so that bound views can
' refresh. The exceptions are SafetyFactor, MaterialIncrease, SideAnchors and EndAnchors, which
' store their value silently. AnchorCapacity is derived on each read from fs and MaterialIncrease.
' ClearAnchorDesignResults resets only the two result lists and leaves every input as it is.
Imports System.ComponentModel


<Serializable()> Public Class AnchorDesign
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' On an event, NonSerialized applies to its hidden delegate field, so subscribed handlers are
    ''' left out when the object is serialized. After deserialization, the event starts with no
    ''' subscribers.
    ''' </summary>
    <NonSerialized()> _
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


    Protected _NumLeftRightAnchors As Integer
    Protected _NumTopBottomAnchors As Integer
    Protected _SideAnchors As clsAnchorList
    Protected _EndAnchors As clsAnchorList
    Protected _AnchorEndFixity As Integer
    Protected _FrameRigidity As Integer

    Protected _xV As Double
    Protected _xT As Double
    Protected _AnchorDiameter As Double
    Protected _SafetyFactor As Double
    Protected _fs As Double
    Protected _MaterialIncrease As Double

    ''' <summary>
    ''' Sets every input to its default and starts both result lists empty. With these defaults,
    ''' AnchorCapacity reads 895 * 1.1 = 984.5.
    ''' </summary>
    Public Sub New()
        Me._NumLeftRightAnchors = 3
        Me._NumTopBottomAnchors = 3
        Me._SideAnchors = New clsAnchorList()
        Me._EndAnchors = New clsAnchorList()
        Me._AnchorEndFixity = 0
        Me._FrameRigidity = 0
        Me._xV = 45.0
        Me._xT = 15.0
        Me._AnchorDiameter = 9.5
        Me._SafetyFactor = 1.5
        Me._fs = 895
        Me._MaterialIncrease = 1.1

    End Sub

    ''' <summary>
    ''' Assigns new empty lists rather than emptying the old ones, so a list fetched earlier through
    ''' SideAnchors or EndAnchors keeps its old contents. No change notification is raised.
    ''' </summary>
    Public Sub ClearAnchorDesignResults()
        Me._SideAnchors = New clsAnchorList()
        Me._EndAnchors = New clsAnchorList()
    End Sub


    Public Property AnchorEndFixity() As Integer
        Get
            Return Me._AnchorEndFixity
        End Get
        Set(ByVal value As Integer)
            Me._AnchorEndFixity = value
            OnNotifyChanged("AnchorEndFixity")
        End Set
    End Property

    Public Property FrameRigidity() As Integer
        Get
            Return Me._FrameRigidity
        End Get
        Set(ByVal value As Integer)
            Me._FrameRigidity = value
            OnNotifyChanged("FrameRigidity")
        End Set
    End Property

    ''' <summary>
    ''' Computed on every read, so it needs no notification of its own. Changing fs raises only
    ''' "fs", and changing MaterialIncrease raises nothing.
    ''' </summary>
    Public ReadOnly Property AnchorCapacity() As Double

        Get
            Return Me._fs * Me._MaterialIncrease

        End Get
    End Property

    Public Property xV() As Double
        Get
            Return Me._xV
        End Get
        Set(ByVal value As Double)
            Me._xV = value
            OnNotifyChanged("xV")
        End Set
    End Property

    Public Property xT() As Double
        Get
            Return Me._xT
        End Get
        Set(ByVal value As Double)
            Me._xT = value
            OnNotifyChanged("xT")
        End Set
    End Property

    Public Property AnchorDiameter() As Double
        Get
            Return Me._AnchorDiameter
        End Get
        Set(ByVal value As Double)
            Me._AnchorDiameter = value
            OnNotifyChanged("AnchorDiameter")
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the value without calling OnNotifyChanged.
    ''' </summary>
    Public Property SafetyFactor() As Double
        Get
            Return Me._SafetyFactor
        End Get
        Set(ByVal value As Double)
            Me._SafetyFactor = value
        End Set
    End Property

    Public Property fs() As Double
        Get
            Return Me._fs
        End Get
        Set(ByVal value As Double)
            Me._fs = value
            OnNotifyChanged("fs")
        End Set
    End Property

    Public Property MaterialIncrease() As Double
        Get
            Return Me._MaterialIncrease
        End Get
        Set(ByVal value As Double)
            Me._MaterialIncrease = value
        End Set
    End Property

    Public Property NumLeftRightAnchors() As Integer
        Get
            Return Me._NumLeftRightAnchors
        End Get
        Set(ByVal value As Integer)
            Me._NumLeftRightAnchors = value
            OnNotifyChanged("NumLeftRightAnchors")
        End Set
    End Property

    Public Property NumTopBottomAnchors() As Integer
        Get
            Return Me._NumTopBottomAnchors
        End Get
        Set(ByVal value As Integer)
            Me._NumTopBottomAnchors = value
            OnNotifyChanged("NumTopBottomAnchors")
        End Set
    End Property

    ''' <summary>
    ''' Any list can be assigned here, including Nothing, and no notification follows.
    ''' </summary>
    Public Property SideAnchors() As clsAnchorList
        Get
            Return Me._SideAnchors
        End Get
        Set(ByVal value As clsAnchorList)
            Me._SideAnchors = value
        End Set
    End Property

    Public Property EndAnchors() As clsAnchorList
        Get
            Return Me._EndAnchors
        End Get
        Set(ByVal value As clsAnchorList)
            Me._EndAnchors = value
        End Set
    End Property

    ''' <summary>
    ''' Public, so outside code can announce a change under any property name. RaiseEvent does
    ''' nothing when no handler is attached.
    ''' </summary>
    Public Sub OnNotifyChanged(ByVal pName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(pName))

    End Sub


End Class
