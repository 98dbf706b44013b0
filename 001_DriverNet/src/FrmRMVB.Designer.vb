<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRMVB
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
        Me.BtStop = New System.Windows.Forms.Button
        Me.BtPause = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabMemo = New System.Windows.Forms.Label
        Me.LabMain = New System.Windows.Forms.Label
        Me.PanelPlayer = New System.Windows.Forms.Panel
        Me.VideoPlayer1 = New VideoPlayer
        Me.Panel1.SuspendLayout()
        Me.PanelPlayer.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.BtStop)
        Me.Panel1.Controls.Add(Me.BtPause)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.LabMemo)
        Me.Panel1.Controls.Add(Me.LabMain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(802, 78)
        Me.Panel1.TabIndex = 2
        '
        'BtStop
        '
        Me.BtStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtStop.Location = New System.Drawing.Point(715, 41)
        Me.BtStop.Name = "BtStop"
        Me.BtStop.Size = New System.Drawing.Size(75, 23)
        Me.BtStop.TabIndex = 4
        Me.BtStop.Text = "停止"
        Me.BtStop.UseVisualStyleBackColor = True
        '
        'BtPause
        '
        Me.BtPause.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtPause.Location = New System.Drawing.Point(634, 41)
        Me.BtPause.Name = "BtPause"
        Me.BtPause.Size = New System.Drawing.Size(75, 23)
        Me.BtPause.TabIndex = 4
        Me.BtPause.Text = "播放"
        Me.BtPause.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(14, 70)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(776, 1)
        Me.Panel2.TabIndex = 3
        '
        'LabMemo
        '
        Me.LabMemo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabMemo.Location = New System.Drawing.Point(12, 46)
        Me.LabMemo.Name = "LabMemo"
        Me.LabMemo.Size = New System.Drawing.Size(616, 18)
        Me.LabMemo.TabIndex = 1
        Me.LabMemo.Text = "视频教程"
        '
        'LabMain
        '
        Me.LabMain.AutoSize = True
        Me.LabMain.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabMain.Location = New System.Drawing.Point(10, 9)
        Me.LabMain.Name = "LabMain"
        Me.LabMain.Size = New System.Drawing.Size(110, 24)
        Me.LabMain.TabIndex = 0
        Me.LabMain.Text = "视频教程"
        '
        'PanelPlayer
        '
        Me.PanelPlayer.Controls.Add(Me.VideoPlayer1)
        Me.PanelPlayer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPlayer.Location = New System.Drawing.Point(0, 78)
        Me.PanelPlayer.Name = "PanelPlayer"
        Me.PanelPlayer.Size = New System.Drawing.Size(802, 648)
        Me.PanelPlayer.TabIndex = 4
        '
        'VideoPlayer1
        '
        Me.VideoPlayer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoPlayer1.Location = New System.Drawing.Point(0, 0)
        Me.VideoPlayer1.Name = "VideoPlayer1"
        Me.VideoPlayer1.Size = New System.Drawing.Size(802, 648)
        Me.VideoPlayer1.TabIndex = 0
        '
        'FrmRMVB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(802, 726)
        Me.Controls.Add(Me.PanelPlayer)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmRMVB"
        Me.Text = "视频教程"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelPlayer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabMemo As System.Windows.Forms.Label
    Friend WithEvents LabMain As System.Windows.Forms.Label
    Friend WithEvents BtStop As System.Windows.Forms.Button
    Friend WithEvents BtPause As System.Windows.Forms.Button
    Friend WithEvents PanelPlayer As System.Windows.Forms.Panel
    Friend WithEvents VideoPlayer1 As VideoPlayer
End Class
