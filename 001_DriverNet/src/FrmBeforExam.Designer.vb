<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBeforExam
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabMemo = New System.Windows.Forms.Label
        Me.LabMain = New System.Windows.Forms.Label
        Me.LabRule = New System.Windows.Forms.Label
        Me.BtStart = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.LabMemo)
        Me.Panel1.Controls.Add(Me.LabMain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(792, 78)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(14, 70)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(766, 1)
        Me.Panel2.TabIndex = 2
        '
        'LabMemo
        '
        Me.LabMemo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabMemo.Location = New System.Drawing.Point(12, 46)
        Me.LabMemo.Name = "LabMemo"
        Me.LabMemo.Size = New System.Drawing.Size(766, 18)
        Me.LabMemo.TabIndex = 1
        Me.LabMemo.Text = "考试说明"
        '
        'LabMain
        '
        Me.LabMain.AutoSize = True
        Me.LabMain.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabMain.Location = New System.Drawing.Point(10, 9)
        Me.LabMain.Name = "LabMain"
        Me.LabMain.Size = New System.Drawing.Size(110, 24)
        Me.LabMain.TabIndex = 0
        Me.LabMain.Text = "模拟考试"
        '
        'LabRule
        '
        Me.LabRule.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabRule.Location = New System.Drawing.Point(40, 110)
        Me.LabRule.Name = "LabRule"
        Me.LabRule.Size = New System.Drawing.Size(600, 150)
        Me.LabRule.TabIndex = 1
        Me.LabRule.Text = "考试规则:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "    1. 本次模拟考试共 100 道题。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "    2. 考试时间 45 分钟,时间到系统自动交卷。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "    3. 答对 90 道题及以上为合格。"
        '
        'BtStart
        '
        Me.BtStart.Location = New System.Drawing.Point(44, 280)
        Me.BtStart.Name = "BtStart"
        Me.BtStart.Size = New System.Drawing.Size(120, 32)
        Me.BtStart.TabIndex = 2
        Me.BtStart.Text = "开始考试"
        Me.BtStart.UseVisualStyleBackColor = True
        '
        'FrmBeforExam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.BtStart)
        Me.Controls.Add(Me.LabRule)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmBeforExam"
        Me.Text = "模拟考试"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabMemo As System.Windows.Forms.Label
    Friend WithEvents LabMain As System.Windows.Forms.Label
    Friend WithEvents LabRule As System.Windows.Forms.Label
    Friend WithEvents BtStart As System.Windows.Forms.Button
End Class
