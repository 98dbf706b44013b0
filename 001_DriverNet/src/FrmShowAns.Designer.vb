<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmShowAns
    Inherits FrmBase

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
        Me.PanelWebrower = New System.Windows.Forms.Panel
        Me.Referrence = New System.Windows.Forms.WebBrowser
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.PanelAnswer = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.LabAns3 = New System.Windows.Forms.LinkLabel
        Me.LabAns2 = New System.Windows.Forms.LinkLabel
        Me.LabAns1 = New System.Windows.Forms.LinkLabel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ChkReferrence = New System.Windows.Forms.CheckBox
        Me.LabAns = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabC = New System.Windows.Forms.Label
        Me.LabB = New System.Windows.Forms.Label
        Me.LabA = New System.Windows.Forms.Label
        Me.LabQuestion = New System.Windows.Forms.Label
        Me.PanelWebrower.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelAnswer.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelWebrower
        '
        Me.PanelWebrower.Controls.Add(Me.Referrence)
        Me.PanelWebrower.Controls.Add(Me.Panel3)
        Me.PanelWebrower.Location = New System.Drawing.Point(3, 270)
        Me.PanelWebrower.Name = "PanelWebrower"
        Me.PanelWebrower.Size = New System.Drawing.Size(796, 330)
        Me.PanelWebrower.TabIndex = 15
        '
        'Referrence
        '
        Me.Referrence.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Referrence.Location = New System.Drawing.Point(0, 27)
        Me.Referrence.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Referrence.Name = "Referrence"
        Me.Referrence.Size = New System.Drawing.Size(796, 303)
        Me.Referrence.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(796, 27)
        Me.Panel3.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 27)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "解题参考信息"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelAnswer
        '
        Me.PanelAnswer.BackColor = System.Drawing.Color.White
        Me.PanelAnswer.Controls.Add(Me.PictureBox3)
        Me.PanelAnswer.Controls.Add(Me.LabAns3)
        Me.PanelAnswer.Controls.Add(Me.LabAns2)
        Me.PanelAnswer.Controls.Add(Me.LabAns1)
        Me.PanelAnswer.Controls.Add(Me.PictureBox2)
        Me.PanelAnswer.Controls.Add(Me.ChkReferrence)
        Me.PanelAnswer.Controls.Add(Me.LabAns)
        Me.PanelAnswer.Controls.Add(Me.Label1)
        Me.PanelAnswer.Controls.Add(Me.LabC)
        Me.PanelAnswer.Controls.Add(Me.LabB)
        Me.PanelAnswer.Controls.Add(Me.LabA)
        Me.PanelAnswer.Controls.Add(Me.LabQuestion)
        Me.PanelAnswer.Location = New System.Drawing.Point(3, 36)
        Me.PanelAnswer.Name = "PanelAnswer"
        Me.PanelAnswer.Size = New System.Drawing.Size(796, 228)
        Me.PanelAnswer.TabIndex = 14
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Location = New System.Drawing.Point(520, 14)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(266, 108)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 5
        Me.PictureBox3.TabStop = False
        '
        'LabAns3
        '
        Me.LabAns3.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LabAns3.LinkColor = System.Drawing.Color.Black
        Me.LabAns3.Location = New System.Drawing.Point(32, 197)
        Me.LabAns3.Name = "LabAns3"
        Me.LabAns3.Size = New System.Drawing.Size(482, 25)
        Me.LabAns3.TabIndex = 15
        Me.LabAns3.TabStop = True
        Me.LabAns3.Text = "答案1"
        '
        'LabAns2
        '
        Me.LabAns2.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LabAns2.LinkColor = System.Drawing.Color.Black
        Me.LabAns2.Location = New System.Drawing.Point(32, 149)
        Me.LabAns2.Name = "LabAns2"
        Me.LabAns2.Size = New System.Drawing.Size(482, 29)
        Me.LabAns2.TabIndex = 15
        Me.LabAns2.TabStop = True
        Me.LabAns2.Text = "答案1"
        '
        'LabAns1
        '
        Me.LabAns1.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LabAns1.LinkColor = System.Drawing.Color.Black
        Me.LabAns1.Location = New System.Drawing.Point(32, 101)
        Me.LabAns1.Name = "LabAns1"
        Me.LabAns1.Size = New System.Drawing.Size(482, 30)
        Me.LabAns1.TabIndex = 15
        Me.LabAns1.TabStop = True
        Me.LabAns1.Text = "答案1"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Down
        Me.PictureBox2.Location = New System.Drawing.Point(675, 184)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(34, 38)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 14
        Me.PictureBox2.TabStop = False
        '
        'ChkReferrence
        '
        Me.ChkReferrence.AutoSize = True
        Me.ChkReferrence.Checked = True
        Me.ChkReferrence.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkReferrence.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkReferrence.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ChkReferrence.Location = New System.Drawing.Point(715, 195)
        Me.ChkReferrence.Name = "ChkReferrence"
        Me.ChkReferrence.Size = New System.Drawing.Size(70, 16)
        Me.ChkReferrence.TabIndex = 13
        Me.ChkReferrence.Text = "解题参考"
        Me.ChkReferrence.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkReferrence.UseVisualStyleBackColor = True
        '
        'LabAns
        '
        Me.LabAns.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabAns.AutoSize = True
        Me.LabAns.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabAns.Location = New System.Drawing.Point(739, 155)
        Me.LabAns.Name = "LabAns"
        Me.LabAns.Size = New System.Drawing.Size(47, 12)
        Me.LabAns.TabIndex = 10
        Me.LabAns.Text = "   C   "
        Me.LabAns.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(668, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "正确答案："
        '
        'LabC
        '
        Me.LabC.AutoSize = True
        Me.LabC.Location = New System.Drawing.Point(10, 197)
        Me.LabC.Name = "LabC"
        Me.LabC.Size = New System.Drawing.Size(17, 12)
        Me.LabC.TabIndex = 4
        Me.LabC.Text = "C."
        '
        'LabB
        '
        Me.LabB.AutoSize = True
        Me.LabB.Location = New System.Drawing.Point(9, 149)
        Me.LabB.Name = "LabB"
        Me.LabB.Size = New System.Drawing.Size(17, 12)
        Me.LabB.TabIndex = 3
        Me.LabB.Text = "B."
        '
        'LabA
        '
        Me.LabA.AutoSize = True
        Me.LabA.Location = New System.Drawing.Point(9, 101)
        Me.LabA.Name = "LabA"
        Me.LabA.Size = New System.Drawing.Size(17, 12)
        Me.LabA.TabIndex = 2
        Me.LabA.Text = "A."
        '
        'LabQuestion
        '
        Me.LabQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabQuestion.Location = New System.Drawing.Point(10, 14)
        Me.LabQuestion.Name = "LabQuestion"
        Me.LabQuestion.Size = New System.Drawing.Size(504, 76)
        Me.LabQuestion.TabIndex = 1
        Me.LabQuestion.Text = "问题"
        '
        'FrmShowAns
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.PanelWebrower)
        Me.Controls.Add(Me.PanelAnswer)
        Me.Name = "FrmShowAns"
        Me.Text = "提示"
        Me.Controls.SetChildIndex(Me.PanelAnswer, 0)
        Me.Controls.SetChildIndex(Me.PanelWebrower, 0)
        Me.PanelWebrower.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.PanelAnswer.ResumeLayout(False)
        Me.PanelAnswer.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelWebrower As System.Windows.Forms.Panel
    Friend WithEvents Referrence As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PanelAnswer As System.Windows.Forms.Panel
    Friend WithEvents LabAns3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LabAns2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LabAns1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ChkReferrence As System.Windows.Forms.CheckBox
    Friend WithEvents LabAns As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents LabC As System.Windows.Forms.Label
    Friend WithEvents LabB As System.Windows.Forms.Label
    Friend WithEvents LabA As System.Windows.Forms.Label
    Friend WithEvents LabQuestion As System.Windows.Forms.Label
End Class
