''' <summary>
''' The anchors along one edge of the frame, with the normalised distribution of the edge force
''' that they share.
''' </summary>
<Serializable()>
Public Class clsAnchorList
    Inherits List(Of clsIndividualAnchor)

    ''' <summary>Rows of position along the edge (mm), R and Area_i, each a fraction of the edge's total.</summary>
    Public NormalizedEdgeForces As New List(Of Double())

End Class
