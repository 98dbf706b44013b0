<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMutiInfo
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
        Me.LabMemo = New System.Windows.Forms.Label
        Me.LabMain = New System.Windows.Forms.Label
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CmbList = New System.Windows.Forms.ComboBox
        Me.LinkDel = New System.Windows.Forms.LinkLabel
        Me.LinkMod = New System.Windows.Forms.LinkLabel
        Me.LinkAdd = New System.Windows.Forms.LinkLabel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabMemo
        '
        Me.LabMemo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabMemo.Location = New System.Drawing.Point(12, 46)
        Me.LabMemo.Name = "LabMemo"
        Me.LabMemo.Size = New System.Drawing.Size(588, 12)
        Me.LabMemo.TabIndex = 1
        Me.LabMemo.Text = "中华人民共各国公安部推出2003年8月7日发布"
        '
        'LabMain
        '
        Me.LabMain.AutoSize = True
        Me.LabMain.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabMain.Location = New System.Drawing.Point(10, 9)
        Me.LabMain.Name = "LabMain"
        Me.LabMain.Size = New System.Drawing.Size(185, 24)
        Me.LabMain.TabIndex = 0
        Me.LabMain.Text = "道理交通安全法"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowWebBrowserDrop = False
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 111)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(696, 236)
        Me.WebBrowser1.TabIndex = 2
        Me.WebBrowser1.Url = New System.Uri("", System.UriKind.Relative)
        Me.WebBrowser1.WebBrowserShortcutsEnabled = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.CmbList)
        Me.Panel1.Controls.Add(Me.LinkDel)
        Me.Panel1.Controls.Add(Me.LinkMod)
        Me.Panel1.Controls.Add(Me.LinkAdd)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.LabMemo)
        Me.Panel1.Controls.Add(Me.LabMain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(696, 111)
        Me.Panel1.TabIndex = 3
        '
        'CmbList
        '
        Me.CmbList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbList.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmbList.FormattingEnabled = True
        Me.CmbList.Location = New System.Drawing.Point(14, 77)
        Me.CmbList.Name = "CmbList"
        Me.CmbList.Size = New System.Drawing.Size(321, 20)
        Me.CmbList.TabIndex = 7
        '
        'LinkDel
        '
        Me.LinkDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkDel.AutoSize = True
        Me.LinkDel.Location = New System.Drawing.Point(655, 85)
        Me.LinkDel.Name = "LinkDel"
        Me.LinkDel.Size = New System.Drawing.Size(29, 12)
        Me.LinkDel.TabIndex = 6
        Me.LinkDel.TabStop = True
        Me.LinkDel.Text = "删除"
        Me.LinkDel.Visible = False
        '
        'LinkMod
        '
        Me.LinkMod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkMod.AutoSize = True
        Me.LinkMod.Location = New System.Drawing.Point(620, 85)
        Me.LinkMod.Name = "LinkMod"
        Me.LinkMod.Size = New System.Drawing.Size(29, 12)
        Me.LinkMod.TabIndex = 5
        Me.LinkMod.TabStop = True
        Me.LinkMod.Text = "修改"
        Me.LinkMod.Visible = False
        '
        'LinkAdd
        '
        Me.LinkAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkAdd.AutoSize = True
        Me.LinkAdd.Location = New System.Drawing.Point(585, 85)
        Me.LinkAdd.Name = "LinkAdd"
        Me.LinkAdd.Size = New System.Drawing.Size(29, 12)
        Me.LinkAdd.TabIndex = 4
        Me.LinkAdd.TabStop = True
        Me.LinkAdd.Text = "增加"
        Me.LinkAdd.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(14, 70)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(670, 1)
        Me.Panel2.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.Image = My.Resources.Resources.printer
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(606, 9)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(78, 40)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "打印"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'FrmMutiInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(696, 347)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Panel1)
        Me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Name = "FrmMutiInfo"
        Me.Text = "道理交通安全法"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LabMemo As System.Windows.Forms.Label
    Friend WithEvents LabMain As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LinkDel As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkMod As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents CmbList As System.Windows.Forms.ComboBox
End Class
