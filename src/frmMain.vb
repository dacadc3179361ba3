<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label31 As Label
    Friend WithEvents lblPreBreakMessage As Label
    Friend WithEvents lblPostBreakMessage As Label
    Friend WithEvents pbxFrameRigidity As PictureBox
    Friend WithEvents imglFrameRigidity As ImageList
    Friend WithEvents tssVersion As ToolStripStatusLabel
    Friend WithEvents pnlPredefinedSubstrate As Panel
    Friend WithEvents pnlCustomSubstrate As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents txtDampingRatioCustom As TextBox
    Friend WithEvents txtkLMe As TextBox
    Friend WithEvents txtYieldDisplacement As TextBox
    Friend WithEvents txtNetLoadedArea As TextBox
    Friend WithEvents txtTotalMass As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents tsbTutorialVideo As ToolStripButton
    Friend WithEvents TutorialVideoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ToolStrip3 As ToolStrip
    Friend WithEvents tsbDisplacementTimeHistories As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents tsbDynamicReactions As ToolStripButton
    Friend WithEvents gphDisplacementTimeHistories As ZedGraph.ZedGraphControl
    Friend WithEvents gphDynamicReactions As ZedGraph.ZedGraphControl
    Friend WithEvents tabAnchorResponse2 As KRBTabControl.KRBTabControl
    Friend WithEvents TabPageEx1 As KRBTabControl.TabPageEx
    Friend WithEvents TabPageEx2 As KRBTabControl.TabPageEx
    Friend WithEvents lstvPreBreak As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents lstvPostBreak As ListView
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents Label15 As Label
    Friend WithEvents txtkLMp As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents txtYieldResistance As TextBox
    Friend WithEvents tsbResistanceCurves As ToolStripDropDownButton
    Friend WithEvents tsbWindowResistance As ToolStripMenuItem
    Friend WithEvents tsbSubstrateResistance As ToolStripMenuItem
    Friend WithEvents tsbHysteresisLoops As ToolStripDropDownButton
    Friend WithEvents tsbWindowHysteresis As ToolStripMenuItem
    Friend WithEvents tsbSubstrateHysteresis As ToolStripMenuItem
    Friend WithEvents gphSubstrateHysteresis As ZedGraph.ZedGraphControl
    Friend WithEvents gphSubstrateResistance As ZedGraph.ZedGraphControl
    Friend WithEvents TechnicalManualToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents webMain As WebBrowser
    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents ReportABugToolStripMenuItem As ToolStripMenuItem

End Class
