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
    Public WindowList As New WindowList

    ''' <summary>
    ''' Starts True, so a newly created form holds no analysis result that counts as current.
    ''' </summary>
    Public AnalysisIsDirty As Boolean = True
    Public DRC As New clsDynamicCoefficients

    ''' <summary>The window database shipped beside the program.</summary>
    Public ReadOnly DatabasePath As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "WindowDatabase.xml")

    ''' <summary>Asks the user for one value (prompt, title); an empty answer cancels. Tests replace it.</summary>
    Friend AskUser As Func(Of String, String, String) = Function(prompt, title) InputBox(prompt, title)

    ''' <summary>Asks the user for a window database file to import; an empty answer cancels. Tests replace it.</summary>
    Friend ChooseFile As Func(Of String) =
        Function()
            Using dlg As New OpenFileDialog With {.Filter = "Window database (*.xml)|*.xml|All files (*.*)|*.*"}
                Return If(dlg.ShowDialog() = DialogResult.OK, dlg.FileName, "")
            End Using
        End Function

    ''' <summary>The film/laminate edge attachments in the order of Window.Edges (0 to 3).</summary>
    Private ReadOnly EdgeTypes As String() = {"All four edges", "Vertical edges", "Horizontal edges", "Not attached"}

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WindowList = LoadXML(DatabasePath)
        DRC.LoadDynamicCoefficients()
        cboEdgeType.Items.AddRange(EdgeTypes)
        RefreshWindowChoices()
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
        initializeAnchorGraph(gphAnchorDesign, "Anchor Design")
    End Sub

    ''' <summary>Binds the input boxes to the current analysis, replacing earlier bindings.</summary>
    Private Sub BindAnalysis()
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
        End With
        ShowSubstrateAndLoad()
    End Sub

    ''' <summary>Binds a box's text to a property: as it is typed for texts, when it is left (and checked) for numbers.</summary>
    Private Shared Sub Bind(ctl As Control, source As Object, member As String)
        Dim mode = If(TypeOf source Is clsGeneralInformation, DataSourceUpdateMode.OnPropertyChanged, DataSourceUpdateMode.OnValidation)
        ctl.DataBindings.Clear()
        ctl.DataBindings.Add("Text", source, member, True, mode)
    End Sub

    Private Sub ShowStatus(message As String, imageIndex As Integer)
        tssStatus.Text = message
        tssStatus.Image = imglMain.Images(imageIndex)
    End Sub

    ''' <summary>
    ''' Lists each browsable property of the items in rtxtMain, under its category: display name and
    ''' its text, as a property grid would show them.
    ''' </summary>
    Friend Sub ShowProperties(ParamArray items As Object())
        Dim text As New Text.StringBuilder
        For Each item In items
            Dim category As String = Nothing
            Dim properties = ComponentModel.TypeDescriptor.GetProperties(item, New Attribute() {ComponentModel.BrowsableAttribute.Yes})
            For Each p In properties.Cast(Of ComponentModel.PropertyDescriptor)().OrderBy(Function(x) x.Category)
                If p.Category <> category Then
                    category = p.Category
                    text.AppendLine(category)
                End If
                text.AppendLine("    " & p.DisplayName & ": " & Convert.ToString(p.GetValue(item)))
            Next
        Next
        rtxtMain.Text = text.ToString()
        rtxtMain.BringToFront()
    End Sub

    Private Sub RefreshWindowChoices()
        Dim current = cboWindowType.SelectedItem
        cboWindowType.Items.Clear()
        cboWindowType.Items.AddRange(WindowList.WindowTypes.ToArray())
        If current IsNot Nothing AndAlso cboWindowType.Items.Contains(current) Then cboWindowType.SelectedItem = current
    End Sub

    Private Shared Function SizeText(w As Window) As String
        Return w.Height.ToString("0") & "×" & w.Width.ToString("0")
    End Function

    Private Sub WindowTypeOrEdges_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboWindowType.SelectedIndexChanged, cboEdgeType.SelectedIndexChanged
        cboAspectRatio.Items.Clear()
        For Each w In WindowList.Where(Function(x) x.Type = CStr(cboWindowType.SelectedItem) AndAlso x.Edges = cboEdgeType.SelectedIndex)
            If Not cboAspectRatio.Items.Contains(SizeText(w)) Then cboAspectRatio.Items.Add(SizeText(w))
        Next
    End Sub

    ''' <summary>The window named by the chosen type, attachment and size, or Nothing.</summary>
    Friend Function SelectedWindow() As Window
        Return WindowList.Find(Function(w) w.Type = CStr(cboWindowType.SelectedItem) AndAlso w.Edges = cboEdgeType.SelectedIndex AndAlso SizeText(w) = CStr(cboAspectRatio.SelectedItem))
    End Function

    Private Sub cboAspectRatio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAspectRatio.SelectedIndexChanged
        Dim win = SelectedWindow()
        If win Is Nothing Then Return
        AnchorAnalysis.SelectedWindowID = win.ID
        lblSelectedID.Text = "Selected window ID: " & win.ID
        With AnchorAnalysis.WindowSummary
            .WindowType = win.Type
            .AttachmentType = EdgeTypes(win.Edges)
            .WindowHeight = win.Height
            .WindowWidth = win.Width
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
        plotGlassBreakDot(gphWindowResistanceCurve, win.GlassBreak, ResistanceAt(win.ResistanceCurve, win.GlassBreak), "Glass break")
        gphWindowResistanceCurve.BringToFront()
        AnchorAnalysis.SubstrateProperties.WindowArea = win.Area
        ShowSubstrate()
        DrawWindowOutline(gphAnchorDesign, win.Height, win.Width, win.Edges)
        lblSubstratePropertiesWarning.Visible = False
        ShowProperties(AnchorAnalysis.WindowSummary)
        AnalysisIsDirty = True
    End Sub

    ''' <summary>Resistance (kN) of a database curve at displacement d (mm).</summary>
    Private Shared Function ResistanceAt(curve As ResistanceFunction, d As Double) As Double
        Dim table(curve.Count - 1, 1) As Double
        For i = 0 To curve.Count - 1
            table(i, 0) = curve(i).Displacement
            table(i, 1) = curve(i).Resistance
        Next
        Return Functions.Linterp_Standard_Binary_Search(table, 0, 1, d, curve.Count)
    End Function

    Private Sub GraphView_Click(sender As Object, e As EventArgs) Handles tsbPressure.Click, tsbWindowResistance.Click, tsbSubstrateResistance.Click, tsbWindowHysteresis.Click, tsbSubstrateHysteresis.Click, tsbDisplacementTimeHistories.Click, tsbDynamicReactions.Click
        Dim views As New Dictionary(Of Object, ZedGraphControl) From {
            {tsbPressure, gphPressure}, {tsbWindowResistance, gphWindowResistanceCurve}, {tsbSubstrateResistance, gphSubstrateResistance},
            {tsbWindowHysteresis, gphWindowHysteresis}, {tsbSubstrateHysteresis, gphSubstrateHysteresis},
            {tsbDisplacementTimeHistories, gphDisplacementTimeHistories}, {tsbDynamicReactions, gphDynamicReactions}}
        views(sender).BringToFront()
    End Sub

    Private Sub tsbNewAnalysis_Click(sender As Object, e As EventArgs) Handles tsbNewAnalysis.Click
        AnchorAnalysis = New clsAnchorAnalysis(Units.Metric)
        InitializeGraphs()
        BindAnalysis()
        cboWindowType.SelectedIndex = -1
        cboEdgeType.SelectedIndex = -1
        lblSelectedID.Text = "Selected window ID"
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
        If String.IsNullOrWhiteSpace(target) Then
            tssStatus.Text = "No " & what & " is set in the program's settings."
            Return False
        End If
        If Not target.Contains(":") AndAlso Not IO.Path.IsPathRooted(target) Then
            target = IO.Path.Combine(IO.Path.GetDirectoryName(DatabasePath), target)
        End If
        Try
            Process.Start(target)
            Return True
        Catch ex As Exception
            tssStatus.Text = "Could not open " & target & ": " & ex.Message
            Return False
        End Try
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
        rtxtMain.Text = IO.File.ReadAllText(DatabasePath)
        rtxtMain.BringToFront()
    End Sub

    ''' <summary>Opens the database with the system's default program and, once that closes, reads it again.</summary>
    Private Sub ModifyDatabase_Click(sender As Object, e As EventArgs) Handles btnModifyDatabase.Click, ModifyTheDatabaseToolStripMenuItem.Click
        Try
            Dim editor = Process.Start(DatabasePath)
            If editor IsNot Nothing Then editor.WaitForExit()
        Catch ex As Exception
            tssStatus.Text = "Could not open " & DatabasePath & ": " & ex.Message
            Return
        End Try
        WindowList = LoadXML(DatabasePath)
        RefreshWindowChoices()
    End Sub

    Private Sub AddNewWindow_Click(sender As Object, e As EventArgs) Handles btnAddNewWindow.Click, AddNewWindowToolStripMenuItem.Click
        Dim questions = {"Window ID:", "Window type:", "Height (mm):", "Width (mm):",
                         "Film/laminate edge attachment (0 all four edges, 1 vertical, 2 horizontal, 3 not attached):", "Area (m²):"}
        Dim answers As New List(Of String)
        For Each q In questions
            Dim answer = AskUser(q, "Add new window")
            If answer = "" Then Return
            answers.Add(answer)
        Next
        Dim height, width, area As Double
        Dim edges As Integer
        If Not (Double.TryParse(answers(2), height) AndAlso Double.TryParse(answers(3), width) AndAlso Integer.TryParse(answers(4), edges) AndAlso
                edges >= 0 AndAlso edges < EdgeTypes.Length AndAlso Double.TryParse(answers(5), area)) Then
            tssStatus.Text = "The window was not added: height, width and area must be numbers, and the attachment 0 to 3."
            Return
        End If
        WindowList.Add(answers(0), answers(1), height, width, edges, area)
        WindowList.CompileWindowTypes()
        RefreshWindowChoices()
    End Sub

    Private Sub ImportWindows_Click(sender As Object, e As EventArgs) Handles btnWingardImport.Click, ImportFromWingardToolStripMenuItem.Click
        Dim file = ChooseFile()
        If file = "" Then Return
        WindowList.AddRange(LoadXML(file))
        WindowList.CompileWindowTypes()
        RefreshWindowChoices()
    End Sub

    ''' <summary>The label whose text names the quantity of each checked box.</summary>
    Private Function CheckedBoxes() As Dictionary(Of TextBox, Windows.Forms.Label)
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
        Dim title = CheckedBoxes()(box).Text.TrimEnd(":"c, "="c)
        Dim ok As Boolean
        If box Is txtPeakNegPr OrElse box Is txtNegIr Then
            ok = NegativeNumbersOnly(box, e, title)
        ElseIf box Is txtDampingRatioCustom OrElse box Is txtxT OrElse box Is txtxV Then
            ok = PositiveNumbersOnly(box, e, title)
        Else
            ok = PositiveNonzeroNumbersOnly(box, e, title)
        End If
        If Not ok Then Return
        box.DataBindings(0).WriteValue()
        AnalysisIsDirty = True
        If box.Parent Is pnlCustomSubstrate OrElse box.Parent Is pnlPredefinedSubstrate Then
            AnchorAnalysis.SubstrateProperties.EditedCurve = Nothing
            ShowSubstrate()
        ElseIf box.Parent Is panelBlastParameters OrElse box.Parent Is panelChargeWeightStandoff Then
            ShowPressure()
        End If
    End Sub

    ''' <summary>Shows the current substrate and load inputs, and their curves.</summary>
    Private Sub ShowSubstrateAndLoad()
        With AnchorAnalysis.SubstrateProperties
            cboSubstrate.SelectedIndex = CInt(.SubstrateType)
            cboSubstrateBending.SelectedIndex = CInt(.Supports)
            trkbFixity.Value = CInt(.Fixity / 10)
        End With
        cboPressureType.SelectedIndex = CInt(AnchorAnalysis.TDOFProperties.Pressure.PressureType)
        ShowSubstrate()
        ShowPressure()
    End Sub

    Private Sub ShowSubstrate()
        Dim substrate = AnchorAnalysis.SubstrateProperties
        prgSubstrateProperties.SelectedObject = substrate
        gphSubstrateResistance.GraphPane.CurveList.Clear()
        plotResistanceCurve(gphSubstrateResistance, substrate.ResistanceCurve().GetRd_kLM, "Substrate", "Resistance", "kLM")
    End Sub

    Private Sub cboSubstrate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSubstrate.SelectedIndexChanged
        If cboSubstrate.SelectedIndex < 0 Then Return
        Dim type = CType(cboSubstrate.SelectedIndex, Substrate)
        pnlCustomSubstrate.Visible = type = Substrate.CustomElastic
        pnlPredefinedSubstrate.Visible = type <> Substrate.CustomElastic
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
        Dim fixity = trkbFixity.Value * 100 \ trkbFixity.Maximum
        lblFixity.Text = "Fixity: " & fixity & "% " & If(fixity = 0, "(Simple supports)", If(fixity = 100, "(Fixed supports)", "(Partial fixity)"))
        AnchorAnalysis.SubstrateProperties.Fixity = fixity
        AnchorAnalysis.SubstrateProperties.EditedCurve = Nothing
        ShowSubstrate()
    End Sub

    ''' <summary>Edits the substrate's curve (δ mm, R kN, kLM); OK makes the edited curve the substrate's.</summary>
    Private Sub gphSubstrateResistance_DoubleClick(sender As Object, e As EventArgs) Handles gphSubstrateResistance.DoubleClick
        Using dlg As New frmSubtrateRd
            For Each p In AnchorAnalysis.SubstrateProperties.ResistanceCurve().GetRd_kLM
                dlg.grdRdkLM.Rows.Add(p.δ, p.R, p.kLM)
            Next
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            Dim edited As New List(Of clsResistanceCurve.ResistancePoint)
            For Each row As DataGridViewRow In dlg.grdRdkLM.Rows
                If row.IsNewRow Then Continue For
                edited.Add(New clsResistanceCurve.ResistancePoint With {.δ = CDbl(row.Cells(0).Value) / 1000, .R = CDbl(row.Cells(1).Value) * 1000, .kLM = CDbl(row.Cells(2).Value)})
            Next
            AnchorAnalysis.SubstrateProperties.EditedCurve = edited
            ShowSubstrate()
        End Using
    End Sub

    Private Sub ShowPressure()
        gphPressure.GraphPane.CurveList.Clear()
        plotData(gphPressure, AnchorAnalysis.TDOFProperties.Pressure.GetAppliedPressure(), "Pressure", 0, 1, True)
    End Sub

    Private Sub cboPressureType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPressureType.SelectedIndexChanged
        If cboPressureType.SelectedIndex < 0 Then Return
        panelBlastParameters.Visible = cboPressureType.SelectedIndex = clsPressure.PressureTypes.PressureImpulse
        panelChargeWeightStandoff.Visible = cboPressureType.SelectedIndex = clsPressure.PressureTypes.TNTStandoff
        grdCustomPr.Visible = cboPressureType.SelectedIndex = clsPressure.PressureTypes.Custom
        AnchorAnalysis.TDOFProperties.Pressure.PressureType = CType(cboPressureType.SelectedIndex, clsPressure.PressureTypes)
        AnalysisIsDirty = True
        ShowPressure()
    End Sub

    ''' <summary>The custom history from the grid's complete rows, time (ms) and pressure (kPa).</summary>
    Private Sub ReadCustomPressure()
        Dim rows = grdCustomPr.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow AndAlso IsNumeric(r.Cells(0).Value) AndAlso IsNumeric(r.Cells(1).Value)).ToList()
        Dim history(Math.Max(rows.Count, 1) - 1, 1) As Double
        For i = 0 To rows.Count - 1
            history(i, 0) = CDbl(rows(i).Cells(0).Value)
            history(i, 1) = CDbl(rows(i).Cells(1).Value)
        Next
        AnchorAnalysis.TDOFProperties.Pressure.CustomHistory = history
        AnalysisIsDirty = True
        ShowPressure()
    End Sub

    Private Sub grdCustomPr_Changed(sender As Object, e As EventArgs) Handles grdCustomPr.CellEndEdit, grdCustomPr.RowsRemoved
        ReadCustomPressure()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        CopyFromDGV(grdCustomPr)
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        PasteNumericDataToDGV(grdCustomPr, False)
        ReadCustomPressure()
    End Sub

    Private Sub ClearAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearAllToolStripMenuItem.Click
        ClearDGV(grdCustomPr)
        ReadCustomPressure()
    End Sub

    ''' <summary>Edits the current pressure history; OK makes its table the custom history.</summary>
    Private Sub gphPressure_DoubleClick(sender As Object, e As EventArgs) Handles gphPressure.DoubleClick
        Using dlg As New frmAppliedPressure(Units.Metric, AnchorAnalysis.TDOFProperties.Pressure.GetAppliedPressure())
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            Dim history = dlg.getPr()
            LoadDGVDataFrom2DArray(grdCustomPr, history, history.GetLength(0), 2)
            cboPressureType.SelectedIndex = clsPressure.PressureTypes.Custom
            ReadCustomPressure()
        End Using
    End Sub

    Public Enum Units
        Metric
        USCustomary
    End Enum

End Class
