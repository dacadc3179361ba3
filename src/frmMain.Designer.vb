Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.nvbMain = New Guifreaks.Navisuite.NaviBar(Me.components)
        Me.navibandInfo = New Guifreaks.Navisuite.NaviBand(Me.components)
        Me.NaviGroup6 = New Guifreaks.Navisuite.NaviGroup(Me.components)
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.txtAnalyst = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAnalysisTitle = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblAnalysisTitle = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblAnalyst = New System.Windows.Forms.Label()
        Me.txtCustomerName = New System.Windows.Forms.TextBox()
        Me.txtProjectName = New System.Windows.Forms.TextBox()
        Me.navibandWindowProperties = New Guifreaks.Navisuite.NaviBand(Me.components)
        Me.NaviGroup2 = New Guifreaks.Navisuite.NaviGroup(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnViewRawDatabase = New System.Windows.Forms.Button()
        Me.btnModifyDatabase = New System.Windows.Forms.Button()
        Me.btnWingardImport = New System.Windows.Forms.Button()
        Me.btnAddNewWindow = New System.Windows.Forms.Button()
        Me.NaviGroup1 = New Guifreaks.Navisuite.NaviGroup(Me.components)
        Me.lblSelectedID = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboAspectRatio = New System.Windows.Forms.ComboBox()
        Me.cboWindowType = New System.Windows.Forms.ComboBox()
        Me.cboEdgeType = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.navibandSubstrateProperties = New Guifreaks.Navisuite.NaviBand(Me.components)
        Me.NaviGroup8 = New Guifreaks.Navisuite.NaviGroup(Me.components)
        Me.lblSubstratePropertiesWarning = New System.Windows.Forms.Label()
        Me.prgSubstrateProperties = New System.Windows.Forms.PropertyGrid()
        Me.NaviGroup3 = New Guifreaks.Navisuite.NaviGroup(Me.components)
        Me.pnlCustomSubstrate = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtYieldResistance = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtkLMp = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtDampingRatioCustom = New System.Windows.Forms.TextBox()
        Me.txtkLMe = New System.Windows.Forms.TextBox()
        Me.txtYieldDisplacement = New System.Windows.Forms.TextBox()
        Me.txtNetLoadedArea = New System.Windows.Forms.TextBox()
        Me.txtTotalMass = New System.Windows.Forms.TextBox()
        Me.pnlPredefinedSubstrate = New System.Windows.Forms.Panel()
        Me.lblFixity = New System.Windows.Forms.Label()
        Me.txtSubstrateStrength = New System.Windows.Forms.TextBox()
        Me.cboSubstrateBending = New System.Windows.Forms.ComboBox()
        Me.trkbFixity = New System.Windows.Forms.TrackBar()
        Me.txtThickness = New System.Windows.Forms.TextBox()
        Me.lblSubstrateThickness = New System.Windows.Forms.Label()
        Me.lblSubstrateStrength = New System.Windows.Forms.Label()
        Me.lblSubstrateSupports = New System.Windows.Forms.Label()
        Me.txtSubstrateHeight = New System.Windows.Forms.TextBox()
        Me.lblSubstrateHeight = New System.Windows.Forms.Label()
        Me.lblSubstrateWidth = New System.Windows.Forms.Label()
        Me.txtSubstrateWidth = New System.Windows.Forms.TextBox()
        Me.cboSubstrate = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.navibandDynamicAnalysis = New Guifreaks.Navisuite.NaviBand(Me.components)
        Me.NaviGroup5 = New Guifreaks.Navisuite.NaviGroup(Me.components)
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblTimeStep = New System.Windows.Forms.Label()
        Me.txtTimeStep = New System.Windows.Forms.TextBox()
        Me.txtMaxAnalysisTime = New System.Windows.Forms.TextBox()
        Me.lblMaxAnalysisTime = New System.Windows.Forms.Label()
        Me.NaviGroup4 = New Guifreaks.Navisuite.NaviGroup(Me.components)
        Me.panelBlastParameters = New System.Windows.Forms.Panel()
        Me.txtPeakPosPr = New System.Windows.Forms.TextBox()
        Me.txtPeakNegPr = New System.Windows.Forms.TextBox()
        Me.lblPeakNegPrUnit = New System.Windows.Forms.Label()
        Me.lblNegDuration = New System.Windows.Forms.Label()
        Me.txtNegIr = New System.Windows.Forms.TextBox()
        Me.lblPosImpulse = New System.Windows.Forms.Label()
        Me.lblPeakPosPr = New System.Windows.Forms.Label()
        Me.lblNegDurationUnit = New System.Windows.Forms.Label()
        Me.lblPosImpulseUnit = New System.Windows.Forms.Label()
        Me.lblPeakNegPr = New System.Windows.Forms.Label()
        Me.lblPeakPosPrUnit = New System.Windows.Forms.Label()
        Me.txtPosIr = New System.Windows.Forms.TextBox()
        Me.grdCustomPr = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ctxDGV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.panelChargeWeightStandoff = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblZ = New System.Windows.Forms.Label()
        Me.lblPosPr = New System.Windows.Forms.Label()
        Me.lblPosIr = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblθ = New System.Windows.Forms.Label()
        Me.lblPostd = New System.Windows.Forms.Label()
        Me.lblNegPr = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblNegIr = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblNegtd = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblTNTMass = New System.Windows.Forms.Label()
        Me.lblStandoff = New System.Windows.Forms.Label()
        Me.txtTNTMass = New System.Windows.Forms.TextBox()
        Me.lblStandoffUnit = New System.Windows.Forms.Label()
        Me.lblTNTMassUnit = New System.Windows.Forms.Label()
        Me.txtStandoff = New System.Windows.Forms.TextBox()
        Me.cboPressureType = New System.Windows.Forms.ComboBox()
        Me.navibandAnchorAnalysis = New Guifreaks.Navisuite.NaviBand(Me.components)
        Me.NaviGroup7 = New Guifreaks.Navisuite.NaviGroup(Me.components)
        Me.pbxFrameRigidity = New System.Windows.Forms.PictureBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.chkFrameType = New System.Windows.Forms.CheckedListBox()
        Me.NaviGroup9 = New Guifreaks.Navisuite.NaviGroup(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblAnchorFixity = New System.Windows.Forms.Label()
        Me.txtxV = New System.Windows.Forms.TextBox()
        Me.lblxV = New System.Windows.Forms.Label()
        Me.txtxT = New System.Windows.Forms.TextBox()
        Me.lblxt = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.trkbAnchorEndFixity = New System.Windows.Forms.TrackBar()
        Me.NaviGroup13 = New Guifreaks.Navisuite.NaviGroup(Me.components)
        Me.txtSafetyFactor = New System.Windows.Forms.TextBox()
        Me.txtMaterialIncrease = New System.Windows.Forms.TextBox()
        Me.lbldiameter = New System.Windows.Forms.Label()
        Me.txtfs = New System.Windows.Forms.TextBox()
        Me.lblsafetyfactor = New System.Windows.Forms.Label()
        Me.lblmaterialstress = New System.Windows.Forms.Label()
        Me.txtAnchorDiameter = New System.Windows.Forms.TextBox()
        Me.lblmaterialincreasefactors = New System.Windows.Forms.Label()
        Me.NaviGroup12 = New Guifreaks.Navisuite.NaviGroup(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNumTopBottomAnchors = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNumLeftRightAnchors = New System.Windows.Forms.TextBox()
        Me.imglLargeIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.webMain = New System.Windows.Forms.WebBrowser()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.rtxtMain = New System.Windows.Forms.RichTextBox()
        Me.gphAnchorDesign = New ZedGraph.ZedGraphControl()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.gphDynamicReactions = New ZedGraph.ZedGraphControl()
        Me.gphDisplacementTimeHistories = New ZedGraph.ZedGraphControl()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.tsbDisplacementTimeHistories = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDynamicReactions = New System.Windows.Forms.ToolStripButton()
        Me.gphSubstrateHysteresis = New ZedGraph.ZedGraphControl()
        Me.gphSubstrateResistance = New ZedGraph.ZedGraphControl()
        Me.gphPressure = New ZedGraph.ZedGraphControl()
        Me.gphWindowResistanceCurve = New ZedGraph.ZedGraphControl()
        Me.gphWindowHysteresis = New ZedGraph.ZedGraphControl()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbPressure = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbResistanceCurves = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbWindowResistance = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbSubstrateResistance = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbHysteresisLoops = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbWindowHysteresis = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbSubstrateHysteresis = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTDOFProperties = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.pnlAnchorPopup = New System.Windows.Forms.Panel()
        Me.tabAnchorResponse2 = New KRBTabControl.KRBTabControl()
        Me.TabPageEx1 = New KRBTabControl.TabPageEx()
        Me.lblPreBreakMessage = New System.Windows.Forms.Label()
        Me.lstvPreBreak = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageEx2 = New KRBTabControl.TabPageEx()
        Me.lblPostBreakMessage = New System.Windows.Forms.Label()
        Me.lstvPostBreak = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.imglAnchor = New System.Windows.Forms.ImageList(Me.components)
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblAnchorMessage = New System.Windows.Forms.Label()
        Me.pbxAnchor = New System.Windows.Forms.PictureBox()
        Me.lblAnchorID = New System.Windows.Forms.Label()
        Me.stsMain = New System.Windows.Forms.StatusStrip()
        Me.tssUnits = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ViewHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TechnicalManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutorialVideoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportABugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactFenlarenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutBPCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsdUnits = New System.Windows.Forms.ToolStripDropDownButton()
        Me.MetricToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.USCustomaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.imglMain = New System.Windows.Forms.ImageList(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tsbNewAnalysis = New System.Windows.Forms.ToolStripButton()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDatabase = New System.Windows.Forms.ToolStripSplitButton()
        Me.ModifyTheDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddNewWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportFromWingardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbRunAnchorDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbTutorialVideo = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.imglFrameRigidity = New System.Windows.Forms.ImageList(Me.components)
        Me.nvbMain.SuspendLayout()
        Me.navibandInfo.ClientArea.SuspendLayout()
        Me.navibandInfo.SuspendLayout()
        CType(Me.NaviGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NaviGroup6.SuspendLayout()
        Me.navibandWindowProperties.ClientArea.SuspendLayout()
        Me.navibandWindowProperties.SuspendLayout()
        CType(Me.NaviGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NaviGroup2.SuspendLayout()
        CType(Me.NaviGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NaviGroup1.SuspendLayout()
        Me.navibandSubstrateProperties.ClientArea.SuspendLayout()
        Me.navibandSubstrateProperties.SuspendLayout()
        CType(Me.NaviGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NaviGroup8.SuspendLayout()
        CType(Me.NaviGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NaviGroup3.SuspendLayout()
        Me.pnlCustomSubstrate.SuspendLayout()
        Me.pnlPredefinedSubstrate.SuspendLayout()
        CType(Me.trkbFixity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navibandDynamicAnalysis.ClientArea.SuspendLayout()
        Me.navibandDynamicAnalysis.SuspendLayout()
        CType(Me.NaviGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NaviGroup5.SuspendLayout()
        CType(Me.NaviGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NaviGroup4.SuspendLayout()
        Me.panelBlastParameters.SuspendLayout()
        CType(Me.grdCustomPr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxDGV.SuspendLayout()
        Me.panelChargeWeightStandoff.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.navibandAnchorAnalysis.ClientArea.SuspendLayout()
        Me.navibandAnchorAnalysis.SuspendLayout()
        CType(Me.NaviGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NaviGroup7.SuspendLayout()
        CType(Me.pbxFrameRigidity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NaviGroup9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NaviGroup9.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkbAnchorEndFixity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NaviGroup13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NaviGroup13.SuspendLayout()
        CType(Me.NaviGroup12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NaviGroup12.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ctxTDOFProperties.SuspendLayout()
        Me.pnlAnchorPopup.SuspendLayout()
        Me.tabAnchorResponse2.SuspendLayout()
        Me.TabPageEx1.SuspendLayout()
        Me.TabPageEx2.SuspendLayout()
        CType(Me.pbxAnchor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stsMain.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'nvbMain
        '
        Me.nvbMain.ActiveBand = Me.navibandInfo
        Me.nvbMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nvbMain.AutoScroll = True
        Me.nvbMain.Controls.Add(Me.navibandInfo)
        Me.nvbMain.Controls.Add(Me.navibandWindowProperties)
        Me.nvbMain.Controls.Add(Me.navibandSubstrateProperties)
        Me.nvbMain.Controls.Add(Me.navibandDynamicAnalysis)
        Me.nvbMain.Controls.Add(Me.navibandAnchorAnalysis)
        Me.nvbMain.LargeImages = Me.imglLargeIcons
        Me.nvbMain.LayoutStyle = Guifreaks.Navisuite.NaviLayoutStyle.Office2007
        Me.nvbMain.Location = New System.Drawing.Point(3, 28)
        Me.nvbMain.Name = "nvbMain"
        Me.nvbMain.ShowMoreOptionsButton = False
        Me.nvbMain.Size = New System.Drawing.Size(300, 676)
        Me.nvbMain.SmallImages = Me.imglLargeIcons
        Me.nvbMain.TabIndex = 36
        Me.nvbMain.VisibleLargeButtons = 5
        '
        'navibandInfo
        '
        Me.navibandInfo.AutoScroll = True
        '
        'navibandInfo.ClientArea
        '
        Me.navibandInfo.ClientArea.Controls.Add(Me.NaviGroup6)
        Me.navibandInfo.ClientArea.LayoutStyle = Guifreaks.Navisuite.NaviLayoutStyle.VS2005
        Me.navibandInfo.ClientArea.Location = New System.Drawing.Point(0, 0)
        Me.navibandInfo.ClientArea.Name = "ClientArea"
        Me.navibandInfo.ClientArea.Size = New System.Drawing.Size(298, 449)
        Me.navibandInfo.ClientArea.TabIndex = 0
        Me.navibandInfo.LargeImageIndex = 0
        Me.navibandInfo.LayoutStyle = Guifreaks.Navisuite.NaviLayoutStyle.VS2005
        Me.navibandInfo.Location = New System.Drawing.Point(1, 27)
        Me.navibandInfo.Name = "navibandInfo"
        Me.navibandInfo.Size = New System.Drawing.Size(298, 449)
        Me.navibandInfo.SmallImageIndex = 0
        Me.navibandInfo.TabIndex = 16
        Me.navibandInfo.Text = "General Project Information"
        '
        'NaviGroup6
        '
        Me.NaviGroup6.Caption = "Enter general project information"
        Me.NaviGroup6.Controls.Add(Me.txtComments)
        Me.NaviGroup6.Controls.Add(Me.txtAnalyst)
        Me.NaviGroup6.Controls.Add(Me.Label3)
        Me.NaviGroup6.Controls.Add(Me.txtAnalysisTitle)
        Me.NaviGroup6.Controls.Add(Me.Label10)
        Me.NaviGroup6.Controls.Add(Me.lblAnalysisTitle)
        Me.NaviGroup6.Controls.Add(Me.Label2)
        Me.NaviGroup6.Controls.Add(Me.lblAnalyst)
        Me.NaviGroup6.Controls.Add(Me.txtCustomerName)
        Me.NaviGroup6.Controls.Add(Me.txtProjectName)
        Me.NaviGroup6.Dock = System.Windows.Forms.DockStyle.Top
        Me.NaviGroup6.ExpandedHeight = 308
        Me.NaviGroup6.HeaderContextMenuStrip = Nothing
        Me.NaviGroup6.Location = New System.Drawing.Point(0, 0)
        Me.NaviGroup6.Name = "NaviGroup6"
        Me.NaviGroup6.Padding = New System.Windows.Forms.Padding(1, 22, 1, 1)
        Me.NaviGroup6.Size = New System.Drawing.Size(298, 308)
        Me.NaviGroup6.TabIndex = 0
        Me.NaviGroup6.Text = "NaviGroup6"
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(10, 217)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.Size = New System.Drawing.Size(278, 79)
        Me.txtComments.TabIndex = 4
        '
        'txtAnalyst
        '
        Me.txtAnalyst.Location = New System.Drawing.Point(10, 175)
        Me.txtAnalyst.Name = "txtAnalyst"
        Me.txtAnalyst.Size = New System.Drawing.Size(278, 20)
        Me.txtAnalyst.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 201)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Comments:"
        '
        'txtAnalysisTitle
        '
        Me.txtAnalysisTitle.Location = New System.Drawing.Point(10, 49)
        Me.txtAnalysisTitle.Name = "txtAnalysisTitle"
        Me.txtAnalysisTitle.Size = New System.Drawing.Size(278, 20)
        Me.txtAnalysisTitle.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 159)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Analyst:"
        '
        'lblAnalysisTitle
        '
        Me.lblAnalysisTitle.AutoSize = True
        Me.lblAnalysisTitle.Location = New System.Drawing.Point(10, 32)
        Me.lblAnalysisTitle.Name = "lblAnalysisTitle"
        Me.lblAnalysisTitle.Size = New System.Drawing.Size(71, 13)
        Me.lblAnalysisTitle.TabIndex = 25
        Me.lblAnalysisTitle.Text = "Analysis Title:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Customer Name:"
        '
        'lblAnalyst
        '
        Me.lblAnalyst.AutoSize = True
        Me.lblAnalyst.Location = New System.Drawing.Point(10, 75)
        Me.lblAnalyst.Name = "lblAnalyst"
        Me.lblAnalyst.Size = New System.Drawing.Size(74, 13)
        Me.lblAnalyst.TabIndex = 26
        Me.lblAnalyst.Text = "Project Name:"
        '
        'txtCustomerName
        '
        Me.txtCustomerName.Location = New System.Drawing.Point(10, 133)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(278, 20)
        Me.txtCustomerName.TabIndex = 2
        '
        'txtProjectName
        '
        Me.txtProjectName.Location = New System.Drawing.Point(10, 91)
        Me.txtProjectName.Name = "txtProjectName"
        Me.txtProjectName.Size = New System.Drawing.Size(278, 20)
        Me.txtProjectName.TabIndex = 1
        '
        'navibandWindowProperties
        '
        Me.navibandWindowProperties.AutoScroll = True
        '
        'navibandWindowProperties.ClientArea
        '
        Me.navibandWindowProperties.ClientArea.Controls.Add(Me.NaviGroup2)
        Me.navibandWindowProperties.ClientArea.Controls.Add(Me.NaviGroup1)
        Me.navibandWindowProperties.ClientArea.LayoutStyle = Guifreaks.Navisuite.NaviLayoutStyle.VS2005
        Me.navibandWindowProperties.ClientArea.Location = New System.Drawing.Point(0, 0)
        Me.navibandWindowProperties.ClientArea.Name = "ClientArea"
        Me.navibandWindowProperties.ClientArea.Size = New System.Drawing.Size(1, 1)
        Me.navibandWindowProperties.ClientArea.TabIndex = 0
        Me.navibandWindowProperties.LargeImageIndex = 1
        Me.navibandWindowProperties.LayoutStyle = Guifreaks.Navisuite.NaviLayoutStyle.VS2005
        Me.navibandWindowProperties.Location = New System.Drawing.Point(1, 27)
        Me.navibandWindowProperties.Name = "navibandWindowProperties"
        Me.navibandWindowProperties.Size = New System.Drawing.Size(0, 0)
        Me.navibandWindowProperties.SmallImageIndex = 1
        Me.navibandWindowProperties.TabIndex = 29
        Me.navibandWindowProperties.Text = "Window Properties"
        '
        'NaviGroup2
        '
        Me.NaviGroup2.Caption = "Window database toolbox"
        Me.NaviGroup2.Controls.Add(Me.Label11)
        Me.NaviGroup2.Controls.Add(Me.btnViewRawDatabase)
        Me.NaviGroup2.Controls.Add(Me.btnModifyDatabase)
        Me.NaviGroup2.Controls.Add(Me.btnWingardImport)
        Me.NaviGroup2.Controls.Add(Me.btnAddNewWindow)
        Me.NaviGroup2.Dock = System.Windows.Forms.DockStyle.Top
        Me.NaviGroup2.ExpandedHeight = 147
        Me.NaviGroup2.HeaderContextMenuStrip = Nothing
        Me.NaviGroup2.Location = New System.Drawing.Point(0, 186)
        Me.NaviGroup2.Name = "NaviGroup2"
        Me.NaviGroup2.Padding = New System.Windows.Forms.Padding(1, 22, 1, 1)
        Me.NaviGroup2.Size = New System.Drawing.Size(1, 147)
        Me.NaviGroup2.TabIndex = 1
        Me.NaviGroup2.Text = "NaviGroup2"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(229, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Warning: Modify the database at your own risk."
        '
        'btnViewRawDatabase
        '
        Me.btnViewRawDatabase.Image = CType(resources.GetObject("btnViewRawDatabase.Image"), System.Drawing.Image)
        Me.btnViewRawDatabase.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnViewRawDatabase.Location = New System.Drawing.Point(222, 31)
        Me.btnViewRawDatabase.Name = "btnViewRawDatabase"
        Me.btnViewRawDatabase.Size = New System.Drawing.Size(67, 79)
        Me.btnViewRawDatabase.TabIndex = 32
        Me.btnViewRawDatabase.Text = "View Raw Database"
        Me.btnViewRawDatabase.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnViewRawDatabase.UseVisualStyleBackColor = True
        '
        'btnModifyDatabase
        '
        Me.btnModifyDatabase.Image = CType(resources.GetObject("btnModifyDatabase.Image"), System.Drawing.Image)
        Me.btnModifyDatabase.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnModifyDatabase.Location = New System.Drawing.Point(9, 31)
        Me.btnModifyDatabase.Name = "btnModifyDatabase"
        Me.btnModifyDatabase.Size = New System.Drawing.Size(67, 79)
        Me.btnModifyDatabase.TabIndex = 32
        Me.btnModifyDatabase.Text = "Modify Database"
        Me.btnModifyDatabase.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnModifyDatabase.UseVisualStyleBackColor = True
        '
        'btnWingardImport
        '
        Me.btnWingardImport.Image = CType(resources.GetObject("btnWingardImport.Image"), System.Drawing.Image)
        Me.btnWingardImport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnWingardImport.Location = New System.Drawing.Point(151, 31)
        Me.btnWingardImport.Name = "btnWingardImport"
        Me.btnWingardImport.Size = New System.Drawing.Size(67, 79)
        Me.btnWingardImport.TabIndex = 11
        Me.btnWingardImport.Text = "Import from Wingard"
        Me.btnWingardImport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnWingardImport.UseVisualStyleBackColor = True
        '
        'btnAddNewWindow
        '
        Me.btnAddNewWindow.Image = CType(resources.GetObject("btnAddNewWindow.Image"), System.Drawing.Image)
        Me.btnAddNewWindow.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAddNewWindow.Location = New System.Drawing.Point(80, 31)
        Me.btnAddNewWindow.Name = "btnAddNewWindow"
        Me.btnAddNewWindow.Size = New System.Drawing.Size(67, 79)
        Me.btnAddNewWindow.TabIndex = 32
        Me.btnAddNewWindow.Text = "Add New Window"
        Me.btnAddNewWindow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAddNewWindow.UseVisualStyleBackColor = True
        '
        'NaviGroup1
        '
        Me.NaviGroup1.Caption = "Select a window to analyze"
        Me.NaviGroup1.Controls.Add(Me.lblSelectedID)
        Me.NaviGroup1.Controls.Add(Me.Label13)
        Me.NaviGroup1.Controls.Add(Me.Label12)
        Me.NaviGroup1.Controls.Add(Me.cboAspectRatio)
        Me.NaviGroup1.Controls.Add(Me.cboWindowType)
        Me.NaviGroup1.Controls.Add(Me.cboEdgeType)
        Me.NaviGroup1.Controls.Add(Me.Label14)
        Me.NaviGroup1.Dock = System.Windows.Forms.DockStyle.Top
        Me.NaviGroup1.ExpandedHeight = 186
        Me.NaviGroup1.HeaderContextMenuStrip = Nothing
        Me.NaviGroup1.Location = New System.Drawing.Point(0, 0)
        Me.NaviGroup1.Name = "NaviGroup1"
        Me.NaviGroup1.Padding = New System.Windows.Forms.Padding(1, 22, 1, 1)
        Me.NaviGroup1.Size = New System.Drawing.Size(1, 186)
        Me.NaviGroup1.TabIndex = 0
        Me.NaviGroup1.Text = "NaviGroup1"
        '
        'lblSelectedID
        '
        Me.lblSelectedID.AutoSize = True
        Me.lblSelectedID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblSelectedID.Location = New System.Drawing.Point(30, 164)
        Me.lblSelectedID.Name = "lblSelectedID"
        Me.lblSelectedID.Size = New System.Drawing.Size(102, 13)
        Me.lblSelectedID.TabIndex = 39
        Me.lblSelectedID.Text = "Selected window ID"
        Me.lblSelectedID.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 13)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Window Type:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(161, 13)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "Film/Laminate Edge Attachment:"
        '
        'cboAspectRatio
        '
        Me.cboAspectRatio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAspectRatio.FormattingEnabled = True
        Me.cboAspectRatio.Location = New System.Drawing.Point(11, 139)
        Me.cboAspectRatio.Name = "cboAspectRatio"
        Me.cboAspectRatio.Size = New System.Drawing.Size(158, 21)
        Me.cboAspectRatio.TabIndex = 35
        '
        'cboWindowType
        '
        Me.cboWindowType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWindowType.FormattingEnabled = True
        Me.cboWindowType.Location = New System.Drawing.Point(11, 46)
        Me.cboWindowType.Name = "cboWindowType"
        Me.cboWindowType.Size = New System.Drawing.Size(223, 21)
        Me.cboWindowType.TabIndex = 33
        '
        'cboEdgeType
        '
        Me.cboEdgeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEdgeType.FormattingEnabled = True
        Me.cboEdgeType.Location = New System.Drawing.Point(11, 90)
        Me.cboEdgeType.Name = "cboEdgeType"
        Me.cboEdgeType.Size = New System.Drawing.Size(158, 21)
        Me.cboEdgeType.TabIndex = 37
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 123)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(147, 13)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Window Aspect Ratio (H×W):"
        '
        'navibandSubstrateProperties
        '
        '
        'navibandSubstrateProperties.ClientArea
        '
        Me.navibandSubstrateProperties.ClientArea.Controls.Add(Me.NaviGroup8)
        Me.navibandSubstrateProperties.ClientArea.Controls.Add(Me.NaviGroup3)
        Me.navibandSubstrateProperties.ClientArea.LayoutStyle = Guifreaks.Navisuite.NaviLayoutStyle.VS2005
        Me.navibandSubstrateProperties.ClientArea.Location = New System.Drawing.Point(0, 0)
        Me.navibandSubstrateProperties.ClientArea.Name = "ClientArea"
        Me.navibandSubstrateProperties.ClientArea.Size = New System.Drawing.Size(1, 1)
        Me.navibandSubstrateProperties.ClientArea.TabIndex = 0
        Me.navibandSubstrateProperties.LargeImageIndex = 2
        Me.navibandSubstrateProperties.LayoutStyle = Guifreaks.Navisuite.NaviLayoutStyle.VS2005
        Me.navibandSubstrateProperties.Location = New System.Drawing.Point(1, 27)
        Me.navibandSubstrateProperties.Name = "navibandSubstrateProperties"
        Me.navibandSubstrateProperties.Size = New System.Drawing.Size(0, 0)
        Me.navibandSubstrateProperties.SmallImageIndex = 2
        Me.navibandSubstrateProperties.TabIndex = 5
        Me.navibandSubstrateProperties.Text = "Substrate Properties"
        '
        'NaviGroup8
        '
        Me.NaviGroup8.Caption = "Properties of the substrate"
        Me.NaviGroup8.Controls.Add(Me.lblSubstratePropertiesWarning)
        Me.NaviGroup8.Controls.Add(Me.prgSubstrateProperties)
        Me.NaviGroup8.Dock = System.Windows.Forms.DockStyle.Top
        Me.NaviGroup8.ExpandedHeight = 313
        Me.NaviGroup8.HeaderContextMenuStrip = Nothing
        Me.NaviGroup8.Location = New System.Drawing.Point(0, 268)
        Me.NaviGroup8.Name = "NaviGroup8"
        Me.NaviGroup8.Padding = New System.Windows.Forms.Padding(1, 22, 1, 1)
        Me.NaviGroup8.Size = New System.Drawing.Size(1, 313)
        Me.NaviGroup8.TabIndex = 43
        Me.NaviGroup8.Text = "NaviGroup8"
        '
        'lblSubstratePropertiesWarning
        '
        Me.lblSubstratePropertiesWarning.AutoSize = True
        Me.lblSubstratePropertiesWarning.Location = New System.Drawing.Point(73, 48)
        Me.lblSubstratePropertiesWarning.Name = "lblSubstratePropertiesWarning"
        Me.lblSubstratePropertiesWarning.Size = New System.Drawing.Size(162, 13)
        Me.lblSubstratePropertiesWarning.TabIndex = 39
        Me.lblSubstratePropertiesWarning.Text = "Please select a window to begin."
        '
        'prgSubstrateProperties
        '
        Me.prgSubstrateProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prgSubstrateProperties.LineColor = System.Drawing.SystemColors.ControlDark
        Me.prgSubstrateProperties.Location = New System.Drawing.Point(1, 22)
        Me.prgSubstrateProperties.Name = "prgSubstrateProperties"
        Me.prgSubstrateProperties.PropertySort = System.Windows.Forms.PropertySort.NoSort
        Me.prgSubstrateProperties.Size = New System.Drawing.Size(0, 290)
        Me.prgSubstrateProperties.TabIndex = 38
        Me.prgSubstrateProperties.ToolbarVisible = False
        '
        'NaviGroup3
        '
        Me.NaviGroup3.Caption = "Define the substrate properties"
        Me.NaviGroup3.Controls.Add(Me.pnlCustomSubstrate)
        Me.NaviGroup3.Controls.Add(Me.pnlPredefinedSubstrate)
        Me.NaviGroup3.Controls.Add(Me.cboSubstrate)
        Me.NaviGroup3.Controls.Add(Me.Label4)
        Me.NaviGroup3.Dock = System.Windows.Forms.DockStyle.Top
        Me.NaviGroup3.ExpandedHeight = 268
        Me.NaviGroup3.HeaderContextMenuStrip = Nothing
        Me.NaviGroup3.Location = New System.Drawing.Point(0, 0)
        Me.NaviGroup3.Name = "NaviGroup3"
        Me.NaviGroup3.Padding = New System.Windows.Forms.Padding(1, 22, 1, 1)
        Me.NaviGroup3.Size = New System.Drawing.Size(1, 268)
        Me.NaviGroup3.TabIndex = 0
        Me.NaviGroup3.Text = "3. Pressure"
        '
        'pnlCustomSubstrate
        '
        Me.pnlCustomSubstrate.Controls.Add(Me.Label18)
        Me.pnlCustomSubstrate.Controls.Add(Me.txtYieldResistance)
        Me.pnlCustomSubstrate.Controls.Add(Me.Label15)
        Me.pnlCustomSubstrate.Controls.Add(Me.txtkLMp)
        Me.pnlCustomSubstrate.Controls.Add(Me.Label40)
        Me.pnlCustomSubstrate.Controls.Add(Me.Label39)
        Me.pnlCustomSubstrate.Controls.Add(Me.Label37)
        Me.pnlCustomSubstrate.Controls.Add(Me.Label36)
        Me.pnlCustomSubstrate.Controls.Add(Me.Label34)
        Me.pnlCustomSubstrate.Controls.Add(Me.txtDampingRatioCustom)
        Me.pnlCustomSubstrate.Controls.Add(Me.txtkLMe)
        Me.pnlCustomSubstrate.Controls.Add(Me.txtYieldDisplacement)
        Me.pnlCustomSubstrate.Controls.Add(Me.txtNetLoadedArea)
        Me.pnlCustomSubstrate.Controls.Add(Me.txtTotalMass)
        Me.pnlCustomSubstrate.Location = New System.Drawing.Point(16, 59)
        Me.pnlCustomSubstrate.Name = "pnlCustomSubstrate"
        Me.pnlCustomSubstrate.Size = New System.Drawing.Size(262, 194)
        Me.pnlCustomSubstrate.TabIndex = 33
        Me.pnlCustomSubstrate.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(64, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(126, 13)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "Yield resistance, Ry (kN):"
        '
        'txtYieldResistance
        '
        Me.txtYieldResistance.Location = New System.Drawing.Point(196, 36)
        Me.txtYieldResistance.Name = "txtYieldResistance"
        Me.txtYieldResistance.Size = New System.Drawing.Size(42, 20)
        Me.txtYieldResistance.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(36, 143)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(154, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Plastic load-mass factor, kLMe:"
        '
        'txtkLMp
        '
        Me.txtkLMp.Location = New System.Drawing.Point(196, 140)
        Me.txtkLMp.Name = "txtkLMp"
        Me.txtkLMp.Size = New System.Drawing.Size(42, 20)
        Me.txtkLMp.TabIndex = 5
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(95, 169)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(95, 13)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "Damping ratio, (%):"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(36, 117)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(154, 13)
        Me.Label39.TabIndex = 9
        Me.Label39.Text = "Elastic load-mass factor, kLMe:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(74, 90)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(116, 13)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "Net loaded area, A (m²)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(94, 66)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(96, 13)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Total mass, m (kg):"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(50, 14)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(140, 13)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "Yield displacement, δy (mm):"
        '
        'txtDampingRatioCustom
        '
        Me.txtDampingRatioCustom.Location = New System.Drawing.Point(196, 166)
        Me.txtDampingRatioCustom.Name = "txtDampingRatioCustom"
        Me.txtDampingRatioCustom.Size = New System.Drawing.Size(42, 20)
        Me.txtDampingRatioCustom.TabIndex = 6
        '
        'txtkLMe
        '
        Me.txtkLMe.Location = New System.Drawing.Point(196, 114)
        Me.txtkLMe.Name = "txtkLMe"
        Me.txtkLMe.Size = New System.Drawing.Size(42, 20)
        Me.txtkLMe.TabIndex = 4
        '
        'txtYieldDisplacement
        '
        Me.txtYieldDisplacement.Location = New System.Drawing.Point(196, 10)
        Me.txtYieldDisplacement.Name = "txtYieldDisplacement"
        Me.txtYieldDisplacement.Size = New System.Drawing.Size(42, 20)
        Me.txtYieldDisplacement.TabIndex = 0
        '
        'txtNetLoadedArea
        '
        Me.txtNetLoadedArea.Location = New System.Drawing.Point(196, 88)
        Me.txtNetLoadedArea.Name = "txtNetLoadedArea"
        Me.txtNetLoadedArea.Size = New System.Drawing.Size(42, 20)
        Me.txtNetLoadedArea.TabIndex = 3
        '
        'txtTotalMass
        '
        Me.txtTotalMass.Location = New System.Drawing.Point(196, 62)
        Me.txtTotalMass.Name = "txtTotalMass"
        Me.txtTotalMass.Size = New System.Drawing.Size(42, 20)
        Me.txtTotalMass.TabIndex = 2
        '
        'pnlPredefinedSubstrate
        '
        Me.pnlPredefinedSubstrate.Controls.Add(Me.lblFixity)
        Me.pnlPredefinedSubstrate.Controls.Add(Me.txtSubstrateStrength)
        Me.pnlPredefinedSubstrate.Controls.Add(Me.cboSubstrateBending)
        Me.pnlPredefinedSubstrate.Controls.Add(Me.trkbFixity)
        Me.pnlPredefinedSubstrate.Controls.Add(Me.txtThickness)
        Me.pnlPredefinedSubstrate.Controls.Add(Me.lblSubstrateThickness)
        Me.pnlPredefinedSubstrate.Controls.Add(Me.lblSubstrateStrength)
        Me.pnlPredefinedSubstrate.Controls.Add(Me.lblSubstrateSupports)
        Me.pnlPredefinedSubstrate.Controls.Add(Me.txtSubstrateHeight)
        Me.pnlPredefinedSubstrate.Controls.Add(Me.lblSubstrateHeight)
        Me.pnlPredefinedSubstrate.Controls.Add(Me.lblSubstrateWidth)
        Me.pnlPredefinedSubstrate.Controls.Add(Me.txtSubstrateWidth)
        Me.pnlPredefinedSubstrate.Location = New System.Drawing.Point(16, 58)
        Me.pnlPredefinedSubstrate.Name = "pnlPredefinedSubstrate"
        Me.pnlPredefinedSubstrate.Size = New System.Drawing.Size(262, 197)
        Me.pnlPredefinedSubstrate.TabIndex = 32
        '
        'lblFixity
        '
        Me.lblFixity.AutoSize = True
        Me.lblFixity.ForeColor = System.Drawing.Color.Blue
        Me.lblFixity.Location = New System.Drawing.Point(63, 175)
        Me.lblFixity.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFixity.Name = "lblFixity"
        Me.lblFixity.Size = New System.Drawing.Size(133, 13)
        Me.lblFixity.TabIndex = 41
        Me.lblFixity.Text = "Fixity: 0% (Simple supports)"
        '
        'txtSubstrateStrength
        '
        Me.txtSubstrateStrength.Location = New System.Drawing.Point(183, 3)
        Me.txtSubstrateStrength.Name = "txtSubstrateStrength"
        Me.txtSubstrateStrength.Size = New System.Drawing.Size(42, 20)
        Me.txtSubstrateStrength.TabIndex = 0
        '
        'cboSubstrateBending
        '
        Me.cboSubstrateBending.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubstrateBending.FormattingEnabled = True
        Me.cboSubstrateBending.Location = New System.Drawing.Point(122, 115)
        Me.cboSubstrateBending.Margin = New System.Windows.Forms.Padding(2)
        Me.cboSubstrateBending.Name = "cboSubstrateBending"
        Me.cboSubstrateBending.Size = New System.Drawing.Size(117, 21)
        Me.cboSubstrateBending.TabIndex = 4
        '
        'trkbFixity
        '
        Me.trkbFixity.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trkbFixity.AutoSize = False
        Me.trkbFixity.BackColor = System.Drawing.Color.White
        Me.trkbFixity.Location = New System.Drawing.Point(58, 140)
        Me.trkbFixity.Margin = New System.Windows.Forms.Padding(2)
        Me.trkbFixity.Name = "trkbFixity"
        Me.trkbFixity.Size = New System.Drawing.Size(158, 26)
        Me.trkbFixity.TabIndex = 5
        '
        'txtThickness
        '
        Me.txtThickness.Location = New System.Drawing.Point(183, 86)
        Me.txtThickness.Name = "txtThickness"
        Me.txtThickness.Size = New System.Drawing.Size(42, 20)
        Me.txtThickness.TabIndex = 3
        '
        'lblSubstrateThickness
        '
        Me.lblSubstrateThickness.AutoSize = True
        Me.lblSubstrateThickness.Location = New System.Drawing.Point(32, 89)
        Me.lblSubstrateThickness.Name = "lblSubstrateThickness"
        Me.lblSubstrateThickness.Size = New System.Drawing.Size(141, 13)
        Me.lblSubstrateThickness.TabIndex = 37
        Me.lblSubstrateThickness.Text = "Substrate thickness, T (mm):"
        '
        'lblSubstrateStrength
        '
        Me.lblSubstrateStrength.AutoSize = True
        Me.lblSubstrateStrength.Location = New System.Drawing.Point(37, 6)
        Me.lblSubstrateStrength.Name = "lblSubstrateStrength"
        Me.lblSubstrateStrength.Size = New System.Drawing.Size(136, 13)
        Me.lblSubstrateStrength.TabIndex = 39
        Me.lblSubstrateStrength.Text = "Material strength, f'c (MPa):"
        '
        'lblSubstrateSupports
        '
        Me.lblSubstrateSupports.AutoSize = True
        Me.lblSubstrateSupports.Location = New System.Drawing.Point(6, 118)
        Me.lblSubstrateSupports.Name = "lblSubstrateSupports"
        Me.lblSubstrateSupports.Size = New System.Drawing.Size(111, 13)
        Me.lblSubstrateSupports.TabIndex = 27
        Me.lblSubstrateSupports.Text = "Support configuration:"
        '
        'txtSubstrateHeight
        '
        Me.txtSubstrateHeight.Location = New System.Drawing.Point(183, 31)
        Me.txtSubstrateHeight.Name = "txtSubstrateHeight"
        Me.txtSubstrateHeight.Size = New System.Drawing.Size(42, 20)
        Me.txtSubstrateHeight.TabIndex = 1
        '
        'lblSubstrateHeight
        '
        Me.lblSubstrateHeight.AutoSize = True
        Me.lblSubstrateHeight.Location = New System.Drawing.Point(47, 34)
        Me.lblSubstrateHeight.Name = "lblSubstrateHeight"
        Me.lblSubstrateHeight.Size = New System.Drawing.Size(126, 13)
        Me.lblSubstrateHeight.TabIndex = 32
        Me.lblSubstrateHeight.Text = "Substrate height, H (mm):"
        '
        'lblSubstrateWidth
        '
        Me.lblSubstrateWidth.AutoSize = True
        Me.lblSubstrateWidth.Location = New System.Drawing.Point(51, 63)
        Me.lblSubstrateWidth.Name = "lblSubstrateWidth"
        Me.lblSubstrateWidth.Size = New System.Drawing.Size(122, 13)
        Me.lblSubstrateWidth.TabIndex = 2
        Me.lblSubstrateWidth.Text = "Substate width, W (mm):"
        '
        'txtSubstrateWidth
        '
        Me.txtSubstrateWidth.Location = New System.Drawing.Point(183, 60)
        Me.txtSubstrateWidth.Name = "txtSubstrateWidth"
        Me.txtSubstrateWidth.Size = New System.Drawing.Size(42, 20)
        Me.txtSubstrateWidth.TabIndex = 2
        '
        'cboSubstrate
        '
        Me.cboSubstrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubstrate.FormattingEnabled = True
        Me.cboSubstrate.Location = New System.Drawing.Point(131, 32)
        Me.cboSubstrate.Margin = New System.Windows.Forms.Padding(2)
        Me.cboSubstrate.Name = "cboSubstrate"
        Me.cboSubstrate.Size = New System.Drawing.Size(130, 21)
        Me.cboSubstrate.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(54, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Substrate type:"
        '
        'navibandDynamicAnalysis
        '
        '
        'navibandDynamicAnalysis.ClientArea
        '
        Me.navibandDynamicAnalysis.ClientArea.Controls.Add(Me.NaviGroup5)
        Me.navibandDynamicAnalysis.ClientArea.Controls.Add(Me.NaviGroup4)
        Me.navibandDynamicAnalysis.ClientArea.LayoutStyle = Guifreaks.Navisuite.NaviLayoutStyle.VS2005
        Me.navibandDynamicAnalysis.ClientArea.Location = New System.Drawing.Point(0, 0)
        Me.navibandDynamicAnalysis.ClientArea.Name = "ClientArea"
        Me.navibandDynamicAnalysis.ClientArea.Size = New System.Drawing.Size(1, 1)
        Me.navibandDynamicAnalysis.ClientArea.TabIndex = 0
        Me.navibandDynamicAnalysis.LargeImageIndex = 3
        Me.navibandDynamicAnalysis.LayoutStyle = Guifreaks.Navisuite.NaviLayoutStyle.VS2005
        Me.navibandDynamicAnalysis.Location = New System.Drawing.Point(1, 27)
        Me.navibandDynamicAnalysis.Name = "navibandDynamicAnalysis"
        Me.navibandDynamicAnalysis.Size = New System.Drawing.Size(0, 0)
        Me.navibandDynamicAnalysis.SmallImageIndex = 3
        Me.navibandDynamicAnalysis.TabIndex = 14
        Me.navibandDynamicAnalysis.Text = "Pressure and Dynamic Analysis"
        '
        'NaviGroup5
        '
        Me.NaviGroup5.Caption = "Dynamic Analysis Toolbox"
        Me.NaviGroup5.Controls.Add(Me.Label22)
        Me.NaviGroup5.Controls.Add(Me.lblTimeStep)
        Me.NaviGroup5.Controls.Add(Me.txtTimeStep)
        Me.NaviGroup5.Controls.Add(Me.txtMaxAnalysisTime)
        Me.NaviGroup5.Controls.Add(Me.lblMaxAnalysisTime)
        Me.NaviGroup5.Dock = System.Windows.Forms.DockStyle.Top
        Me.NaviGroup5.ExpandedHeight = 113
        Me.NaviGroup5.HeaderContextMenuStrip = Nothing
        Me.NaviGroup5.Location = New System.Drawing.Point(0, 328)
        Me.NaviGroup5.Name = "NaviGroup5"
        Me.NaviGroup5.Padding = New System.Windows.Forms.Padding(1, 22, 1, 1)
        Me.NaviGroup5.Size = New System.Drawing.Size(1, 113)
        Me.NaviGroup5.TabIndex = 1
        Me.NaviGroup5.Text = "NaviGroup5"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 88)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(282, 13)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "Warning: Modifying these properties may affect the results."
        '
        'lblTimeStep
        '
        Me.lblTimeStep.AutoSize = True
        Me.lblTimeStep.Location = New System.Drawing.Point(7, 32)
        Me.lblTimeStep.Name = "lblTimeStep"
        Me.lblTimeStep.Size = New System.Drawing.Size(215, 13)
        Me.lblTimeStep.TabIndex = 0
        Me.lblTimeStep.Text = "Time step used in the dynamic analysis (ms):"
        '
        'txtTimeStep
        '
        Me.txtTimeStep.Location = New System.Drawing.Point(228, 29)
        Me.txtTimeStep.Name = "txtTimeStep"
        Me.txtTimeStep.Size = New System.Drawing.Size(33, 20)
        Me.txtTimeStep.TabIndex = 0
        '
        'txtMaxAnalysisTime
        '
        Me.txtMaxAnalysisTime.Location = New System.Drawing.Point(228, 58)
        Me.txtMaxAnalysisTime.Name = "txtMaxAnalysisTime"
        Me.txtMaxAnalysisTime.Size = New System.Drawing.Size(33, 20)
        Me.txtMaxAnalysisTime.TabIndex = 1
        '
        'lblMaxAnalysisTime
        '
        Me.lblMaxAnalysisTime.AutoSize = True
        Me.lblMaxAnalysisTime.Location = New System.Drawing.Point(24, 61)
        Me.lblMaxAnalysisTime.Name = "lblMaxAnalysisTime"
        Me.lblMaxAnalysisTime.Size = New System.Drawing.Size(198, 13)
        Me.lblMaxAnalysisTime.TabIndex = 2
        Me.lblMaxAnalysisTime.Text = "Maximum dynamic analysis run time (ms):"
        '
        'NaviGroup4
        '
        Me.NaviGroup4.Caption = "Define the design basis threat"
        Me.NaviGroup4.Controls.Add(Me.panelBlastParameters)
        Me.NaviGroup4.Controls.Add(Me.grdCustomPr)
        Me.NaviGroup4.Controls.Add(Me.panelChargeWeightStandoff)
        Me.NaviGroup4.Controls.Add(Me.cboPressureType)
        Me.NaviGroup4.Dock = System.Windows.Forms.DockStyle.Top
        Me.NaviGroup4.ExpandedHeight = 328
        Me.NaviGroup4.HeaderContextMenuStrip = Nothing
        Me.NaviGroup4.Location = New System.Drawing.Point(0, 0)
        Me.NaviGroup4.Name = "NaviGroup4"
        Me.NaviGroup4.Padding = New System.Windows.Forms.Padding(1, 22, 1, 1)
        Me.NaviGroup4.Size = New System.Drawing.Size(1, 328)
        Me.NaviGroup4.TabIndex = 0
        Me.NaviGroup4.Text = "NaviGroup4"
        '
        'panelBlastParameters
        '
        Me.panelBlastParameters.BackColor = System.Drawing.Color.White
        Me.panelBlastParameters.Controls.Add(Me.txtPeakPosPr)
        Me.panelBlastParameters.Controls.Add(Me.txtPeakNegPr)
        Me.panelBlastParameters.Controls.Add(Me.lblPeakNegPrUnit)
        Me.panelBlastParameters.Controls.Add(Me.lblNegDuration)
        Me.panelBlastParameters.Controls.Add(Me.txtNegIr)
        Me.panelBlastParameters.Controls.Add(Me.lblPosImpulse)
        Me.panelBlastParameters.Controls.Add(Me.lblPeakPosPr)
        Me.panelBlastParameters.Controls.Add(Me.lblNegDurationUnit)
        Me.panelBlastParameters.Controls.Add(Me.lblPosImpulseUnit)
        Me.panelBlastParameters.Controls.Add(Me.lblPeakNegPr)
        Me.panelBlastParameters.Controls.Add(Me.lblPeakPosPrUnit)
        Me.panelBlastParameters.Controls.Add(Me.txtPosIr)
        Me.panelBlastParameters.Location = New System.Drawing.Point(33, 65)
        Me.panelBlastParameters.Name = "panelBlastParameters"
        Me.panelBlastParameters.Size = New System.Drawing.Size(250, 104)
        Me.panelBlastParameters.TabIndex = 61
        Me.panelBlastParameters.Visible = False
        '
        'txtPeakPosPr
        '
        Me.txtPeakPosPr.Location = New System.Drawing.Point(137, 3)
        Me.txtPeakPosPr.Name = "txtPeakPosPr"
        Me.txtPeakPosPr.Size = New System.Drawing.Size(52, 20)
        Me.txtPeakPosPr.TabIndex = 29
        '
        'txtPeakNegPr
        '
        Me.txtPeakNegPr.Location = New System.Drawing.Point(137, 55)
        Me.txtPeakNegPr.Name = "txtPeakNegPr"
        Me.txtPeakNegPr.Size = New System.Drawing.Size(52, 20)
        Me.txtPeakNegPr.TabIndex = 36
        '
        'lblPeakNegPrUnit
        '
        Me.lblPeakNegPrUnit.AutoSize = True
        Me.lblPeakNegPrUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblPeakNegPrUnit.Location = New System.Drawing.Point(195, 60)
        Me.lblPeakNegPrUnit.Name = "lblPeakNegPrUnit"
        Me.lblPeakNegPrUnit.Size = New System.Drawing.Size(26, 13)
        Me.lblPeakNegPrUnit.TabIndex = 37
        Me.lblPeakNegPrUnit.Text = "kPa"
        '
        'lblNegDuration
        '
        Me.lblNegDuration.AutoSize = True
        Me.lblNegDuration.BackColor = System.Drawing.Color.Transparent
        Me.lblNegDuration.Location = New System.Drawing.Point(5, 86)
        Me.lblNegDuration.Name = "lblNegDuration"
        Me.lblNegDuration.Size = New System.Drawing.Size(97, 13)
        Me.lblNegDuration.TabIndex = 35
        Me.lblNegDuration.Text = "Negative impulse:="
        '
        'txtNegIr
        '
        Me.txtNegIr.Location = New System.Drawing.Point(137, 81)
        Me.txtNegIr.Name = "txtNegIr"
        Me.txtNegIr.Size = New System.Drawing.Size(52, 20)
        Me.txtNegIr.TabIndex = 38
        '
        'lblPosImpulse
        '
        Me.lblPosImpulse.AutoSize = True
        Me.lblPosImpulse.BackColor = System.Drawing.Color.Transparent
        Me.lblPosImpulse.Location = New System.Drawing.Point(5, 34)
        Me.lblPosImpulse.Name = "lblPosImpulse"
        Me.lblPosImpulse.Size = New System.Drawing.Size(91, 13)
        Me.lblPosImpulse.TabIndex = 28
        Me.lblPosImpulse.Text = "Positive impulse:="
        '
        'lblPeakPosPr
        '
        Me.lblPeakPosPr.AutoSize = True
        Me.lblPeakPosPr.BackColor = System.Drawing.Color.Transparent
        Me.lblPeakPosPr.Location = New System.Drawing.Point(8, 6)
        Me.lblPeakPosPr.Name = "lblPeakPosPr"
        Me.lblPeakPosPr.Size = New System.Drawing.Size(123, 13)
        Me.lblPeakPosPr.TabIndex = 34
        Me.lblPeakPosPr.Text = "Peak positive pressure:="
        '
        'lblNegDurationUnit
        '
        Me.lblNegDurationUnit.AutoSize = True
        Me.lblNegDurationUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblNegDurationUnit.Location = New System.Drawing.Point(195, 86)
        Me.lblNegDurationUnit.Name = "lblNegDurationUnit"
        Me.lblNegDurationUnit.Size = New System.Drawing.Size(42, 13)
        Me.lblNegDurationUnit.TabIndex = 39
        Me.lblNegDurationUnit.Text = "kPa-ms"
        '
        'lblPosImpulseUnit
        '
        Me.lblPosImpulseUnit.AutoSize = True
        Me.lblPosImpulseUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblPosImpulseUnit.Location = New System.Drawing.Point(195, 34)
        Me.lblPosImpulseUnit.Name = "lblPosImpulseUnit"
        Me.lblPosImpulseUnit.Size = New System.Drawing.Size(42, 13)
        Me.lblPosImpulseUnit.TabIndex = 33
        Me.lblPosImpulseUnit.Text = "kPa-ms"
        '
        'lblPeakNegPr
        '
        Me.lblPeakNegPr.AutoSize = True
        Me.lblPeakNegPr.BackColor = System.Drawing.Color.Transparent
        Me.lblPeakNegPr.Location = New System.Drawing.Point(8, 58)
        Me.lblPeakNegPr.Name = "lblPeakNegPr"
        Me.lblPeakNegPr.Size = New System.Drawing.Size(128, 13)
        Me.lblPeakNegPr.TabIndex = 40
        Me.lblPeakNegPr.Text = "Peak negative pressure:="
        '
        'lblPeakPosPrUnit
        '
        Me.lblPeakPosPrUnit.AutoSize = True
        Me.lblPeakPosPrUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblPeakPosPrUnit.Location = New System.Drawing.Point(195, 8)
        Me.lblPeakPosPrUnit.Name = "lblPeakPosPrUnit"
        Me.lblPeakPosPrUnit.Size = New System.Drawing.Size(26, 13)
        Me.lblPeakPosPrUnit.TabIndex = 30
        Me.lblPeakPosPrUnit.Text = "kPa"
        '
        'txtPosIr
        '
        Me.txtPosIr.Location = New System.Drawing.Point(137, 29)
        Me.txtPosIr.Name = "txtPosIr"
        Me.txtPosIr.Size = New System.Drawing.Size(52, 20)
        Me.txtPosIr.TabIndex = 32
        '
        'grdCustomPr
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCustomPr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdCustomPr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCustomPr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn4})
        Me.grdCustomPr.ContextMenuStrip = Me.ctxDGV
        Me.grdCustomPr.Location = New System.Drawing.Point(39, 67)
        Me.grdCustomPr.Name = "grdCustomPr"
        Me.grdCustomPr.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.grdCustomPr.RowHeadersWidth = 10
        Me.grdCustomPr.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdCustomPr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdCustomPr.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCustomPr.Size = New System.Drawing.Size(198, 245)
        Me.grdCustomPr.TabIndex = 61
        Me.grdCustomPr.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn1.HeaderText = "Time, t (ms)"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn4.HeaderText = "Applied Pressure, P (kPa)"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 110
        '
        'ctxDGV
        '
        Me.ctxDGV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator2, Me.ClearAllToolStripMenuItem})
        Me.ctxDGV.Name = "ctxDGV"
        Me.ctxDGV.Size = New System.Drawing.Size(119, 76)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(115, 6)
        '
        'ClearAllToolStripMenuItem
        '
        Me.ClearAllToolStripMenuItem.Name = "ClearAllToolStripMenuItem"
        Me.ClearAllToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.ClearAllToolStripMenuItem.Text = "Clear All"
        '
        'panelChargeWeightStandoff
        '
        Me.panelChargeWeightStandoff.BackColor = System.Drawing.Color.White
        Me.panelChargeWeightStandoff.Controls.Add(Me.TableLayoutPanel2)
        Me.panelChargeWeightStandoff.Controls.Add(Me.Label21)
        Me.panelChargeWeightStandoff.Controls.Add(Me.lblTNTMass)
        Me.panelChargeWeightStandoff.Controls.Add(Me.lblStandoff)
        Me.panelChargeWeightStandoff.Controls.Add(Me.txtTNTMass)
        Me.panelChargeWeightStandoff.Controls.Add(Me.lblStandoffUnit)
        Me.panelChargeWeightStandoff.Controls.Add(Me.lblTNTMassUnit)
        Me.panelChargeWeightStandoff.Controls.Add(Me.txtStandoff)
        Me.panelChargeWeightStandoff.Location = New System.Drawing.Point(21, 59)
        Me.panelChargeWeightStandoff.Name = "panelChargeWeightStandoff"
        Me.panelChargeWeightStandoff.Size = New System.Drawing.Size(222, 258)
        Me.panelChargeWeightStandoff.TabIndex = 60
        Me.panelChargeWeightStandoff.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.91743!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.60551!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.47707!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblZ, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPosPr, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPosIr, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label17, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label16, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label26, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblθ, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPostd, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblNegPr, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label38, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label33, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.lblNegIr, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label27, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label32, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.lblNegtd, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label29, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label30, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label35, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label19, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label20, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 62)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 9
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(219, 159)
        Me.TableLayoutPanel2.TabIndex = 72
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Scaled distance:="
        '
        'lblZ
        '
        Me.lblZ.AutoSize = True
        Me.lblZ.Location = New System.Drawing.Point(114, 0)
        Me.lblZ.Name = "lblZ"
        Me.lblZ.Size = New System.Drawing.Size(14, 13)
        Me.lblZ.TabIndex = 48
        Me.lblZ.Text = "Z"
        '
        'lblPosPr
        '
        Me.lblPosPr.AutoSize = True
        Me.lblPosPr.Location = New System.Drawing.Point(114, 20)
        Me.lblPosPr.Name = "lblPosPr"
        Me.lblPosPr.Size = New System.Drawing.Size(23, 13)
        Me.lblPosPr.TabIndex = 51
        Me.lblPosPr.Text = "Pr+"
        '
        'lblPosIr
        '
        Me.lblPosIr.AutoSize = True
        Me.lblPosIr.Location = New System.Drawing.Point(114, 40)
        Me.lblPosIr.Name = "lblPosIr"
        Me.lblPosIr.Size = New System.Drawing.Size(19, 13)
        Me.lblPosIr.TabIndex = 54
        Me.lblPosIr.Text = "Ir+"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(94, 13)
        Me.Label17.TabIndex = 58
        Me.Label17.Text = "Positive duration:="
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 13)
        Me.Label16.TabIndex = 52
        Me.Label16.Text = "Positive pressure:="
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(91, 13)
        Me.Label26.TabIndex = 53
        Me.Label26.Text = "Positive impulse:="
        '
        'lblθ
        '
        Me.lblθ.AutoSize = True
        Me.lblθ.Location = New System.Drawing.Point(114, 80)
        Me.lblθ.Name = "lblθ"
        Me.lblθ.Size = New System.Drawing.Size(13, 13)
        Me.lblθ.TabIndex = 60
        Me.lblθ.Text = "θ"
        '
        'lblPostd
        '
        Me.lblPostd.AutoSize = True
        Me.lblPostd.Location = New System.Drawing.Point(114, 60)
        Me.lblPostd.Name = "lblPostd"
        Me.lblPostd.Size = New System.Drawing.Size(22, 13)
        Me.lblPostd.TabIndex = 57
        Me.lblPostd.Text = "td+"
        '
        'lblNegPr
        '
        Me.lblNegPr.AutoSize = True
        Me.lblNegPr.Location = New System.Drawing.Point(114, 100)
        Me.lblNegPr.Name = "lblNegPr"
        Me.lblNegPr.Size = New System.Drawing.Size(20, 13)
        Me.lblNegPr.TabIndex = 63
        Me.lblNegPr.Text = "Pr-"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 80)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(97, 13)
        Me.Label38.TabIndex = 59
        Me.Label38.Text = "Waveform param:="
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(3, 100)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(102, 13)
        Me.Label33.TabIndex = 64
        Me.Label33.Text = "Negative pressure:="
        '
        'lblNegIr
        '
        Me.lblNegIr.AutoSize = True
        Me.lblNegIr.Location = New System.Drawing.Point(114, 120)
        Me.lblNegIr.Name = "lblNegIr"
        Me.lblNegIr.Size = New System.Drawing.Size(16, 13)
        Me.lblNegIr.TabIndex = 66
        Me.lblNegIr.Text = "Ir-"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 140)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(100, 13)
        Me.Label27.TabIndex = 70
        Me.Label27.Text = "Negative duration:="
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(3, 120)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(97, 13)
        Me.Label32.TabIndex = 65
        Me.Label32.Text = "Negative impulse:="
        '
        'lblNegtd
        '
        Me.lblNegtd.AutoSize = True
        Me.lblNegtd.Location = New System.Drawing.Point(114, 140)
        Me.lblNegtd.Name = "lblNegtd"
        Me.lblNegtd.Size = New System.Drawing.Size(19, 13)
        Me.lblNegtd.TabIndex = 69
        Me.lblNegtd.Text = "td-"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(172, 140)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(20, 13)
        Me.Label29.TabIndex = 68
        Me.Label29.Text = "ms"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(172, 120)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(42, 13)
        Me.Label30.TabIndex = 67
        Me.Label30.Text = "kPa-ms"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(172, 100)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(26, 13)
        Me.Label35.TabIndex = 62
        Me.Label35.Text = "kPa"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(172, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 13)
        Me.Label19.TabIndex = 56
        Me.Label19.Text = "ms"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(172, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 13)
        Me.Label20.TabIndex = 55
        Me.Label20.Text = "kPa-ms"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(172, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "kPa"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(172, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "m/kg⅓"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 224)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(199, 26)
        Me.Label21.TabIndex = 71
        Me.Label21.Text = "Note: all pressure and impulse quantities " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "are for normal re" & _
    "flection."
        '
        'lblTNTMass
        '
        Me.lblTNTMass.AutoSize = True
        Me.lblTNTMass.BackColor = System.Drawing.Color.Transparent
        Me.lblTNTMass.Location = New System.Drawing.Point(51, 39)
        Me.lblTNTMass.Name = "lblTNTMass"
        Me.lblTNTMass.Size = New System.Drawing.Size(78, 13)
        Me.lblTNTMass.TabIndex = 46
        Me.lblTNTMass.Text = "Mass of TNT:="
        '
        'lblStandoff
        '
        Me.lblStandoff.AutoSize = True
        Me.lblStandoff.BackColor = System.Drawing.Color.Transparent
        Me.lblStandoff.Location = New System.Drawing.Point(25, 11)
        Me.lblStandoff.Name = "lblStandoff"
        Me.lblStandoff.Size = New System.Drawing.Size(104, 13)
        Me.lblStandoff.TabIndex = 41
        Me.lblStandoff.Text = "Stand-off Distance:="
        '
        'txtTNTMass
        '
        Me.txtTNTMass.Location = New System.Drawing.Point(135, 36)
        Me.txtTNTMass.Name = "txtTNTMass"
        Me.txtTNTMass.Size = New System.Drawing.Size(52, 20)
        Me.txtTNTMass.TabIndex = 42
        '
        'lblStandoffUnit
        '
        Me.lblStandoffUnit.AutoSize = True
        Me.lblStandoffUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblStandoffUnit.Location = New System.Drawing.Point(193, 11)
        Me.lblStandoffUnit.Name = "lblStandoffUnit"
        Me.lblStandoffUnit.Size = New System.Drawing.Size(15, 13)
        Me.lblStandoffUnit.TabIndex = 45
        Me.lblStandoffUnit.Text = "m"
        '
        'lblTNTMassUnit
        '
        Me.lblTNTMassUnit.AutoSize = True
        Me.lblTNTMassUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblTNTMassUnit.Location = New System.Drawing.Point(193, 41)
        Me.lblTNTMassUnit.Name = "lblTNTMassUnit"
        Me.lblTNTMassUnit.Size = New System.Drawing.Size(19, 13)
        Me.lblTNTMassUnit.TabIndex = 43
        Me.lblTNTMassUnit.Text = "kg"
        '
        'txtStandoff
        '
        Me.txtStandoff.Location = New System.Drawing.Point(135, 8)
        Me.txtStandoff.Name = "txtStandoff"
        Me.txtStandoff.Size = New System.Drawing.Size(52, 20)
        Me.txtStandoff.TabIndex = 44
        '
        'cboPressureType
        '
        Me.cboPressureType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPressureType.FormattingEnabled = True
        Me.cboPressureType.Items.AddRange(New Object() {"Pressure-Impulse", "TNT-Stand-off Distance", "Custom Pressure History"})
        Me.cboPressureType.Location = New System.Drawing.Point(20, 32)
        Me.cboPressureType.Name = "cboPressureType"
        Me.cboPressureType.Size = New System.Drawing.Size(174, 21)
        Me.cboPressureType.TabIndex = 4
        '
        'navibandAnchorAnalysis
        '
        '
        'navibandAnchorAnalysis.ClientArea
        '
        Me.navibandAnchorAnalysis.ClientArea.Controls.Add(Me.NaviGroup7)
        Me.navibandAnchorAnalysis.ClientArea.Controls.Add(Me.NaviGroup9)
        Me.navibandAnchorAnalysis.ClientArea.Controls.Add(Me.NaviGroup13)
        Me.navibandAnchorAnalysis.ClientArea.Controls.Add(Me.NaviGroup12)
        Me.navibandAnchorAnalysis.ClientArea.LayoutStyle = Guifreaks.Navisuite.NaviLayoutStyle.VS2005
        Me.navibandAnchorAnalysis.ClientArea.Location = New System.Drawing.Point(0, 0)
        Me.navibandAnchorAnalysis.ClientArea.Name = "ClientArea"
        Me.navibandAnchorAnalysis.ClientArea.Size = New System.Drawing.Size(1, 1)
        Me.navibandAnchorAnalysis.ClientArea.TabIndex = 0
        Me.navibandAnchorAnalysis.LargeImageIndex = 4
        Me.navibandAnchorAnalysis.LayoutStyle = Guifreaks.Navisuite.NaviLayoutStyle.VS2005
        Me.navibandAnchorAnalysis.Location = New System.Drawing.Point(1, 27)
        Me.navibandAnchorAnalysis.Name = "navibandAnchorAnalysis"
        Me.navibandAnchorAnalysis.Size = New System.Drawing.Size(0, 0)
        Me.navibandAnchorAnalysis.SmallImageIndex = 4
        Me.navibandAnchorAnalysis.TabIndex = 20
        Me.navibandAnchorAnalysis.Text = "Anchorage Design Parameters"
        '
        'NaviGroup7
        '
        Me.NaviGroup7.Caption = "Select flexural and torsional frame rigidity"
        Me.NaviGroup7.Controls.Add(Me.pbxFrameRigidity)
        Me.NaviGroup7.Controls.Add(Me.Label25)
        Me.NaviGroup7.Controls.Add(Me.chkFrameType)
        Me.NaviGroup7.Dock = System.Windows.Forms.DockStyle.Top
        Me.NaviGroup7.ExpandedHeight = 313
        Me.NaviGroup7.HeaderContextMenuStrip = Nothing
        Me.NaviGroup7.Location = New System.Drawing.Point(0, 599)
        Me.NaviGroup7.Name = "NaviGroup7"
        Me.NaviGroup7.Padding = New System.Windows.Forms.Padding(1, 22, 1, 1)
        Me.NaviGroup7.Size = New System.Drawing.Size(1, 313)
        Me.NaviGroup7.TabIndex = 3
        Me.NaviGroup7.Text = "NaviGroup7"
        '
        'pbxFrameRigidity
        '
        Me.pbxFrameRigidity.Location = New System.Drawing.Point(72, 144)
        Me.pbxFrameRigidity.Name = "pbxFrameRigidity"
        Me.pbxFrameRigidity.Size = New System.Drawing.Size(150, 150)
        Me.pbxFrameRigidity.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxFrameRigidity.TabIndex = 2
        Me.pbxFrameRigidity.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(13, 92)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(255, 39)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "The flexural and torsional rigidity of the window frame" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "affects the di" & _
    "stribution of anchorage forces along the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "perimeter of the window sy" & _
    "stem, as shown below."
        '
        'chkFrameType
        '
        Me.chkFrameType.FormattingEnabled = True
        Me.chkFrameType.Items.AddRange(New Object() {"Rigid (linear distribution)", "Semi-rigid (trapezoidal distrubtion)", "Flexible (sinusoidal distribution)"})
        Me.chkFrameType.Location = New System.Drawing.Point(18, 33)
        Me.chkFrameType.Name = "chkFrameType"
        Me.chkFrameType.Size = New System.Drawing.Size(242, 49)
        Me.chkFrameType.TabIndex = 0
        '
        'NaviGroup9
        '
        Me.NaviGroup9.Caption = "Specify anchor geometry with respect to the frame"
        Me.NaviGroup9.Controls.Add(Me.PictureBox1)
        Me.NaviGroup9.Controls.Add(Me.lblAnchorFixity)
        Me.NaviGroup9.Controls.Add(Me.txtxV)
        Me.NaviGroup9.Controls.Add(Me.lblxV)
        Me.NaviGroup9.Controls.Add(Me.txtxT)
        Me.NaviGroup9.Controls.Add(Me.lblxt)
        Me.NaviGroup9.Controls.Add(Me.Label23)
        Me.NaviGroup9.Controls.Add(Me.trkbAnchorEndFixity)
        Me.NaviGroup9.Dock = System.Windows.Forms.DockStyle.Top
        Me.NaviGroup9.ExpandedHeight = 354
        Me.NaviGroup9.HeaderContextMenuStrip = Nothing
        Me.NaviGroup9.Location = New System.Drawing.Point(0, 245)
        Me.NaviGroup9.Name = "NaviGroup9"
        Me.NaviGroup9.Padding = New System.Windows.Forms.Padding(1, 22, 1, 1)
        Me.NaviGroup9.Size = New System.Drawing.Size(1, 354)
        Me.NaviGroup9.TabIndex = 2
        Me.NaviGroup9.Text = "NaviGroup9"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(66, 178)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(170, 170)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 58
        Me.PictureBox1.TabStop = False
        '
        'lblAnchorFixity
        '
        Me.lblAnchorFixity.BackColor = System.Drawing.Color.Transparent
        Me.lblAnchorFixity.ForeColor = System.Drawing.Color.Blue
        Me.lblAnchorFixity.Location = New System.Drawing.Point(13, 93)
        Me.lblAnchorFixity.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAnchorFixity.Name = "lblAnchorFixity"
        Me.lblAnchorFixity.Size = New System.Drawing.Size(255, 30)
        Me.lblAnchorFixity.TabIndex = 56
        Me.lblAnchorFixity.Text = "Anchor end fixity: 0%" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pure cantilever anchor."
        '
        'txtxV
        '
        Me.txtxV.Location = New System.Drawing.Point(204, 126)
        Me.txtxV.Name = "txtxV"
        Me.txtxV.Size = New System.Drawing.Size(42, 20)
        Me.txtxV.TabIndex = 1
        '
        'lblxV
        '
        Me.lblxV.AutoSize = True
        Me.lblxV.Location = New System.Drawing.Point(66, 129)
        Me.lblxV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblxV.Name = "lblxV"
        Me.lblxV.Size = New System.Drawing.Size(129, 13)
        Me.lblxV.TabIndex = 42
        Me.lblxV.Text = "Frame dimension xV (mm):"
        '
        'txtxT
        '
        Me.txtxT.Location = New System.Drawing.Point(204, 152)
        Me.txtxT.Name = "txtxT"
        Me.txtxT.Size = New System.Drawing.Size(42, 20)
        Me.txtxT.TabIndex = 2
        '
        'lblxt
        '
        Me.lblxt.AutoSize = True
        Me.lblxt.Location = New System.Drawing.Point(66, 155)
        Me.lblxt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblxt.Name = "lblxt"
        Me.lblxt.Size = New System.Drawing.Size(129, 13)
        Me.lblxt.TabIndex = 43
        Me.lblxt.Text = "Frame dimension xT (mm):"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(11, 30)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(251, 26)
        Me.Label23.TabIndex = 57
        Me.Label23.Text = "Specify the rotational restraint provided by the frame" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " at the head of the an" & _
    "chor bolt, as % of fully fixity:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'trkbAnchorEndFixity
        '
        Me.trkbAnchorEndFixity.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.trkbAnchorEndFixity.BackColor = System.Drawing.Color.White
        Me.trkbAnchorEndFixity.LargeChange = 25
        Me.trkbAnchorEndFixity.Location = New System.Drawing.Point(-137, 65)
        Me.trkbAnchorEndFixity.Margin = New System.Windows.Forms.Padding(2)
        Me.trkbAnchorEndFixity.Maximum = 100
        Me.trkbAnchorEndFixity.Name = "trkbAnchorEndFixity"
        Me.trkbAnchorEndFixity.Size = New System.Drawing.Size(244, 45)
        Me.trkbAnchorEndFixity.SmallChange = 25
        Me.trkbAnchorEndFixity.TabIndex = 0
        Me.trkbAnchorEndFixity.TickFrequency = 25
        '
        'NaviGroup13
        '
        Me.NaviGroup13.Caption = "Enter the anchor geometry and properties"
        Me.NaviGroup13.Controls.Add(Me.txtSafetyFactor)
        Me.NaviGroup13.Controls.Add(Me.txtMaterialIncrease)
        Me.NaviGroup13.Controls.Add(Me.lbldiameter)
        Me.NaviGroup13.Controls.Add(Me.txtfs)
        Me.NaviGroup13.Controls.Add(Me.lblsafetyfactor)
        Me.NaviGroup13.Controls.Add(Me.lblmaterialstress)
        Me.NaviGroup13.Controls.Add(Me.txtAnchorDiameter)
        Me.NaviGroup13.Controls.Add(Me.lblmaterialincreasefactors)
        Me.NaviGroup13.Dock = System.Windows.Forms.DockStyle.Top
        Me.NaviGroup13.HeaderContextMenuStrip = Nothing
        Me.NaviGroup13.Location = New System.Drawing.Point(0, 95)
        Me.NaviGroup13.Name = "NaviGroup13"
        Me.NaviGroup13.Padding = New System.Windows.Forms.Padding(1, 22, 1, 1)
        Me.NaviGroup13.Size = New System.Drawing.Size(1, 150)
        Me.NaviGroup13.TabIndex = 1
        Me.NaviGroup13.Text = "NaviGroup13"
        '
        'txtSafetyFactor
        '
        Me.txtSafetyFactor.Location = New System.Drawing.Point(226, 33)
        Me.txtSafetyFactor.Name = "txtSafetyFactor"
        Me.txtSafetyFactor.Size = New System.Drawing.Size(42, 20)
        Me.txtSafetyFactor.TabIndex = 0
        '
        'txtMaterialIncrease
        '
        Me.txtMaterialIncrease.Location = New System.Drawing.Point(226, 117)
        Me.txtMaterialIncrease.Name = "txtMaterialIncrease"
        Me.txtMaterialIncrease.Size = New System.Drawing.Size(42, 20)
        Me.txtMaterialIncrease.TabIndex = 3
        '
        'lbldiameter
        '
        Me.lbldiameter.AutoSize = True
        Me.lbldiameter.Location = New System.Drawing.Point(86, 64)
        Me.lbldiameter.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbldiameter.Name = "lbldiameter"
        Me.lbldiameter.Size = New System.Drawing.Size(123, 13)
        Me.lbldiameter.TabIndex = 44
        Me.lbldiameter.Text = "Anchor diameter Ø (mm):"
        '
        'txtfs
        '
        Me.txtfs.Location = New System.Drawing.Point(226, 89)
        Me.txtfs.Name = "txtfs"
        Me.txtfs.Size = New System.Drawing.Size(42, 20)
        Me.txtfs.TabIndex = 2
        '
        'lblsafetyfactor
        '
        Me.lblsafetyfactor.AutoSize = True
        Me.lblsafetyfactor.Location = New System.Drawing.Point(96, 35)
        Me.lblsafetyfactor.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblsafetyfactor.Name = "lblsafetyfactor"
        Me.lblsafetyfactor.Size = New System.Drawing.Size(113, 13)
        Me.lblsafetyfactor.TabIndex = 45
        Me.lblsafetyfactor.Text = "Design safety factor ϕ:"
        '
        'lblmaterialstress
        '
        Me.lblmaterialstress.AutoSize = True
        Me.lblmaterialstress.Location = New System.Drawing.Point(61, 92)
        Me.lblmaterialstress.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblmaterialstress.Name = "lblmaterialstress"
        Me.lblmaterialstress.Size = New System.Drawing.Size(148, 13)
        Me.lblmaterialstress.TabIndex = 46
        Me.lblmaterialstress.Text = "Static material stress fs (MPa):"
        '
        'txtAnchorDiameter
        '
        Me.txtAnchorDiameter.Location = New System.Drawing.Point(226, 61)
        Me.txtAnchorDiameter.Name = "txtAnchorDiameter"
        Me.txtAnchorDiameter.Size = New System.Drawing.Size(42, 20)
        Me.txtAnchorDiameter.TabIndex = 1
        '
        'lblmaterialincreasefactors
        '
        Me.lblmaterialincreasefactors.AutoSize = True
        Me.lblmaterialincreasefactors.Location = New System.Drawing.Point(46, 120)
        Me.lblmaterialincreasefactors.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblmaterialincreasefactors.Name = "lblmaterialincreasefactors"
        Me.lblmaterialincreasefactors.Size = New System.Drawing.Size(166, 13)
        Me.lblmaterialincreasefactors.TabIndex = 47
        Me.lblmaterialincreasefactors.Text = "High strain-rate increase SIF×DIF:"
        '
        'NaviGroup12
        '
        Me.NaviGroup12.Caption = "Select the number of anchors"
        Me.NaviGroup12.Controls.Add(Me.Label8)
        Me.NaviGroup12.Controls.Add(Me.txtNumTopBottomAnchors)
        Me.NaviGroup12.Controls.Add(Me.Label5)
        Me.NaviGroup12.Controls.Add(Me.txtNumLeftRightAnchors)
        Me.NaviGroup12.Dock = System.Windows.Forms.DockStyle.Top
        Me.NaviGroup12.ExpandedHeight = 95
        Me.NaviGroup12.HeaderContextMenuStrip = Nothing
        Me.NaviGroup12.Location = New System.Drawing.Point(0, 0)
        Me.NaviGroup12.Name = "NaviGroup12"
        Me.NaviGroup12.Padding = New System.Windows.Forms.Padding(1, 22, 1, 1)
        Me.NaviGroup12.Size = New System.Drawing.Size(1, 95)
        Me.NaviGroup12.TabIndex = 0
        Me.NaviGroup12.Text = "NaviGroup12"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(46, 35)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(174, 13)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "No. anchors on each vertical edge:"
        '
        'txtNumTopBottomAnchors
        '
        Me.txtNumTopBottomAnchors.Location = New System.Drawing.Point(226, 61)
        Me.txtNumTopBottomAnchors.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNumTopBottomAnchors.Name = "txtNumTopBottomAnchors"
        Me.txtNumTopBottomAnchors.Size = New System.Drawing.Size(34, 20)
        Me.txtNumTopBottomAnchors.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(35, 63)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(185, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "No. anchors on each horizontal edge:"
        '
        'txtNumLeftRightAnchors
        '
        Me.txtNumLeftRightAnchors.Location = New System.Drawing.Point(226, 32)
        Me.txtNumLeftRightAnchors.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNumLeftRightAnchors.Name = "txtNumLeftRightAnchors"
        Me.txtNumLeftRightAnchors.Size = New System.Drawing.Size(34, 20)
        Me.txtNumLeftRightAnchors.TabIndex = 0
        '
        'imglLargeIcons
        '
        Me.imglLargeIcons.ImageStream = CType(resources.GetObject("imglLargeIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglLargeIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.imglLargeIcons.Images.SetKeyName(0, "general_project_information.png")
        Me.imglLargeIcons.Images.SetKeyName(1, "window_properties.png")
        Me.imglLargeIcons.Images.SetKeyName(2, "substrate_properties.png")
        Me.imglLargeIcons.Images.SetKeyName(3, "pressure.png")
        Me.imglLargeIcons.Images.SetKeyName(4, "anchor_design.png")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(309, 28)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer1.Size = New System.Drawing.Size(773, 676)
        Me.SplitContainer1.SplitterDistance = 332
        Me.SplitContainer1.TabIndex = 37
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.webMain)
        Me.SplitContainer2.Panel1.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.rtxtMain)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.gphAnchorDesign)
        Me.SplitContainer2.Size = New System.Drawing.Size(773, 332)
        Me.SplitContainer2.SplitterDistance = 386
        Me.SplitContainer2.TabIndex = 0
        '
        'webMain
        '
        Me.webMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webMain.Location = New System.Drawing.Point(0, 0)
        Me.webMain.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webMain.Name = "webMain"
        Me.webMain.Size = New System.Drawing.Size(386, 332)
        Me.webMain.TabIndex = 2
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(386, 332)
        Me.WebBrowser1.TabIndex = 1
        '
        'rtxtMain
        '
        Me.rtxtMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtMain.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtMain.Location = New System.Drawing.Point(0, 0)
        Me.rtxtMain.Name = "rtxtMain"
        Me.rtxtMain.Size = New System.Drawing.Size(386, 332)
        Me.rtxtMain.TabIndex = 0
        Me.rtxtMain.Text = ""
        Me.rtxtMain.WordWrap = False
        '
        'gphAnchorDesign
        '
        Me.gphAnchorDesign.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gphAnchorDesign.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gphAnchorDesign.Location = New System.Drawing.Point(0, 0)
        Me.gphAnchorDesign.Margin = New System.Windows.Forms.Padding(4)
        Me.gphAnchorDesign.Name = "gphAnchorDesign"
        Me.gphAnchorDesign.ScrollGrace = 0R
        Me.gphAnchorDesign.ScrollMaxX = 0R
        Me.gphAnchorDesign.ScrollMaxY = 0R
        Me.gphAnchorDesign.ScrollMaxY2 = 0R
        Me.gphAnchorDesign.ScrollMinX = 0R
        Me.gphAnchorDesign.ScrollMinY = 0R
        Me.gphAnchorDesign.ScrollMinY2 = 0R
        Me.gphAnchorDesign.Size = New System.Drawing.Size(383, 332)
        Me.gphAnchorDesign.TabIndex = 43
        Me.gphAnchorDesign.UseExtendedPrintDialog = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.gphDisplacementTimeHistories)
        Me.SplitContainer3.Panel1.Controls.Add(Me.gphDynamicReactions)
        Me.SplitContainer3.Panel1.Controls.Add(Me.ToolStrip3)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.gphSubstrateHysteresis)
        Me.SplitContainer3.Panel2.Controls.Add(Me.gphSubstrateResistance)
        Me.SplitContainer3.Panel2.Controls.Add(Me.gphPressure)
        Me.SplitContainer3.Panel2.Controls.Add(Me.gphWindowResistanceCurve)
        Me.SplitContainer3.Panel2.Controls.Add(Me.gphWindowHysteresis)
        Me.SplitContainer3.Panel2.Controls.Add(Me.ToolStrip1)
        Me.SplitContainer3.Size = New System.Drawing.Size(773, 340)
        Me.SplitContainer3.SplitterDistance = 386
        Me.SplitContainer3.TabIndex = 0
        '
        'gphDynamicReactions
        '
        Me.gphDynamicReactions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gphDynamicReactions.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gphDynamicReactions.Location = New System.Drawing.Point(0, 0)
        Me.gphDynamicReactions.Margin = New System.Windows.Forms.Padding(4)
        Me.gphDynamicReactions.Name = "gphDynamicReactions"
        Me.gphDynamicReactions.ScrollGrace = 0R
        Me.gphDynamicReactions.ScrollMaxX = 0R
        Me.gphDynamicReactions.ScrollMaxY = 0R
        Me.gphDynamicReactions.ScrollMaxY2 = 0R
        Me.gphDynamicReactions.ScrollMinX = 0R
        Me.gphDynamicReactions.ScrollMinY = 0R
        Me.gphDynamicReactions.ScrollMinY2 = 0R
        Me.gphDynamicReactions.Size = New System.Drawing.Size(386, 315)
        Me.gphDynamicReactions.TabIndex = 46
        Me.gphDynamicReactions.UseExtendedPrintDialog = True
        '
        'gphDisplacementTimeHistories
        '
        Me.gphDisplacementTimeHistories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gphDisplacementTimeHistories.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gphDisplacementTimeHistories.Location = New System.Drawing.Point(0, 0)
        Me.gphDisplacementTimeHistories.Margin = New System.Windows.Forms.Padding(4)
        Me.gphDisplacementTimeHistories.Name = "gphDisplacementTimeHistories"
        Me.gphDisplacementTimeHistories.ScrollGrace = 0R
        Me.gphDisplacementTimeHistories.ScrollMaxX = 0R
        Me.gphDisplacementTimeHistories.ScrollMaxY = 0R
        Me.gphDisplacementTimeHistories.ScrollMaxY2 = 0R
        Me.gphDisplacementTimeHistories.ScrollMinX = 0R
        Me.gphDisplacementTimeHistories.ScrollMinY = 0R
        Me.gphDisplacementTimeHistories.ScrollMinY2 = 0R
        Me.gphDisplacementTimeHistories.Size = New System.Drawing.Size(386, 315)
        Me.gphDisplacementTimeHistories.TabIndex = 45
        Me.gphDisplacementTimeHistories.UseExtendedPrintDialog = True
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbDisplacementTimeHistories, Me.ToolStripSeparator9, Me.tsbDynamicReactions})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 315)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(386, 25)
        Me.ToolStrip3.TabIndex = 44
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'tsbDisplacementTimeHistories
        '
        Me.tsbDisplacementTimeHistories.Checked = True
        Me.tsbDisplacementTimeHistories.CheckOnClick = True
        Me.tsbDisplacementTimeHistories.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbDisplacementTimeHistories.Image = CType(resources.GetObject("tsbDisplacementTimeHistories.Image"), System.Drawing.Image)
        Me.tsbDisplacementTimeHistories.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplacementTimeHistories.Name = "tsbDisplacementTimeHistories"
        Me.tsbDisplacementTimeHistories.Size = New System.Drawing.Size(180, 22)
        Me.tsbDisplacementTimeHistories.Text = "Displacement Time-Histories"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'tsbDynamicReactions
        '
        Me.tsbDynamicReactions.CheckOnClick = True
        Me.tsbDynamicReactions.Image = CType(resources.GetObject("tsbDynamicReactions.Image"), System.Drawing.Image)
        Me.tsbDynamicReactions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDynamicReactions.Name = "tsbDynamicReactions"
        Me.tsbDynamicReactions.Size = New System.Drawing.Size(128, 22)
        Me.tsbDynamicReactions.Text = "Dynamic Reactions"
        '
        'gphSubstrateHysteresis
        '
        Me.gphSubstrateHysteresis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gphSubstrateHysteresis.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gphSubstrateHysteresis.Location = New System.Drawing.Point(0, 0)
        Me.gphSubstrateHysteresis.Margin = New System.Windows.Forms.Padding(4)
        Me.gphSubstrateHysteresis.Name = "gphSubstrateHysteresis"
        Me.gphSubstrateHysteresis.ScrollGrace = 0R
        Me.gphSubstrateHysteresis.ScrollMaxX = 0R
        Me.gphSubstrateHysteresis.ScrollMaxY = 0R
        Me.gphSubstrateHysteresis.ScrollMaxY2 = 0R
        Me.gphSubstrateHysteresis.ScrollMinX = 0R
        Me.gphSubstrateHysteresis.ScrollMinY = 0R
        Me.gphSubstrateHysteresis.ScrollMinY2 = 0R
        Me.gphSubstrateHysteresis.Size = New System.Drawing.Size(383, 315)
        Me.gphSubstrateHysteresis.TabIndex = 64
        Me.gphSubstrateHysteresis.UseExtendedPrintDialog = True
        '
        'gphSubstrateResistance
        '
        Me.gphSubstrateResistance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gphSubstrateResistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gphSubstrateResistance.Location = New System.Drawing.Point(0, 0)
        Me.gphSubstrateResistance.Margin = New System.Windows.Forms.Padding(4)
        Me.gphSubstrateResistance.Name = "gphSubstrateResistance"
        Me.gphSubstrateResistance.ScrollGrace = 0R
        Me.gphSubstrateResistance.ScrollMaxX = 0R
        Me.gphSubstrateResistance.ScrollMaxY = 0R
        Me.gphSubstrateResistance.ScrollMaxY2 = 0R
        Me.gphSubstrateResistance.ScrollMinX = 0R
        Me.gphSubstrateResistance.ScrollMinY = 0R
        Me.gphSubstrateResistance.ScrollMinY2 = 0R
        Me.gphSubstrateResistance.Size = New System.Drawing.Size(383, 315)
        Me.gphSubstrateResistance.TabIndex = 63
        Me.gphSubstrateResistance.UseExtendedPrintDialog = True
        '
        'gphPressure
        '
        Me.gphPressure.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gphPressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gphPressure.Location = New System.Drawing.Point(0, 0)
        Me.gphPressure.Margin = New System.Windows.Forms.Padding(4)
        Me.gphPressure.Name = "gphPressure"
        Me.gphPressure.ScrollGrace = 0R
        Me.gphPressure.ScrollMaxX = 0R
        Me.gphPressure.ScrollMaxY = 0R
        Me.gphPressure.ScrollMaxY2 = 0R
        Me.gphPressure.ScrollMinX = 0R
        Me.gphPressure.ScrollMinY = 0R
        Me.gphPressure.ScrollMinY2 = 0R
        Me.gphPressure.Size = New System.Drawing.Size(383, 315)
        Me.gphPressure.TabIndex = 62
        Me.gphPressure.UseExtendedPrintDialog = True
        '
        'gphWindowResistanceCurve
        '
        Me.gphWindowResistanceCurve.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gphWindowResistanceCurve.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gphWindowResistanceCurve.Location = New System.Drawing.Point(0, 0)
        Me.gphWindowResistanceCurve.Margin = New System.Windows.Forms.Padding(4)
        Me.gphWindowResistanceCurve.Name = "gphWindowResistanceCurve"
        Me.gphWindowResistanceCurve.ScrollGrace = 0R
        Me.gphWindowResistanceCurve.ScrollMaxX = 0R
        Me.gphWindowResistanceCurve.ScrollMaxY = 0R
        Me.gphWindowResistanceCurve.ScrollMaxY2 = 0R
        Me.gphWindowResistanceCurve.ScrollMinX = 0R
        Me.gphWindowResistanceCurve.ScrollMinY = 0R
        Me.gphWindowResistanceCurve.ScrollMinY2 = 0R
        Me.gphWindowResistanceCurve.Size = New System.Drawing.Size(383, 315)
        Me.gphWindowResistanceCurve.TabIndex = 43
        Me.gphWindowResistanceCurve.UseExtendedPrintDialog = True
        '
        'gphWindowHysteresis
        '
        Me.gphWindowHysteresis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gphWindowHysteresis.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gphWindowHysteresis.Location = New System.Drawing.Point(0, 0)
        Me.gphWindowHysteresis.Margin = New System.Windows.Forms.Padding(4)
        Me.gphWindowHysteresis.Name = "gphWindowHysteresis"
        Me.gphWindowHysteresis.ScrollGrace = 0R
        Me.gphWindowHysteresis.ScrollMaxX = 0R
        Me.gphWindowHysteresis.ScrollMaxY = 0R
        Me.gphWindowHysteresis.ScrollMaxY2 = 0R
        Me.gphWindowHysteresis.ScrollMinX = 0R
        Me.gphWindowHysteresis.ScrollMinY = 0R
        Me.gphWindowHysteresis.ScrollMinY2 = 0R
        Me.gphWindowHysteresis.Size = New System.Drawing.Size(383, 315)
        Me.gphWindowHysteresis.TabIndex = 44
        Me.gphWindowHysteresis.UseExtendedPrintDialog = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPressure, Me.ToolStripSeparator1, Me.tsbResistanceCurves, Me.tsbHysteresisLoops})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 315)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(383, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbPressure
        '
        Me.tsbPressure.Checked = True
        Me.tsbPressure.CheckOnClick = True
        Me.tsbPressure.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbPressure.Image = CType(resources.GetObject("tsbPressure.Image"), System.Drawing.Image)
        Me.tsbPressure.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPressure.Name = "tsbPressure"
        Me.tsbPressure.Size = New System.Drawing.Size(99, 22)
        Me.tsbPressure.Text = "Blast Pressure"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbResistanceCurves
        '
        Me.tsbResistanceCurves.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbWindowResistance, Me.tsbSubstrateResistance})
        Me.tsbResistanceCurves.Image = CType(resources.GetObject("tsbResistanceCurves.Image"), System.Drawing.Image)
        Me.tsbResistanceCurves.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbResistanceCurves.Name = "tsbResistanceCurves"
        Me.tsbResistanceCurves.Size = New System.Drawing.Size(130, 22)
        Me.tsbResistanceCurves.Text = "Resistance Curves"
        '
        'tsbWindowResistance
        '
        Me.tsbWindowResistance.Name = "tsbWindowResistance"
        Me.tsbWindowResistance.Size = New System.Drawing.Size(123, 22)
        Me.tsbWindowResistance.Text = "Window"
        '
        'tsbSubstrateResistance
        '
        Me.tsbSubstrateResistance.Name = "tsbSubstrateResistance"
        Me.tsbSubstrateResistance.Size = New System.Drawing.Size(123, 22)
        Me.tsbSubstrateResistance.Text = "Substrate"
        '
        'tsbHysteresisLoops
        '
        Me.tsbHysteresisLoops.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbWindowHysteresis, Me.tsbSubstrateHysteresis})
        Me.tsbHysteresisLoops.Image = CType(resources.GetObject("tsbHysteresisLoops.Image"), System.Drawing.Image)
        Me.tsbHysteresisLoops.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHysteresisLoops.Name = "tsbHysteresisLoops"
        Me.tsbHysteresisLoops.Size = New System.Drawing.Size(128, 22)
        Me.tsbHysteresisLoops.Text = "Hysteresis Curves"
        '
        'tsbWindowHysteresis
        '
        Me.tsbWindowHysteresis.Name = "tsbWindowHysteresis"
        Me.tsbWindowHysteresis.Size = New System.Drawing.Size(123, 22)
        Me.tsbWindowHysteresis.Text = "Window"
        '
        'tsbSubstrateHysteresis
        '
        Me.tsbSubstrateHysteresis.Name = "tsbSubstrateHysteresis"
        Me.tsbSubstrateHysteresis.Size = New System.Drawing.Size(123, 22)
        Me.tsbSubstrateHysteresis.Text = "Substrate"
        '
        'ctxTDOFProperties
        '
        Me.ctxTDOFProperties.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ctxTDOFProperties.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1, Me.ToolStripTextBox2})
        Me.ctxTDOFProperties.Name = "ctxTDOFProperties"
        Me.ctxTDOFProperties.Size = New System.Drawing.Size(161, 54)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 23)
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(100, 23)
        '
        'pnlAnchorPopup
        '
        Me.pnlAnchorPopup.BackColor = System.Drawing.Color.White
        Me.pnlAnchorPopup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAnchorPopup.Controls.Add(Me.tabAnchorResponse2)
        Me.pnlAnchorPopup.Controls.Add(Me.Label31)
        Me.pnlAnchorPopup.Controls.Add(Me.lblAnchorMessage)
        Me.pnlAnchorPopup.Controls.Add(Me.pbxAnchor)
        Me.pnlAnchorPopup.Controls.Add(Me.lblAnchorID)
        Me.pnlAnchorPopup.Location = New System.Drawing.Point(307, 47)
        Me.pnlAnchorPopup.Margin = New System.Windows.Forms.Padding(2)
        Me.pnlAnchorPopup.Name = "pnlAnchorPopup"
        Me.pnlAnchorPopup.Size = New System.Drawing.Size(312, 389)
        Me.pnlAnchorPopup.TabIndex = 42
        Me.pnlAnchorPopup.Visible = False
        '
        'tabAnchorResponse2
        '
        Me.tabAnchorResponse2.AllowDrop = True
        Me.tabAnchorResponse2.BackgroundColor = System.Drawing.Color.Transparent
        Me.tabAnchorResponse2.BackgroundHatcher.HatchType = System.Drawing.Drawing2D.HatchStyle.DashedVertical
        Me.tabAnchorResponse2.BorderColor = System.Drawing.Color.White
        Me.tabAnchorResponse2.Controls.Add(Me.TabPageEx1)
        Me.tabAnchorResponse2.Controls.Add(Me.TabPageEx2)
        Me.tabAnchorResponse2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAnchorResponse2.ImageList = Me.imglAnchor
        Me.tabAnchorResponse2.IsCaptionVisible = False
        Me.tabAnchorResponse2.IsDrawEdgeBorder = True
        Me.tabAnchorResponse2.ItemSize = New System.Drawing.Size(0, 26)
        Me.tabAnchorResponse2.Location = New System.Drawing.Point(4, 55)
        Me.tabAnchorResponse2.Name = "tabAnchorResponse2"
        Me.tabAnchorResponse2.SelectedIndex = 0
        Me.tabAnchorResponse2.Size = New System.Drawing.Size(300, 329)
        Me.tabAnchorResponse2.TabGradient.ColorEnd = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.tabAnchorResponse2.TabGradient.ColorStart = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.tabAnchorResponse2.TabGradient.GradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.tabAnchorResponse2.TabGradient.TabPageSelectedTextColor = System.Drawing.Color.White
        Me.tabAnchorResponse2.TabIndex = 5
        Me.tabAnchorResponse2.TabPageCloseIconColor = System.Drawing.Color.White
        Me.tabAnchorResponse2.TabStyles = KRBTabControl.KRBTabControl.TabStyle.IE
        Me.tabAnchorResponse2.UpDownStyle = KRBTabControl.KRBTabControl.UpDown32Style.Arrow
        '
        'TabPageEx1
        '
        Me.TabPageEx1.BackColor = System.Drawing.Color.White
        Me.TabPageEx1.Controls.Add(Me.lblPreBreakMessage)
        Me.TabPageEx1.Controls.Add(Me.lstvPreBreak)
        Me.TabPageEx1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPageEx1.ImageIndex = 2
        Me.TabPageEx1.IsClosable = False
        Me.TabPageEx1.Location = New System.Drawing.Point(5, 32)
        Me.TabPageEx1.Name = "TabPageEx1"
        Me.TabPageEx1.Size = New System.Drawing.Size(290, 292)
        Me.TabPageEx1.TabIndex = 0
        Me.TabPageEx1.Text = "Pre-Break"
        '
        'lblPreBreakMessage
        '
        Me.lblPreBreakMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblPreBreakMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreBreakMessage.ForeColor = System.Drawing.Color.Green
        Me.lblPreBreakMessage.Location = New System.Drawing.Point(38, 265)
        Me.lblPreBreakMessage.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPreBreakMessage.Name = "lblPreBreakMessage"
        Me.lblPreBreakMessage.Size = New System.Drawing.Size(217, 16)
        Me.lblPreBreakMessage.TabIndex = 19
        Me.lblPreBreakMessage.Text = "Pre-Break Message"
        Me.lblPreBreakMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstvPreBreak
        '
        Me.lstvPreBreak.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstvPreBreak.FullRowSelect = True
        Me.lstvPreBreak.GridLines = True
        Me.lstvPreBreak.Location = New System.Drawing.Point(3, 3)
        Me.lstvPreBreak.MultiSelect = False
        Me.lstvPreBreak.Name = "lstvPreBreak"
        Me.lstvPreBreak.Size = New System.Drawing.Size(284, 286)
        Me.lstvPreBreak.TabIndex = 3
        Me.lstvPreBreak.UseCompatibleStateImageBehavior = False
        Me.lstvPreBreak.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Property"
        Me.ColumnHeader1.Width = 110
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Inbound"
        Me.ColumnHeader2.Width = 82
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Rebound"
        Me.ColumnHeader3.Width = 82
        '
        'TabPageEx2
        '
        Me.TabPageEx2.BackColor = System.Drawing.Color.White
        Me.TabPageEx2.Controls.Add(Me.lblPostBreakMessage)
        Me.TabPageEx2.Controls.Add(Me.lstvPostBreak)
        Me.TabPageEx2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPageEx2.ImageIndex = 2
        Me.TabPageEx2.IsClosable = False
        Me.TabPageEx2.Location = New System.Drawing.Point(5, 32)
        Me.TabPageEx2.Name = "TabPageEx2"
        Me.TabPageEx2.Size = New System.Drawing.Size(290, 292)
        Me.TabPageEx2.TabIndex = 1
        Me.TabPageEx2.Text = "Post-Break"
        '
        'lblPostBreakMessage
        '
        Me.lblPostBreakMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostBreakMessage.ForeColor = System.Drawing.Color.Green
        Me.lblPostBreakMessage.Location = New System.Drawing.Point(13, 260)
        Me.lblPostBreakMessage.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPostBreakMessage.Name = "lblPostBreakMessage"
        Me.lblPostBreakMessage.Size = New System.Drawing.Size(258, 26)
        Me.lblPostBreakMessage.TabIndex = 38
        Me.lblPostBreakMessage.Text = "Post-Break Message"
        Me.lblPostBreakMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstvPostBreak
        '
        Me.lstvPostBreak.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lstvPostBreak.FullRowSelect = True
        Me.lstvPostBreak.GridLines = True
        Me.lstvPostBreak.Location = New System.Drawing.Point(3, 3)
        Me.lstvPostBreak.MultiSelect = False
        Me.lstvPostBreak.Name = "lstvPostBreak"
        Me.lstvPostBreak.Size = New System.Drawing.Size(284, 286)
        Me.lstvPostBreak.TabIndex = 4
        Me.lstvPostBreak.UseCompatibleStateImageBehavior = False
        Me.lstvPostBreak.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Property"
        Me.ColumnHeader4.Width = 110
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Inbound"
        Me.ColumnHeader5.Width = 82
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Rebound"
        Me.ColumnHeader6.Width = 82
        '
        'imglAnchor
        '
        Me.imglAnchor.ImageStream = CType(resources.GetObject("imglAnchor.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglAnchor.TransparentColor = System.Drawing.Color.Transparent
        Me.imglAnchor.Images.SetKeyName(0, "nogood.png")
        Me.imglAnchor.Images.SetKeyName(1, "OK.png")
        Me.imglAnchor.Images.SetKeyName(2, "017.png")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(38, 3)
        Me.Label31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(186, 15)
        Me.Label31.TabIndex = 4
        Me.Label31.Text = "Detailed Anchor Information"
        '
        'lblAnchorMessage
        '
        Me.lblAnchorMessage.AutoSize = True
        Me.lblAnchorMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnchorMessage.ForeColor = System.Drawing.Color.Green
        Me.lblAnchorMessage.Location = New System.Drawing.Point(5, 40)
        Me.lblAnchorMessage.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAnchorMessage.Name = "lblAnchorMessage"
        Me.lblAnchorMessage.Size = New System.Drawing.Size(141, 13)
        Me.lblAnchorMessage.TabIndex = 2
        Me.lblAnchorMessage.Text = "Anchor design message"
        '
        'pbxAnchor
        '
        Me.pbxAnchor.Image = CType(resources.GetObject("pbxAnchor.Image"), System.Drawing.Image)
        Me.pbxAnchor.Location = New System.Drawing.Point(4, 5)
        Me.pbxAnchor.Margin = New System.Windows.Forms.Padding(2)
        Me.pbxAnchor.Name = "pbxAnchor"
        Me.pbxAnchor.Size = New System.Drawing.Size(32, 32)
        Me.pbxAnchor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxAnchor.TabIndex = 1
        Me.pbxAnchor.TabStop = False
        '
        'lblAnchorID
        '
        Me.lblAnchorID.AutoSize = True
        Me.lblAnchorID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnchorID.Location = New System.Drawing.Point(40, 21)
        Me.lblAnchorID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAnchorID.Name = "lblAnchorID"
        Me.lblAnchorID.Size = New System.Drawing.Size(87, 15)
        Me.lblAnchorID.TabIndex = 0
        Me.lblAnchorID.Text = "Side Anchor: X"
        '
        'stsMain
        '
        Me.stsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssUnits, Me.ToolStripStatusLabel5, Me.ToolStripDropDownButton1, Me.ToolStripStatusLabel2, Me.tssVersion, Me.ToolStripStatusLabel3, Me.tssStatus, Me.ToolStripStatusLabel1, Me.tsdUnits})
        Me.stsMain.Location = New System.Drawing.Point(0, 707)
        Me.stsMain.Name = "stsMain"
        Me.stsMain.Size = New System.Drawing.Size(1084, 22)
        Me.stsMain.TabIndex = 39
        Me.stsMain.Text = "StatusStrip1"
        '
        'tssUnits
        '
        Me.tssUnits.BackColor = System.Drawing.SystemColors.Control
        Me.tssUnits.Name = "tssUnits"
        Me.tssUnits.Size = New System.Drawing.Size(259, 17)
        Me.tssUnits.Text = "BRADS - Blast Resistant Anchor Design Software"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(28, 17)
        Me.ToolStripStatusLabel5.Text = "       "
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewHelpToolStripMenuItem, Me.TechnicalManualToolStripMenuItem, Me.TutorialVideoToolStripMenuItem, Me.ToolStripSeparator8, Me.ToolStripMenuItem2, Me.ReportABugToolStripMenuItem, Me.ContactFenlarenToolStripMenuItem, Me.AboutBPCToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(166, 20)
        Me.ToolStripDropDownButton1.Text = "Want more information?"
        '
        'ViewHelpToolStripMenuItem
        '
        Me.ViewHelpToolStripMenuItem.Image = CType(resources.GetObject("ViewHelpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ViewHelpToolStripMenuItem.Name = "ViewHelpToolStripMenuItem"
        Me.ViewHelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ViewHelpToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ViewHelpToolStripMenuItem.Text = "View Help"
        '
        'TechnicalManualToolStripMenuItem
        '
        Me.TechnicalManualToolStripMenuItem.Image = CType(resources.GetObject("TechnicalManualToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TechnicalManualToolStripMenuItem.Name = "TechnicalManualToolStripMenuItem"
        Me.TechnicalManualToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.TechnicalManualToolStripMenuItem.Text = "Technical Manual"
        '
        'TutorialVideoToolStripMenuItem
        '
        Me.TutorialVideoToolStripMenuItem.Image = CType(resources.GetObject("TutorialVideoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TutorialVideoToolStripMenuItem.Name = "TutorialVideoToolStripMenuItem"
        Me.TutorialVideoToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.TutorialVideoToolStripMenuItem.Text = "Tutorial video"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(174, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(177, 22)
        Me.ToolStripMenuItem2.Text = "Contact Developers"
        '
        'ReportABugToolStripMenuItem
        '
        Me.ReportABugToolStripMenuItem.Image = CType(resources.GetObject("ReportABugToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReportABugToolStripMenuItem.Name = "ReportABugToolStripMenuItem"
        Me.ReportABugToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ReportABugToolStripMenuItem.Text = "Report a bug"
        '
        'ContactFenlarenToolStripMenuItem
        '
        Me.ContactFenlarenToolStripMenuItem.Name = "ContactFenlarenToolStripMenuItem"
        Me.ContactFenlarenToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ContactFenlarenToolStripMenuItem.Text = "Visit Website"
        '
        'AboutBPCToolStripMenuItem
        '
        Me.AboutBPCToolStripMenuItem.Image = CType(resources.GetObject("AboutBPCToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutBPCToolStripMenuItem.Name = "AboutBPCToolStripMenuItem"
        Me.AboutBPCToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.AboutBPCToolStripMenuItem.Text = "About"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(418, 17)
        Me.ToolStripStatusLabel2.Spring = True
        '
        'tssVersion
        '
        Me.tssVersion.BackColor = System.Drawing.Color.Transparent
        Me.tssVersion.IsLink = True
        Me.tssVersion.Name = "tssVersion"
        Me.tssVersion.Size = New System.Drawing.Size(72, 17)
        Me.tssVersion.Text = "New Version"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(28, 17)
        Me.ToolStripStatusLabel3.Text = "       "
        '
        'tssStatus
        '
        Me.tssStatus.BackColor = System.Drawing.SystemColors.Control
        Me.tssStatus.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tssStatus.Name = "tssStatus"
        Me.tssStatus.Size = New System.Drawing.Size(70, 17)
        Me.tssStatus.Text = "Status Label"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(28, 17)
        Me.ToolStripStatusLabel1.Text = "       "
        '
        'tsdUnits
        '
        Me.tsdUnits.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MetricToolStripMenuItem, Me.USCustomaryToolStripMenuItem})
        Me.tsdUnits.Image = CType(resources.GetObject("tsdUnits.Image"), System.Drawing.Image)
        Me.tsdUnits.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsdUnits.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdUnits.Name = "tsdUnits"
        Me.tsdUnits.Size = New System.Drawing.Size(63, 20)
        Me.tsdUnits.Text = "Units"
        Me.tsdUnits.Visible = False
        '
        'MetricToolStripMenuItem
        '
        Me.MetricToolStripMenuItem.Name = "MetricToolStripMenuItem"
        Me.MetricToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.MetricToolStripMenuItem.Text = "Metric"
        '
        'USCustomaryToolStripMenuItem
        '
        Me.USCustomaryToolStripMenuItem.Name = "USCustomaryToolStripMenuItem"
        Me.USCustomaryToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.USCustomaryToolStripMenuItem.Text = "US Customary"
        '
        'imglMain
        '
        Me.imglMain.ImageStream = CType(resources.GetObject("imglMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglMain.TransparentColor = System.Drawing.Color.Transparent
        Me.imglMain.Images.SetKeyName(0, "no analysis run.png")
        Me.imglMain.Images.SetKeyName(1, "not ok.png")
        Me.imglMain.Images.SetKeyName(2, "ok with information.png")
        Me.imglMain.Images.SetKeyName(3, "ok.png")
        Me.imglMain.Images.SetKeyName(4, "")
        Me.imglMain.Images.SetKeyName(5, "Save.png")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 101)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(229, 13)
        Me.Label9.TabIndex = 10
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNewAnalysis, Me.tsbOpen, Me.tsbSave, Me.tsbSaveAs, Me.ToolStripSeparator3, Me.tsbDatabase, Me.ToolStripSeparator4, Me.tsbRunAnchorDesign, Me.ToolStripSeparator6, Me.tsbHelp, Me.ToolStripSeparator7, Me.tsbTutorialVideo})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1084, 25)
        Me.ToolStrip2.TabIndex = 43
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'tsbNewAnalysis
        '
        Me.tsbNewAnalysis.Image = CType(resources.GetObject("tsbNewAnalysis.Image"), System.Drawing.Image)
        Me.tsbNewAnalysis.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewAnalysis.Name = "tsbNewAnalysis"
        Me.tsbNewAnalysis.Size = New System.Drawing.Size(97, 22)
        Me.tsbNewAnalysis.Text = "New Analysis"
        '
        'tsbOpen
        '
        Me.tsbOpen.Enabled = False
        Me.tsbOpen.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(56, 22)
        Me.tsbOpen.Text = "Open"
        '
        'tsbSave
        '
        Me.tsbSave.Enabled = False
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(51, 22)
        Me.tsbSave.Text = "Save"
        '
        'tsbSaveAs
        '
        Me.tsbSaveAs.Enabled = False
        Me.tsbSaveAs.Image = CType(resources.GetObject("tsbSaveAs.Image"), System.Drawing.Image)
        Me.tsbSaveAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveAs.Name = "tsbSaveAs"
        Me.tsbSaveAs.Size = New System.Drawing.Size(76, 22)
        Me.tsbSaveAs.Text = "Save As..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbDatabase
        '
        Me.tsbDatabase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModifyTheDatabaseToolStripMenuItem, Me.ToolStripSeparator5, Me.AddNewWindowToolStripMenuItem, Me.ImportFromWingardToolStripMenuItem})
        Me.tsbDatabase.Image = CType(resources.GetObject("tsbDatabase.Image"), System.Drawing.Image)
        Me.tsbDatabase.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDatabase.Name = "tsbDatabase"
        Me.tsbDatabase.Size = New System.Drawing.Size(134, 22)
        Me.tsbDatabase.Text = "Window Database"
        '
        'ModifyTheDatabaseToolStripMenuItem
        '
        Me.ModifyTheDatabaseToolStripMenuItem.Image = CType(resources.GetObject("ModifyTheDatabaseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ModifyTheDatabaseToolStripMenuItem.Name = "ModifyTheDatabaseToolStripMenuItem"
        Me.ModifyTheDatabaseToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ModifyTheDatabaseToolStripMenuItem.Text = "Modify the database"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(184, 6)
        '
        'AddNewWindowToolStripMenuItem
        '
        Me.AddNewWindowToolStripMenuItem.Image = CType(resources.GetObject("AddNewWindowToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddNewWindowToolStripMenuItem.Name = "AddNewWindowToolStripMenuItem"
        Me.AddNewWindowToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.AddNewWindowToolStripMenuItem.Text = "Add new window"
        '
        'ImportFromWingardToolStripMenuItem
        '
        Me.ImportFromWingardToolStripMenuItem.Image = CType(resources.GetObject("ImportFromWingardToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportFromWingardToolStripMenuItem.Name = "ImportFromWingardToolStripMenuItem"
        Me.ImportFromWingardToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ImportFromWingardToolStripMenuItem.Text = "Import from Wingard"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbRunAnchorDesign
        '
        Me.tsbRunAnchorDesign.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tsbRunAnchorDesign.Image = CType(resources.GetObject("tsbRunAnchorDesign.Image"), System.Drawing.Image)
        Me.tsbRunAnchorDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRunAnchorDesign.Name = "tsbRunAnchorDesign"
        Me.tsbRunAnchorDesign.Size = New System.Drawing.Size(177, 22)
        Me.tsbRunAnchorDesign.Text = "Conduct Anchor Design (F5)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tsbHelp
        '
        Me.tsbHelp.Image = CType(resources.GetObject("tsbHelp.Image"), System.Drawing.Image)
        Me.tsbHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHelp.Name = "tsbHelp"
        Me.tsbHelp.Size = New System.Drawing.Size(52, 22)
        Me.tsbHelp.Text = "Help"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tsbTutorialVideo
        '
        Me.tsbTutorialVideo.Image = CType(resources.GetObject("tsbTutorialVideo.Image"), System.Drawing.Image)
        Me.tsbTutorialVideo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTutorialVideo.Name = "tsbTutorialVideo"
        Me.tsbTutorialVideo.Size = New System.Drawing.Size(125, 22)
        Me.tsbTutorialVideo.Text = "View tutorial video"
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(152, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(67, 79)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Import from Wingard"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'imglFrameRigidity
        '
        Me.imglFrameRigidity.ImageStream = CType(resources.GetObject("imglFrameRigidity.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglFrameRigidity.TransparentColor = System.Drawing.Color.Transparent
        Me.imglFrameRigidity.Images.SetKeyName(0, "rigid.png")
        Me.imglFrameRigidity.Images.SetKeyName(1, "semirigid.png")
        Me.imglFrameRigidity.Images.SetKeyName(2, "flexible.png")
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1084, 729)
        Me.Controls.Add(Me.pnlAnchorPopup)
        Me.Controls.Add(Me.nvbMain)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.stsMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MinimumSize = New System.Drawing.Size(785, 507)
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BRADS - Blast Resistant Window Anchor Design Software"
        Me.nvbMain.ResumeLayout(False)
        Me.navibandInfo.ClientArea.ResumeLayout(False)
        Me.navibandInfo.ResumeLayout(False)
        CType(Me.NaviGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NaviGroup6.ResumeLayout(False)
        Me.NaviGroup6.PerformLayout()
        Me.navibandWindowProperties.ClientArea.ResumeLayout(False)
        Me.navibandWindowProperties.ResumeLayout(False)
        CType(Me.NaviGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NaviGroup2.ResumeLayout(False)
        Me.NaviGroup2.PerformLayout()
        CType(Me.NaviGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NaviGroup1.ResumeLayout(False)
        Me.NaviGroup1.PerformLayout()
        Me.navibandSubstrateProperties.ClientArea.ResumeLayout(False)
        Me.navibandSubstrateProperties.ResumeLayout(False)
        CType(Me.NaviGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NaviGroup8.ResumeLayout(False)
        Me.NaviGroup8.PerformLayout()
        CType(Me.NaviGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NaviGroup3.ResumeLayout(False)
        Me.NaviGroup3.PerformLayout()
        Me.pnlCustomSubstrate.ResumeLayout(False)
        Me.pnlCustomSubstrate.PerformLayout()
        Me.pnlPredefinedSubstrate.ResumeLayout(False)
        Me.pnlPredefinedSubstrate.PerformLayout()
        CType(Me.trkbFixity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navibandDynamicAnalysis.ClientArea.ResumeLayout(False)
        Me.navibandDynamicAnalysis.ResumeLayout(False)
        CType(Me.NaviGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NaviGroup5.ResumeLayout(False)
        Me.NaviGroup5.PerformLayout()
        CType(Me.NaviGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NaviGroup4.ResumeLayout(False)
        Me.panelBlastParameters.ResumeLayout(False)
        Me.panelBlastParameters.PerformLayout()
        CType(Me.grdCustomPr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxDGV.ResumeLayout(False)
        Me.panelChargeWeightStandoff.ResumeLayout(False)
        Me.panelChargeWeightStandoff.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.navibandAnchorAnalysis.ClientArea.ResumeLayout(False)
        Me.navibandAnchorAnalysis.ResumeLayout(False)
        CType(Me.NaviGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NaviGroup7.ResumeLayout(False)
        Me.NaviGroup7.PerformLayout()
        CType(Me.pbxFrameRigidity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NaviGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NaviGroup9.ResumeLayout(False)
        Me.NaviGroup9.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkbAnchorEndFixity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NaviGroup13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NaviGroup13.ResumeLayout(False)
        Me.NaviGroup13.PerformLayout()
        CType(Me.NaviGroup12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NaviGroup12.ResumeLayout(False)
        Me.NaviGroup12.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ctxTDOFProperties.ResumeLayout(False)
        Me.ctxTDOFProperties.PerformLayout()
        Me.pnlAnchorPopup.ResumeLayout(False)
        Me.pnlAnchorPopup.PerformLayout()
        Me.tabAnchorResponse2.ResumeLayout(False)
        Me.TabPageEx1.ResumeLayout(False)
        Me.TabPageEx2.ResumeLayout(False)
        CType(Me.pbxAnchor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stsMain.ResumeLayout(False)
        Me.stsMain.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
