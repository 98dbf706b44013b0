<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChaptedit
    Inherits Driver.Net.FrmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtChapter = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtTitle = New System.Windows.Forms.TextBox
        Me.BtOK = New System.Windows.Forms.Button
        Me.BtClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "章节号"
        '
        'TxtChapter
        '
        Me.TxtChapter.Location = New System.Drawing.Point(80, 55)
        Me.TxtChapter.Name = "TxtChapter"
        Me.TxtChapter.Size = New System.Drawing.Size(100, 21)
        Me.TxtChapter.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "标题"
        '
        'TxtTitle
        '
        Me.TxtTitle.Location = New System.Drawing.Point(80, 89)
        Me.TxtTitle.Name = "TxtTitle"
        Me.TxtTitle.Size = New System.Drawing.Size(310, 21)
        Me.TxtTitle.TabIndex = 3
        '
        'BtOK
        '
        Me.BtOK.Location = New System.Drawing.Point(234, 128)
        Me.BtOK.Name = "BtOK"
        Me.BtOK.Size = New System.Drawing.Size(75, 23)
        Me.BtOK.TabIndex = 4
        Me.BtOK.Text = "确定"
        Me.BtOK.UseVisualStyleBackColor = True
        '
        'BtClose
        '
        Me.BtClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtClose.Location = New System.Drawing.Point(315, 128)
        Me.BtClose.Name = "BtClose"
        Me.BtClose.Size = New System.Drawing.Size(75, 23)
        Me.BtClose.TabIndex = 5
        Me.BtClose.Text = "关闭"
        Me.BtClose.UseVisualStyleBackColor = True
        '
        'FrmChaptedit
        '
        Me.AcceptButton = Me.BtOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.BtClose
        Me.ClientSize = New System.Drawing.Size(410, 166)
        Me.Controls.Add(Me.BtClose)
        Me.Controls.Add(Me.BtOK)
        Me.Controls.Add(Me.TxtTitle)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtChapter)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmChaptedit"
        Me.Text = "提示"
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TxtChapter, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.TxtTitle, 0)
        Me.Controls.SetChildIndex(Me.BtOK, 0)
        Me.Controls.SetChildIndex(Me.BtClose, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtChapter As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtTitle As System.Windows.Forms.TextBox
    Friend WithEvents BtOK As System.Windows.Forms.Button
    Friend WithEvents BtClose As System.Windows.Forms.Button
End Class
