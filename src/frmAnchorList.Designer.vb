<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnchorList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lstvMain = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.gphMain = New ZedGraph.ZedGraphControl()
        Me.lstvAnchor = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout()
        '
        'lstvMain
        '
        Me.lstvMain.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstvMain.Location = New System.Drawing.Point(12, 12)
        Me.lstvMain.Name = "lstvMain"
        Me.lstvMain.Size = New System.Drawing.Size(455, 328)
        Me.lstvMain.TabIndex = 0
        Me.lstvMain.UseCompatibleStateImageBehavior = False
        Me.lstvMain.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = " position (mm)"
        Me.ColumnHeader1.Width = 104
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "R (unity X Ri)"
        Me.ColumnHeader2.Width = 152
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Area_i (unity X Ri)"
        Me.ColumnHeader3.Width = 151
        '
        'gphMain
        '
        Me.gphMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gphMain.Location = New System.Drawing.Point(611, 5)
        Me.gphMain.Margin = New System.Windows.Forms.Padding(4)
        Me.gphMain.Name = "gphMain"
        Me.gphMain.ScrollGrace = 0R
        Me.gphMain.ScrollMaxX = 0R
        Me.gphMain.ScrollMaxY = 0R
        Me.gphMain.ScrollMaxY2 = 0R
        Me.gphMain.ScrollMinX = 0R
        Me.gphMain.ScrollMinY = 0R
        Me.gphMain.ScrollMinY2 = 0R
        Me.gphMain.Size = New System.Drawing.Size(441, 335)
        Me.gphMain.TabIndex = 44
        Me.gphMain.UseExtendedPrintDialog = True
        '
        'lstvAnchor
        '
        Me.lstvAnchor.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lstvAnchor.Location = New System.Drawing.Point(15, 350)
        Me.lstvAnchor.Name = "lstvAnchor"
        Me.lstvAnchor.Size = New System.Drawing.Size(451, 222)
        Me.lstvAnchor.TabIndex = 45
        Me.lstvAnchor.UseCompatibleStateImageBehavior = False
        Me.lstvAnchor.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Anchor #"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Normalized % of R"
        Me.ColumnHeader5.Width = 126
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(562, 405)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(143, 81)
        Me.Button1.TabIndex = 46
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Position (mm)"
        '
        'frmAnchorList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1065, 604)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lstvAnchor)
        Me.Controls.Add(Me.gphMain)
        Me.Controls.Add(Me.lstvMain)
        Me.Name = "frmAnchorList"
        Me.Text = "frmAnchorList"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lstvMain As System.Windows.Forms.ListView
    Friend WithEvents gphMain As ZedGraph.ZedGraphControl
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents lstvAnchor As ListView
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents Button1 As Button
    Friend WithEvents ColumnHeader6 As ColumnHeader
End Class
