''' <summary>The program's start: its table lookups, the shipped coefficients, the main window and the tester.</summary>
Public Class StartTests

    ''' <summary>
    ''' The values come in flat triples of δ, R and kLM, so the argument count must be a multiple of
    ''' three or the loop indexes past the end.
    ''' </summary>
    Friend Shared Function Curve(ParamArray dRk As Double()) As List(Of clsResistanceCurve.ResistancePoint)
        Dim points As New List(Of clsResistanceCurve.ResistancePoint)
        For i = 0 To dRk.Length - 1 Step 3
            points.Add(New clsResistanceCurve.ResistancePoint With {.δ = dRk(i), .R = dRk(i + 1), .kLM = dRk(i + 2)})
        Next
        Return points
    End Function

    <Fact>
    Public Sub CurveLookupsInterpolateInsideAndHoldTheEndValuesOutside()
        ' With hysteresis off, each lookup depends only on δ, unlike the unloading case in
        ' InputTests.
        Dim rc As New clsResistanceCurve With {.ConsiderHysteresis = False}
        rc.Rd_kLM = Curve(-0.01, -500, 0.6, 0, 0, 0.8, 0.01, 1000, 0.6, 0.03, 1500, 0.5)
        ' Halfway between (0, 0) and (0.01, 1000) gives 750, and halfway from 0.01 to 0.03 gives
        ' 1250.
        Assert.Equal(750, rc.GetSubstrateResistance(0.0075, False), 6)
        Assert.Equal(1250, rc.GetSubstrateResistance(0.02, False), 6)
        Assert.Equal(0.7, rc.getkLM(0.005), 6)
        ' Past either end, the lookup returns that end's value instead of extrapolating.
        Assert.Equal(1500, rc.GetSubstrateResistance(0.5, False), 6)
        Assert.Equal(-500, rc.GetSubstrateResistance(-0.5, False), 6)
    End Sub

    <Fact>
    Public Sub PressureTableLookupFindsTheBracketingRows()
        Dim table(,) As Double = {{0, 100}, {2, 80}, {4, 40}, {10, 0}, {20, -10}}
        ' The arguments are the x column, the y column, the x value and the row count. At x = 3,
        ' between rows (2, 80) and (4, 40), the result is 80 + (40 − 80) × 0.5 = 60. At x = 15 the
        ' result is −5.
        Assert.Equal(60, Functions.Linterp_Standard_Binary_Search(table, 0, 1, 3, 5), 6)
        Assert.Equal(-5, Functions.Linterp_Standard_Binary_Search(table, 0, 1, 15, 5), 6)
        Assert.Equal(100, Functions.Linterp_Standard_Binary_Search(table, 0, 1, 0, 5), 6)
    End Sub

    <Fact>
    Public Sub ShippedCoefficientsAreFoundByTheNearestAspectRatio()
        Dim DRC As New clsDynamicCoefficients
        DRC.LoadDynamicCoefficients()
        ' 0.87 lies nearest the tabulated 0.9, and 0.3, below the smallest ratio of 0.5, returns
        ' 0.5.
        Dim AR = DRC.GetNearestAR(0.87)
        Assert.Equal(0.9, AR)
        Assert.Equal(0.06, DRC.VF_A.Find(Function(p) p.AR = AR).Coefficient(5), 6)
        Assert.Equal(0.2, DRC.VR_B.Find(Function(p) p.AR = AR).Coefficient(5), 6)
        Assert.Equal(0.5, DRC.GetNearestAR(0.3))
        ' Each aspect ratio balances: 2 (VA + VB) = F + R.
        For Each a In {0.5, 0.6, 0.7, 0.8, 0.9, 1.0}
            Dim f = DRC.VF_A.Find(Function(p) p.AR = a).Coefficient(1) + DRC.VF_B.Find(Function(p) p.AR = a).Coefficient(1)
            Dim r = DRC.VR_A.Find(Function(p) p.AR = a).Coefficient(1) + DRC.VR_B.Find(Function(p) p.AR = a).Coefficient(1)
            Assert.Equal(0.5, f + r, 6)
        Next
    End Sub

    <Fact>
    Public Sub MainWindowOpensWithItsFiveBands()
        Using f As New frmMain
            f.Show()
            ' DoEvents runs the pending messages so the band layout has settled before it is read.
            Application.DoEvents()
            Assert.Equal(5, f.nvbMain.Controls.OfType(Of Guifreaks.Navisuite.NaviBand).Count)
            Assert.Same(f.navibandInfo, f.nvbMain.ActiveBand)
            ' Clicking a band's button makes that band visible and hides the one before it.
            f.nvbMain.BandButton(f.navibandSubstrateProperties).PerformClick()
            Assert.True(f.navibandSubstrateProperties.Visible)
            Assert.False(f.navibandInfo.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TesterComputesTheCoefficientsOfItsDefaults()
        Using f As New frmTesters
            f.Show()
            f.Button1.PerformClick()
            Assert.Equal("0.9", f.lblOutNearestAR.Text)
            Assert.Equal("5.0", f.lblOutND.Text)
            Assert.Equal("0.06", f.lblOutVFA.Text)
            Assert.Equal("0.22", f.lblOutSumA.Text)
            Assert.Equal("0.28", f.lblOutSumB.Text)
        End Using
    End Sub

End Class
