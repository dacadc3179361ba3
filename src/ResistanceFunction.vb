''' <summary>
''' A window's resistance curve as read from the database: displacement (mm) and resistance (kN)
''' points in file order.
''' </summary>
<Serializable>
Public Class ResistanceFunction
    Inherits List(Of ResistancePoint)
End Class
