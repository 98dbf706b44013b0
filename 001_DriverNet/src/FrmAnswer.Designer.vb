<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAnswer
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAnswer))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabTime = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabMemo = New System.Windows.Forms.Label
        Me.LabMain = New System.Windows.Forms.Label
        Me.PanelAnswer = New System.Windows.Forms.Panel
        Me.LabAnsC = New System.Windows.Forms.Label
        Me.BtNext = New System.Windows.Forms.Button
        Me.BtPre = New System.Windows.Forms.Button
        Me.LabAnsB = New System.Windows.Forms.Label
        Me.LabAnsA = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ChkReferrence = New System.Windows.Forms.CheckBox
        Me.PicC = New System.Windows.Forms.PictureBox
        Me.PicB = New System.Windows.Forms.PictureBox
        Me.PicA = New System.Windows.Forms.PictureBox
        Me.PicAns = New System.Windows.Forms.PictureBox
        Me.LabAns = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LabC = New System.Windows.Forms.Label
        Me.LabB = New System.Windows.Forms.Label
        Me.LabA = New System.Windows.Forms.Label
        Me.LabQuestion = New System.Windows.Forms.Label
        Me.LabIndex = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelWebrower = New System.Windows.Forms.Panel
        Me.Referrence = New System.Windows.Forms.WebBrowser
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        Me.PanelAnswer.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicAns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelWebrower.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.LabTime)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.LabMemo)
        Me.Panel1.Controls.Add(Me.LabMain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(732, 78)
        Me.Panel1.TabIndex = 2
        '
        'LabTime
        '
        Me.LabTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabTime.AutoSize = True
        Me.LabTime.Location = New System.Drawing.Point(667, 46)
        Me.LabTime.Name = "LabTime"
        Me.LabTime.Size = New System.Drawing.Size(53, 12)
        Me.LabTime.TabIndex = 7
        Me.LabTime.Text = "00:00:00"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(600, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "已耗时"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(14, 70)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(706, 1)
        Me.Panel2.TabIndex = 3
        '
        'LabMemo
        '
        Me.LabMemo.AutoSize = True
        Me.LabMemo.Location = New System.Drawing.Point(12, 46)
        Me.LabMemo.Name = "LabMemo"
        Me.LabMemo.Size = New System.Drawing.Size(53, 12)
        Me.LabMemo.TabIndex = 1
        Me.LabMemo.Text = "练习说明"
        '
        'LabMain
        '
        Me.LabMain.AutoSize = True
        Me.LabMain.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabMain.Location = New System.Drawing.Point(10, 9)
        Me.LabMain.Name = "LabMain"
        Me.LabMain.Size = New System.Drawing.Size(161, 24)
        Me.LabMain.TabIndex = 0
        Me.LabMain.Text = "练习(题类型)"
        '
        'PanelAnswer
        '
        Me.PanelAnswer.BackColor = System.Drawing.Color.White
        Me.PanelAnswer.Controls.Add(Me.LabAnsC)
        Me.PanelAnswer.Controls.Add(Me.BtNext)
        Me.PanelAnswer.Controls.Add(Me.BtPre)
        Me.PanelAnswer.Controls.Add(Me.LabAnsB)
        Me.PanelAnswer.Controls.Add(Me.LabAnsA)
        Me.PanelAnswer.Controls.Add(Me.PicC)
        Me.PanelAnswer.Controls.Add(Me.PicB)
        Me.PanelAnswer.Controls.Add(Me.PicA)
        Me.PanelAnswer.Controls.Add(Me.PicAns)
        Me.PanelAnswer.Controls.Add(Me.LabAns)
        Me.PanelAnswer.Controls.Add(Me.Label1)
        Me.PanelAnswer.Controls.Add(Me.PictureBox1)
        Me.PanelAnswer.Controls.Add(Me.LabC)
        Me.PanelAnswer.Controls.Add(Me.LabB)
        Me.PanelAnswer.Controls.Add(Me.LabA)
        Me.PanelAnswer.Controls.Add(Me.LabQuestion)
        Me.PanelAnswer.Controls.Add(Me.LabIndex)
        Me.PanelAnswer.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAnswer.Location = New System.Drawing.Point(0, 78)
        Me.PanelAnswer.Name = "PanelAnswer"
        Me.PanelAnswer.Size = New System.Drawing.Size(732, 241)
        Me.PanelAnswer.TabIndex = 0
        Me.PanelAnswer.TabStop = True
        '
        'LabAnsC
        '
        Me.LabAnsC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabAnsC.Location = New System.Drawing.Point(35, 195)
        Me.LabAnsC.Name = "LabAnsC"
        Me.LabAnsC.Size = New System.Drawing.Size(415, 35)
        Me.LabAnsC.TabIndex = 16
        Me.LabAnsC.Text = "答案"
        '
        'BtNext
        '
        Me.BtNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtNext.Image = My.Resources.Resources.Right
        Me.BtNext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtNext.Location = New System.Drawing.Point(635, 195)
        Me.BtNext.Name = "BtNext"
        Me.BtNext.Size = New System.Drawing.Size(85, 29)
        Me.BtNext.TabIndex = 6
        Me.BtNext.TabStop = False
        Me.BtNext.Text = "下一题"
        Me.BtNext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtNext.UseVisualStyleBackColor = True
        '
        'BtPre
        '
        Me.BtPre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtPre.Image = My.Resources.Resources.Left
        Me.BtPre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtPre.Location = New System.Drawing.Point(543, 195)
        Me.BtPre.Name = "BtPre"
        Me.BtPre.Size = New System.Drawing.Size(85, 29)
        Me.BtPre.TabIndex = 5
        Me.BtPre.TabStop = False
        Me.BtPre.Text = "上一题"
        Me.BtPre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtPre.UseVisualStyleBackColor = True
        '
        'LabAnsB
        '
        Me.LabAnsB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabAnsB.Location = New System.Drawing.Point(35, 155)
        Me.LabAnsB.Name = "LabAnsB"
        Me.LabAnsB.Size = New System.Drawing.Size(415, 35)
        Me.LabAnsB.TabIndex = 16
        Me.LabAnsB.Text = "答案"
        '
        'LabAnsA
        '
        Me.LabAnsA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabAnsA.Location = New System.Drawing.Point(35, 113)
        Me.LabAnsA.Name = "LabAnsA"
        Me.LabAnsA.Size = New System.Drawing.Size(415, 35)
        Me.LabAnsA.TabIndex = 16
        Me.LabAnsA.Text = "答案"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Down
        Me.PictureBox2.Location = New System.Drawing.Point(0, -3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(34, 30)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 14
        Me.PictureBox2.TabStop = False
        '
        'ChkReferrence
        '
        Me.ChkReferrence.AutoSize = True
        Me.ChkReferrence.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkReferrence.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ChkReferrence.Location = New System.Drawing.Point(37, 6)
        Me.ChkReferrence.Name = "ChkReferrence"
        Me.ChkReferrence.Size = New System.Drawing.Size(70, 16)
        Me.ChkReferrence.TabIndex = 0
        Me.ChkReferrence.Text = "解题参考"
        Me.ChkReferrence.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkReferrence.UseVisualStyleBackColor = True
        '
        'PicC
        '
        Me.PicC.Location = New System.Drawing.Point(3, 193)
        Me.PicC.Name = "PicC"
        Me.PicC.Size = New System.Drawing.Size(31, 27)
        Me.PicC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicC.TabIndex = 11
        Me.PicC.TabStop = False
        Me.PicC.Visible = False
        '
        'PicB
        '
        Me.PicB.Location = New System.Drawing.Point(3, 148)
        Me.PicB.Name = "PicB"
        Me.PicB.Size = New System.Drawing.Size(31, 27)
        Me.PicB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicB.TabIndex = 11
        Me.PicB.TabStop = False
        Me.PicB.Visible = False
        '
        'PicA
        '
        Me.PicA.Location = New System.Drawing.Point(3, 110)
        Me.PicA.Name = "PicA"
        Me.PicA.Size = New System.Drawing.Size(31, 27)
        Me.PicA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicA.TabIndex = 11
        Me.PicA.TabStop = False
        Me.PicA.Visible = False
        '
        'PicAns
        '
        Me.PicAns.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicAns.Location = New System.Drawing.Point(647, 140)
        Me.PicAns.Name = "PicAns"
        Me.PicAns.Size = New System.Drawing.Size(31, 27)
        Me.PicAns.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicAns.TabIndex = 11
        Me.PicAns.TabStop = False
        '
        'LabAns
        '
        Me.LabAns.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabAns.AutoSize = True
        Me.LabAns.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabAns.Location = New System.Drawing.Point(607, 155)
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
        Me.Label1.Location = New System.Drawing.Point(560, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "答案："
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Location = New System.Drawing.Point(456, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(266, 108)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'LabC
        '
        Me.LabC.Location = New System.Drawing.Point(10, 195)
        Me.LabC.Name = "LabC"
        Me.LabC.Size = New System.Drawing.Size(17, 35)
        Me.LabC.TabIndex = 4
        Me.LabC.Text = "C."
        '
        'LabB
        '
        Me.LabB.Location = New System.Drawing.Point(12, 155)
        Me.LabB.Name = "LabB"
        Me.LabB.Size = New System.Drawing.Size(17, 35)
        Me.LabB.TabIndex = 3
        Me.LabB.Text = "B."
        '
        'LabA
        '
        Me.LabA.Location = New System.Drawing.Point(12, 110)
        Me.LabA.Name = "LabA"
        Me.LabA.Size = New System.Drawing.Size(17, 35)
        Me.LabA.TabIndex = 2
        Me.LabA.Text = "A."
        '
        'LabQuestion
        '
        Me.LabQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabQuestion.Location = New System.Drawing.Point(10, 39)
        Me.LabQuestion.Name = "LabQuestion"
        Me.LabQuestion.Size = New System.Drawing.Size(440, 71)
        Me.LabQuestion.TabIndex = 1
        Me.LabQuestion.Text = "问题"
        '
        'LabIndex
        '
        Me.LabIndex.AutoSize = True
        Me.LabIndex.Location = New System.Drawing.Point(10, 14)
        Me.LabIndex.Name = "LabIndex"
        Me.LabIndex.Size = New System.Drawing.Size(59, 12)
        Me.LabIndex.TabIndex = 0
        Me.LabIndex.Text = "【第0题】"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "OK.ico")
        Me.ImageList1.Images.SetKeyName(1, "Wrong.ico")
        Me.ImageList1.Images.SetKeyName(2, "1.ico")
        Me.ImageList1.Images.SetKeyName(3, "2.ico")
        Me.ImageList1.Images.SetKeyName(4, "3.ico")
        '
        'PanelWebrower
        '
        Me.PanelWebrower.Controls.Add(Me.Referrence)
        Me.PanelWebrower.Controls.Add(Me.Panel3)
        Me.PanelWebrower.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelWebrower.Location = New System.Drawing.Point(0, 319)
        Me.PanelWebrower.Name = "PanelWebrower"
        Me.PanelWebrower.Size = New System.Drawing.Size(732, 183)
        Me.PanelWebrower.TabIndex = 4
        '
        'Referrence
        '
        Me.Referrence.AllowWebBrowserDrop = False
        Me.Referrence.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Referrence.IsWebBrowserContextMenuEnabled = False
        Me.Referrence.Location = New System.Drawing.Point(0, 27)
        Me.Referrence.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Referrence.Name = "Referrence"
        Me.Referrence.Size = New System.Drawing.Size(732, 156)
        Me.Referrence.TabIndex = 0
        Me.Referrence.WebBrowserShortcutsEnabled = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.ChkReferrence)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(732, 27)
        Me.Panel3.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(489, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 27)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "解题参考信息"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox3.Image = My.Resources.Resources.HelpYouw
        Me.PictureBox3.Location = New System.Drawing.Point(596, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(136, 27)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'FrmAnswer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 502)
        Me.Controls.Add(Me.PanelWebrower)
        Me.Controls.Add(Me.PanelAnswer)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.KeyPreview = True
        Me.Name = "FrmAnswer"
        Me.Text = "练习"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelAnswer.ResumeLayout(False)
        Me.PanelAnswer.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicAns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelWebrower.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabMemo As System.Windows.Forms.Label
    Friend WithEvents LabMain As System.Windows.Forms.Label
    Friend WithEvents PanelAnswer As System.Windows.Forms.Panel
    Friend WithEvents PanelWebrower As System.Windows.Forms.Panel
    Friend WithEvents LabIndex As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabC As System.Windows.Forms.Label
    Friend WithEvents LabB As System.Windows.Forms.Label
    Friend WithEvents LabA As System.Windows.Forms.Label
    Friend WithEvents LabQuestion As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabAns As System.Windows.Forms.Label
    Friend WithEvents PicAns As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtNext As System.Windows.Forms.Button
    Friend WithEvents BtPre As System.Windows.Forms.Button
    Friend WithEvents Referrence As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ChkReferrence As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LabTime As System.Windows.Forms.Label
    Friend WithEvents LabAnsA As System.Windows.Forms.Label
    Friend WithEvents LabAnsC As System.Windows.Forms.Label
    Friend WithEvents LabAnsB As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PicC As System.Windows.Forms.PictureBox
    Friend WithEvents PicB As System.Windows.Forms.PictureBox
    Friend WithEvents PicA As System.Windows.Forms.PictureBox
End Class
