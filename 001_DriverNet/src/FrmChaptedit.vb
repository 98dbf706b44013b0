''' <summary>
''' Adds a chapter (ChapterID -1) or edits the title of chapter ChapterID. Returns
''' DialogResult.OK only after a save that changed a row.
''' </summary>
Public Class FrmChaptedit

    Private m_ChapterID As Integer = -1
    Public Property ChapterID() As Integer
        Get
            Return m_ChapterID
        End Get
        Set(ByVal Value As Integer)
            m_ChapterID = Value
        End Set
    End Property

    Private mChapter As Chapter

    Private Sub FrmChaptedit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ChapterID = -1 Then
            Me.Title = "增加章节"
            mChapter = New Chapter
        Else
            ' The number is the row's key, so only the title can change.
            Me.Title = "修改章节"
            mChapter = New Chapter(CStr(ChapterID))
            TxtChapter.Text = CStr(ChapterID)
            TxtChapter.ReadOnly = True
            TxtTitle.Text = mChapter.Title
        End If
    End Sub

    Private Sub BtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtOK.Click
        Dim msg As New ClsMessage
        msg.Parent = Me
        If Not IsNumeric(TxtChapter.Text) Then
            msg.Show("章节号必须是数字!", MsgBoxStyle.OkOnly, Me.Title, "")
            Exit Sub
        End If
        mChapter.ChapterNo = TxtChapter.Text.Trim
        mChapter.Title = TxtTitle.Text

        Dim err As CMyErr
        If ChapterID = -1 Then
            err = mChapter.AddItem
        Else
            err = mChapter.ModItem
        End If
        If err.AffectedNum > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            msg.Show("保存失败!" & vbCrLf & err.ErrDescription, MsgBoxStyle.OkOnly, Me.Title, "")
        End If
    End Sub

End Class
