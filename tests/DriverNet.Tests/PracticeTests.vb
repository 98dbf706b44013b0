Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports Driver.Net

' Study pages, practice and find as the windows Mainfrm opens for codes 0, 1-3/6/7 and 8 do them.

Public Class PracticeTests
    Inherits DbTest

    ''' <summary>
    ''' Invokes a protected On... method of Control through reflection, so a test can fire a key,
    ''' click or double-click handler as Windows Forms would, without real input.
    ''' </summary>
    Private Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    <Fact>
    Public Sub StudyPage_ListsTheSections_AndUnpacksTheChosenArchive()
        ' The file is deleted first, so the File.Exists check further down shows that choosing the
        ' second section unpacked its archive afresh.
        Dim tmp As String = TestDb.TmpPath()
        File.Delete(tmp & "tips2.htm")
        ' The Study and the Tag both carry category ID 12, whose sections the form lists when
        ' shown.
        Dim frm As New FrmMutiInfo With {.FrmStudy = New Study(12), .Tag = 12}
        Try
            frm.Show()
            Dim list As ComboBox = Ctl(Of ComboBox)(frm, "CmbList")
            Assert.Equal({"第一节 出车前检查", "第二节 起步与停车"}, list.Items.Cast(Of String)())
            ' Controls(0) of the browser control is the text box that renders the page, so its
            ' Text holds the shown content; the first section is already displayed after Show.
            Dim page As Control = Ctl(Of Control)(frm, "WebBrowser1").Controls(0) ' the text box that shows the page
            Assert.Contains("看轮胎", page.Text)

            ' Setting SelectedIndex raises the selection change, which unpacks tips2.htm and loads
            ' it; the expected text is the title, an empty line and the body, joined by line
            ' feeds.
            list.SelectedIndex = 1
            Assert.True(File.Exists(tmp & "tips2.htm"))
            Assert.Equal("起步与停车" & vbLf & vbLf & "起步前看后视镜，停车后拉好手刹。", page.Text)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RandomPractice_DrawsTheFirstHundredOnceEach_TheLastOneNotAlwaysLast()
        ' The pool is the first 100 IDs by NoID, matching TopNum 100, which DbTest restores after
        ' each test.
        Dim pool As List(Of Integer) = TestDb.Rows("select ID from SQA5 order by NoID limit 100").Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToList()
        ' Any question left in the pool may be drawn next: the pool's last one comes last in all three runs
        ' only by a one-in-a-million chance.
        Dim lastDrawnLast As Integer = 0
        For run As Integer = 1 To 3
            Dim c As New CarCatagory
            ' The test treats Problem(True, False) as the setup for random practice.
            c.Problem(True, False)
            Dim drawn As New List(Of Integer)
            For i As Integer = 1 To 100
                drawn.Add(c.GetNextProblem())
            Next
            ' Comparing both lists sorted checks that the 100 draws are a permutation of the pool:
            ' each question exactly once, none missing.
            Assert.Equal(pool.OrderBy(Function(x) x), drawn.OrderBy(Function(x) x))
            ' The 101st draw equals the first, so drawing wraps around to the start of the same
            ' order once the pool is used up.
            Assert.Equal(drawn(0), c.GetNextProblem())
            ' If draws simply followed pool order, this would count every run.
            If drawn(99) = pool(99) Then lastDrawnLast += 1
        Next
        Assert.True(lastDrawnLast < 3)
    End Sub

    <Fact>
    Public Sub Answer_ByKeyAndByClick_IsJudged_AndKeepsTheWrongOneInAim()
        Dim c As New CarCatagory
        ' Problem(False, False) makes question 1 the first one shown, as the label check below
        ' expects.
        c.Problem(False, False)
        Dim frm As New FrmAnswer With {.FrmStudy = New Study(21), .FrmCarCatagory = c, .Tag = 21}
        Try
            frm.Show()
            Assert.Equal("题目1：示例选择题，关于灯光，哪一项是对的？", Ctl(Of Label)(frm, "LabQuestion").Text)
            ' The stored answer for question 1 is "2", so B is right and pressing A is a wrong
            ' answer.
            Assert.Equal("2", New QAndA(1).Ans)
            Dim mark As PictureBox = Ctl(Of PictureBox)(frm, "PicAns")

            ' The key handler takes A as the answer: LabAns shows the letter between underscores,
            ' the mark gets an image, and question 1 is written to the Aim table as a wrong one.
            Raise(frm, "OnKeyDown", New KeyEventArgs(Keys.A))
            Assert.Equal("__A________", Ctl(Of Label)(frm, "LabAns").Text)
            Assert.NotNull(mark.Image)
            Assert.Equal({1L}, TestDb.Rows("select Aim from Aim").Cast(Of DataRow)().Select(Function(r) CLng(r(0))))

            ' Clicking B answers the same question again; the Aim table still holds one row, so
            ' the second answer adds none.
            Raise(Ctl(Of Label)(frm, "LabAnsB"), "OnClick", EventArgs.Empty)
            Assert.Equal("__B________", Ctl(Of Label)(frm, "LabAns").Text)
            Assert.Equal(1, TestDb.Rows("select Aim from Aim").Count)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Find_SearchesAllOrOneChapter_AndDoubleClickShowsTheAnswer()
        Dim frm As New FrmFind With {.FrmStudy = New Study(26), .Tag = 26}
        Dim shown As String = Nothing
        Try
            frm.Show()
            Dim list As ComboBox = Ctl(Of ComboBox)(frm, "CmbList")
            Assert.Equal("全部", list.Text)
            Ctl(Of TextBox)(frm, "TxtFind").Text = "灯光"
            ' Button1 searches the typed word within the chosen chapter: 22 hits over all
            ' chapters, 11 within the single chapter.
            Ctl(Of Button)(frm, "Button1").PerformClick()
            Dim grid As DevExpress.XtraGrid.GridControl = Ctl(Of DevExpress.XtraGrid.GridControl)(frm, "GridControl1")
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(grid.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            Assert.Equal(22, view.RowCount)

            list.SelectedIndex = list.Items.IndexOf("第一章 法规(选择题)")
            Ctl(Of Button)(frm, "Button1").PerformClick()
            Assert.Equal(11, view.RowCount)
            ' Column 2 holds the question text, and question 1 comes first in the results.
            Assert.Equal("题目1：示例选择题，关于灯光，哪一项是对的？", view.GetRowCellValue(0, view.Columns(2)))

            ' The double click opens FrmShowAns modally; the reply reads its labels and reference
            ' URL, then closes it so the trigger returns.
            Answer(Of FrmShowAns)(Sub() Raise(grid, "OnDoubleClick", EventArgs.Empty),
                Sub(dlg)
                    shown = Ctl(Of Label)(dlg, "LabQuestion").Text & "|" & Ctl(Of Label)(dlg, "LabAns").Text & "|" &
                            CObj(Ctl(Of Control)(dlg, "Referrence")).Url.AbsolutePath
                    dlg.Close()
                End Sub)
            ' The answer label here is shorter than on the answer form, and the reference page
            ' lives under Pic1 in the startup folder.
            Assert.Equal("题目1：示例选择题，关于灯光，哪一项是对的？|__B__|" & Application.StartupPath & "/Pic1/e1.htm", shown)
        Finally
            frm.Close()
        End Try
    End Sub
End Class
