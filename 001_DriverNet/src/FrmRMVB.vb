''' <summary>
''' The video lecture (categories 100 and 101): plays the item's file from the Video folder of the
''' install path or the disc in VideoPlayer1, inside PanelPlayer. FrmStudy must be set before the
''' form loads.
''' </summary>
Public Class FrmRMVB

    Dim mStudy As Study
    Public Property FrmStudy() As Study
        Get
            Return mStudy
        End Get
        Set(ByVal value As Study)
            mStudy = value
        End Set
    End Property

    Private Sub FrmRMVB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseChildFrm(Me.Tag)
    End Sub

    Private Sub FrmRMVB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = ReturnTxt(mStudy.Caption)
        LabMain.Text = mStudy.Caption
        LabMemo.Text = mStudy.Description
        ' CheckInstalled takes CDRomPath from the registry's InstallPath; CheckCDROM then looks for
        ' the marker file in its Video folder, else on the drives.
        CheckInstalled()
        If CheckCDROM() Then
            VideoPlayer1.FileName = CDRomPath & "\Video\" & mStudy.Filename
            VideoPlayer1.Play()
        Else
            Dim msg As New ClsMessage
            msg.Parent = Me.MdiParent
            msg.Show("没有找到视频讲座光盘." & vbCrLf & "请放入光盘或安装视频讲座后重试.", MsgBoxStyle.OkOnly, "视频讲座", "")
        End If
    End Sub

    Private Sub BtPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtPause.Click
        VideoPlayer1.Play()
    End Sub

    Private Sub BtStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtStop.Click
        VideoPlayer1.Stop()
    End Sub

End Class
