Imports System.Globalization
Imports System.IO

''' <summary>
''' Dynamic reaction coefficients of a plate: an edge reaction is VF × applied load + VR ×
''' resistance, with A the short edges and B the long edges. Each list holds one curve per aspect
''' ratio (short side over long side), tabulated against the normalised deflection ND.
''' </summary>
Public Class clsDynamicCoefficients

    Public Const FileName As String = "DynamicCoefficients.csv"

    Public VF_A As New List(Of clsDynamicCoefficient)
    Public VR_A As New List(Of clsDynamicCoefficient)
    Public VF_B As New List(Of clsDynamicCoefficient)
    Public VR_B As New List(Of clsDynamicCoefficient)

    ''' <summary>
    ''' Reads the shipped file beside the program. Its rows are AR, ND, VF_A, VR_A, VF_B, VR_B,
    ''' ordered by AR and then by ND; lines starting with # are comments.
    ''' </summary>
    Public Sub LoadDynamicCoefficients()
        LoadDynamicCoefficients(Path.Combine(Path.GetDirectoryName(GetType(clsDynamicCoefficients).Assembly.Location), FileName))
    End Sub

    Public Sub LoadDynamicCoefficients(ByVal filePath As String)
        Dim lists() As List(Of clsDynamicCoefficient) = {VF_A, VR_A, VF_B, VR_B}
        For Each l In lists
            l.Clear()
        Next
        For Each line In File.ReadAllLines(filePath)
            If line.Trim = "" OrElse line.TrimStart.StartsWith("#") Then Continue For
            Dim v = line.Split(","c).Select(Function(s) Double.Parse(s, CultureInfo.InvariantCulture)).ToArray()
            For k = 0 To 3
                Dim ar As Double = v(0)
                Dim curve = lists(k).Find(Function(p) p.AR = ar)
                If curve Is Nothing Then
                    curve = New clsDynamicCoefficient With {.AR = ar}
                    lists(k).Add(curve)
                End If
                curve.Points.Add(New Double() {v(1), v(k + 2)})
            Next
        Next
    End Sub

    ''' <summary>The tabulated aspect ratio closest to AR, as stored, so that lists can be matched on it exactly.</summary>
    Public Function GetNearestAR(ByVal AR As Double) As Double
        Return VF_A.OrderBy(Function(p) Math.Abs(p.AR - AR)).First().AR
    End Function

End Class

''' <summary>One coefficient against normalised deflection ND, for one aspect ratio.</summary>
Public Class clsDynamicCoefficient
    Public AR As Double
    ''' <summary>Rows of ND and coefficient, in ascending ND.</summary>
    Public Points As New List(Of Double())

    Public Function Coefficient(ByVal ND As Double) As Double
        Dim table(Points.Count - 1, 1) As Double
        For i = 0 To Points.Count - 1
            table(i, 0) = Points(i)(0)
            table(i, 1) = Points(i)(1)
        Next
        Return Functions.Linterp_Standard_Binary_Search(table, 0, 1, ND, Points.Count)
    End Function
End Class
