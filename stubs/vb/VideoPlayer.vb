' Stand-in for the video player control (a device host, not rebuilt here): it plays nothing.
' Compiled into the program; FrmRMVB shows it in PanelPlayer. It shows which file it was given and
' whether it plays or stands: FileName, Play, Stop and State.

Public Enum VideoPlayerState
    Stopped
    Playing
End Enum

Public Class VideoPlayer
    Inherits Control

    Private ReadOnly m_View As Label
    Private m_FileName As String = ""
    Private m_State As VideoPlayerState = VideoPlayerState.Stopped

    Public Sub New()
        m_View = New Label()
        m_View.Dock = DockStyle.Fill
        m_View.TextAlign = ContentAlignment.TopCenter
        m_View.Padding = New Padding(0, 60, 0, 0)
        m_View.BackColor = Color.Black
        m_View.ForeColor = Color.White
        Controls.Add(m_View)
        ShowState()
    End Sub

    ''' <summary>The file to play; setting it stops the one playing.</summary>
    Public Property FileName() As String
        Get
            Return m_FileName
        End Get
        Set(ByVal value As String)
            m_FileName = If(value, "")
            m_State = VideoPlayerState.Stopped
            ShowState()
        End Set
    End Property

    Public ReadOnly Property State() As VideoPlayerState
        Get
            Return m_State
        End Get
    End Property

    ''' <summary>Plays FileName; without a file it stays stopped.</summary>
    Public Sub Play()
        If m_FileName.Length > 0 Then m_State = VideoPlayerState.Playing
        ShowState()
    End Sub

    Public Sub [Stop]()
        m_State = VideoPlayerState.Stopped
        ShowState()
    End Sub

    Private Sub ShowState()
        If m_FileName.Length = 0 Then
            m_View.Text = "(没有视频)"
        Else
            m_View.Text = m_FileName & vbCrLf & vbCrLf & If(m_State = VideoPlayerState.Playing, "播放中", "已停止")
        End If
    End Sub
End Class
