''' <summary>
''' Base of the borderless dialogs: a caption strip at the top shows Title and holds the close
''' link; pressing the strip drags the window. Derived forms place their own controls below it.
''' </summary>
Public Class FrmBase

    Public Property Title() As String
        Get
            Return LabTitle.Text
        End Get
        Set(ByVal Value As String)
            LabTitle.Text = Value
        End Set
    End Property

    Private Sub LinkClose_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkClose.LinkClicked
        Me.Close()
    End Sub

    Private Sub PanelTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelTitle.MouseDown, LabTitle.MouseDown
        If e.Button = MouseButtons.Left Then
            ' Hands the press to Windows as a press on the caption, which drags the window.
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub

    Private Sub FrmBase_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Without a border the window needs its own frame line.
        e.Graphics.DrawRectangle(Pens.DarkGray, 0, 0, Me.ClientSize.Width - 1, Me.ClientSize.Height - 1)
    End Sub

End Class
