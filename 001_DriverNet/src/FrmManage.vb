''' <summary>
''' The maintenance hub: settings, chapters, the question list and clearing the targeted-practice
''' list (Aim). Unregistered copies (TopNum not 0) may not maintain chapters or questions.
''' </summary>
Public Class FrmManage

    ''' <summary>
    ''' Runs parallel to CmbList.Items: entry n is the signed chapter ID of item n, the last item
    ''' "全部" maps to 0.
    ''' </summary>
    Private CmbListID() As Integer

    Private Sub IniCmbList()
        ReDim CmbListID(0)
        Dim objTmp As New Chapter
        Dim objData As DataTable = objTmp.GetSomeOne2DataTable
        Dim i As Integer
        For Each dr As DataRow In objData.Rows
            If i > 0 Then ReDim Preserve CmbListID(i)
            CmbListID(i) = dr("ID")
            CmbList.Items.Add(dr("Caption"))
            i += 1
        Next
        If i > 0 Then ReDim Preserve CmbListID(i)
        CmbList.Items.Add("全部")
        CmbListID(i) = 0
        CmbList.SelectedIndex = CmbList.Items.Count - 1
    End Sub

    ''' <summary>
    ''' False, after telling the user, while the copy is unregistered.
    ''' </summary>
    Private Function CanMaintain() As Boolean
        If TopNum <> 0 Then
            Dim msg As New ClsMessage
            msg.Parent = Me
            msg.Show("未注册版本不能进行设置和题库维护.", MsgBoxStyle.OkOnly, "提示", "")
            Return False
        End If
        Return True
    End Function

    Private Sub FrmManage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IniCmbList()
    End Sub

    Private Sub FrmManage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseChildFrm(Me.Tag)
    End Sub

    Private Sub BtSeting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtSeting.Click
        ' FrmSeting refuses to save by itself while the copy is unregistered.
        Dim frm As New FrmSeting
        frm.ShowDialog(Me)
    End Sub

    Private Sub BtChapter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtChapter.Click
        If Not CanMaintain() Then Exit Sub
        Dim frm As New FrmChapter
        frm.Title = "章节维护"
        frm.ShowDialog(Me)
    End Sub

    Private Sub BtQAList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtQAList.Click
        If Not CanMaintain() Then Exit Sub
        ShowQAList()
    End Sub

    ''' <summary>
    ''' Lists the questions of the chapter picked in CmbList ("全部" lists every question).
    ''' </summary>
    Private Sub ShowQAList()
        Dim objTmp As New Chapter
        Dim dt As DataTable = objTmp.GetQAByChapterDataTable(CmbListID(CmbList.SelectedIndex))
        LvwQA.BeginUpdate()
        LvwQA.Items.Clear()
        For Each dr As DataRow In dt.Rows
            Dim item As New ListViewItem(CStr(dr("NoID") & ""))
            item.SubItems.Add(CStr(dr("Chaptertitle") & ""))
            item.SubItems.Add(CStr(dr("Question") & ""))
            item.Tag = dr("ID")
            LvwQA.Items.Add(item)
        Next
        LvwQA.EndUpdate()
    End Sub

    Private Sub BtQAAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtQAAdd.Click
        If Not CanMaintain() Then Exit Sub
        ' FrmQAndA treats a negative QAID as a new question.
        EditQA(-1, "增加题目")
    End Sub

    Private Sub BtQAMod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtQAMod.Click
        If Not CanMaintain() Then Exit Sub
        If LvwQA.SelectedItems.Count = 0 Then Exit Sub
        EditQA(CInt(LvwQA.SelectedItems(0).Tag), "修改题目")
    End Sub

    Private Sub EditQA(ByVal QAID As Integer, ByVal Title As String)
        Dim frm As New FrmQAndA
        frm.QAID = QAID
        frm.Title = Title
        frm.ShowDialog(Me)
        ShowQAList()
    End Sub

    Private Sub BtQADel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtQADel.Click
        If Not CanMaintain() Then Exit Sub
        If LvwQA.SelectedItems.Count = 0 Then Exit Sub
        Dim item As ListViewItem = LvwQA.SelectedItems(0)
        Dim msg As New ClsMessage
        msg.Parent = Me
        If msg.Show("题号 = " & item.Text & vbCrLf & item.SubItems(2).Text, MsgBoxStyle.YesNo, "删除题目", "确定要删除吗？") = Windows.Forms.DialogResult.Yes Then
            Dim QA As New QAndA(CInt(item.Tag), 0)
            If QA.DelItem.AffectedNum = 0 Then
                msg.Show("删除失败！", MsgBoxStyle.OkOnly, "删除题目", "")
            Else
                ShowQAList()
            End If
        End If
    End Sub

    Private Sub BtClearAim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtClearAim.Click
        Dim msg As New ClsMessage
        msg.Parent = Me
        If msg.Show("将清除有的放矢练习中记录的全部错题.", MsgBoxStyle.YesNo, "清除错题记录", "确定要删除吗？") = Windows.Forms.DialogResult.Yes Then
            Dim QA As New QAndA
            QA.ClearAim()
        End If
    End Sub

End Class
