''' <summary>The analysis (F5) and the anchor design, through the main window.</summary>
Public Class AnalysisTests

    ''' <summary>
    ''' Runs setup after the window is chosen and before the run button is clicked, so inputs
    ''' entered in setup count in this run. The caller owns the returned form and disposes it with
    ''' Using.
    ''' </summary>
    Friend Shared Function RunOn(type As String, edges As Integer, size As String, Optional setup As Action(Of frmMain) = Nothing) As frmMain
        Dim f = MainWindowTests.OpenMain()
        MainWindowTests.ChooseWindow(f, type, edges, size)
        If setup IsNot Nothing Then setup(f)
        f.tsbRunAnchorDesign.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub RunFillsTheResultsGraphsAndEdgeForceLists()
        Using f = RunOn("Film-retrofitted monolithic", 0, "1200×900")
            Dim r = f.AnchorAnalysis.AnalysisResults
            Assert.Equal("OK: stable equilibrium achieved.", r.AnalysisStatus)
            Assert.True(r.GlassBreak)
            Assert.Equal(12, r.MaxPreBreakDisplacement(frmMain.Units.Metric))
            Assert.InRange(r.MaxPostBreakDisplacement(frmMain.Units.Metric), 13, 150)
            Assert.Equal(12, r.TotalNumAnchors)
            Assert.Contains("4.0 TDOF Results", f.rtxtMain.Text)
            Assert.Contains("Anchor design capacity: 985 MPa", f.rtxtMain.Text)
            Assert.Equal(6, f.lstvPreBreak.Items.Count)
            Assert.Equal("Yes", f.lstvPreBreak.Items(5).SubItems(1).Text)
            Assert.Equal("Yes", f.lstvPostBreak.Items(5).SubItems(1).Text)
            Assert.Equal(3, f.gphDisplacementTimeHistories.GraphPane.CurveList.Count)
            Assert.Equal(2, f.gphDynamicReactions.GraphPane.CurveList.Count)
            Assert.True(f.gphWindowHysteresis.GraphPane.CurveList(0).Points.Count > 100)
            Assert.Equal(2, f.gphWindowResistanceCurve.GraphPane.GraphObjList.OfType(Of ZedGraph.LineObj).Count)
            ' Three curves plus one per anchor: with TotalNumAnchors at 12 this gives 15.
            Assert.Equal(3 + 12, f.gphAnchorDesign.GraphPane.CurveList.Count)
            Assert.False(f.AnalysisIsDirty)
            Dim first = r.MaxPostBreakDisplacement(frmMain.Units.Metric)
            ' The larger txtPosIr value, followed by a second run on the same form, must give a
            ' strictly larger post-break displacement. This shows that a rerun reads the changed
            ' input rather than reusing the first results.
            InputTests.Enter(f.txtPosIr, "120")
            f.tsbRunAnchorDesign.PerformClick()
            Assert.True(f.AnchorAnalysis.AnalysisResults.MaxPostBreakDisplacement(frmMain.Units.Metric) > first)
            ' The post-break rebound search counts its first row (rows 1 and 2 are searched).
            Dim rows = {0.0, -3.0, -1.0}.Select(Function(v) Enumerable.Repeat(v, 16).ToArray()).ToList()
            ' Each row holds 16 copies of one value. Row 1, with −3, is the smallest in the range,
            ' so a result of 1 shows that the start row is compared and not skipped.
            Assert.Equal(1, f.AnchorAnalysis.TDOF.FindRowOfMinShearWithinRange(rows, 1, 3))
        End Using
    End Sub

    <Fact>
    Public Sub ALoadPastTheWindowsCapacityBlowsItOut()
        Using f = RunOn("Film-retrofitted monolithic", 0, "1200×900", Sub(m) InputTests.Enter(m.txtPosIr, "1000"))
            Assert.True(f.AnchorAnalysis.AnalysisResults.Failed)
            Assert.Equal("Window blowout during inbound displacement.", f.AnchorAnalysis.AnalysisResults.AnalysisStatus)
            Assert.Equal("Window blowout during inbound displacement.", f.tssStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WithNoWindowChosenTheRunDoesNotStart()
        Using f = MainWindowTests.OpenMain()
            f.tsbRunAnchorDesign.PerformClick()
            Assert.Equal("Please select a window to begin.", f.tssStatus.Text)
            ' The run returns before any analysis, so no TDOF results are produced.
            Assert.Empty(f.AnchorAnalysis.TDOF.TDOFResults(frmMain.Units.Metric))
        End Using
    End Sub

    <Fact>
    Public Sub AnchorsShareTheirEdgeForceAndOverStressedOnesAreNotOK()
        Using f = RunOn("Laminated", 0, "1200×900", Sub(m) InputTests.Enter(m.txtAnchorDiameter, "30"))
            Dim design = f.AnchorAnalysis.AnchorDesign
            ' The sixth argument is a number of decimal places: the percentages of each edge's
            ' anchors must add up to 100.
            Assert.Equal(100, design.SideAnchors.Sum(Function(a) a.PercentTotalForce), 6)
            Assert.Equal(100, design.EndAnchors.Sum(Function(a) a.PercentTotalForce), 6)
            Dim a1 = design.SideAnchors(0)
            ' The first side anchor carries exactly a third of the pre-break inbound long-edge
            ' shear, the even split among three anchors.
            Assert.Equal(design.SideAnchors(0).PreInboundSubShear, f.AnchorAnalysis.TDOF.PreBreakInboundForces.VbLongEdgeShear / 3, 6)
            Assert.True(f.AnchorIsOK(a1))
            Assert.Equal(12, f.AnchorAnalysis.AnalysisResults.NumOKAnchors)

            InputTests.Enter(f.txtAnchorDiameter, "3")
            f.tsbRunAnchorDesign.PerformClick()
            ' design was taken before the second run and is still checked here. This relies on the
            ' rerun updating the same AnchorDesign object rather than replacing it.
            Assert.False(f.AnchorIsOK(design.SideAnchors(0)))
            Assert.Equal(0, f.AnchorAnalysis.AnalysisResults.NumOKAnchors)
            Assert.StartsWith("Not OK", f.tssStatus.Text)
            ' The curve for an anchor that is not OK is drawn in red.
            Assert.Equal(Color.Red, f.gphAnchorDesign.GraphPane.CurveList("Side anchor 1").Color)
        End Using
    End Sub

    <Fact>
    Public Sub ClickingAnAnchorShowsItsPopupAndItsList()
        Using f = RunOn("Laminated", 0, "1200×900")
            ' Activating the band makes the graph visible. Refresh and DoEvents let it draw, so
            ' GeneralTransform works with the current axis scales.
            f.nvbMain.ActiveBand = f.navibandAnchorAnalysis
            f.gphAnchorDesign.Refresh()
            Application.DoEvents()
            Dim pane = f.gphAnchorDesign.GraphPane
            Dim mark = pane.CurveList("End anchor 2")
            ' Aims at the anchor mark itself: the x of its first point, and the y midway between
            ' its first two points, converted from axis units to pixels.
            Dim p = pane.GeneralTransform(mark.Points(0).X, (mark.Points(0).Y + mark.Points(1).Y) / 2, ZedGraph.CoordType.AxisXYScale)
            ' OnMouseClick is protected, so reflection is used to deliver a left click at that
            ' pixel.
            GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.gphAnchorDesign, {New MouseEventArgs(MouseButtons.Left, 1, CInt(p.X), CInt(p.Y), 0)})
            Assert.True(f.pnlAnchorPopup.Visible)
            Assert.Equal("End Anchor: 2", f.lblAnchorID.Text)
            Assert.Same(f.AnchorAnalysis.AnchorDesign.EndAnchors, f.PopupAnchorList)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.Label31, {EventArgs.Empty})
            ' The list form is owned by the main window, so OwnedForms finds exactly one.
            Dim list = f.OwnedForms.OfType(Of frmAnchorList).Single()
            Assert.Equal(41, list.lstvMain.Items.Count)
            Assert.Equal(3, list.lstvAnchor.Items.Count)
            list.Button1.PerformClick()
            Dim row = list.lstvMain.Items(1)
            Assert.Equal(row.Text & vbTab & row.SubItems(1).Text & vbTab & row.SubItems(2).Text, Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None)(2))
            list.Close()
        End Using
        ' A click on a curve plotted on Y2 is measured in that axis's units.
        Using g As New ZedGraph.ZedGraphControl With {.Size = New Size(400, 300)}
            plotResistanceCurve(g, StartTests.Curve(0, 0, 0.8, 10, 1000, 0.6, 30, 1500, 0.5), "", "R", "kLM")
            Dim kLM = g.GraphPane.CurveList("kLM")
            ' Uses the Y2 scale because the kLM curve is plotted against that axis. A Y1 transform
            ' would give a different pixel and miss the curve.
            Dim q = g.GraphPane.GeneralTransform(kLM.Points(0).X, kLM.Points(0).Y, ZedGraph.CoordType.AxisXY2Scale)
            Dim nearest As ZedGraph.CurveItem = Nothing
            ' A tolerance of 0 means the pixel must hit the curve exactly.
            Assert.True(FindNearestCurve(g.GraphPane, Point.Round(q), nearest, 0))
            Assert.Same(kLM, nearest)
        End Using
    End Sub

    <Fact>
    Public Sub ANewRunOrNewAnalysisHidesTheAnchorPopup()
        Using f = RunOn("Laminated", 0, "1200×900")
            f.nvbMain.ActiveBand = f.navibandAnchorAnalysis
            ' Each anchor curve's Tag carries the tuple that ShowAnchorPopup expects. Taking it
            ' straight from the Tag skips the mouse hit test.
            Dim mark = DirectCast(f.gphAnchorDesign.GraphPane.CurveList("Side anchor 1").Tag, Tuple(Of String, clsAnchorList, clsIndividualAnchor))
            f.ShowAnchorPopup(mark)
            Assert.True(f.pnlAnchorPopup.Visible)
            f.tsbRunAnchorDesign.PerformClick()
            Assert.False(f.pnlAnchorPopup.Visible)
            f.ShowAnchorPopup(mark)
            f.tsbNewAnalysis.PerformClick()
            Assert.False(f.pnlAnchorPopup.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub FrameTypesDistributeTheEdgeForceLinearTrapezoidalOrSinusoidal()
        Dim rigid As New clsAnchorList(1200, 3, 0, 900)
        Assert.Equal(100 / 3, rigid(1).PercentTotalForce, 6)
        ' With an even split, each of 3 anchors takes 100/3 %, and the middle one sits at 600,
        ' half of the 1200 edge.
        Assert.Equal(600, rigid(1).AnchorPosition)
        Dim semiRigid As New clsAnchorList(1200, 3, 1, 900)
        ' The middle anchor takes about 52.6 %, more than an even third.
        Assert.InRange(semiRigid(1).PercentTotalForce, 52.3, 52.9)
        Dim flexible As New clsAnchorList(1200, 3, 2, 900)
        Assert.InRange(flexible(1).PercentTotalForce, 49.8, 50.2)
        ' The two outer anchors take equal shares, so the distribution is symmetric about the
        ' middle.
        Assert.Equal(flexible(0).PercentTotalForce, flexible(2).PercentTotalForce, 6)
        Assert.Equal(1, flexible.NormalizedEdgeForces.Last()(2), 6)
    End Sub

    <Fact>
    Public Sub GlassBreaksOnlyPastTheGlassBreakDisplacement()
        Dim rc As New clsResistanceCurve With {.UnloadingStiffness = 750000}
        ' The curve rises linearly to 9000 N at 0.012 m, which matches 750000 N/m × 0.012. It then
        ' drops to 2250 N at 0.014 m and climbs again to 5400 N at 0.06 m.
        For Each p In {(-0.1, -2700.0), (0.0, 0.0), (0.012, 9000.0), (0.014, 2250.0), (0.06, 5400.0)}
            rc.Rd_kLM.Add(New clsResistanceCurve.ResistancePoint With {.δ = p.Item1, .R = p.Item2, .kLM = 1})
        Next
        ' Yield is set at ±0.012 m before the hysteretic variables are reset, so the reset starts
        ' from these limits.
        rc.SetYieldResistance(0.012, -0.012)
        rc.ResetHystereticVariables()
        ' 0.006 m is half of the yield displacement, so the result is half of 9000 N, on the
        ' elastic branch.
        Assert.Equal(4500, rc.GetGlassResistance(0.006, False), 6)
        Assert.False(rc.HasYielded)
        ' Reaching the yield displacement exactly does not count as yielding.
        Assert.Equal(9000, rc.GetGlassResistance(0.012, False), 6)
        Assert.False(rc.HasYielded)
        ' 0.037 m is midway between 0.014 m and 0.06 m, so the result is the average of 2250 N and
        ' 5400 N, which is 3825 N. Going past yield sets HasYielded.
        Assert.Equal(3825, rc.GetGlassResistance(0.037, False), 6)
        Assert.True(rc.HasYielded)
    End Sub

End Class
