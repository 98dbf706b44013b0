<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmQAndA
    Inherits Driver.Net.FrmBase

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
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtNoID = New System.Windows.Forms.TextBox
        Me.Pic = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabQuestion = New System.Windows.Forms.Label
        Me.TxtQuestion = New System.Windows.Forms.TextBox
        Me.TxtA = New System.Windows.Forms.TextBox
        Me.TxtB = New System.Windows.Forms.TextBox
        Me.TxtC = New System.Windows.Forms.TextBox
        Me.BtBrower = New System.Windows.Forms.Button
        Me.ChkA = New System.Windows.Forms.CheckBox
        Me.ChkB = New System.Windows.Forms.CheckBox
        Me.ChkC = New System.Windows.Forms.CheckBox
        Me.ChkPic = New System.Windows.Forms.CheckBox
        Me.TxtPic = New System.Windows.Forms.TextBox
        Me.AnsA = New System.Windows.Forms.RadioButton
        Me.AnsB = New System.Windows.Forms.RadioButton
        Me.AnsC = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbList = New System.Windows.Forms.ComboBox
        Me.ChkCatagoryA1 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ChkCatagoryA2 = New System.Windows.Forms.CheckBox
        Me.ChkCatagoryA3 = New System.Windows.Forms.CheckBox
        Me.ChkCatagoryB1 = New System.Windows.Forms.CheckBox
        Me.ChkCatagoryB2 = New System.Windows.Forms.CheckBox
        Me.ChkCatagoryC1 = New System.Windows.Forms.CheckBox
        Me.ChkCatagoryC2 = New System.Windows.Forms.CheckBox
        Me.ChkCatagoryC3 = New System.Windows.Forms.CheckBox
        Me.ChkCatagoryC4 = New System.Windows.Forms.CheckBox
        Me.ChkCatagoryD = New System.Windows.Forms.CheckBox
        Me.ChkCatagoryE = New System.Windows.Forms.CheckBox
        Me.ChkCatagoryF = New System.Windows.Forms.CheckBox
        Me.ChkCatagoryM = New System.Windows.Forms.CheckBox
        Me.ChkCatagoryN = New System.Windows.Forms.CheckBox
        Me.ChkCatagoryP = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.BtClose = New System.Windows.Forms.Button
        Me.BtOK = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "题号："
        '
        'TxtNoID
        '
        Me.TxtNoID.Location = New System.Drawing.Point(59, 45)
        Me.TxtNoID.Name = "TxtNoID"
        Me.TxtNoID.Size = New System.Drawing.Size(100, 21)
        Me.TxtNoID.TabIndex = 15
        '
        'Pic
        '
        Me.Pic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic.Location = New System.Drawing.Point(407, 69)
        Me.Pic.Name = "Pic"
        Me.Pic.Size = New System.Drawing.Size(266, 152)
        Me.Pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic.TabIndex = 20
        Me.Pic.TabStop = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "正确答案："
        '
        'LabQuestion
        '
        Me.LabQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabQuestion.Location = New System.Drawing.Point(12, 69)
        Me.LabQuestion.Name = "LabQuestion"
        Me.LabQuestion.Size = New System.Drawing.Size(113, 76)
        Me.LabQuestion.TabIndex = 16
        Me.LabQuestion.Text = "问题"
        '
        'TxtQuestion
        '
        Me.TxtQuestion.Location = New System.Drawing.Point(59, 72)
        Me.TxtQuestion.Multiline = True
        Me.TxtQuestion.Name = "TxtQuestion"
        Me.TxtQuestion.Size = New System.Drawing.Size(342, 73)
        Me.TxtQuestion.TabIndex = 26
        '
        'TxtA
        '
        Me.TxtA.Location = New System.Drawing.Point(59, 153)
        Me.TxtA.Name = "TxtA"
        Me.TxtA.Size = New System.Drawing.Size(342, 21)
        Me.TxtA.TabIndex = 15
        '
        'TxtB
        '
        Me.TxtB.Location = New System.Drawing.Point(59, 180)
        Me.TxtB.Name = "TxtB"
        Me.TxtB.Size = New System.Drawing.Size(342, 21)
        Me.TxtB.TabIndex = 15
        '
        'TxtC
        '
        Me.TxtC.Location = New System.Drawing.Point(59, 207)
        Me.TxtC.Name = "TxtC"
        Me.TxtC.Size = New System.Drawing.Size(342, 21)
        Me.TxtC.TabIndex = 15
        '
        'BtBrower
        '
        Me.BtBrower.Location = New System.Drawing.Point(598, 233)
        Me.BtBrower.Name = "BtBrower"
        Me.BtBrower.Size = New System.Drawing.Size(75, 23)
        Me.BtBrower.TabIndex = 27
        Me.BtBrower.Text = "浏览"
        Me.BtBrower.UseVisualStyleBackColor = True
        '
        'ChkA
        '
        Me.ChkA.AutoSize = True
        Me.ChkA.Checked = True
        Me.ChkA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkA.Location = New System.Drawing.Point(14, 155)
        Me.ChkA.Name = "ChkA"
        Me.ChkA.Size = New System.Drawing.Size(30, 16)
        Me.ChkA.TabIndex = 28
        Me.ChkA.Text = "A"
        Me.ChkA.UseVisualStyleBackColor = True
        '
        'ChkB
        '
        Me.ChkB.AutoSize = True
        Me.ChkB.Checked = True
        Me.ChkB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkB.Location = New System.Drawing.Point(14, 182)
        Me.ChkB.Name = "ChkB"
        Me.ChkB.Size = New System.Drawing.Size(30, 16)
        Me.ChkB.TabIndex = 28
        Me.ChkB.Text = "B"
        Me.ChkB.UseVisualStyleBackColor = True
        '
        'ChkC
        '
        Me.ChkC.AutoSize = True
        Me.ChkC.Checked = True
        Me.ChkC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkC.Location = New System.Drawing.Point(14, 209)
        Me.ChkC.Name = "ChkC"
        Me.ChkC.Size = New System.Drawing.Size(30, 16)
        Me.ChkC.TabIndex = 28
        Me.ChkC.Text = "C"
        Me.ChkC.UseVisualStyleBackColor = True
        '
        'ChkPic
        '
        Me.ChkPic.AutoSize = True
        Me.ChkPic.Checked = True
        Me.ChkPic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPic.Location = New System.Drawing.Point(14, 237)
        Me.ChkPic.Name = "ChkPic"
        Me.ChkPic.Size = New System.Drawing.Size(36, 16)
        Me.ChkPic.TabIndex = 28
        Me.ChkPic.Text = "图"
        Me.ChkPic.UseVisualStyleBackColor = True
        '
        'TxtPic
        '
        Me.TxtPic.BackColor = System.Drawing.Color.White
        Me.TxtPic.Location = New System.Drawing.Point(59, 235)
        Me.TxtPic.Name = "TxtPic"
        Me.TxtPic.ReadOnly = True
        Me.TxtPic.Size = New System.Drawing.Size(533, 21)
        Me.TxtPic.TabIndex = 15
        '
        'AnsA
        '
        Me.AnsA.AutoSize = True
        Me.AnsA.Checked = True
        Me.AnsA.Location = New System.Drawing.Point(84, 9)
        Me.AnsA.Name = "AnsA"
        Me.AnsA.Size = New System.Drawing.Size(29, 16)
        Me.AnsA.TabIndex = 29
        Me.AnsA.TabStop = True
        Me.AnsA.Text = "A"
        Me.AnsA.UseVisualStyleBackColor = True
        '
        'AnsB
        '
        Me.AnsB.AutoSize = True
        Me.AnsB.Location = New System.Drawing.Point(119, 9)
        Me.AnsB.Name = "AnsB"
        Me.AnsB.Size = New System.Drawing.Size(29, 16)
        Me.AnsB.TabIndex = 29
        Me.AnsB.Text = "B"
        Me.AnsB.UseVisualStyleBackColor = True
        '
        'AnsC
        '
        Me.AnsC.AutoSize = True
        Me.AnsC.Location = New System.Drawing.Point(154, 9)
        Me.AnsC.Name = "AnsC"
        Me.AnsC.Size = New System.Drawing.Size(29, 16)
        Me.AnsC.TabIndex = 29
        Me.AnsC.Text = "C"
        Me.AnsC.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(405, 273)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "章节"
        '
        'CmbList
        '
        Me.CmbList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbList.FormattingEnabled = True
        Me.CmbList.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CmbList.Location = New System.Drawing.Point(458, 270)
        Me.CmbList.Name = "CmbList"
        Me.CmbList.Size = New System.Drawing.Size(215, 20)
        Me.CmbList.TabIndex = 31
        '
        'ChkCatagoryA1
        '
        Me.ChkCatagoryA1.AutoSize = True
        Me.ChkCatagoryA1.Location = New System.Drawing.Point(18, 12)
        Me.ChkCatagoryA1.Name = "ChkCatagoryA1"
        Me.ChkCatagoryA1.Size = New System.Drawing.Size(96, 16)
        Me.ChkCatagoryA1.TabIndex = 32
        Me.ChkCatagoryA1.Text = "大型客车(A1)"
        Me.ChkCatagoryA1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 299)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "适用准驾车型"
        '
        'ChkCatagoryA2
        '
        Me.ChkCatagoryA2.AutoSize = True
        Me.ChkCatagoryA2.Location = New System.Drawing.Point(150, 12)
        Me.ChkCatagoryA2.Name = "ChkCatagoryA2"
        Me.ChkCatagoryA2.Size = New System.Drawing.Size(84, 16)
        Me.ChkCatagoryA2.TabIndex = 32
        Me.ChkCatagoryA2.Text = "牵引车(A2)"
        Me.ChkCatagoryA2.UseVisualStyleBackColor = True
        '
        'ChkCatagoryA3
        '
        Me.ChkCatagoryA3.AutoSize = True
        Me.ChkCatagoryA3.Location = New System.Drawing.Point(288, 12)
        Me.ChkCatagoryA3.Name = "ChkCatagoryA3"
        Me.ChkCatagoryA3.Size = New System.Drawing.Size(108, 16)
        Me.ChkCatagoryA3.TabIndex = 32
        Me.ChkCatagoryA3.Text = "城市公交车(A3)"
        Me.ChkCatagoryA3.UseVisualStyleBackColor = True
        '
        'ChkCatagoryB1
        '
        Me.ChkCatagoryB1.AutoSize = True
        Me.ChkCatagoryB1.Location = New System.Drawing.Point(420, 11)
        Me.ChkCatagoryB1.Name = "ChkCatagoryB1"
        Me.ChkCatagoryB1.Size = New System.Drawing.Size(96, 16)
        Me.ChkCatagoryB1.TabIndex = 32
        Me.ChkCatagoryB1.Text = "中型客车(B1)"
        Me.ChkCatagoryB1.UseVisualStyleBackColor = True
        '
        'ChkCatagoryB2
        '
        Me.ChkCatagoryB2.AutoSize = True
        Me.ChkCatagoryB2.Location = New System.Drawing.Point(518, 12)
        Me.ChkCatagoryB2.Name = "ChkCatagoryB2"
        Me.ChkCatagoryB2.Size = New System.Drawing.Size(96, 16)
        Me.ChkCatagoryB2.TabIndex = 32
        Me.ChkCatagoryB2.Text = "大型货车(B2)"
        Me.ChkCatagoryB2.UseVisualStyleBackColor = True
        '
        'ChkCatagoryC1
        '
        Me.ChkCatagoryC1.AutoSize = True
        Me.ChkCatagoryC1.Location = New System.Drawing.Point(18, 37)
        Me.ChkCatagoryC1.Name = "ChkCatagoryC1"
        Me.ChkCatagoryC1.Size = New System.Drawing.Size(96, 16)
        Me.ChkCatagoryC1.TabIndex = 32
        Me.ChkCatagoryC1.Text = "小型汽车(C1)"
        Me.ChkCatagoryC1.UseVisualStyleBackColor = True
        '
        'ChkCatagoryC2
        '
        Me.ChkCatagoryC2.AutoSize = True
        Me.ChkCatagoryC2.Location = New System.Drawing.Point(150, 37)
        Me.ChkCatagoryC2.Name = "ChkCatagoryC2"
        Me.ChkCatagoryC2.Size = New System.Drawing.Size(132, 16)
        Me.ChkCatagoryC2.TabIndex = 32
        Me.ChkCatagoryC2.Text = "小型自动挡汽车(C2)"
        Me.ChkCatagoryC2.UseVisualStyleBackColor = True
        '
        'ChkCatagoryC3
        '
        Me.ChkCatagoryC3.AutoSize = True
        Me.ChkCatagoryC3.Location = New System.Drawing.Point(288, 37)
        Me.ChkCatagoryC3.Name = "ChkCatagoryC3"
        Me.ChkCatagoryC3.Size = New System.Drawing.Size(120, 16)
        Me.ChkCatagoryC3.TabIndex = 32
        Me.ChkCatagoryC3.Text = "低速载货汽车(C3)"
        Me.ChkCatagoryC3.UseVisualStyleBackColor = True
        '
        'ChkCatagoryC4
        '
        Me.ChkCatagoryC4.AutoSize = True
        Me.ChkCatagoryC4.Location = New System.Drawing.Point(420, 37)
        Me.ChkCatagoryC4.Name = "ChkCatagoryC4"
        Me.ChkCatagoryC4.Size = New System.Drawing.Size(96, 16)
        Me.ChkCatagoryC4.TabIndex = 32
        Me.ChkCatagoryC4.Text = "三轮汽车(C4)"
        Me.ChkCatagoryC4.UseVisualStyleBackColor = True
        '
        'ChkCatagoryD
        '
        Me.ChkCatagoryD.AutoSize = True
        Me.ChkCatagoryD.Location = New System.Drawing.Point(518, 36)
        Me.ChkCatagoryD.Name = "ChkCatagoryD"
        Me.ChkCatagoryD.Size = New System.Drawing.Size(126, 16)
        Me.ChkCatagoryD.TabIndex = 32
        Me.ChkCatagoryD.Text = "普通三轮摩托车(D)"
        Me.ChkCatagoryD.UseVisualStyleBackColor = True
        '
        'ChkCatagoryE
        '
        Me.ChkCatagoryE.AutoSize = True
        Me.ChkCatagoryE.Location = New System.Drawing.Point(18, 59)
        Me.ChkCatagoryE.Name = "ChkCatagoryE"
        Me.ChkCatagoryE.Size = New System.Drawing.Size(126, 16)
        Me.ChkCatagoryE.TabIndex = 32
        Me.ChkCatagoryE.Text = "普通二轮摩托车(E)"
        Me.ChkCatagoryE.UseVisualStyleBackColor = True
        '
        'ChkCatagoryF
        '
        Me.ChkCatagoryF.AutoSize = True
        Me.ChkCatagoryF.Location = New System.Drawing.Point(150, 59)
        Me.ChkCatagoryF.Name = "ChkCatagoryF"
        Me.ChkCatagoryF.Size = New System.Drawing.Size(102, 16)
        Me.ChkCatagoryF.TabIndex = 32
        Me.ChkCatagoryF.Text = "轻便摩托车(F)"
        Me.ChkCatagoryF.UseVisualStyleBackColor = True
        '
        'ChkCatagoryM
        '
        Me.ChkCatagoryM.AutoSize = True
        Me.ChkCatagoryM.Location = New System.Drawing.Point(288, 59)
        Me.ChkCatagoryM.Name = "ChkCatagoryM"
        Me.ChkCatagoryM.Size = New System.Drawing.Size(126, 16)
        Me.ChkCatagoryM.TabIndex = 32
        Me.ChkCatagoryM.Text = "轮式自行机械车(M)"
        Me.ChkCatagoryM.UseVisualStyleBackColor = True
        '
        'ChkCatagoryN
        '
        Me.ChkCatagoryN.AutoSize = True
        Me.ChkCatagoryN.Location = New System.Drawing.Point(420, 58)
        Me.ChkCatagoryN.Name = "ChkCatagoryN"
        Me.ChkCatagoryN.Size = New System.Drawing.Size(90, 16)
        Me.ChkCatagoryN.TabIndex = 32
        Me.ChkCatagoryN.Text = "无轨电车(N)"
        Me.ChkCatagoryN.UseVisualStyleBackColor = True
        '
        'ChkCatagoryP
        '
        Me.ChkCatagoryP.AutoSize = True
        Me.ChkCatagoryP.Location = New System.Drawing.Point(518, 58)
        Me.ChkCatagoryP.Name = "ChkCatagoryP"
        Me.ChkCatagoryP.Size = New System.Drawing.Size(90, 16)
        Me.ChkCatagoryP.TabIndex = 32
        Me.ChkCatagoryP.Text = "有轨电车(P)"
        Me.ChkCatagoryP.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(14, 403)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(661, 1)
        Me.Panel2.TabIndex = 34
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.AnsA)
        Me.Panel3.Controls.Add(Me.AnsB)
        Me.Panel3.Controls.Add(Me.AnsC)
        Me.Panel3.Location = New System.Drawing.Point(14, 262)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(248, 34)
        Me.Panel3.TabIndex = 35
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.ChkCatagoryA1)
        Me.Panel5.Controls.Add(Me.ChkCatagoryA2)
        Me.Panel5.Controls.Add(Me.ChkCatagoryM)
        Me.Panel5.Controls.Add(Me.ChkCatagoryA3)
        Me.Panel5.Controls.Add(Me.ChkCatagoryN)
        Me.Panel5.Controls.Add(Me.ChkCatagoryF)
        Me.Panel5.Controls.Add(Me.ChkCatagoryP)
        Me.Panel5.Controls.Add(Me.ChkCatagoryE)
        Me.Panel5.Controls.Add(Me.ChkCatagoryB1)
        Me.Panel5.Controls.Add(Me.ChkCatagoryD)
        Me.Panel5.Controls.Add(Me.ChkCatagoryB2)
        Me.Panel5.Controls.Add(Me.ChkCatagoryC4)
        Me.Panel5.Controls.Add(Me.ChkCatagoryC1)
        Me.Panel5.Controls.Add(Me.ChkCatagoryC3)
        Me.Panel5.Controls.Add(Me.ChkCatagoryC2)
        Me.Panel5.Location = New System.Drawing.Point(14, 314)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(659, 83)
        Me.Panel5.TabIndex = 37
        '
        'BtClose
        '
        Me.BtClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtClose.Location = New System.Drawing.Point(598, 410)
        Me.BtClose.Name = "BtClose"
        Me.BtClose.Size = New System.Drawing.Size(75, 23)
        Me.BtClose.TabIndex = 38
        Me.BtClose.Text = "关闭"
        Me.BtClose.UseVisualStyleBackColor = True
        '
        'BtOK
        '
        Me.BtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtOK.Location = New System.Drawing.Point(517, 410)
        Me.BtOK.Name = "BtOK"
        Me.BtOK.Size = New System.Drawing.Size(75, 23)
        Me.BtOK.TabIndex = 38
        Me.BtOK.Text = "确定"
        Me.BtOK.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FrmQAndA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(685, 445)
        Me.Controls.Add(Me.BtOK)
        Me.Controls.Add(Me.BtClose)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmbList)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ChkPic)
        Me.Controls.Add(Me.ChkC)
        Me.Controls.Add(Me.ChkB)
        Me.Controls.Add(Me.ChkA)
        Me.Controls.Add(Me.BtBrower)
        Me.Controls.Add(Me.TxtQuestion)
        Me.Controls.Add(Me.Pic)
        Me.Controls.Add(Me.LabQuestion)
        Me.Controls.Add(Me.TxtPic)
        Me.Controls.Add(Me.TxtC)
        Me.Controls.Add(Me.TxtB)
        Me.Controls.Add(Me.TxtA)
        Me.Controls.Add(Me.TxtNoID)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmQAndA"
        Me.Text = "提示"
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TxtNoID, 0)
        Me.Controls.SetChildIndex(Me.TxtA, 0)
        Me.Controls.SetChildIndex(Me.TxtB, 0)
        Me.Controls.SetChildIndex(Me.TxtC, 0)
        Me.Controls.SetChildIndex(Me.TxtPic, 0)
        Me.Controls.SetChildIndex(Me.LabQuestion, 0)
        Me.Controls.SetChildIndex(Me.Pic, 0)
        Me.Controls.SetChildIndex(Me.TxtQuestion, 0)
        Me.Controls.SetChildIndex(Me.BtBrower, 0)
        Me.Controls.SetChildIndex(Me.ChkA, 0)
        Me.Controls.SetChildIndex(Me.ChkB, 0)
        Me.Controls.SetChildIndex(Me.ChkC, 0)
        Me.Controls.SetChildIndex(Me.ChkPic, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.CmbList, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.Panel3, 0)
        Me.Controls.SetChildIndex(Me.Panel5, 0)
        Me.Controls.SetChildIndex(Me.BtClose, 0)
        Me.Controls.SetChildIndex(Me.BtOK, 0)
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtNoID As System.Windows.Forms.TextBox
    Friend WithEvents Pic As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabQuestion As System.Windows.Forms.Label
    Friend WithEvents TxtQuestion As System.Windows.Forms.TextBox
    Friend WithEvents TxtA As System.Windows.Forms.TextBox
    Friend WithEvents TxtB As System.Windows.Forms.TextBox
    Friend WithEvents TxtC As System.Windows.Forms.TextBox
    Friend WithEvents BtBrower As System.Windows.Forms.Button
    Friend WithEvents ChkA As System.Windows.Forms.CheckBox
    Friend WithEvents ChkB As System.Windows.Forms.CheckBox
    Friend WithEvents ChkC As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPic As System.Windows.Forms.CheckBox
    Friend WithEvents TxtPic As System.Windows.Forms.TextBox
    Friend WithEvents AnsA As System.Windows.Forms.RadioButton
    Friend WithEvents AnsB As System.Windows.Forms.RadioButton
    Friend WithEvents AnsC As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbList As System.Windows.Forms.ComboBox
    Friend WithEvents ChkCatagoryA1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ChkCatagoryA2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCatagoryA3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCatagoryB1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCatagoryB2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCatagoryC1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCatagoryC2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCatagoryC3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCatagoryC4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCatagoryD As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCatagoryE As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCatagoryF As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCatagoryM As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCatagoryN As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCatagoryP As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents BtClose As System.Windows.Forms.Button
    Friend WithEvents BtOK As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
