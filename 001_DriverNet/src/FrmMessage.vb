''' <summary>
''' The dialog behind ClsMessage.Show: shows the caption, the prompt and the question, offers the
''' buttons that ClsMessage.MessageStyle asks for and writes the one pressed back to
''' ClsMessage.MessageResult.
''' </summary>
Public Class FrmMessage

    Private m_ClsMessage As ClsMessage

    Public Property ClsMessage() As ClsMessage
        Get
            Return m_ClsMessage
        End Get
        Set(ByVal Value As ClsMessage)
            m_ClsMessage = Value
        End Set
    End Property

    Public Property TxtMessage_() As String
        Get
            Return TxtMessage.Text
        End Get
        Set(ByVal Value As String)
            TxtMessage.Text = Value
        End Set
    End Property

    Public Property Lab_Caption_() As String
        Get
            Return Lab_Caption.Text
        End Get
        Set(ByVal Value As String)
            Lab_Caption.Text = Value
        End Set
    End Property

    Public Property LabQuestion_() As String
        Get
            Return LabQuestion.Text
        End Get
        Set(ByVal Value As String)
            LabQuestion.Text = Value
        End Set
    End Property

    Private Sub FrmMessage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim style As MsgBoxStyle = MsgBoxStyle.OkOnly
        If m_ClsMessage IsNot Nothing Then style = m_ClsMessage.MessageStyle
        ' The low three bits pick the button set; icon and default-button flags are ignored.
        Select Case style And 7
            Case MsgBoxStyle.OkCancel
                ShowButtons(BtOK, BtCancel)
            Case MsgBoxStyle.AbortRetryIgnore
                ShowButtons(BtAbort, BtIgnore, BtRetry)
            Case MsgBoxStyle.YesNoCancel
                ShowButtons(BtYes, BtCancel, BtNo)
            Case MsgBoxStyle.YesNo
                ShowButtons(BtYes, BtNo, BtNo)
            Case MsgBoxStyle.RetryCancel
                ShowButtons(BtRetry, BtCancel)
            Case Else
                ShowButtons(BtOK, BtOK)
        End Select
    End Sub

    ''' <summary>
    ''' Shows the given buttons and hides the rest; Enter presses the first, Esc the second.
    ''' </summary>
    Private Sub ShowButtons(ByVal accept As Button, ByVal cancel As Button, ByVal ParamArray others() As Button)
        For Each b As Control In PanelButtons.Controls
            b.Visible = (b Is accept OrElse b Is cancel OrElse Array.IndexOf(others, b) >= 0)
        Next
        Me.AcceptButton = accept
        Me.CancelButton = cancel
        accept.Select()
    End Sub

    Private Sub FrmMessage_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Every button carries its DialogResult; closing through the caption link gives Cancel.
        If m_ClsMessage IsNot Nothing Then m_ClsMessage.MessageResult = Me.DialogResult
    End Sub

End Class
