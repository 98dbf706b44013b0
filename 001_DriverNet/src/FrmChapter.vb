''' <summary>
''' Shows all chapters in a grid and lets the user add, edit, delete or reload them through four
''' link labels. Every path ends in frmRefresh, which rebinds the grid to a fresh table from
''' Chapter. Editing and deleting act on the focused row and read its chapter ID from the first grid
''' column. Adding and editing both open FrmChaptedit as a modal dialog, and the grid reloads only
''' when that dialog returns OK.
''' </summary>
Public Class FrmChapter

    Private Sub FrmChapter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmRefresh()
    End Sub

    ''' <summary>
    ''' Each call builds a new Chapter and replaces the grid's data source, so the grid reflects the
    ''' stored data rather than any local changes.
    ''' </summary>
    Private Sub frmRefresh()
        Dim mychapter As New Chapter
        Dim dt As DataTable

        dt = mychapter.GetDataTable
        Me.GridControl1.DataSource = dt
    End Sub

    Private Sub ModItem()

        ' An empty grid has no focused row to read, so nothing is done.
        If Me.GridView1.RowCount = 0 Then
            Return
        End If
        If Me.GridView1.GetSelectedRows Is Nothing Then
            Return
        End If

        Dim Col As DevExpress.XtraGrid.Columns.GridColumn
        Dim ChapterID As Integer
        ' Column 0 must hold the chapter ID, and CType throws if its value cannot convert to
        ' Integer; reordering the grid columns would break both editing and deleting.
        Col = Me.GridView1.Columns(0)
        ChapterID = CType(Me.GridView1.GetFocusedRowCellValue(Col), Integer)

        Dim EditForm As New FrmChaptedit
        ' The focused row's real ID is passed here, while AddItem passes -1 instead.
        EditForm.ChapterID = ChapterID
        If EditForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            '执行修改后的一些刷新处理
            frmRefresh()

        End If

    End Sub

    Private Sub DelItem()
        If Me.GridView1.RowCount = 0 Then
            Return
        End If
        If Me.GridView1.GetSelectedRows Is Nothing Then
            Return
        End If

        Dim Col As DevExpress.XtraGrid.Columns.GridColumn
        Dim ChapterID As Integer
        Col = Me.GridView1.Columns(0)
        Dim ShowText As String
        ShowText = "章节号= " & Me.GridView1.GetFocusedRowCellValue(Col) & vbCrLf
        ChapterID = CType(Me.GridView1.GetFocusedRowCellValue(Col), Integer)
        ' Column 1 is shown as the title in the confirmation text only; the delete itself uses
        ' just the ID.
        Col = Me.GridView1.Columns(1)
        ShowText = ShowText & "标题 = " & Me.GridView1.GetFocusedRowCellValue(Col) & vbCrLf

        Dim msg As New Driver.Net.ClsMessage
        msg.Parent = Me
        If msg.Show(ShowText, MsgBoxStyle.YesNo, "删除", "确定要删除吗？") = Windows.Forms.DialogResult.Yes Then
            Dim mychapter As New Chapter(ChapterID)
            Dim e As CMyErr

            e = mychapter.DelItem
            ' A zero affected count means no row was removed, so the grid is not reloaded.
            If e.AffectedNum = 0 Then
                Dim msg1 As New ClsMessage
                msg1.Parent = Me
                msg1.Show("删除失败！", MsgBoxStyle.OkOnly, "删除", "")
            Else
                frmRefresh()
            End If

        End If

    End Sub

    Private Sub AddItem()
        Dim EditForm As New FrmChaptedit
        EditForm.ChapterID = -1
        If EditForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            '执行修改后的一些刷新处理 
            frmRefresh()
        End If

    End Sub



    Private Sub LinkAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAdd.LinkClicked
        AddItem()
    End Sub

    Private Sub LinkMod_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkMod.LinkClicked
        ModItem()
    End Sub

    Private Sub LinkDel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkDel.LinkClicked
        DelItem()
    End Sub

    Private Sub LinkRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkRefresh.LinkClicked
        frmRefresh()
    End Sub
End Class
