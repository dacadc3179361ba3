''' <summary>The blast load from a TNT mass and stand-off distance.</summary>
Public Class BlastTests

    <Fact>
    Public Sub ScaledDistanceAndReflectedPressureMatchThePublishedCurves()
        Using f = MainWindowTests.OpenMain()
            f.nvbMain.ActiveBand = f.navibandDynamicAnalysis
            ' Index 1 switches the load to charge mass and stand-off, which the panel check
            ' confirms.
            f.cboPressureType.SelectedIndex = 1
            Assert.True(f.panelChargeWeightStandoff.Visible)
            InputTests.Enter(f.txtTNTMass, "1000")
            InputTests.Enter(f.txtStandoff, "100")
            ' The scaled distance is the stand-off over the cube root of the mass: 100 /
            ' 1000^(1/3) = 100 / 10 = 10.00.
            Assert.Equal("10.00", f.lblZ.Text)
            ' UFC 3-340-02 figure 2-15: about 4.5 psi (31 kPa) normally reflected at Z = 25.2 ft/lb^1/3 (10 m/kg^1/3).
            Assert.InRange(CDbl(f.lblPosPr.Text), 29, 33)
            Dim p = f.AnchorAnalysis.TDOFProperties.Pressure
            ' The applied history's first row holds the reflected peak in column 1, so the curve
            ' starts at its maximum.
            Assert.Equal(p.ReflectedPressure, p.GetAppliedPressure()(0, 1), 6)
            Assert.True(CDbl(f.lblNegPr.Text) < 0)
        End Using
    End Sub

    <Fact>
    Public Sub TheHistorysPositiveImpulseIsTheComputedImpulseAndTheRunUsesIt()
        ' The setup lambda sets the blast inputs before the analysis runs on the chosen window.
        Using f = AnalysisTests.RunOn("Laminated", 0, "1200×900",
                                      Sub(m)
                                          m.cboPressureType.SelectedIndex = 1
                                          InputTests.Enter(m.txtTNTMass, "500")
                                          InputTests.Enter(m.txtStandoff, "60")
                                      End Sub)
            Dim p = f.AnchorAnalysis.TDOFProperties.Pressure
            Dim h = p.GetAppliedPressure()
            Dim impulse As Double = 0
            For k = 1 To 50
                impulse += (h(k, 1) + h(k - 1, 1)) / 2 * (h(k, 0) - h(k - 1, 0))
            Next
            Assert.Equal(p.PositiveDuration, h(50, 0), 6)
            Assert.InRange(impulse / p.ReflectedImpulse, 0.995, 1.005)
            ' The first result row's pressure column equals the reflected pressure times 1000.
            Assert.Equal(p.ReflectedPressure * 1000, f.AnchorAnalysis.TDOF.TDOFResults(frmMain.Units.Metric)(0)(1), 3)
        End Using
    End Sub

End Class
