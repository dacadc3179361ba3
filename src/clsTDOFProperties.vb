''' <summary>
''' Inputs of the two-mass model. Damping and damping ratio are stored separately for each mass, and
''' nothing here derives one from the other.
''' </summary>
<Serializable()>
Public Class clsTDOFProperties
    Implements System.ComponentModel.INotifyPropertyChanged
    ''' <summary>
    ''' The class is marked Serializable, and an event's handlers would otherwise be serialized
    ''' along with it, together with whatever objects they belong to. NonSerialized leaves
    ''' subscribers out of the stream, so a deserialized instance starts with no handlers attached.
    ''' </summary>
    <NonSerialized()>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected _TimeStep As Double = 0.1
    ''' <summary>
    ''' With the defaults, MaxTime / TimeStep is 50000.
    ''' </summary>
    Protected _MaxTime As Double = 5000
    ''' <summary>
    ''' These fields and those below it stay at 0 until set. A run that never sets a mass, an area
    ''' or a damping value works with zero.
    ''' </summary>
    Protected _Mass1 As Double
    Protected _Area1 As Double
    Protected _DampingRatio1 As Double
    Protected _Damping1 As Double
    Protected _Mass2_PreBreak As Double
    Protected _Mass2_PostBreak As Double
    Protected _klm2 As Double
    Protected _Area2 As Double
    Protected _DampingRatio2 As Double
    Protected _Damping2 As Double
    ''' <summary>
    ''' Each mass gets its own curve instance, so their hysteretic state is kept apart.
    ''' </summary>
    Protected _Resistance2 As New clsResistanceCurve
    ''' <summary>
    ''' Created with the object, so Resistance1 is never Nothing unless a caller assigns Nothing.
    ''' </summary>
    Protected _Resistance1 As New clsResistanceCurve
    Protected _Pressure As New clsPressure

    Public Property TimeStep As Double
        Get
            Return Me._TimeStep
        End Get
        Set(ByVal value As Double)
            Me._TimeStep = value
            ' Raised after the field is stored, so a handler that reads TimeStep sees the new
            ' value. It is raised even when the value is unchanged.
            OnNotifyChanged("TimeStep")
        End Set
    End Property
    Public Property MaxTime As Double
        Get
            Return Me._MaxTime
        End Get
        Set(ByVal value As Double)
            Me._MaxTime = value
            OnNotifyChanged("MaxTime")
        End Set
    End Property
    Public Property Mass1 As Double
        Get
            Return Me._Mass1
        End Get
        Set(ByVal value As Double)
            Me._Mass1 = value
            ' The names passed to OnNotifyChanged are typed strings. Renaming a property without
            ' changing its string leaves bound controls listening for a name that is no longer
            ' raised.
            OnNotifyChanged("Mass1")
        End Set
    End Property
    Public Property Area1 As Double
        Get
            Return Me._Area1
        End Get
        Set(ByVal value As Double)
            Me._Area1 = value
            OnNotifyChanged("Area1")
        End Set
    End Property
    Public Property DampingRatio1 As Double
        Get
            Return Me._DampingRatio1
        End Get
        Set(ByVal value As Double)
            Me._DampingRatio1 = value
            OnNotifyChanged("DampingRatio1")
        End Set
    End Property
    Public Property Damping1 As Double
        Get
            Return Me._Damping1
        End Get
        Set(ByVal value As Double)
            Me._Damping1 = value
            ' Setting Damping1 does not update DampingRatio1, and the reverse is also true. A
            ' caller that changes one must set the other itself if both are meant to agree.
            OnNotifyChanged("Damping1")
        End Set
    End Property
    ''' <summary>
    ''' From here on the setters raise no PropertyChanged, unlike those above.
    ''' </summary>
    Public Property klm2 As Double
        Get
            Return Me._klm2
        End Get
        Set(ByVal value As Double)
            Me._klm2 = value
        End Set
    End Property
    Public Property Mass2PreBreak As Double
        Get
            Return Me._Mass2_PreBreak
        End Get
        Set(ByVal value As Double)
            Me._Mass2_PreBreak = value
        End Set
    End Property
    Public Property Mass2PostBreak As Double
        Get
            Return Me._Mass2_PostBreak
        End Get
        Set(ByVal value As Double)
            Me._Mass2_PostBreak = value
        End Set
    End Property
    Public Property Area2 As Double
        Get
            Return Me._Area2
        End Get
        Set(ByVal value As Double)
            Me._Area2 = value
        End Set
    End Property
    Public Property DampingRatio2 As Double
        Get
            Return Me._DampingRatio2
        End Get
        Set(ByVal value As Double)
            Me._DampingRatio2 = value
        End Set
    End Property
    Public Property Damping2 As Double
        Get
            Return Me._Damping2
        End Get
        Set(ByVal value As Double)
            Me._Damping2 = value
        End Set
    End Property
    Public Property Resistance2 As clsResistanceCurve
        Get
            Return Me._Resistance2
        End Get
        Set(ByVal value As clsResistanceCurve)
            ' The setter keeps the given instance without copying it. Assigning the same curve
            ' object to Resistance1 and Resistance2 would make both masses share one hysteretic
            ' state.
            Me._Resistance2 = value
        End Set
    End Property
    Public Property Resistance1 As clsResistanceCurve
        Get
            Return Me._Resistance1
        End Get
        Set(ByVal value As clsResistanceCurve)
            Me._Resistance1 = value
        End Set
    End Property
    Public Property Pressure As clsPressure
        Get
            Return Me._Pressure
        End Get
        Set(ByVal value As clsPressure)
            Me._Pressure = value
        End Set
    End Property
    ''' <summary>
    ''' Public, so outside code can raise a notification for a property whose setter does not, such
    ''' as klm2. RaiseEvent does nothing when no handler is attached.
    ''' </summary>
    Public Sub OnNotifyChanged(pName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(pName))
    End Sub
End Class
