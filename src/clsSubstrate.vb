''' <summary>
''' The wall (lite 1) that the window sits in.
''' </summary>
<Serializable()>
Public Class clsSubstrate

End Class
