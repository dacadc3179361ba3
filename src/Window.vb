' Holds the size and physical inputs of a window element (dimensions, pane thickness, masses,
' damping, stiffness, area, a glass break value and a resistance curve) and tells bound views when
' they change. Most setters store the backing field and then call OnNotifyChanged with the
' property's name, which raises PropertyChanged. AspectRatio is not stored but worked out from
' Height and Width on each read. The class is marked serializable while its event is kept out of
' serialization.
Imports System.ComponentModel

<Serializable>
Public Class Window
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Handlers are not written with the object, so a deserialized instance starts with no
    ''' subscribers and views must attach again.
    ''' </summary>
    <NonSerialized>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    '--------------------------------------Private Properties-------------------------
    Protected _ID As String
    ''' <summary>
    ''' These fields are protected, so a derived class that writes them directly skips
    ''' OnNotifyChanged and listeners see no change.
    ''' </summary>
    Protected _Type As String
    Protected _Name As String
    Protected _Height As Double
    Protected _Width As Double
    Protected _Description As String
    Protected _Edges As Integer
    Protected _PaneThickness As Double
    Protected _PreBreakMass As Double
    Protected _PostBreakMass As Double
    Protected _Damping As Double
    Protected _Stiffness As Double
    Protected _Area As Double
    Protected _GlassBreak As Double
    Protected _ResistanceCurve As ResistanceFunction
    Protected _AspectRatio As Double
    '--------------------------------------Public Properties-------------------------
    Public Property ID As String
        Get
            Return _ID
        End Get
        Set(value As String)
            ' Unlike most setters, ID and ResistanceCurve store the value without raising
            ' PropertyChanged, so bound views are not told when these two change.
            _ID = value
        End Set
    End Property
    Public Property Type As String
        Get
            Return _Type
        End Get
        Set(value As String)
            _Type = value
            ' The name passed must match the property name exactly, because data binding uses it
            ' to pick which property to read again.
            OnNotifyChanged("Type")
        End Set
    End Property
    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
            OnNotifyChanged("Name")
        End Set
    End Property
    Public Property Height As Double
        Get
            Return _Height
        End Get
        Set(value As Double)
            _Height = value
            OnNotifyChanged("Height")
        End Set
    End Property
    Public Property Width As Double
        Get
            Return _Width
        End Get
        Set(value As Double)
            _Width = value
            OnNotifyChanged("Width")
        End Set
    End Property
    Public Property Description As String
        Get
            Return _Description
        End Get
        Set(value As String)
            _Description = value
            OnNotifyChanged("Description")
        End Set
    End Property
    Public Property Edges As Integer
        Get
            Return _Edges
        End Get
        Set(value As Integer)
            _Edges = value
            OnNotifyChanged("Edges")
        End Set
    End Property
    Public Property PaneThickness As Double
        Get
            Return _PaneThickness
        End Get
        Set(value As Double)
            _PaneThickness = value
            OnNotifyChanged("PaneThickness")
        End Set
    End Property
    Public Property PreBreakMass As Double
        Get
            Return _PreBreakMass
        End Get
        Set(value As Double)
            _PreBreakMass = value
            OnNotifyChanged("PreBreakMass")
        End Set
    End Property
    Public Property PostBreakMass As Double
        Get
            Return _PostBreakMass
        End Get
        Set(value As Double)
            _PostBreakMass = value
            OnNotifyChanged("PostBreakMass")
        End Set
    End Property
    Public Property Damping As Double
        Get
            Return _Damping
        End Get
        Set(value As Double)
            _Damping = value
            OnNotifyChanged("Damping")
        End Set
    End Property
    Public Property Stiffness As Double
        Get
            Return _Stiffness
        End Get
        Set(value As Double)
            _Stiffness = value
            OnNotifyChanged("Stiffness")
        End Set
    End Property
    Public Property Area As Double
        Get
            Return _Area
        End Get
        Set(value As Double)
            _Area = value
            OnNotifyChanged("Area")
        End Set
    End Property
    Public Property GlassBreak As Double
        Get
            Return _GlassBreak
        End Get
        Set(value As Double)
            _GlassBreak = value
            OnNotifyChanged("GlassBreak")
        End Set
    End Property
    Public Property ResistanceCurve As ResistanceFunction
        Get
            Return _ResistanceCurve
        End Get
        Set(value As ResistanceFunction)
            _ResistanceCurve = value
        End Set
    End Property
    Public ReadOnly Property AspectRatio As Double
        Get
            ' Divides the smaller side by the larger, so positive sizes give a value up to 1:
            ' Height 2 and Width 4 gives 2/4 = 0.5, and Height 4 and Width 2 gives 2/4 = 0.5 too.
            ' Equal sides fall through to the next line and give 1, one zero side gives 0, and
            ' both zero gives NaN because Double division does not throw.
            If Height > Width Then Return Width / Height
            Return Height / Width

        End Get

    End Property

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Public, so outside code can raise a change for any name; when no handler is attached
    ''' RaiseEvent does nothing.
    ''' </summary>
    Public Sub OnNotifyChanged(ByVal pName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(pName))

    End Sub

End Class
