<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMessage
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Lab_Caption = New System.Windows.Forms.Label
        Me.TxtMessage = New System.Windows.Forms.TextBox
        Me.LabQuestion = New System.Windows.Forms.Label
        Me.PanelButtons = New System.Windows.Forms.FlowLayoutPanel
        Me.BtCancel = New System.Windows.Forms.Button
        Me.BtNo = New System.Windows.Forms.Button
        Me.BtYes = New System.Windows.Forms.Button
        Me.BtIgnore = New System.Windows.Forms.Button
        Me.BtRetry = New System.Windows.Forms.Button
        Me.BtAbort = New System.Windows.Forms.Button
        Me.BtOK = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Speaker
        Me.PictureBox1.Location = New System.Drawing.Point(12, 48)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(53, 69)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Lab_Caption
        '
        Me.Lab_Caption.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lab_Caption.Location = New System.Drawing.Point(72, 46)
        Me.Lab_Caption.Name = "Lab_Caption"
        Me.Lab_Caption.Size = New System.Drawing.Size(332, 18)
        Me.Lab_Caption.TabIndex = 1
        Me.Lab_Caption.Text = "提示"
        '
        'TxtMessage
        '
        Me.TxtMessage.BackColor = System.Drawing.Color.White
        Me.TxtMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMessage.Location = New System.Drawing.Point(74, 67)
        Me.TxtMessage.Multiline = True
        Me.TxtMessage.Name = "TxtMessage"
        Me.TxtMessage.ReadOnly = True
        Me.TxtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtMessage.Size = New System.Drawing.Size(330, 165)
        Me.TxtMessage.TabIndex = 2
        Me.TxtMessage.TabStop = False
        '
        'LabQuestion
        '
        Me.LabQuestion.Location = New System.Drawing.Point(72, 238)
        Me.LabQuestion.Name = "LabQuestion"
        Me.LabQuestion.Size = New System.Drawing.Size(332, 18)
        Me.LabQuestion.TabIndex = 3
        '
        'PanelButtons
        '
        Me.PanelButtons.Controls.Add(Me.BtCancel)
        Me.PanelButtons.Controls.Add(Me.BtNo)
        Me.PanelButtons.Controls.Add(Me.BtYes)
        Me.PanelButtons.Controls.Add(Me.BtIgnore)
        Me.PanelButtons.Controls.Add(Me.BtRetry)
        Me.PanelButtons.Controls.Add(Me.BtAbort)
        Me.PanelButtons.Controls.Add(Me.BtOK)
        Me.PanelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelButtons.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.PanelButtons.Location = New System.Drawing.Point(0, 262)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Padding = New System.Windows.Forms.Padding(0, 4, 6, 0)
        Me.PanelButtons.Size = New System.Drawing.Size(416, 38)
        Me.PanelButtons.TabIndex = 4
        '
        'BtCancel
        '
        Me.BtCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtCancel.Name = "BtCancel"
        Me.BtCancel.Size = New System.Drawing.Size(75, 23)
        Me.BtCancel.TabIndex = 6
        Me.BtCancel.Text = "取消"
        Me.BtCancel.UseVisualStyleBackColor = True
        '
        'BtNo
        '
        Me.BtNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.BtNo.Name = "BtNo"
        Me.BtNo.Size = New System.Drawing.Size(75, 23)
        Me.BtNo.TabIndex = 5
        Me.BtNo.Text = "否"
        Me.BtNo.UseVisualStyleBackColor = True
        '
        'BtYes
        '
        Me.BtYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.BtYes.Name = "BtYes"
        Me.BtYes.Size = New System.Drawing.Size(75, 23)
        Me.BtYes.TabIndex = 4
        Me.BtYes.Text = "是"
        Me.BtYes.UseVisualStyleBackColor = True
        '
        'BtIgnore
        '
        Me.BtIgnore.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.BtIgnore.Name = "BtIgnore"
        Me.BtIgnore.Size = New System.Drawing.Size(75, 23)
        Me.BtIgnore.TabIndex = 3
        Me.BtIgnore.Text = "忽略"
        Me.BtIgnore.UseVisualStyleBackColor = True
        '
        'BtRetry
        '
        Me.BtRetry.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtRetry.Name = "BtRetry"
        Me.BtRetry.Size = New System.Drawing.Size(75, 23)
        Me.BtRetry.TabIndex = 2
        Me.BtRetry.Text = "重试"
        Me.BtRetry.UseVisualStyleBackColor = True
        '
        'BtAbort
        '
        Me.BtAbort.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.BtAbort.Name = "BtAbort"
        Me.BtAbort.Size = New System.Drawing.Size(75, 23)
        Me.BtAbort.TabIndex = 1
        Me.BtAbort.Text = "中止"
        Me.BtAbort.UseVisualStyleBackColor = True
        '
        'BtOK
        '
        Me.BtOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtOK.Name = "BtOK"
        Me.BtOK.Size = New System.Drawing.Size(75, 23)
        Me.BtOK.TabIndex = 0
        Me.BtOK.Text = "确定"
        Me.BtOK.UseVisualStyleBackColor = True
        '
        'FrmMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(416, 300)
        Me.Controls.Add(Me.PanelButtons)
        Me.Controls.Add(Me.LabQuestion)
        Me.Controls.Add(Me.TxtMessage)
        Me.Controls.Add(Me.Lab_Caption)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "FrmMessage"
        Me.Text = "提示"
        Me.Controls.SetChildIndex(Me.PictureBox1, 0)
        Me.Controls.SetChildIndex(Me.Lab_Caption, 0)
        Me.Controls.SetChildIndex(Me.TxtMessage, 0)
        Me.Controls.SetChildIndex(Me.LabQuestion, 0)
        Me.Controls.SetChildIndex(Me.PanelButtons, 0)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Lab_Caption As System.Windows.Forms.Label
    Friend WithEvents TxtMessage As System.Windows.Forms.TextBox
    Friend WithEvents LabQuestion As System.Windows.Forms.Label
    Friend WithEvents PanelButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtCancel As System.Windows.Forms.Button
    Friend WithEvents BtNo As System.Windows.Forms.Button
    Friend WithEvents BtYes As System.Windows.Forms.Button
    Friend WithEvents BtIgnore As System.Windows.Forms.Button
    Friend WithEvents BtRetry As System.Windows.Forms.Button
    Friend WithEvents BtAbort As System.Windows.Forms.Button
    Friend WithEvents BtOK As System.Windows.Forms.Button
End Class
