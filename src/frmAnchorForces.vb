''' <summary>
''' Declares the form class with an empty body, so it adds no behaviour here.
''' </summary>
Public Class frmAnchorForces

End Class
