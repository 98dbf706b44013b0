''' <summary>
''' Shows a message window whose text box and title label are filled from LabCaption and LabTitle
''' once, when the form loads, so callers must set both before showing it. The link label closes the
''' window, and a left-button drag on Panel1 moves it.
''' </summary>
Public Class FrmInfomation

    '定义属性
    Private _MsgIco As Integer
    Private m_LabCaption As String
    Private _LabTitle As String
    Public Property MsgIco() As Integer
        Get
            Return _MsgIco
        End Get
        Set(ByVal Value As Integer)
            _MsgIco = Value
        End Set
    End Property
    Public Property LabCaption() As String
        Get
            Return m_LabCaption
        End Get
        Set(ByVal Value As String)
            m_LabCaption = Value
        End Set
    End Property

    Public Property LabTitle() As String
        Get
            Return _LabTitle
        End Get
        Set(ByVal Value As String)
            _LabTitle = Value
        End Set
    End Property
    Private Sub FrmInfomation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtMsg.Text = LabCaption
        LabTitel.Text = LabTitle
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Close()
    End Sub

    Private Sub Panel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        If e.Button = MouseButtons.Left Then
            ReleaseCapture()
            ' Releasing mouse capture and then sending a non-client left-button-down on the
            ' caption area makes Windows start an ordinary title-bar drag of the form.
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub

End Class
