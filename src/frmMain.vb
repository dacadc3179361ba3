Option Strict On

Imports System.IO.Directory
Imports ZedGraph
Imports System.Math
Imports System.Drawing.Drawing2D

Partial Public Class frmMain

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers run before this body, so anything reached from InitializeComponent sees
    ''' the metric instance created at the AnchorAnalysis declaration. The assignment after it then
    ''' replaces that instance with a new metric one. Any reference taken during InitializeComponent
    ''' keeps pointing at the first object.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Initialize the analysis object.
        AnchorAnalysis = New clsAnchorAnalysis(Units.Metric)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ' Analysis and materials
    Public AnchorAnalysis As New clsAnchorAnalysis(Units.Metric)
    ''' <summary>
    ''' Replaced in frmMain_Load and ModifyDatabase_Click by a fresh LoadXML of DatabasePath;
    ''' AddNewWindow_Click and ImportWindows_Click append to it instead. Every window combo box,
    ''' SelectedWindow and the run's lookup by ID read this list.
    ''' </summary>
    Public WindowList As New WindowList

    ''' <summary>
    ''' Starts True, so a newly created form holds no analysis result that counts as current.
    ''' </summary>
    Public AnalysisIsDirty As Boolean = True
    ''' <summary>
    ''' Filled once by LoadDynamicCoefficients in frmMain_Load and then passed unchanged to every
    ''' TDOF_Analysis run.
    ''' </summary>
    Public DRC As New clsDynamicCoefficients

    ''' <summary>The window database shipped beside the program.</summary>
    Public ReadOnly DatabasePath As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "WindowDatabase.xml")

    ''' <summary>Asks the user for one value (prompt, title); an empty answer cancels. Tests replace it.</summary>
    Friend AskUser As Func(Of String, String, String) = Function(prompt, title) InputBox(prompt, title)

    ''' <summary>Asks the user for a window database file to import; an empty answer cancels. Tests replace it.</summary>
    Friend ChooseFile As Func(Of String) =
        Function()
            ' The Using block disposes the dialog on both paths, and a cancelled dialog yields "",
            ' which ImportWindows_Click treats as cancel.
            Using dlg As New OpenFileDialog With {.Filter = "Window database (*.xml)|*.xml|All files (*.*)|*.*"}
                Return If(dlg.ShowDialog() = DialogResult.OK, dlg.FileName, "")
            End Using
        End Function

    ''' <summary>The film/laminate edge attachments in the order of Window.Edges (0 to 3).</summary>
    Private ReadOnly EdgeTypes As String() = {"All four edges", "Vertical edges", "Horizontal edges", "Not attached"}

    ''' <summary>
    ''' The order matters here. The combo boxes get their items before BindAnalysis, because
    ''' BindAnalysis → ShowSubstrateAndLoad sets cboSubstrate, cboSubstrateBending and
    ''' cboPressureType by index, and an index past the item count throws. The graphs are set up
    ''' first, since that same call plots the substrate and pressure curves.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The database must load before RefreshWindowChoices reads WindowList.WindowTypes.
        WindowList = LoadXML(DatabasePath)
        DRC.LoadDynamicCoefficients()
        ' The position in this list is the Window.Edges value: index 0 is all four edges and index
        ' 3 is not attached. WindowTypeOrEdges_SelectedIndexChanged and SelectedWindow compare
        ' SelectedIndex with w.Edges directly.
        cboEdgeType.Items.AddRange(EdgeTypes)
        RefreshWindowChoices()
        ' Each enum value adds one item in GetValues order. The handlers cast SelectedIndex back
        ' to the enum, so a value's place in the list has to equal its number.
        For Each s As Substrate In [Enum].GetValues(GetType(Substrate))
            cboSubstrate.Items.Add(GetDescription(s))
        Next
        For Each s As SubstratedSupportedEdges In [Enum].GetValues(GetType(SubstratedSupportedEdges))
            cboSubstrateBending.Items.Add(GetDescription(s))
        Next
        InitializeGraphs()
        BindAnalysis()
        ShowStatus("No analysis run yet.", 0)
        tssVersion.Text = "Version " & GetType(frmMain).Assembly.GetName().Version.ToString(3)
    End Sub

    Private Sub InitializeGraphs()
        ' Empties curves and graph objects on all eight panes, so a new analysis
        ' (tsbNewAnalysis_Click) starts without plots from the previous one.
        For Each g In {gphWindowResistanceCurve, gphSubstrateResistance, gphPressure, gphDisplacementTimeHistories, gphDynamicReactions, gphWindowHysteresis, gphSubstrateHysteresis, gphAnchorDesign}
            g.GraphPane.CurveList.Clear()
            g.GraphPane.GraphObjList.Clear()
        Next
        initializeGraph(gphWindowResistanceCurve, "Displacement, δ (mm)", "Resistance, R (kN)", "Window Resistance")
        initializeGraph(gphSubstrateResistance, "Displacement, δ (mm)", "Resistance, R (kN)", "Substrate Resistance", "Load-mass factor, kLM")
        initializeGraph(gphPressure, "Time (ms)", "Pressure (kPa)", "Blast Pressure")
        initializeGraph(gphDisplacementTimeHistories, "Time (ms)", "Displacement (mm)", "Displacement Time-Histories")
        initializeGraph(gphDynamicReactions, "Time (ms)", "Edge reaction (kN)", "Dynamic Reactions")
        initializeGraph(gphWindowHysteresis, "Displacement, δ (mm)", "Resistance, R (kN)", "Window Hysteresis")
        initializeGraph(gphSubstrateHysteresis, "Displacement, δ (mm)", "Resistance, R (kN)", "Substrate Hysteresis")
        ' The anchor graph gets its own setup because DrawWindowOutline and DrawAnchors draw on it
        ' in window coordinates, not as data curves.
        initializeAnchorGraph(gphAnchorDesign, "Anchor Design")
    End Sub

    ''' <summary>Binds the input boxes to the current analysis, replacing earlier bindings.</summary>
    Private Sub BindAnalysis()
        ' This must run again whenever AnchorAnalysis is replaced. Bindings hold the object they
        ' were made with, so boxes not rebound would go on editing the old analysis.
        With AnchorAnalysis
            Bind(txtAnalysisTitle, .GeneralInformation, "AnalysisTitle")
            Bind(txtProjectName, .GeneralInformation, "ProjectName")
            Bind(txtAnalyst, .GeneralInformation, "Author")
            Bind(txtCustomerName, .GeneralInformation, "Customer")
            Bind(txtComments, .GeneralInformation, "Comments")
            Bind(txtTimeStep, .TDOFProperties, "TimeStep")
            Bind(txtMaxAnalysisTime, .TDOFProperties, "MaxTime")
            Bind(txtNumLeftRightAnchors, .AnchorDesign, "NumLeftRightAnchors")
            Bind(txtNumTopBottomAnchors, .AnchorDesign, "NumTopBottomAnchors")
            Bind(txtxV, .AnchorDesign, "xV")
            Bind(txtxT, .AnchorDesign, "xT")
            Bind(txtAnchorDiameter, .AnchorDesign, "AnchorDiameter")
            Bind(txtSafetyFactor, .AnchorDesign, "SafetyFactor")
            Bind(txtfs, .AnchorDesign, "fs")
            Bind(txtMaterialIncrease, .AnchorDesign, "MaterialIncrease")
            For Each b In {(txtTotalMass, "TotalMass"), (txtNetLoadedArea, "NetLoadedArea"), (txtYieldDisplacement, "YieldDisplacement"),
                           (txtYieldResistance, "YieldResistance"), (txtkLMe, "kLMe"), (txtkLMp, "kLMp"), (txtDampingRatioCustom, "DampingRatio"),
                           (txtThickness, "Thickness"), (txtSubstrateStrength, "Strength"), (txtSubstrateHeight, "Height"), (txtSubstrateWidth, "Width")}
                Bind(b.Item1, .SubstrateProperties, b.Item2)
            Next
            For Each b In {(txtPeakPosPr, "PeakPositivePressure"), (txtPosIr, "PositiveImpulse"), (txtPeakNegPr, "PeakNegativePressure"),
                           (txtNegIr, "NegativeImpulse"), (txtTNTMass, "TNTMass"), (txtStandoff, "Standoff")}
                Bind(b.Item1, .TDOFProperties.Pressure, b.Item2)
            Next
            ' The track bar is set directly, not bound. Changes come back to the model only
            ' through trkbAnchorEndFixity_ValueChanged, which also marks the analysis dirty.
            trkbAnchorEndFixity.Value = .AnchorDesign.AnchorEndFixity
            ' Checking the item raises chkFrameType_ItemCheck. That unchecks the other types and
            ' writes the same FrameRigidity back, so the image and the dirty flag follow the
            ' stored value.
            chkFrameType.SetItemChecked(.AnchorDesign.FrameRigidity, True)
        End With
        ' Pushes the substrate and load choices, which are not bound, into their combo boxes and
        ' track bar, and redraws both curves.
        ShowSubstrateAndLoad()
    End Sub

    ''' <summary>Binds a box's text to a property: as it is typed for texts, when it is left (and checked) for numbers.</summary>
    Private Shared Sub Bind(ctl As Control, source As Object, member As String)
        ' Text fields of clsGeneralInformation reach the model on every keystroke. Numeric fields
        ' wait for validation, so a half-typed number is never written; NumericBox_Leave writes a
        ' checked value earlier, by itself.
        Dim mode = If(TypeOf source Is clsGeneralInformation, DataSourceUpdateMode.OnPropertyChanged, DataSourceUpdateMode.OnValidation)
        ' Control.DataBindings refuses a second binding to the same "Text" property. Clearing
        ' first lets BindAnalysis run again after a new analysis is created.
        ctl.DataBindings.Clear()
        ' True turns on formatting, so the text is parsed into the property's own type and
        ' formatted back from it.
        ctl.DataBindings.Add("Text", source, member, True, mode)
    End Sub

    ''' <summary>
    ''' The image indices used by callers are: 0 for no analysis yet, 1 for a failure or
    ''' over-stressed anchors, 2 for a TDOF result that is not OK, and 3 for a passing design.
    ''' </summary>
    Private Sub ShowStatus(message As String, imageIndex As Integer)
        tssStatus.Text = message
        tssStatus.Image = imglMain.Images(imageIndex)
    End Sub

    ''' <summary>
    ''' Lists each browsable property of the items in rtxtMain, under its category: display name and
    ''' its text, as a property grid would show them.
    ''' </summary>
    Friend Sub ShowProperties(ParamArray items As Object())
        ' The text of every item goes into one buffer and replaces rtxtMain in a single
        ' assignment.
        Dim text As New Text.StringBuilder
        For Each item In items
            ' Starts as Nothing so the first property always prints a heading. It resets for each
            ' item, so two items that share a category each get their own heading.
            Dim category As String = Nothing
            Dim properties = ComponentModel.TypeDescriptor.GetProperties(item, New Attribute() {ComponentModel.BrowsableAttribute.Yes})
            ' OrderBy is a stable sort. Properties in one category therefore keep the descriptor
            ' order, and each category heading is printed once per item.
            For Each p In properties.Cast(Of ComponentModel.PropertyDescriptor)().OrderBy(Function(x) x.Category)
                If p.Category <> category Then
                    category = p.Category
                    text.AppendLine(category)
                End If
                ' Convert.ToString turns a Nothing value into an empty string, so an unset
                ' property shows as "Name: ".
                text.AppendLine("    " & p.DisplayName & ": " & Convert.ToString(p.GetValue(item)))
            Next
        Next
        rtxtMain.Text = text.ToString()
        rtxtMain.BringToFront()
    End Sub

    Private Sub RefreshWindowChoices()
        ' Clearing the items loses the selection, so it is saved first. It is restored only if the
        ' same type is still in the new list.
        Dim current = cboWindowType.SelectedItem
        cboWindowType.Items.Clear()
        cboWindowType.Items.AddRange(WindowList.WindowTypes.ToArray())
        If current IsNot Nothing AndAlso cboWindowType.Items.Contains(current) Then cboWindowType.SelectedItem = current
    End Sub

    ''' <summary>
    ''' Rounds both sizes to whole millimetres, height first; 1500.4 by 999.6 shows as "1500×1000".
    ''' Two windows that round to the same text share one entry.
    ''' </summary>
    Private Shared Function SizeText(w As Window) As String
        Return w.Height.ToString("0") & "×" & w.Width.ToString("0")
    End Function

    Private Sub WindowTypeOrEdges_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboWindowType.SelectedIndexChanged, cboEdgeType.SelectedIndexChanged
        ' Runs when either the type or the attachment changes, and rebuilds the size list from the
        ' windows that match both.
        cboAspectRatio.Items.Clear()
        ' With no attachment chosen, SelectedIndex is -1 and no window matches, so the size list
        ' stays empty.
        For Each w In WindowList.Where(Function(x) x.Type = CStr(cboWindowType.SelectedItem) AndAlso x.Edges = cboEdgeType.SelectedIndex)
            ' The check skips repeated size texts. SelectedWindow then picks the first window that
            ' matches the text.
            If Not cboAspectRatio.Items.Contains(SizeText(w)) Then cboAspectRatio.Items.Add(SizeText(w))
        Next
    End Sub

    ''' <summary>The window named by the chosen type, attachment and size, or Nothing.</summary>
    Friend Function SelectedWindow() As Window
        ' Matches on the same three keys that filled the combo boxes, including the rounded
        ' SizeText, and returns the first match in list order.
        Return WindowList.Find(Function(w) w.Type = CStr(cboWindowType.SelectedItem) AndAlso w.Edges = cboEdgeType.SelectedIndex AndAlso SizeText(w) = CStr(cboAspectRatio.SelectedItem))
    End Function

    Private Sub cboAspectRatio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAspectRatio.SelectedIndexChanged
        ' Nothing when a box is empty or was cleared, as after tsbNewAnalysis_Click; the form is
        ' then left as it was.
        Dim win = SelectedWindow()
        If win Is Nothing Then Return
        ' The run looks the window up again by this ID, not by the combo boxes, so later combo
        ' changes that do not select a size leave the run's window unchanged.
        AnchorAnalysis.SelectedWindowID = win.ID
        lblSelectedID.Text = "Selected window ID: " & win.ID
        With AnchorAnalysis.WindowSummary
            .WindowType = win.Type
            ' EdgeTypes is indexed by Edges, so a window's Edges must lie in 0 to 3.
            ' AddNewWindow_Click enforces that for windows typed in.
            .AttachmentType = EdgeTypes(win.Edges)
            .WindowHeight = win.Height
            .WindowWidth = win.Width
            ' Height over width: 1500 by 1000 gives 1.5.
            .WindowAR = win.Height / win.Width
            .WindowArea = win.Area
            .PreBreakMass = win.PreBreakMass
            .PostBreakMass = win.PostBreakMass
            .WindowDampingRatio = win.Damping
            .WindowStiffness = win.Stiffness
            .GlassBreakDisplacement = win.GlassBreak
        End With
        gphWindowResistanceCurve.GraphPane.CurveList.Clear()
        gphWindowResistanceCurve.GraphPane.GraphObjList.Clear()
        plotData(gphWindowResistanceCurve, win.ResistanceCurve, "Window resistance")
        ' The marker sits at the glass-break displacement, with its resistance interpolated from
        ' the same database curve.
        plotGlassBreakDot(gphWindowResistanceCurve, win.GlassBreak, ResistanceAt(win.ResistanceCurve, win.GlassBreak), "Glass break")
        gphWindowResistanceCurve.BringToFront()
        ' This is set before ShowSubstrate, so the property grid that ShowSubstrate refreshes
        ' already holds the new window's area.
        AnchorAnalysis.SubstrateProperties.WindowArea = win.Area
        ShowSubstrate()
        DrawWindowOutline(gphAnchorDesign, win.Height, win.Width, win.Edges)
        ' A window is now chosen, so the warning is hidden. tsbRunAnchorDesign_Click shows the
        ' warning's text in the status bar while no window ID matches.
        lblSubstratePropertiesWarning.Visible = False
        ShowProperties(AnchorAnalysis.WindowSummary)
        ' Any earlier results no longer belong to this window.
        AnalysisIsDirty = True
    End Sub

    ''' <summary>Resistance (kN) of a database curve at displacement d (mm).</summary>
    Private Shared Function ResistanceAt(curve As ResistanceFunction, d As Double) As Double
        ' Copies the curve into an n-by-2 table (displacement, resistance) so the shared
        ' interpolation routine can search column 0 and read column 1.
        Dim table(curve.Count - 1, 1) As Double
        For i = 0 To curve.Count - 1
            table(i, 0) = curve(i).Displacement
            table(i, 1) = curve(i).Resistance
        Next
        Return Functions.Linterp_Standard_Binary_Search(table, 0, 1, d, curve.Count)
    End Function

    Private Sub GraphView_Click(sender As Object, e As EventArgs) Handles tsbPressure.Click, tsbWindowResistance.Click, tsbSubstrateResistance.Click, tsbWindowHysteresis.Click, tsbSubstrateHysteresis.Click, tsbDisplacementTimeHistories.Click, tsbDynamicReactions.Click
        ' Every button listed in Handles has an entry, so the lookup by sender always finds a
        ' graph.
        Dim views As New Dictionary(Of Object, ZedGraphControl) From {
            {tsbPressure, gphPressure}, {tsbWindowResistance, gphWindowResistanceCurve}, {tsbSubstrateResistance, gphSubstrateResistance},
            {tsbWindowHysteresis, gphWindowHysteresis}, {tsbSubstrateHysteresis, gphSubstrateHysteresis},
            {tsbDisplacementTimeHistories, gphDisplacementTimeHistories}, {tsbDynamicReactions, gphDynamicReactions}}
        views(sender).BringToFront()
    End Sub

    Private Sub tsbNewAnalysis_Click(sender As Object, e As EventArgs) Handles tsbNewAnalysis.Click
        ' The new analysis is created first so that BindAnalysis below binds the boxes to it. The
        ' old bindings would otherwise keep editing the discarded object.
        AnchorAnalysis = New clsAnchorAnalysis(Units.Metric)
        pnlAnchorPopup.Visible = False
        InitializeGraphs()
        BindAnalysis()
        ' Setting -1 on both boxes raises WindowTypeOrEdges_SelectedIndexChanged, which empties
        ' the size list; no window is then chosen.
        cboWindowType.SelectedIndex = -1
        cboEdgeType.SelectedIndex = -1
        lblSelectedID.Text = "Selected window ID"
        ' Shown again because no window has been picked for the new analysis.
        lblSubstratePropertiesWarning.Visible = True
        rtxtMain.Clear()
        lstvPreBreak.Items.Clear()
        lstvPostBreak.Items.Clear()
        ShowStatus("No analysis run yet.", 0)
        AnalysisIsDirty = True
    End Sub

    Private Sub AboutBPCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutBPCToolStripMenuItem.Click
        Using f As New frmAbout
            f.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Opens a page, video or address with the system's default program; a relative path is taken
    ''' from the program's folder. An empty target is reported in the status bar and opens nothing.
    ''' </summary>
    Friend Function OpenTarget(target As String, what As String) As Boolean
        ' An empty or blank setting starts nothing and reports which setting is missing.
        If String.IsNullOrWhiteSpace(target) Then
            tssStatus.Text = "No " & what & " is set in the program's settings."
            Return False
        End If
        ' A target with a colon, such as a drive path or a web address, is used as given. A bare
        ' name like "help\index.html" is taken from the folder that holds the database, which is
        ' the program's folder.
        If Not target.Contains(":") AndAlso Not IO.Path.IsPathRooted(target) Then
            target = IO.Path.Combine(IO.Path.GetDirectoryName(DatabasePath), target)
        End If
        ' A failure to start the program is shown in the status bar rather than thrown.
        Try
            StartDefaultProgram(target)
            Return True
        Catch ex As Exception
            tssStatus.Text = "Could not open " & target & ": " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Starts the system's default program on a file or address: through the shell on Windows,
    ''' elsewhere as xdg-open with the target as its one argument.
    ''' </summary>
    Private Shared Function StartDefaultProgram(target As String) As Process
        ' On Windows the target goes to Process.Start as a file or address for the shell.
        ' Process.Start can return Nothing when no new process is started, which
        ' ModifyDatabase_Click allows for.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then Return Process.Start(target)
        ' The target is wrapped in quotes so a path with spaces reaches xdg-open as one argument.
        Return Process.Start(New ProcessStartInfo("xdg-open", """" & target & """") With {.UseShellExecute = False})
    End Function

    Private Sub Help_Click(sender As Object, e As EventArgs) Handles ViewHelpToolStripMenuItem.Click, tsbHelp.Click
        OpenTarget(My.Settings.HelpPage, "help page")
    End Sub

    Private Sub TechnicalManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TechnicalManualToolStripMenuItem.Click
        OpenTarget(My.Settings.TechnicalManual, "technical manual")
    End Sub

    Private Sub TutorialVideo_Click(sender As Object, e As EventArgs) Handles TutorialVideoToolStripMenuItem.Click, tsbTutorialVideo.Click
        OpenTarget(My.Settings.TutorialVideo, "tutorial video")
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        OpenTarget(My.Settings.ContactAddress, "contact address")
    End Sub

    Private Sub ReportABugToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportABugToolStripMenuItem.Click
        OpenTarget(My.Settings.BugReportAddress, "bug report address")
    End Sub

    Private Sub tssVersion_Click(sender As Object, e As EventArgs) Handles tssVersion.Click
        OpenTarget(My.Settings.VersionPage, "version page")
    End Sub

    Private Sub btnViewRawDatabase_Click(sender As Object, e As EventArgs) Handles btnViewRawDatabase.Click
        ' Shows the XML as plain text. It is read from disk each time, so it reflects edits made
        ' outside the program.
        rtxtMain.Text = IO.File.ReadAllText(DatabasePath)
        rtxtMain.BringToFront()
    End Sub

    ''' <summary>Opens the database with the system's default program and, once that closes, reads it again.</summary>
    Private Sub ModifyDatabase_Click(sender As Object, e As EventArgs) Handles btnModifyDatabase.Click, ModifyTheDatabaseToolStripMenuItem.Click
        Try
            ' StartDefaultProgram is shared with OpenTarget, but the database path is already
            ' rooted, so no path completion is needed.
            Dim editor = StartDefaultProgram(DatabasePath)
            ' WaitForExit blocks the form until that program closes. Without a process object, the
            ' file is re-read at once.
            If editor IsNot Nothing Then editor.WaitForExit()
        Catch ex As Exception
            tssStatus.Text = "Could not open " & DatabasePath & ": " & ex.Message
            ' Nothing was opened, so the list in memory is kept.
            Return
        End Try
        ' The edited file replaces the list in memory. RefreshWindowChoices then keeps the chosen
        ' type if it still exists.
        WindowList = LoadXML(DatabasePath)
        RefreshWindowChoices()
    End Sub

    Private Sub AddNewWindow_Click(sender As Object, e As EventArgs) Handles btnAddNewWindow.Click, AddNewWindowToolStripMenuItem.Click
        ' The answers keep this order: index 0 is the ID, 1 the type, 2 the height, 3 the width, 4
        ' the attachment and 5 the area. The parsing below reads them by these indices.
        Dim questions = {"Window ID:", "Window type:", "Height (mm):", "Width (mm):",
                         "Film/laminate edge attachment (0 all four edges, 1 vertical, 2 horizontal, 3 not attached):", "Area (m²):"}
        Dim answers As New List(Of String)
        For Each q In questions
            Dim answer = AskUser(q, "Add new window")
            ' An empty answer to any question ends the dialog and adds nothing, even after earlier
            ' answers.
            If answer = "" Then Return
            answers.Add(answer)
        Next
        Dim height, width, area As Double
        Dim edges As Integer
        ' Numbers are parsed with the current culture. The attachment must be 0 to
        ' EdgeTypes.Length - 1, so "4" or "-1" is rejected and nothing is added.
        If Not (Double.TryParse(answers(2), height) AndAlso Double.TryParse(answers(3), width) AndAlso Integer.TryParse(answers(4), edges) AndAlso
                edges >= 0 AndAlso edges < EdgeTypes.Length AndAlso Double.TryParse(answers(5), area)) Then
            tssStatus.Text = "The window was not added: height, width and area must be numbers, and the attachment 0 to 3."
            Return
        End If
        WindowList.Add(answers(0), answers(1), height, width, edges, area)
        ' Compiled again before RefreshWindowChoices reads WindowTypes, so a new type appears in
        ' the type box.
        WindowList.CompileWindowTypes()
        RefreshWindowChoices()
    End Sub

    Private Sub ImportWindows_Click(sender As Object, e As EventArgs) Handles btnWingardImport.Click, ImportFromWingardToolStripMenuItem.Click
        ' An empty string means the user cancelled the choice.
        Dim file = ChooseFile()
        If file = "" Then Return
        ' Imported windows are added after the existing ones, so IDs that are already present stay
        ' in the list together with the new ones.
        WindowList.AddRange(LoadXML(file))
        WindowList.CompileWindowTypes()
        RefreshWindowChoices()
    End Sub

    ''' <summary>The label whose text names the quantity of each checked box.</summary>
    Private Function CheckedBoxes() As Dictionary(Of TextBox, Windows.Forms.Label)
        ' A new map is built on each call. It must hold every box in NumericBox_Leave's Handles
        ' list, because that handler looks the box up without checking and a missing key throws.
        Return New Dictionary(Of TextBox, Windows.Forms.Label) From {
            {txtAnchorDiameter, lbldiameter}, {txtDampingRatioCustom, Label40}, {txtMaterialIncrease, lblmaterialincreasefactors},
            {txtMaxAnalysisTime, lblMaxAnalysisTime}, {txtNegIr, lblNegDuration}, {txtNetLoadedArea, Label37},
            {txtNumLeftRightAnchors, Label8}, {txtNumTopBottomAnchors, Label5}, {txtPeakNegPr, lblPeakNegPr},
            {txtPeakPosPr, lblPeakPosPr}, {txtPosIr, lblPosImpulse}, {txtSafetyFactor, lblsafetyfactor},
            {txtStandoff, lblStandoff}, {txtSubstrateHeight, lblSubstrateHeight}, {txtSubstrateStrength, lblSubstrateStrength},
            {txtSubstrateWidth, lblSubstrateWidth}, {txtTNTMass, lblTNTMass}, {txtThickness, lblSubstrateThickness},
            {txtTimeStep, lblTimeStep}, {txtTotalMass, Label36}, {txtYieldDisplacement, Label34},
            {txtYieldResistance, Label18}, {txtfs, lblmaterialstress}, {txtkLMe, Label39}, {txtkLMp, Label15},
            {txtxT, lblxt}, {txtxV, lblxV}}
    End Function

    ''' <summary>
    ''' Checks a numeric box when it is left: negative phase quantities must be negative, damping and
    ''' the frame dimensions zero or more, everything else more than zero. A good value goes to the
    ''' model through the box's binding, and the substrate or pressure graph that shows it is redrawn.
    ''' </summary>
    Private Sub NumericBox_Leave(sender As Object, e As EventArgs) Handles txtAnchorDiameter.Leave, txtDampingRatioCustom.Leave, txtMaterialIncrease.Leave,
            txtMaxAnalysisTime.Leave, txtNegIr.Leave, txtNetLoadedArea.Leave, txtNumLeftRightAnchors.Leave, txtNumTopBottomAnchors.Leave, txtPeakNegPr.Leave,
            txtPeakPosPr.Leave, txtPosIr.Leave, txtSafetyFactor.Leave, txtStandoff.Leave, txtSubstrateHeight.Leave, txtSubstrateStrength.Leave,
            txtSubstrateWidth.Leave, txtTNTMass.Leave, txtThickness.Leave, txtTimeStep.Leave, txtTotalMass.Leave, txtYieldDisplacement.Leave,
            txtYieldResistance.Leave, txtfs.Leave, txtkLMe.Leave, txtkLMp.Leave, txtxT.Leave, txtxV.Leave
        Dim box = DirectCast(sender, TextBox)
        ' The label's text without its trailing colons and equals signs names the quantity in the
        ' checker's message; "Standoff:" becomes "Standoff".
        Dim title = CheckedBoxes()(box).Text.TrimEnd(":"c, "="c)
        Dim ok As Boolean
        If box Is txtPeakNegPr OrElse box Is txtNegIr Then
            ok = NegativeNumbersOnly(box, e, title)
        ElseIf box Is txtDampingRatioCustom OrElse box Is txtxT OrElse box Is txtxV Then
            ok = PositiveNumbersOnly(box, e, title)
        Else
            ok = PositiveNonzeroNumbersOnly(box, e, title)
        End If
        ' On a rejected value, the write, the dirty flag and the redraw are all skipped.
        If Not ok Then Return
        ' Leave comes before Validating, and the binding only updates on validation. Writing now
        ' makes the redraw below use the value just typed.
        box.DataBindings(0).WriteValue()
        AnalysisIsDirty = True
        ' The box's panel decides which graph depends on it. Boxes on other panels, such as the
        ' anchor and time settings, only mark the analysis dirty.
        If box.Parent Is pnlCustomSubstrate OrElse box.Parent Is pnlPredefinedSubstrate Then
            ' A hand-edited curve came from the old inputs, so it is dropped.
            AnchorAnalysis.SubstrateProperties.EditedCurve = Nothing
            ShowSubstrate()
        ElseIf box.Parent Is panelBlastParameters OrElse box.Parent Is panelChargeWeightStandoff Then
            ShowPressure()
        End If
    End Sub

    ''' <summary>Shows the current substrate and load inputs, and their curves.</summary>
    Private Sub ShowSubstrateAndLoad()
        With AnchorAnalysis.SubstrateProperties
            ' Setting the index raises cboSubstrate_SelectedIndexChanged. That handler only shows
            ' the matching panel when the stored type is already selected.
            cboSubstrate.SelectedIndex = CInt(.SubstrateType)
            ' The bending handler runs whenever the index changes, and it clears EditedCurve each
            ' time.
            cboSubstrateBending.SelectedIndex = CInt(.Supports)
            ' The bar stores tenths of the percentage. trkbFixity_ValueChanged converts back as
            ' Value × 100 \ Maximum, so with a maximum of 10, a fixity of 70 gives Value 7 and
            ' back 70.
            trkbFixity.Value = CInt(.Fixity / 10)
        End With
        ' Raises cboPressureType_SelectedIndexChanged, which shows the matching input panel and
        ' marks the analysis dirty.
        cboPressureType.SelectedIndex = CInt(AnchorAnalysis.TDOFProperties.Pressure.PressureType)
        ShowSubstrate()
        ShowPressure()
    End Sub

    Private Sub ShowSubstrate()
        Dim substrate = AnchorAnalysis.SubstrateProperties
        prgSubstrateProperties.SelectedObject = substrate
        prgSubstrateProperties.Refresh()
        gphSubstrateResistance.GraphPane.CurveList.Clear()
        ' Only the curves are cleared, so any graph objects added elsewhere stay on this pane.
        plotResistanceCurve(gphSubstrateResistance, substrate.ResistanceCurve().GetRd_kLM, "Substrate", "Resistance", "kLM")
    End Sub

    Private Sub cboSubstrate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSubstrate.SelectedIndexChanged
        ' -1 occurs while the box is empty; there is no enum value to cast then.
        If cboSubstrate.SelectedIndex < 0 Then Return
        Dim type = CType(cboSubstrate.SelectedIndex, Substrate)
        pnlCustomSubstrate.Visible = type = Substrate.CustomElastic
        pnlPredefinedSubstrate.Visible = type <> Substrate.CustomElastic
        ' Re-selecting the stored type, as ShowSubstrateAndLoad does, must not discard a
        ' hand-edited curve.
        If AnchorAnalysis.SubstrateProperties.SubstrateType = type Then Return
        AnchorAnalysis.SubstrateProperties.SubstrateType = type
        AnchorAnalysis.SubstrateProperties.EditedCurve = Nothing
        ShowSubstrate()
    End Sub

    Private Sub cboSubstrateBending_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSubstrateBending.SelectedIndexChanged
        If cboSubstrateBending.SelectedIndex < 0 Then Return
        AnchorAnalysis.SubstrateProperties.Supports = CType(cboSubstrateBending.SelectedIndex, SubstratedSupportedEdges)
        AnchorAnalysis.SubstrateProperties.EditedCurve = Nothing
        ShowSubstrate()
    End Sub

    Private Sub trkbFixity_ValueChanged(sender As Object, e As EventArgs) Handles trkbFixity.ValueChanged
        ' Integer division: with Maximum 20 and Value 7, 700 \ 20 gives 35%. Only 0 and 100 get
        ' the named support labels.
        Dim fixity = trkbFixity.Value * 100 \ trkbFixity.Maximum
        lblFixity.Text = "Fixity: " & fixity & "% " & If(fixity = 0, "(Simple supports)", If(fixity = 100, "(Fixed supports)", "(Partial fixity)"))
        AnchorAnalysis.SubstrateProperties.Fixity = fixity
        ' The edited curve belonged to the old fixity, so the curve is rebuilt from the inputs.
        AnchorAnalysis.SubstrateProperties.EditedCurve = Nothing
        ShowSubstrate()
    End Sub

    ''' <summary>Edits the substrate's curve (δ mm, R kN, kLM); OK makes the edited curve the substrate's.</summary>
    Private Sub gphSubstrateResistance_DoubleClick(sender As Object, e As EventArgs) Handles gphSubstrateResistance.DoubleClick
        Using dlg As New frmSubtrateRd
            ' The grid and the dialog's graph start from the curve as currently plotted, whether
            ' edited or computed.
            Dim curve = AnchorAnalysis.SubstrateProperties.ResistanceCurve().GetRd_kLM
            For Each p In curve
                dlg.grdRdkLM.Rows.Add(p.δ, p.R, p.kLM)
            Next
            initializeGraph(dlg.gphRd, "Displacement, δ (mm)", "Resistance, R (kN)", "Substrate Resistance", "Load-mass factor, kLM")
            plotResistanceCurve(dlg.gphRd, curve, "Substrate", "Resistance", "kLM")
            ' Cancel leaves the substrate and its curve as they were.
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            Dim edited As New List(Of clsResistanceCurve.ResistancePoint)
            For Each row As DataGridViewRow In dlg.grdRdkLM.Rows
                ' The empty entry row at the bottom of the grid holds no point.
                If row.IsNewRow Then Continue For
                ' The grid is read in mm and kN and stored in m and N: 12 mm and 40 kN become
                ' 0.012 and 40000.
                edited.Add(New clsResistanceCurve.ResistancePoint With {.δ = CDbl(row.Cells(0).Value) / 1000, .R = CDbl(row.Cells(1).Value) * 1000, .kLM = CDbl(row.Cells(2).Value)})
            Next
            AnchorAnalysis.SubstrateProperties.EditedCurve = edited
            ShowSubstrate()
        End Using
    End Sub

    Private Sub ShowPressure()
        With AnchorAnalysis.TDOFProperties.Pressure
            ' Rounding only: scaled distance to two decimals, pressures, impulses and durations to
            ' one.
            lblZ.Text = .ScaledDistance.ToString("n2")
            lblPosPr.Text = .ReflectedPressure.ToString("n1")
            lblPosIr.Text = .ReflectedImpulse.ToString("n1")
            lblPostd.Text = .PositiveDuration.ToString("n1")
            lblθ.Text = .WaveformParameter.ToString("n2")
            lblNegPr.Text = .ReflectedNegativePressure.ToString("n1")
            lblNegIr.Text = .ReflectedNegativeImpulse.ToString("n1")
            lblNegtd.Text = .NegativeDuration.ToString("n1")
        End With
        gphPressure.GraphPane.CurveList.Clear()
        ' Columns 0 (time) and 1 (pressure) of the applied history are plotted.
        plotData(gphPressure, AnchorAnalysis.TDOFProperties.Pressure.GetAppliedPressure(), "Pressure", 0, 1, True)
    End Sub

    Private Sub cboPressureType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPressureType.SelectedIndexChanged
        If cboPressureType.SelectedIndex < 0 Then Return
        ' The selected index is compared with the enum, so the order of items in the box must
        ' follow PressureTypes. Exactly one input panel matches each type.
        panelBlastParameters.Visible = cboPressureType.SelectedIndex = clsPressure.PressureTypes.PressureImpulse
        panelChargeWeightStandoff.Visible = cboPressureType.SelectedIndex = clsPressure.PressureTypes.TNTStandoff
        grdCustomPr.Visible = cboPressureType.SelectedIndex = clsPressure.PressureTypes.Custom
        AnchorAnalysis.TDOFProperties.Pressure.PressureType = CType(cboPressureType.SelectedIndex, clsPressure.PressureTypes)
        AnalysisIsDirty = True
        ShowPressure()
    End Sub

    ''' <summary>The custom history from the grid's complete rows, time (ms) and pressure (kPa).</summary>
    Private Sub ReadCustomPressure()
        ' Only rows whose time and pressure cells are both numeric are kept, so partial or text
        ' rows are skipped without an error.
        Dim rows = grdCustomPr.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow AndAlso IsNumeric(r.Cells(0).Value) AndAlso IsNumeric(r.Cells(1).Value)).ToList()
        ' At least one row is allocated. An empty grid therefore gives a one-row history of time 0
        ' and pressure 0, not an empty array.
        Dim history(Math.Max(rows.Count, 1) - 1, 1) As Double
        For i = 0 To rows.Count - 1
            history(i, 0) = CDbl(rows(i).Cells(0).Value)
            history(i, 1) = CDbl(rows(i).Cells(1).Value)
        Next
        AnchorAnalysis.TDOFProperties.Pressure.CustomHistory = history
        AnalysisIsDirty = True
        ShowPressure()
    End Sub

    ''' <summary>
    ''' The history is re-read after every finished cell edit and every row deletion, so the model
    ''' always follows the grid.
    ''' </summary>
    Private Sub grdCustomPr_Changed(sender As Object, e As EventArgs) Handles grdCustomPr.CellEndEdit, grdCustomPr.RowsRemoved
        ReadCustomPressure()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        CopyFromDGV(grdCustomPr)
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        ' Re-read at once, so the pasted rows reach the model and the graph.
        PasteNumericDataToDGV(grdCustomPr, False)
        ReadCustomPressure()
    End Sub

    Private Sub ClearAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearAllToolStripMenuItem.Click
        ' Clearing leaves the one-row zero history that ReadCustomPressure builds for an empty
        ' grid.
        ClearDGV(grdCustomPr)
        ReadCustomPressure()
    End Sub

    ''' <summary>Edits the current pressure history; OK makes its table the custom history.</summary>
    Private Sub gphPressure_DoubleClick(sender As Object, e As EventArgs) Handles gphPressure.DoubleClick
        ' The dialog starts from whatever history is applied now, whichever pressure type produced
        ' it.
        Using dlg As New frmAppliedPressure(Units.Metric, AnchorAnalysis.TDOFProperties.Pressure.GetAppliedPressure())
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            Dim history = dlg.getPr()
            ' The grid is filled first, so ReadCustomPressure below reads the new rows.
            LoadDGVDataFrom2DArray(grdCustomPr, history, history.GetLength(0), 2)
            ' Switching to Custom raises the pressure-type handler when the index changes, which
            ' shows the grid.
            cboPressureType.SelectedIndex = clsPressure.PressureTypes.Custom
            ReadCustomPressure()
        End Using
    End Sub

    ''' <summary>F5 runs the analysis, as the button's text promises.</summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        ' This runs before the focused control sees the key. Returning True marks F5 as handled.
        If keyData = Keys.F5 Then
            ' Goes through the button, so F5 and a click follow the same path.
            tsbRunAnchorDesign.PerformClick()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>Runs the TDOF analysis of the chosen window on the substrate under the load, then designs the anchors.</summary>
    Private Sub tsbRunAnchorDesign_Click(sender As Object, e As EventArgs) Handles tsbRunAnchorDesign.Click
        ' Uses the ID stored when a size was chosen. A new analysis without a selection finds no
        ' window and stops here.
        Dim win = WindowList.Find(Function(w) w.ID = AnchorAnalysis.SelectedWindowID)
        If win Is Nothing Then
            ShowStatus(lblSubstratePropertiesWarning.Text, 1)
            Return
        End If
        ' The cursor goes back to the default once the results are shown.
        Cursor = Cursors.WaitCursor
        pnlAnchorPopup.Visible = False
        ' The window and substrate data must be in TDOFProperties before the analysis reads them.
        SetAnalysisProperties(win)
        Dim watch = Stopwatch.StartNew()
        AnchorAnalysis.TDOF.TDOF_Analysis(AnchorAnalysis.TDOFProperties, win, DRC)
        ' The run time in milliseconds is copied into the results by ShowResults.
        AnchorAnalysis.TDOF.TDOFRunTime = watch.Elapsed.TotalMilliseconds
        ' A fresh results object is made before DesignAnchors fills in the anchor counts and
        ' ShowResults adds the rest, so nothing is carried over from the last run.
        AnchorAnalysis.AnalysisResults = New AnalysisResults(AnchorAnalysis.SoftwareUnits)
        DesignAnchors(win)
        ShowResults(win)
        Cursor = Cursors.Default
        ' Cleared only after results are shown. Any later input change sets the flag again.
        AnalysisIsDirty = False
    End Sub

    ''' <summary>Lite 2 from the window, in m and N; lite 1 from the substrate. The load and time settings are bound already.</summary>
    Private Sub SetAnalysisProperties(win As Window)
        Dim p = AnchorAnalysis.TDOFProperties
        p.Mass2PreBreak = win.PreBreakMass
        p.Mass2PostBreak = win.PostBreakMass
        p.Area2 = win.Area
        p.DampingRatio2 = win.Damping
        ' Damping is stored as a percentage and becomes the coefficient 2·ζ·√(k·m). For example, 2
        ' % with k = 1,000,000 and m = 100 gives 0.02 × 2 × 10,000 = 400.
        p.Damping2 = 2 * win.Damping / 100 * Math.Sqrt(win.Stiffness * win.PreBreakMass)
        p.klm2 = 1
        ' A new curve for each run, so points from an earlier run do not pile up.
        p.Resistance2 = New clsResistanceCurve With {.UnloadingStiffness = win.Stiffness}
        For Each point In win.ResistanceCurve
            ' Database points are in mm and kN and become m and N: 25 mm and 3 kN give 0.025 and
            ' 3000. kLM is 1 at every point.
            p.Resistance2.Rd_kLM.Add(New clsResistanceCurve.ResistancePoint With {.δ = point.Displacement / 1000, .R = point.Resistance * 1000, .kLM = 1})
        Next
        ' The yield limits are the glass-break displacement in metres, in both directions: 30 mm
        ' gives +0.03 and -0.03.
        p.Resistance2.SetYieldResistance(win.GlassBreak / 1000, -win.GlassBreak / 1000)
        ' Resets the curve's hysteretic variables before the analysis uses it.
        p.Resistance2.ResetHystereticVariables()
        Dim substrate = AnchorAnalysis.SubstrateProperties
        ' The substrate receives the window's area before its mass, loaded area and curve are
        ' read.
        substrate.WindowArea = win.Area
        p.Mass1 = substrate.Mass
        p.Area1 = substrate.LoadedArea
        p.DampingRatio1 = substrate.DampingRatio
        p.Damping1 = substrate.Damping
        p.Resistance1 = substrate.ResistanceCurve()
    End Sub

    ''' <summary>The four design edge-force sets: pre-break inbound and rebound, post-break inbound and rebound.</summary>
    Private Function DesignCases() As clsDesignEdgeForces()
        With AnchorAnalysis.TDOF
            ' This order is relied on elsewhere: index c matches the OK flags in AnchorIsOK, the
            ' demands in MaxDemand, and the post-break test c >= 2 in DesignAnchors.
            Return {.PreBreakInboundForces, .PreBreakReboundForces, .PostBreakInboundForces, .PostBreakReboundForces}
        End With
    End Function

    ''' <summary>True when the anchor resists every edge-force set that is considered in design.</summary>
    Friend Function AnchorIsOK(a As clsIndividualAnchor) As Boolean
        Dim oks = {a.PreInboundOK, a.PreReboundOK, a.PostInboundOK, a.PostReboundOK}
        Dim cases = DesignCases()
        ' A set not considered in design counts as passed, so an anchor with no considered sets is
        ' OK.
        Return Enumerable.Range(0, 4).All(Function(i) Not cases(i).ConsiderInDesign OrElse oks(i))
    End Function

    ''' <summary>The anchor's largest factored demand (MPa) over the edge-force sets considered in design.</summary>
    Private Function MaxDemand(a As clsIndividualAnchor) As Double
        Dim demands = {a.PreInboundFactoredDemand, a.PreReboundFactoredDemand, a.PostInboundFactoredDemand, a.PostReboundFactoredDemand}
        Dim cases = DesignCases()
        ' The demand is 0 when no set is considered in design.
        Return Enumerable.Range(0, 4).Where(Function(i) cases(i).ConsiderInDesign).Select(Function(i) demands(i)).DefaultIfEmpty(0).Max()
    End Function

    ''' <summary>Frame rigidity factor kr of the frame types: rigid, semi-rigid, flexible.</summary>
    Private Shared ReadOnly FrameKr As Double() = {1.0, 0.5, 0.0}

    ''' <summary>
    ''' Anchors on the vertical (side) and horizontal (end) edges, designed for each edge-force set
    ''' that is considered in design: Va acts on the short edges and Vb on the long ones; a broken
    ''' window also pulls on its attached edges with the membrane tension of a two-way panel.
    ''' </summary>
    Private Sub DesignAnchors(win As Window)
        Dim design = AnchorAnalysis.AnchorDesign
        Dim shortSide = Math.Min(win.Height, win.Width)
        ' Side anchors run along the height and end anchors along the width. Both lists get the
        ' shorter side of the window.
        design.SideAnchors = New clsAnchorList(win.Height, design.NumLeftRightAnchors, design.FrameRigidity, shortSide)
        design.EndAnchors = New clsAnchorList(win.Width, design.NumTopBottomAnchors, design.FrameRigidity, shortSide)
        Dim cases = DesignCases()
        ' A square window counts its sides as long. For 1500 high by 1000 wide, the side anchors
        ' take Vb and the end anchors take Va.
        Dim sidesAreLong = win.Height >= win.Width
        ' c follows DesignCases; sets not considered in design leave the anchors of that case
        ' unset here.
        For c = 0 To 3
            Dim f = cases(c)
            If Not f.ConsiderInDesign Then Continue For
            Dim tension As Double = 0
            ' Membrane tension applies only to the post-break cases (c = 2 and 3). Both shears
            ' must be non-zero, because their ratio |Vb/Va| is passed on and Va = 0 would divide
            ' by zero.
            If c >= 2 AndAlso f.VaShortEdgeShear <> 0 AndAlso f.VbLongEdgeShear <> 0 Then
                tension = AnchorAnalysis.TDOF.TwoWayTensionMembrane(win.AspectRatio, f.WindowDisplacement / 1000, f.WindowResistance, Math.Abs(f.VbLongEdgeShear / f.VaShortEdgeShear))
            End If
            ' The tension reaches only the edges that the film/laminate is attached to (Window.Edges).
            design.SideAnchors.DesignAnchors(c, If(sidesAreLong, f.VbLongEdgeShear, f.VaShortEdgeShear), If(win.Edges <= 1, tension, 0), design, FrameKr(design.FrameRigidity))
            ' End (horizontal) edges take tension for attachments 0 and 2. With attachment 1 only
            ' the side anchors get it, and with 3 neither does.
            design.EndAnchors.DesignAnchors(c, If(sidesAreLong, f.VaShortEdgeShear, f.VbLongEdgeShear), If(win.Edges = 0 Or win.Edges = 2, tension, 0), design, FrameKr(design.FrameRigidity))
        Next
        ' Each list stands for two opposite edges.
        Dim anchors = design.SideAnchors.Concat(design.EndAnchors).ToList()
        With AnchorAnalysis.AnalysisResults
            ' Each list describes one edge and its opposite edge, so counts are doubled: 3 side
            ' and 4 end anchors give 14 anchors in total.
            .TotalNumAnchors = 2 * anchors.Count
            .NumOKAnchors = 2 * anchors.Where(AddressOf AnchorIsOK).Count()
            ' The mean of each anchor's largest demand, divided by the capacity: demands of 200
            ' and 300 against 400 give 0.625. With no anchors the mean is 0.
            .AnchorDemandRatio = anchors.Select(AddressOf MaxDemand).DefaultIfEmpty(0).Average() / design.AnchorCapacity
            If .NumOKAnchors = .TotalNumAnchors Then
                .DesignStatus = "OK: every anchor resists its factored demand."
            Else
                .DesignStatus = "Not OK: " & (.TotalNumAnchors - .NumOKAnchors) & " of " & .TotalNumAnchors & " anchors are over-stressed."
            End If
        End With
    End Sub

    Private Sub ShowResults(win As Window)
        Dim t = AnchorAnalysis.TDOF
        Dim design = AnchorAnalysis.AnchorDesign
        Dim results = AnchorAnalysis.AnalysisResults
        With results
            .TDOFRunTime = t.TDOFRunTime
            .AnalysisStatus = t.AnalysisStatus
            .TDOFAnalysisOK = t.TDOFAnalysisOK
            .Failed = t.Failed
            .GlassBreak = t.GlassBreak
            .TimeToMaxDisplacement = t.TimeToMaxDisplacement
            ' These are indexed properties, written for the results' own unit system.
            .MaxPreBreakDisplacement(.Units) = t.MaxPreBreakDisplacement
            .MaxPreBreakResistance(.Units) = t.MaxPreBreakResistance
            .MaxPostBreakDisplacement(.Units) = t.MaxPostBreakDisplacement
            .MaxPostBreakResistance(.Units) = t.MaxPostBreakResistance
            .FrameType = design.FrameRigidity.ToString()
            .NumSideAnchors = design.NumLeftRightAnchors
            .NumEndAnchors = design.NumTopBottomAnchors
            ' The fixity percentage becomes a class: 0 gives 0, 100 gives 2, and any value in
            ' between gives 1.
            .AnchorType = If(design.AnchorEndFixity = 0, 0, If(design.AnchorEndFixity = 100, 2, 1))
            ' Both values take the single xV from the anchor design.
            .xV1 = design.xV
            .xV2 = design.xV
            .xT = design.xT
            .Framekr = FrameKr(design.FrameRigidity)
            .SF = design.SafetyFactor
            .AnchorDiameter = design.AnchorDiameter
            .fs = design.fs
            .SIFDIF = design.MaterialIncrease
            .AnchorCapacity = design.AnchorCapacity
        End With
        ' The window summary and the results are listed together in the text view.
        ShowProperties(AnchorAnalysis.WindowSummary, results)

        ' From the labels used below, column 0 is time, columns 1 to 3 are the substrate, window
        ' and relative displacements, and columns 6 and 8 are the Va and Vb reactions.
        Dim reduced = t.GetReducedTDOFResults()
        For Each g In {gphDisplacementTimeHistories, gphDynamicReactions, gphWindowHysteresis, gphSubstrateHysteresis}
            g.GraphPane.CurveList.Clear()
        Next
        plotData(gphDisplacementTimeHistories, reduced, "Substrate (lite 1)", 0, 1, False, Color.Blue, 2, DashStyle.Solid, True, True, "t (ms): ", "δ (mm): ")
        plotData(gphDisplacementTimeHistories, reduced, "Window (lite 2)", 0, 2, False, Color.Red, 2, DashStyle.Solid, True, True, "t (ms): ", "δ (mm): ")
        plotData(gphDisplacementTimeHistories, reduced, "Window relative to substrate", 0, 3, False, Color.Green, 2, DashStyle.Dash, True, True, "t (ms): ", "δ (mm): ")
        plotData(gphDynamicReactions, reduced, "Va, short edge", 0, 6, False, Color.Blue, 2, DashStyle.Solid, True, True, "t (ms): ", "V (kN): ")
        plotData(gphDynamicReactions, reduced, "Vb, long edge", 0, 8, False, Color.Red, 2, DashStyle.Solid, True, True, "t (ms): ", "V (kN): ")
        plotData(gphWindowHysteresis, t.HystereticLoop2, "Window", 0, 1, False, Color.Red, 2, DashStyle.Solid, True)
        plotData(gphSubstrateHysteresis, t.HystereticLoop1, "Substrate", 0, 1, False, Color.Blue, 2, DashStyle.Solid, True)
        ' Earlier markers and text on the window curve are removed before the peak resistances are
        ' drawn; its curves stay.
        gphWindowResistanceCurve.GraphPane.GraphObjList.Clear()
        plotGlassBreakResistances(gphWindowResistanceCurve, t.MaxPreBreakResistance, t.MaxPostBreakResistance)

        FillEdgeForces(lstvPreBreak, t.PreBreakInboundForces, t.PreBreakReboundForces)
        FillEdgeForces(lstvPostBreak, t.PostBreakInboundForces, t.PostBreakReboundForces)
        ' A stage with no set considered in design scores 0.
        Dim pre = StageReaction(t.PreBreakInboundForces, t.PreBreakReboundForces)
        Dim post = StageReaction(t.PostBreakInboundForces, t.PostBreakReboundForces)
        ' On a tie pre-break governs: with 120 kN for both stages, the pre-break label says it
        ' governs and the post-break label says it does not.
        lblPreBreakMessage.Text = If(pre >= post, "Pre-break edge forces govern the design.", "Pre-break edge forces do not govern the design.")
        If Not t.GlassBreak Then
            lblPostBreakMessage.Text = "The glass did not break: no post-break edge forces."
        Else
            lblPostBreakMessage.Text = If(post > pre, "Post-break edge forces govern the design.", "Post-break edge forces do not govern the design.")
        End If

        ' One status is chosen in this order: analysis failure, then over-stressed anchors, then a
        ' TDOF result that is not OK, then success.
        If t.Failed Then
            ShowStatus(t.AnalysisStatus, 1)
        ElseIf results.NumOKAnchors < results.TotalNumAnchors Then
            ShowStatus(results.DesignStatus, 1)
        ElseIf Not t.TDOFAnalysisOK Then
            ShowStatus(t.AnalysisStatus, 2)
        Else
            ShowStatus(results.DesignStatus, 3)
        End If
        DrawAnchors(win)
    End Sub

    ''' <summary>Lists an inbound and a rebound edge-force set side by side.</summary>
    Private Shared Sub FillEdgeForces(list As ListView, inbound As clsDesignEdgeForces, rebound As clsDesignEdgeForces)
        ' Six rows of three columns: the quantity, its inbound value and its rebound value.
        Dim names = {"Time (ms)", "Displacement (mm)", "Resistance (kN)", "Va, short edge (kN)", "Vb, long edge (kN)", "Considered in design"}
        Dim values = Function(f As clsDesignEdgeForces) New String() {f.Time.ToString("n1"), f.WindowDisplacement.ToString("n1"), f.WindowResistance.ToString("n1"),
                                                                     f.VaShortEdgeShear.ToString("n2"), f.VbLongEdgeShear.ToString("n2"), If(f.ConsiderInDesign, "Yes", "No")}
        Dim a = values(inbound), b = values(rebound)
        list.Items.Clear()
        For i = 0 To names.Length - 1
            list.Items.Add(New ListViewItem({names(i), a(i), b(i)}))
        Next
    End Sub

    ''' <summary>The larger total edge reaction, 2(|Va| + |Vb|), of a stage's sets considered in design.</summary>
    Private Shared Function StageReaction(inbound As clsDesignEdgeForces, rebound As clsDesignEdgeForces) As Double
        ' Va = -10 and Vb = 20 give 2 × (10 + 20) = 60. A stage with neither set considered gives
        ' 0.
        Return {inbound, rebound}.Where(Function(f) f.ConsiderInDesign).Select(Function(f) 2 * (Math.Abs(f.VaShortEdgeShear) + Math.Abs(f.VbLongEdgeShear))).DefaultIfEmpty(0).Max()
    End Function

    ''' <summary>The window outline with a mark across the frame at each anchor, green when OK and red when not.</summary>
    Private Sub DrawAnchors(win As Window)
        ' The axes are centred on the window: x runs from -width/2 to +width/2 and y from
        ' -height/2 to +height/2.
        DrawWindowOutline(gphAnchorDesign, win.Height, win.Width, win.Edges)
        Dim design = AnchorAnalysis.AnchorDesign
        ' The half tick is 1/25 of the larger half-size. For 1500 by 1000, h = 750, w = 500 and
        ' the tick is 30.
        Dim h = win.Height / 2, w = win.Width / 2, tick = Math.Max(h, w) / 25
        For Each side In {-1, 1}
            For Each a In design.SideAnchors
                ' The position is measured up from the bottom corner. A side anchor at 200 on the
                ' right edge spans (470, -550) to (530, -550). Both edges draw the same anchor
                ' with the same tag.
                AddAnchorMark(side * w - tick, -h + a.AnchorPosition, side * w + tick, -h + a.AnchorPosition, Tuple.Create("Side", design.SideAnchors, a))
            Next
            For Each a In design.EndAnchors
                ' The position is measured across from the left corner, with a vertical mark
                ' across the top and the bottom edge.
                AddAnchorMark(-w + a.AnchorPosition, side * h - tick, -w + a.AnchorPosition, side * h + tick, Tuple.Create("End", design.EndAnchors, a))
            Next
        Next
        ' AxisChange refits the scales to the new curves, and Invalidate repaints the control.
        gphAnchorDesign.AxisChange()
        gphAnchorDesign.Invalidate()
    End Sub

    Private Sub AddAnchorMark(x1 As Double, y1 As Double, x2 As Double, y2 As Double, mark As Tuple(Of String, clsAnchorList, clsIndividualAnchor))
        Dim ok = AnchorIsOK(mark.Item3)
        Dim colour = If(ok, Color.Green, Color.Red)
        ' The curve is a short line across the frame. A circle marks an OK anchor and a cross one
        ' that is not OK.
        Dim curve = gphAnchorDesign.GraphPane.AddCurve(mark.Item1 & " anchor " & mark.Item3.ID, New PointPairList({x1, x2}, {y1, y2}), colour, If(ok, SymbolType.Circle, SymbolType.XCross))
        curve.Line.Width = 3
        curve.Symbol.Fill = New Fill(colour)
        ' The tag tells anchor marks apart from the outline, whose curves have no tag, and carries
        ' what the popup shows.
        curve.Tag = mark
    End Sub

    ''' <summary>The anchor list of the last anchor shown in the popup.</summary>
    Friend PopupAnchorList As clsAnchorList

    ''' <summary>A click near an anchor's mark shows its popup; elsewhere it hides it.</summary>
    Private Sub gphAnchorDesign_MouseClick(sender As Object, e As MouseEventArgs) Handles gphAnchorDesign.MouseClick
        Dim pane = gphAnchorDesign.GraphPane
        ' The outline curves are hidden during the search so that only anchor marks can be found,
        ' then shown again.
        Dim outline = pane.CurveList.Where(Function(c) c.Tag Is Nothing).ToList()
        outline.ForEach(Sub(c) c.IsVisible = False)
        Dim nearest As CurveItem = Nothing
        Dim found = FindNearestCurve(pane, e.Location, nearest, 0)
        outline.ForEach(Sub(c) c.IsVisible = True)
        If found Then
            ' Only tagged curves remain visible during the search, so the cast always finds a
            ' mark.
            ShowAnchorPopup(DirectCast(nearest.Tag, Tuple(Of String, clsAnchorList, clsIndividualAnchor)))
        Else
            pnlAnchorPopup.Visible = False
        End If
    End Sub

    Friend Sub ShowAnchorPopup(mark As Tuple(Of String, clsAnchorList, clsIndividualAnchor))
        Dim anchor = mark.Item3
        Dim ok = AnchorIsOK(anchor)
        ' Kept for Label31_Click, which lists the whole edge of the last anchor shown.
        PopupAnchorList = mark.Item2
        lblAnchorID.Text = mark.Item1 & " Anchor: " & anchor.ID
        ' The demand shown is the largest over the sets considered in design, the same value
        ' MaxDemand gives for the anchor ratio.
        lblAnchorMessage.Text = "Takes " & anchor.PercentTotalForce.ToString("n1") & " % of the edge force. Factored demand " & MaxDemand(anchor).ToString("n0") &
            " MPa against a capacity of " & AnchorAnalysis.AnchorDesign.AnchorCapacity.ToString("n0") & " MPa: " & If(ok, "OK.", "not OK.")
        lblAnchorMessage.ForeColor = If(ok, Color.Green, Color.Red)
        pbxAnchor.Image = imglAnchor.Images(If(ok, 1, 0))
        pnlAnchorPopup.Visible = True
        pnlAnchorPopup.BringToFront()
    End Sub

    Private Sub Label31_Click(sender As Object, e As EventArgs) Handles Label31.Click
        ' Opened without blocking the form. Before any popup has been shown, the list is Nothing.
        Dim list As New frmAnchorList With {.AnchorList = PopupAnchorList}
        list.Show(Me)
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim forces As New frmAnchorForces
        forces.Show(Me)
    End Sub

    Private Sub trkbAnchorEndFixity_ValueChanged(sender As Object, e As EventArgs) Handles trkbAnchorEndFixity.ValueChanged
        Dim fixity = trkbAnchorEndFixity.Value
        ' Only the stored value changes here; ShowResults turns it into the anchor type on the
        ' next run.
        AnchorAnalysis.AnchorDesign.AnchorEndFixity = fixity
        lblAnchorFixity.Text = "Anchor end fixity: " & fixity & "%" & vbCrLf &
            If(fixity = 0, "Pure cantilever anchor.", If(fixity = 100, "No rotation at the anchor head.", "Partially restrained anchor head."))
        AnalysisIsDirty = True
    End Sub

    ''' <summary>One frame type is checked at a time.</summary>
    Private Sub chkFrameType_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles chkFrameType.ItemCheck
        ' SetItemChecked below raises this event again with Unchecked, and that nested call
        ' returns at once. The check itself is applied after this handler.
        If e.NewValue <> CheckState.Checked Then Return
        For i = 0 To chkFrameType.Items.Count - 1
            If i <> e.Index Then chkFrameType.SetItemChecked(i, False)
        Next
        ' The checked position becomes FrameRigidity and picks the matching picture. FrameKr is
        ' indexed by it later, so it must stay in 0 to 2.
        AnchorAnalysis.AnchorDesign.FrameRigidity = e.Index
        pbxFrameRigidity.Image = imglFrameRigidity.Images(e.Index)
        AnalysisIsDirty = True
    End Sub

    ''' <summary>
    ''' Every analysis and dialog on this form is created with Metric.
    ''' </summary>
    Public Enum Units
        Metric
        USCustomary
    End Enum

End Class
