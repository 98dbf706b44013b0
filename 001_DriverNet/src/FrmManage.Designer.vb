<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmManage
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
        Me.BtSeting = New System.Windows.Forms.Button
        Me.BtChapter = New System.Windows.Forms.Button
        Me.BtQAList = New System.Windows.Forms.Button
        Me.BtClearAim = New System.Windows.Forms.Button
        Me.BtQAAdd = New System.Windows.Forms.Button
        Me.BtQAMod = New System.Windows.Forms.Button
        Me.BtQADel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmbList = New System.Windows.Forms.ComboBox
        Me.LvwQA = New System.Windows.Forms.ListView
        Me.ColNoID = New System.Windows.Forms.ColumnHeader
        Me.ColChapter = New System.Windows.Forms.ColumnHeader
        Me.ColQuestion = New System.Windows.Forms.ColumnHeader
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
        Me.LabMemo.Text = "参数设置、章节维护、题库维护"
        '
        'LabMain
        '
        Me.LabMain.AutoSize = True
        Me.LabMain.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabMain.Location = New System.Drawing.Point(10, 9)
        Me.LabMain.Name = "LabMain"
        Me.LabMain.Size = New System.Drawing.Size(110, 24)
        Me.LabMain.TabIndex = 0
        Me.LabMain.Text = "系统维护"
        '
        'BtSeting
        '
        Me.BtSeting.Location = New System.Drawing.Point(14, 90)
        Me.BtSeting.Name = "BtSeting"
        Me.BtSeting.Size = New System.Drawing.Size(110, 28)
        Me.BtSeting.TabIndex = 1
        Me.BtSeting.Text = "参数设置"
        Me.BtSeting.UseVisualStyleBackColor = True
        '
        'BtChapter
        '
        Me.BtChapter.Location = New System.Drawing.Point(130, 90)
        Me.BtChapter.Name = "BtChapter"
        Me.BtChapter.Size = New System.Drawing.Size(110, 28)
        Me.BtChapter.TabIndex = 2
        Me.BtChapter.Text = "章节维护"
        Me.BtChapter.UseVisualStyleBackColor = True
        '
        'BtQAList
        '
        Me.BtQAList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtQAList.Location = New System.Drawing.Point(670, 128)
        Me.BtQAList.Name = "BtQAList"
        Me.BtQAList.Size = New System.Drawing.Size(110, 23)
        Me.BtQAList.TabIndex = 6
        Me.BtQAList.Text = "题库列表"
        Me.BtQAList.UseVisualStyleBackColor = True
        '
        'BtClearAim
        '
        Me.BtClearAim.Location = New System.Drawing.Point(246, 90)
        Me.BtClearAim.Name = "BtClearAim"
        Me.BtClearAim.Size = New System.Drawing.Size(150, 28)
        Me.BtClearAim.TabIndex = 3
        Me.BtClearAim.Text = "清除有的放矢错题记录"
        Me.BtClearAim.UseVisualStyleBackColor = True
        '
        'BtQAAdd
        '
        Me.BtQAAdd.Location = New System.Drawing.Point(275, 128)
        Me.BtQAAdd.Name = "BtQAAdd"
        Me.BtQAAdd.Size = New System.Drawing.Size(75, 23)
        Me.BtQAAdd.TabIndex = 8
        Me.BtQAAdd.Text = "增加题目"
        Me.BtQAAdd.UseVisualStyleBackColor = True
        '
        'BtQAMod
        '
        Me.BtQAMod.Location = New System.Drawing.Point(356, 128)
        Me.BtQAMod.Name = "BtQAMod"
        Me.BtQAMod.Size = New System.Drawing.Size(75, 23)
        Me.BtQAMod.TabIndex = 9
        Me.BtQAMod.Text = "修改题目"
        Me.BtQAMod.UseVisualStyleBackColor = True
        '
        'BtQADel
        '
        Me.BtQADel.Location = New System.Drawing.Point(437, 128)
        Me.BtQADel.Name = "BtQADel"
        Me.BtQADel.Size = New System.Drawing.Size(75, 23)
        Me.BtQADel.TabIndex = 10
        Me.BtQADel.Text = "删除题目"
        Me.BtQADel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "章节"
        '
        'CmbList
        '
        Me.CmbList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbList.FormattingEnabled = True
        Me.CmbList.Location = New System.Drawing.Point(47, 130)
        Me.CmbList.Name = "CmbList"
        Me.CmbList.Size = New System.Drawing.Size(210, 20)
        Me.CmbList.TabIndex = 5
        '
        'LvwQA
        '
        Me.LvwQA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvwQA.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColNoID, Me.ColChapter, Me.ColQuestion})
        Me.LvwQA.FullRowSelect = True
        Me.LvwQA.GridLines = True
        Me.LvwQA.HideSelection = False
        Me.LvwQA.Location = New System.Drawing.Point(14, 160)
        Me.LvwQA.MultiSelect = False
        Me.LvwQA.Name = "LvwQA"
        Me.LvwQA.Size = New System.Drawing.Size(766, 401)
        Me.LvwQA.TabIndex = 7
        Me.LvwQA.UseCompatibleStateImageBehavior = False
        Me.LvwQA.View = System.Windows.Forms.View.Details
        '
        'ColNoID
        '
        Me.ColNoID.Text = "题号"
        Me.ColNoID.Width = 64
        '
        'ColChapter
        '
        Me.ColChapter.Text = "章节"
        Me.ColChapter.Width = 180
        '
        'ColQuestion
        '
        Me.ColQuestion.Text = "问题"
        Me.ColQuestion.Width = 500
        '
        'FrmManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.BtQADel)
        Me.Controls.Add(Me.BtQAMod)
        Me.Controls.Add(Me.BtQAAdd)
        Me.Controls.Add(Me.LvwQA)
        Me.Controls.Add(Me.BtQAList)
        Me.Controls.Add(Me.CmbList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtClearAim)
        Me.Controls.Add(Me.BtChapter)
        Me.Controls.Add(Me.BtSeting)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmManage"
        Me.Text = "系统维护"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabMemo As System.Windows.Forms.Label
    Friend WithEvents LabMain As System.Windows.Forms.Label
    Friend WithEvents BtSeting As System.Windows.Forms.Button
    Friend WithEvents BtChapter As System.Windows.Forms.Button
    Friend WithEvents BtQAList As System.Windows.Forms.Button
    Friend WithEvents BtClearAim As System.Windows.Forms.Button
    Friend WithEvents BtQAAdd As System.Windows.Forms.Button
    Friend WithEvents BtQAMod As System.Windows.Forms.Button
    Friend WithEvents BtQADel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbList As System.Windows.Forms.ComboBox
    Friend WithEvents LvwQA As System.Windows.Forms.ListView
    Friend WithEvents ColNoID As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColChapter As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColQuestion As System.Windows.Forms.ColumnHeader
End Class
