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

    Private Sub BtClearAim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtClearAim.Click
        Dim msg As New ClsMessage
        msg.Parent = Me
        If msg.Show("将清除有的放矢练习中记录的全部错题.", MsgBoxStyle.YesNo, "清除错题记录", "确定要删除吗？") = Windows.Forms.DialogResult.Yes Then
            Dim QA As New QAndA
            QA.ClearAim()
        End If
    End Sub

End Class
