''' <summary>The main window as the program builds it: database, window choice, views, menus.</summary>
Public Class MainWindowTests

    Friend Shared Function OpenMain() As frmMain
        Dim f As New frmMain
        ' Showing the form runs its load code, and the caller's Using disposes it.
        f.Show()
        Return f
    End Function

    Friend Shared Sub ChooseWindow(f As frmMain, type As String, edges As Integer, size As String)
        f.cboWindowType.SelectedItem = type
        f.cboEdgeType.SelectedIndex = edges
        f.cboAspectRatio.SelectedItem = size
    End Sub

    <Fact>
    Public Sub LoadingFillsTheChoicesFromTheShippedDatabase()
        Using f = OpenMain()
            ' These choices and the six windows are read from the database file at DatabasePath.
            Assert.Equal({"Film-retrofitted monolithic", "Laminated"}, f.cboWindowType.Items.Cast(Of String)())
            Assert.Equal(4, f.cboEdgeType.Items.Count)
            Assert.Equal(6, f.WindowList.Count)
            Assert.Contains("Custom (Inelastic)", f.cboSubstrate.Items.Cast(Of String)())
            Assert.Equal(2, f.cboSubstrateBending.Items.Count)
            Assert.Equal(0, f.cboPressureType.SelectedIndex)
            Assert.Equal("No analysis run yet.", f.tssStatus.Text)
            Assert.Equal("Displacement Time-Histories", f.gphDisplacementTimeHistories.GraphPane.Title.Text)
            f.cboWindowType.SelectedItem = "Film-retrofitted monolithic"
            f.cboEdgeType.SelectedIndex = 0
            Assert.Equal({"1200×900", "1500×1200"}, f.cboAspectRatio.Items.Cast(Of String)())
            ' A locale with a decimal comma still reads the file's dot decimals.
            Dim culture = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Try
                Assert.Equal(16.2, DatabaseFunctions.LoadXML(f.DatabasePath)(0).PreBreakMass)
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = culture
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAWindowShowsItsIdSummaryCurveAndOutline()
        Using f = OpenMain()
            ' Edge index 2 gives horizontal edge attachment for this window, whose ID is LG-202.
            ChooseWindow(f, "Laminated", 2, "1500×1200")
            Assert.Equal("LG-202", f.AnchorAnalysis.SelectedWindowID)
            Assert.Contains("LG-202", f.lblSelectedID.Text)
            Assert.Equal(1500, f.AnchorAnalysis.WindowSummary.WindowHeight)
            Assert.Contains("Film/Laminated edge attachment: Horizontal edges", f.rtxtMain.Text)
            Assert.Contains("Glass break displacement: 13.0 mm", f.rtxtMain.Text)
            Assert.Equal(8, f.gphWindowResistanceCurve.GraphPane.CurveList("Window resistance").Points.Count)
            ' The glass-break marker is a single point at 13 mm, the same value as the break
            ' displacement in the summary text.
            Dim dot = f.gphWindowResistanceCurve.GraphPane.CurveList("Glass break").Points(0)
            Assert.Equal(13, dot.X)
            Assert.Equal(16.2, dot.Y, 6)
            Assert.Equal(3, f.gphAnchorDesign.GraphPane.CurveList.Count)
            Assert.False(f.lblSubstratePropertiesWarning.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ViewButtonsBringTheirGraphForward()
        Using f = OpenMain()
            f.tsbSubstrateResistance.PerformClick()
            ' Child index 0 is the front of the panel's z-order.
            Assert.Equal(0, f.SplitContainer3.Panel2.Controls.GetChildIndex(f.gphSubstrateResistance))
            f.tsbPressure.PerformClick()
            Assert.Equal(0, f.SplitContainer3.Panel2.Controls.GetChildIndex(f.gphPressure))
            ' Shown where the user sees it: visible, in front, and on screen over its panel.
            For Each view In {(f.tsbDynamicReactions, f.gphDynamicReactions), (f.tsbDisplacementTimeHistories, f.gphDisplacementTimeHistories)}
                view.Item1.PerformClick()
                Assert.True(view.Item2.Visible)
                Assert.Equal(0, f.SplitContainer3.Panel1.Controls.GetChildIndex(view.Item2))
                ' Equal screen origins show that the graph sits at the panel's top-left corner,
                ' not offset or off screen.
                Assert.Equal(f.SplitContainer3.Panel1.PointToScreen(Point.Empty), view.Item2.PointToScreen(Point.Empty))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub NewAnalysisStartsAFreshBoundAnalysis()
        Using f = OpenMain()
            ChooseWindow(f, "Laminated", 0, "1200×900")
            f.txtAnalysisTitle.Text = "Old title"
            Assert.Equal("Old title", f.AnchorAnalysis.GeneralInformation.AnalysisTitle)
            Dim old = f.AnchorAnalysis
            f.AnalysisIsDirty = False
            f.tsbNewAnalysis.PerformClick()
            Assert.NotSame(old, f.AnchorAnalysis)
            Assert.Equal("", f.AnchorAnalysis.SelectedWindowID)
            Assert.Equal("", f.txtAnalysisTitle.Text)
            ' The flag is set again after the click, so a fresh analysis counts as unsaved.
            Assert.True(f.AnalysisIsDirty)
            Assert.Equal(0, f.gphWindowResistanceCurve.GraphPane.CurveList.Count)
            f.txtProjectName.Text = "New project"
            Assert.Equal("New project", f.AnchorAnalysis.GeneralInformation.ProjectName)
            ' Bound views hear each change under the property's own name.
            Dim names As New List(Of String)
            ' Each change raises PropertyChanged once, in the order of the assignments.
            AddHandler f.AnchorAnalysis.AnchorDesign.PropertyChanged, Sub(s, e) names.Add(e.PropertyName)
            f.AnchorAnalysis.AnchorDesign.xV = 50
            f.AnchorAnalysis.AnchorDesign.AnchorDiameter = 12
            Assert.Equal({"xV", "AnchorDiameter"}, names)
        End Using
    End Sub

    <Fact>
    Public Sub AddingAndImportingWindowsGrowTheList()
        Using f = OpenMain()
            ' The prompts are answered in order from the queue: ID, type, then four numbers.
            ' Replacing AskUser keeps the test from opening a dialog.
            Dim answers As New Queue(Of String)({"X-1", "Test type", "1000", "800", "3", "0.8"})
            f.AskUser = Function(prompt, title) answers.Dequeue()
            f.nvbMain.ActiveBand = f.navibandWindowProperties
            f.btnAddNewWindow.PerformClick()
            Assert.Equal(7, f.WindowList.Count)
            Assert.Contains("Test type", f.cboWindowType.Items.Cast(Of String)())

            ' "wide" is not a number, so this window is refused and the count stays at 7.
            answers = New Queue(Of String)({"X-2", "Test type", "wide", "800", "3", "0.8"})
            f.AskUser = Function(prompt, title) answers.Dequeue()
            f.AddNewWindowToolStripMenuItem.PerformClick()
            Assert.Equal(7, f.WindowList.Count)

            ' ChooseFile returns the shipped database, so the import adds its six windows again: 7
            ' + 6 = 13.
            f.ChooseFile = Function() f.DatabasePath
            f.btnWingardImport.PerformClick()
            Assert.Equal(13, f.WindowList.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ASettingLeftEmptyOpensNothing()
        Using f = OpenMain()
            ' This changes the shared settings object for the whole run, not just this form.
            Global.TalsaRia.My.MySettings.Default.TutorialVideo = ""
            Assert.False(f.OpenTarget(Global.TalsaRia.My.MySettings.Default.TutorialVideo, "tutorial video"))
            f.tsbTutorialVideo.PerformClick()
            Assert.Equal("No tutorial video is set in the program's settings.", f.tssStatus.Text)
        End Using
    End Sub

End Class
