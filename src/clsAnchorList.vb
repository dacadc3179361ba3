''' <summary>
''' The anchors along one edge of the frame, with the normalised distribution of the edge force
''' that they share.
''' </summary>
<Serializable()>
Public Class clsAnchorList
    Inherits List(Of clsIndividualAnchor)

    ''' <summary>Rows of position along the edge (mm), R and Area_i, each a fraction of the edge's total.</summary>
    Public NormalizedEdgeForces As New List(Of Double())

    ''' <summary>Points along the edge at which the distribution is tabulated.</summary>
    Private Const Divisions As Integer = 40

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The distribution of the edge force along an edge of length L (mm) for the frame type
    ''' (AnchorDesign.FrameRigidity): 0 rigid, uniform along the edge; 1 semi-rigid, trapezoidal, rising
    ''' from the corners over the 45° tributary lines of a two-way panel (ramp = half the short side);
    ''' 2 flexible, sinusoidal, sin(πx/L), as the reaction of a plate on a flexible support. Area_i is
    ''' the share of the edge force between the corner and x (trapezoidal rule), so that n anchors
    ''' equally spaced at (i − ½)·L/n, each taking the force between the midpoints to its neighbours,
    ''' share 100 % of it.
    ''' </summary>
    Public Sub New(edgeLength As Double, numAnchors As Integer, frameType As Integer, shortSide As Double)
        Dim x(Divisions), w(Divisions), area(Divisions) As Double
        For i = 0 To Divisions
            x(i) = edgeLength * i / Divisions
            Select Case frameType
                Case 1
                    Dim ramp = shortSide / 2
                    w(i) = Math.Min(1, Math.Min(x(i), edgeLength - x(i)) / ramp)
                Case 2
                    w(i) = Math.Sin(Math.PI * x(i) / edgeLength)
                Case Else
                    w(i) = 1
            End Select
            If i > 0 Then area(i) = area(i - 1) + (w(i - 1) + w(i)) / 2 * (x(i) - x(i - 1))
        Next
        Dim total = area(Divisions)
        Dim sumW = w.Sum()
        Dim table(Divisions, 1) As Double
        For i = 0 To Divisions
            NormalizedEdgeForces.Add(New Double() {x(i), w(i) / sumW, area(i) / total})
            table(i, 0) = x(i)
            table(i, 1) = area(i) / total
        Next
        For i = 1 To numAnchors
            Dim share = Functions.Linterp_Standard_Binary_Search(table, 0, 1, edgeLength * i / numAnchors, Divisions + 1) -
                        Functions.Linterp_Standard_Binary_Search(table, 0, 1, edgeLength * (i - 1) / numAnchors, Divisions + 1)
            Add(New clsIndividualAnchor With {.ID = i, .AnchorPosition = edgeLength * (i - 0.5) / numAnchors, .PercentTotalForce = 100 * share})
        Next
    End Sub

    ''' <summary>
    ''' Designs each anchor for one of the four cases (0 pre-break inbound, 1 pre-break rebound,
    ''' 2 post-break inbound, 3 post-break rebound) from the edge's reaction (kN) and the window's
    ''' membrane tension along the edge (N/mm). Statics of the anchor as a member from the substrate
    ''' face to the frame: it carries its share V of the edge reaction as shear and its share T of the
    ''' membrane tension as tension. The shear acts at xV from the substrate face, so the moment there
    ''' is V·xV for a cantilever (free head, 0 % end fixity) and V·xV/2 for a head that cannot rotate
    ''' (100 %), interpolated between (beam tables, guided cantilever); the tension acts at xT from the
    ''' anchor's axis on a frame that passes kr of that offset on, adding T·kr·xT. The bolt's combined
    ''' stress is the von Mises stress √(σ² + 3τ²) with σ = T/A + M/S and τ = V/A on the gross area A =
    ''' πd²/4 and section modulus S = πd³/32 (mechanics of materials); the factored demand is that times
    ''' the safety factor and is OK when it does not exceed the anchor capacity fs·SIF·DIF.
    ''' </summary>
    Public Sub DesignAnchors(designCase As Integer, edgeReaction As Double, membraneTension As Double, design As AnchorDesign, kr As Double)
        Dim d = design.AnchorDiameter
        Dim A = Math.PI * d ^ 2 / 4
        Dim S = Math.PI * d ^ 3 / 32
        Dim edgeLength = NormalizedEdgeForces(NormalizedEdgeForces.Count - 1)(0)
        For Each anchor In Me
            Dim V = edgeReaction * anchor.PercentTotalForce / 100
            Dim T = Math.Abs(membraneTension) * edgeLength / Count / 1000
            Dim M = Math.Abs(V) * design.xV * (1 - design.AnchorEndFixity / 200) + T * kr * design.xT
            Dim sigma = T * 1000 / A + M * 1000 / S
            Dim tau = Math.Abs(V) * 1000 / A
            Dim demand = design.SafetyFactor * Math.Sqrt(sigma ^ 2 + 3 * tau ^ 2)
            Dim ok = demand <= design.AnchorCapacity
            Select Case designCase
                Case 0
                    anchor.PreInboundWindowEdgeShear = V : anchor.PreInboundWindowEdgeTension = T
                    anchor.PreInboundSubShear = V : anchor.PreInboundSubTension = T : anchor.PreInboundSubMoment = M
                    anchor.PreInboundFactoredDemand = demand : anchor.PreInboundOK = ok
                Case 1
                    anchor.PreReboundWindowEdgeShear = V : anchor.PreReboundWindowEdgeTension = T
                    anchor.PreReboundSubShear = V : anchor.PreReboundSubTension = T : anchor.PreReboundSubMoment = M
                    anchor.PreReboundFactoredDemand = demand : anchor.PreReboundOK = ok
                Case 2
                    anchor.PostInboundWindowEdgeShear = V : anchor.PostInboundWindowEdgeTension = T
                    anchor.PostInboundSubShear = V : anchor.PostInboundSubTension = T : anchor.PostInboundSubMoment = M
                    anchor.PostInboundFactoredDemand = demand : anchor.PostInboundOK = ok
                Case Else
                    anchor.PostReboundWindowEdgeShear = V : anchor.PostReboundWindowEdgeTension = T
                    anchor.PostReboundSubShear = V : anchor.PostReboundSubTension = T : anchor.PostReboundSubMoment = M
                    anchor.PostReboundFactoredDemand = demand : anchor.PostReboundOK = ok
            End Select
        Next
    End Sub

End Class
