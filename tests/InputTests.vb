''' <summary>Substrate and blast-load inputs and their checks, through the main window.</summary>
Public Class InputTests

    ''' <summary>Types a value into a box and leaves it, as a user does.</summary>
    Friend Shared Sub Enter(box As TextBox, text As String)
        ' Setting Text alone raises no Leave event.
        box.Text = text
        ' OnLeave is protected, so reflection calls it to run the window's Leave handlers as if
        ' focus moved on.
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub CustomSubstrateIsElasticPlasticAndUnloadsAtItsElasticStiffness()
        Using f = MainWindowTests.OpenMain()
            f.nvbMain.ActiveBand = f.navibandSubstrateProperties
            ' Index 3 selects the custom substrate, which swaps the predefined panel for the
            ' custom one, as the next two checks show.
            f.cboSubstrate.SelectedIndex = 3
            Assert.True(f.pnlCustomSubstrate.Visible)
            Assert.False(f.pnlPredefinedSubstrate.Visible)
            Enter(f.txtYieldResistance, "500")
            Enter(f.txtYieldDisplacement, "5")
            Enter(f.txtTotalMass, "1500")
            Enter(f.txtkLMe, "0.8")
            Enter(f.txtkLMp, "0.6")
            Dim s = f.AnchorAnalysis.SubstrateProperties
            ' Stiffness is yield resistance over yield displacement in SI: 500 kN / 5 mm = 500000
            ' N / 0.005 m = 1e8 N/m.
            Assert.Equal(100000000.0, s.Stiffness, 3)
            Assert.Equal(1500, s.Mass)
            ' The damping is 2% of critical, with the mass scaled by the elastic load-mass factor
            ' 0.8.
            Assert.Equal(2 * 0.02 * Math.Sqrt(100000000.0 * 1500 * 0.8), s.Damping, 6)
            Dim rc = s.ResistanceCurve()
            ' The load-mass factor is the elastic 0.8 below the 5 mm yield and the plastic 0.6
            ' beyond it.
            Assert.Equal(0.8, rc.getkLM(0.001), 6)
            Assert.Equal(0.6, rc.getkLM(0.02), 6)
            ' At 2.5 mm, which is half of yield, the resistance is 1e8 × 0.0025 = 250000 N.
            Assert.Equal(250000, rc.GetSubstrateResistance(0.0025, False), 3)
            ' The curve holds its plateau of 500000 N past yield, and this call sets the peak for
            ' the next lookup, so the order of these two asserts matters: 500000 − 1e8 × (0.010 −
            ' 0.008) = 300000.
            Assert.Equal(500000, rc.GetSubstrateResistance(0.01, False), 3)
            ' Unloading from 10 mm runs down the elastic slope, not back along the curve.
            Assert.Equal(300000, rc.GetSubstrateResistance(0.008, False), 3)
            Assert.Equal(7, f.gphSubstrateResistance.GraphPane.CurveList("Resistance").Points.Count)
        End Using
    End Sub

    <Fact>
    Public Sub PredefinedWallsGiveTextbookElasticCurves()
        Using f = MainWindowTests.OpenMain()
            ' A window must be chosen first, because the loaded area below subtracts its 1.2 × 0.9
            ' = 1.08 m² from the 3 × 3 m wall.
            MainWindowTests.ChooseWindow(f, "Laminated", 0, "1200×900")
            f.nvbMain.ActiveBand = f.navibandSubstrateProperties
            f.cboSubstrate.SelectedIndex = 0
            Assert.True(f.pnlPredefinedSubstrate.Visible)
            f.cboSubstrateBending.SelectedIndex = 1
            Enter(f.txtThickness, "200")
            Enter(f.txtSubstrateStrength, "30")
            Enter(f.txtSubstrateHeight, "3000")
            Enter(f.txtSubstrateWidth, "3000")
            Dim s = f.AnchorAnalysis.SubstrateProperties
            ' E in Pa comes from 4700√f'c in MPa, with a strength of 30.
            Dim E = 4700 * Math.Sqrt(30) * 1000000.0
            ' A simply supported one-way strip under uniform load has k = 384EI / (5L³), with I =
            ' b·h³/12 for a width of 3 m, a thickness of 0.2 m and a span of 3 m.
            Dim oneWay = 384 / 5 * E * (3 * 0.2 ^ 3 / 12) / 3 ^ 3
            Assert.Equal(oneWay, s.Stiffness, 0)
            Assert.Equal(oneWay * 0.002, s.ResistanceCurve().GetSubstrateResistance(0.002, False), 0)
            ' 0.2 × 3 × 3 = 1.8 m³, and 4320 kg / 1.8 m³ = 2400 kg/m³.
            Assert.Equal(4320, s.Mass, 6)
            Assert.Equal(9 - 1.08, s.LoadedArea, 6)
            f.trkbFixity.Value = f.trkbFixity.Maximum
            Assert.Equal("Fixity: 100% (Fixed supports)", f.lblFixity.Text)
            ' Fixed ends change the deflection coefficient from 5/384 to 1/384, which makes the
            ' strip five times stiffer.
            Assert.Equal(5 * oneWay, s.Stiffness, 0)
            f.trkbFixity.Value = 0
            f.cboSubstrateBending.SelectedIndex = 0
            ' Index 0 gives two-way plate bending, with D = E·h³ / (12(1 − ν²)) and 0.96 = 1 −
            ' 0.2².
            Dim D = E * 0.2 ^ 3 / (12 * 0.96)
            ' Plate stiffness is the total load on 9 m² over the centre deflection 0.00406·q·a⁴/D,
            ' with a⁴ = 3⁴ = 81.
            Assert.Equal(9 * D / (0.00406 * 81), s.Stiffness, 0)
            f.cboSubstrate.SelectedIndex = 1
            ' Index 1 keeps the plate formula and changes only E, from 4700√30 to 900 × 30, so the
            ' stiffness scales by that ratio.
            Assert.Equal(900 * 30 / (4700 * Math.Sqrt(30)), s.Stiffness / (9 * D / (0.00406 * 81)), 6)
        End Using
    End Sub

    <Fact>
    Public Sub PressureImpulseInputGivesTriangularPhases()
        Using f = MainWindowTests.OpenMain()
            Enter(f.txtPeakPosPr, "100")
            Enter(f.txtPosIr, "500")
            Enter(f.txtPeakNegPr, "-10")
            Enter(f.txtNegIr, "-200")
            ' Each phase is a triangle with duration 2I/P: 2 × 500 / 100 = 10 for the positive
            ' phase and 2 × 200 / 10 = 40 for the negative one. The negative phase reaches its
            ' peak 0.27 of the way through and ends at 10 + 40 = 50.
            Dim expected(,) As Double = {{0, 100}, {10, 0}, {10 + 0.27 * 40, -10}, {50, 0}}
            Assert.Equal(expected, f.AnchorAnalysis.TDOFProperties.Pressure.GetAppliedPressure())
            Assert.Equal(4, f.gphPressure.GraphPane.CurveList("Pressure").Points.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CustomHistoryComesFromTheGridRows()
        Using f = MainWindowTests.OpenMain()
            f.nvbMain.ActiveBand = f.navibandDynamicAnalysis
            ' Index 2 selects the custom history, which shows the grid and hides the blast
            ' parameters.
            f.cboPressureType.SelectedIndex = 2
            Assert.True(f.grdCustomPr.Visible)
            Assert.False(f.panelBlastParameters.Visible)
            f.grdCustomPr.Rows.Add("0", "80")
            f.grdCustomPr.Rows.Add("4", "20")
            f.grdCustomPr.Rows.Add("9", "0")
            ' Rows added in code raise no end-edit, so the protected OnCellEndEdit is invoked for
            ' column 1 of the last row to make the window rebuild the history from the grid.
            GetType(DataGridView).GetMethod("OnCellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.grdCustomPr, {New DataGridViewCellEventArgs(1, 2)})
            Assert.Equal(New Double(,) {{0, 80}, {4, 20}, {9, 0}}, f.AnchorAnalysis.TDOFProperties.Pressure.GetAppliedPressure())
            ' Removing a row rebuilds the history without any edit event.
            f.grdCustomPr.Rows.RemoveAt(1)
            Assert.Equal(New Double(,) {{0, 80}, {9, 0}}, f.AnchorAnalysis.TDOFProperties.Pressure.GetAppliedPressure())
        End Using
    End Sub

    <Fact>
    Public Sub RowsWithLinuxLineEndsPasteIntoTheCustomHistory()
        Using f = MainWindowTests.OpenMain()
            f.nvbMain.ActiveBand = f.navibandDynamicAnalysis
            f.cboPressureType.SelectedIndex = 2
            ' The rows are split by line feeds alone and the columns by tabs.
            Clipboard.SetText("0" & vbTab & "0" & vbLf & "2" & vbTab & "60" & vbLf & "10" & vbTab & "30" & vbLf & "20" & vbTab & "0")
            ' A refused paste shows a message box; a timer closes it, so the test fails instead of waiting.
            Using closer As New Timer With {.Interval = 500, .Enabled = True}
                ' The WinForms timer ticks only while a message loop runs, such as a modal box's
                ' loop, and it closes every open form except the main window.
                AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot f).ToList().ForEach(Sub(x) x.Close())
                f.PasteToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal(New Double(,) {{0, 0}, {2, 60}, {10, 30}, {20, 0}}, f.AnchorAnalysis.TDOFProperties.Pressure.GetAppliedPressure())
            Assert.Equal(4, f.gphPressure.GraphPane.CurveList("Pressure").Points.Count)
        End Using
    End Sub

    <Fact>
    Public Sub BadEntriesAreClearedAndMarkedWithoutReachingTheModel()
        Using f = MainWindowTests.OpenMain()
            ' Text that is not a number is cleared and marked orange, and the model keeps its 0.1
            ' default.
            Enter(f.txtTimeStep, "abc")
            Assert.Equal("", f.txtTimeStep.Text)
            Assert.Equal(Color.Orange, f.txtTimeStep.BackColor)
            Assert.Equal(0.1, f.AnchorAnalysis.TDOFProperties.TimeStep)
            ' A positive value is refused for the negative peak, which keeps its default of −3.
            Enter(f.txtPeakNegPr, "5")
            Assert.Equal("", f.txtPeakNegPr.Text)
            Assert.Equal(-3, f.AnchorAnalysis.TDOFProperties.Pressure.PeakNegativePressure)
            ' A valid entry restores the normal background and reaches the model.
            Enter(f.txtTimeStep, "0.2")
            Assert.Equal(SystemColors.Window, f.txtTimeStep.BackColor)
            Assert.Equal(0.2, f.AnchorAnalysis.TDOFProperties.TimeStep)
        End Using
    End Sub

End Class
