''' <summary>
''' Table lookups by binary search and linear interpolation. Outside the tabulated range each
''' lookup returns the value at the nearer end.
''' </summary>
Module Functions

    ''' <summary>
    ''' Interpolates column ycol against column xcol over the first n rows of table, whose xcol
    ''' values must be in ascending order.
    ''' </summary>
    Public Function Linterp_Standard_Binary_Search(ByVal table(,) As Double, ByVal xcol As Integer, ByVal ycol As Integer, ByVal x As Double, ByVal n As Integer) As Double
        If x <= table(0, xcol) Then Return table(0, ycol)
        If x >= table(n - 1, xcol) Then Return table(n - 1, ycol)
        Dim lo As Integer = 0
        Dim hi As Integer = n - 1
        Do While hi - lo > 1
            Dim mid As Integer = (lo + hi) \ 2
            If table(mid, xcol) <= x Then lo = mid Else hi = mid
        Loop
        Dim dx As Double = table(hi, xcol) - table(lo, xcol)
        If dx = 0 Then Return table(hi, ycol)
        Return table(lo, ycol) + (x - table(lo, xcol)) * (table(hi, ycol) - table(lo, ycol)) / dx
    End Function

    ''' <summary>Resistance R at displacement d on a curve ordered by δ.</summary>
    Public Function Linterp_Standard_Binary_Search_R(ByVal curve As List(Of clsResistanceCurve.ResistancePoint), ByVal d As Double) As Double
        Return Linterp_Standard_Binary_Search(ToTable(curve), 0, 1, d, curve.Count)
    End Function

    ''' <summary>Load-mass factor kLM at displacement d on a curve ordered by δ.</summary>
    Public Function Linterp_Standard_Binary_Search_klm(ByVal curve As List(Of clsResistanceCurve.ResistancePoint), ByVal d As Double) As Double
        Return Linterp_Standard_Binary_Search(ToTable(curve), 0, 2, d, curve.Count)
    End Function

    Private Function ToTable(ByVal curve As List(Of clsResistanceCurve.ResistancePoint)) As Double(,)
        Dim table(curve.Count - 1, 2) As Double
        For i = 0 To curve.Count - 1
            table(i, 0) = curve(i).δ
            table(i, 1) = curve(i).R
            table(i, 2) = curve(i).kLM
        Next
        Return table
    End Function

End Module
