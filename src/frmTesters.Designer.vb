<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTesters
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtAR = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtdm = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtThickness = New System.Windows.Forms.TextBox()
        Me.lblVRA = New System.Windows.Forms.Label()
        Me.lblVFA = New System.Windows.Forms.Label()
        Me.lblVFB = New System.Windows.Forms.Label()
        Me.lblVRB = New System.Windows.Forms.Label()
        Me.lblOutVFB = New System.Windows.Forms.Label()
        Me.lblOutVRB = New System.Windows.Forms.Label()
        Me.lblOutVFA = New System.Windows.Forms.Label()
        Me.lblOutVRA = New System.Windows.Forms.Label()
        Me.lblOutNearestAR = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblOutND = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblOutSumB = New System.Windows.Forms.Label()
        Me.lblOutSumA = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(77, 95)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(119, 36)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Get Dynamic Reaction"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtAR
        '
        Me.txtAR.Location = New System.Drawing.Point(77, 149)
        Me.txtAR.Name = "txtAR"
        Me.txtAR.Size = New System.Drawing.Size(94, 20)
        Me.txtAR.TabIndex = 1
        Me.txtAR.Text = "0.9"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(43, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "AR="
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(43, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "dm="
        '
        'txtdm
        '
        Me.txtdm.Location = New System.Drawing.Point(77, 175)
        Me.txtdm.Name = "txtdm"
        Me.txtdm.Size = New System.Drawing.Size(94, 20)
        Me.txtdm.TabIndex = 3
        Me.txtdm.Text = "25"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(43, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "t="
        '
        'txtThickness
        '
        Me.txtThickness.Location = New System.Drawing.Point(77, 201)
        Me.txtThickness.Name = "txtThickness"
        Me.txtThickness.Size = New System.Drawing.Size(94, 20)
        Me.txtThickness.TabIndex = 5
        Me.txtThickness.Text = "5"
        '
        'lblVRA
        '
        Me.lblVRA.AutoSize = True
        Me.lblVRA.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVRA.Location = New System.Drawing.Point(244, 274)
        Me.lblVRA.Name = "lblVRA"
        Me.lblVRA.Size = New System.Drawing.Size(63, 24)
        Me.lblVRA.TabIndex = 7
        Me.lblVRA.Text = "V_RA"
        '
        'lblVFA
        '
        Me.lblVFA.AutoSize = True
        Me.lblVFA.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVFA.Location = New System.Drawing.Point(244, 307)
        Me.lblVFA.Name = "lblVFA"
        Me.lblVFA.Size = New System.Drawing.Size(62, 24)
        Me.lblVFA.TabIndex = 8
        Me.lblVFA.Text = "V_FA"
        '
        'lblVFB
        '
        Me.lblVFB.AutoSize = True
        Me.lblVFB.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVFB.Location = New System.Drawing.Point(485, 307)
        Me.lblVFB.Name = "lblVFB"
        Me.lblVFB.Size = New System.Drawing.Size(61, 24)
        Me.lblVFB.TabIndex = 10
        Me.lblVFB.Text = "V_FB"
        '
        'lblVRB
        '
        Me.lblVRB.AutoSize = True
        Me.lblVRB.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVRB.Location = New System.Drawing.Point(485, 274)
        Me.lblVRB.Name = "lblVRB"
        Me.lblVRB.Size = New System.Drawing.Size(62, 24)
        Me.lblVRB.TabIndex = 9
        Me.lblVRB.Text = "V_RB"
        '
        'lblOutVFB
        '
        Me.lblOutVFB.AutoSize = True
        Me.lblOutVFB.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutVFB.Location = New System.Drawing.Point(583, 307)
        Me.lblOutVFB.Name = "lblOutVFB"
        Me.lblOutVFB.Size = New System.Drawing.Size(66, 24)
        Me.lblOutVFB.TabIndex = 14
        Me.lblOutVFB.Text = "Label4"
        '
        'lblOutVRB
        '
        Me.lblOutVRB.AutoSize = True
        Me.lblOutVRB.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutVRB.Location = New System.Drawing.Point(583, 274)
        Me.lblOutVRB.Name = "lblOutVRB"
        Me.lblOutVRB.Size = New System.Drawing.Size(66, 24)
        Me.lblOutVRB.TabIndex = 13
        Me.lblOutVRB.Text = "Label4"
        '
        'lblOutVFA
        '
        Me.lblOutVFA.AutoSize = True
        Me.lblOutVFA.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutVFA.Location = New System.Drawing.Point(342, 307)
        Me.lblOutVFA.Name = "lblOutVFA"
        Me.lblOutVFA.Size = New System.Drawing.Size(66, 24)
        Me.lblOutVFA.TabIndex = 12
        Me.lblOutVFA.Text = "Label4"
        '
        'lblOutVRA
        '
        Me.lblOutVRA.AutoSize = True
        Me.lblOutVRA.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutVRA.Location = New System.Drawing.Point(342, 274)
        Me.lblOutVRA.Name = "lblOutVRA"
        Me.lblOutVRA.Size = New System.Drawing.Size(66, 24)
        Me.lblOutVRA.TabIndex = 11
        Me.lblOutVRA.Text = "Label4"
        '
        'lblOutNearestAR
        '
        Me.lblOutNearestAR.AutoSize = True
        Me.lblOutNearestAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutNearestAR.Location = New System.Drawing.Point(366, 204)
        Me.lblOutNearestAR.Name = "lblOutNearestAR"
        Me.lblOutNearestAR.Size = New System.Drawing.Size(66, 24)
        Me.lblOutNearestAR.TabIndex = 16
        Me.lblOutNearestAR.Text = "Label4"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(244, 204)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 24)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Nearest AR"
        '
        'lblOutND
        '
        Me.lblOutND.AutoSize = True
        Me.lblOutND.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutND.Location = New System.Drawing.Point(366, 233)
        Me.lblOutND.Name = "lblOutND"
        Me.lblOutND.Size = New System.Drawing.Size(66, 24)
        Me.lblOutND.TabIndex = 18
        Me.lblOutND.Text = "Label4"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(296, 233)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 24)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "ND="
        '
        'lblOutSumB
        '
        Me.lblOutSumB.AutoSize = True
        Me.lblOutSumB.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutSumB.Location = New System.Drawing.Point(583, 342)
        Me.lblOutSumB.Name = "lblOutSumB"
        Me.lblOutSumB.Size = New System.Drawing.Size(66, 24)
        Me.lblOutSumB.TabIndex = 22
        Me.lblOutSumB.Text = "Label4"
        '
        'lblOutSumA
        '
        Me.lblOutSumA.AutoSize = True
        Me.lblOutSumA.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutSumA.Location = New System.Drawing.Point(342, 342)
        Me.lblOutSumA.Name = "lblOutSumA"
        Me.lblOutSumA.Size = New System.Drawing.Size(66, 24)
        Me.lblOutSumA.TabIndex = 21
        Me.lblOutSumA.Text = "Label4"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(485, 342)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 24)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Sum B"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(244, 342)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 24)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Sum A"
        '
        'frmTesters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 459)
        Me.Controls.Add(Me.lblOutSumB)
        Me.Controls.Add(Me.lblOutSumA)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblOutND)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblOutNearestAR)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblOutVFB)
        Me.Controls.Add(Me.lblOutVRB)
        Me.Controls.Add(Me.lblOutVFA)
        Me.Controls.Add(Me.lblOutVRA)
        Me.Controls.Add(Me.lblVFB)
        Me.Controls.Add(Me.lblVRB)
        Me.Controls.Add(Me.lblVFA)
        Me.Controls.Add(Me.lblVRA)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtThickness)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtdm)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtAR)
        Me.Controls.Add(Me.Button1)
        Me.Name = "frmTesters"
        Me.Text = "frmTesters"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents txtAR As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtdm As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtThickness As TextBox
    Friend WithEvents lblVRA As Label
    Friend WithEvents lblVFA As Label
    Friend WithEvents lblVFB As Label
    Friend WithEvents lblVRB As Label
    Friend WithEvents lblOutVFB As Label
    Friend WithEvents lblOutVRB As Label
    Friend WithEvents lblOutVFA As Label
    Friend WithEvents lblOutVRA As Label
    Friend WithEvents lblOutNearestAR As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lblOutND As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblOutSumB As Label
    Friend WithEvents lblOutSumA As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
End Class
