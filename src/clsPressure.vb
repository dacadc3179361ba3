''' <summary>
''' The blast load on the window: its pressure history, time (ms) against pressure (kPa).
''' </summary>
<Serializable()>
Public Class clsPressure

    Public Function GetAppliedPressure() As Double(,)
        Return New Double(,) {{0, 0}}
    End Function

End Class
