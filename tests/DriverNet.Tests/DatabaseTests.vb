Imports System.Data.Common
Imports System.IO
Imports System.Linq
Imports Driver.Net

' The program's data classes on a copy of data/driver.mdb, through the OleDb stand-in over SQLite.

Public Class QuestionPoolTests
    Inherits DbTest

    ''' <summary>
    ''' Each case builds the exam pool of the class marked in use, which is C1 here. With TopNum at
    ''' 100 the load stops at 100 questions of the 120. At 0 all 120 are kept. Exam returns 0 when
    ''' the pool loads, and ProblemCount_Begin holds the size of the queue it built.
    ''' </summary>
    <Theory>
    <InlineData(100, 100)>
    <InlineData(0, 120)>
    Public Sub Exam_LoadsTheActiveClassPool_FirstHundredWhileLimited(ByVal top As Integer, ByVal expected As Integer)
        ' TopNum is set before Exam runs, because the limit is applied when the pool is loaded.
        TestDb.TopNum = top
        Dim c As New CarCatagory
        Assert.Equal(0, c.Exam())
        Assert.Equal(expected, c.ProblemCount_Begin)
        Assert.Equal("C1", c.CarCatagoryCode)
        ' GetNextExam hands out the queued question IDs in order. Every ID in the C1 pool lies in
        ' 1..120.
        Dim first As Integer = c.GetNextExam()
        Assert.InRange(first, 1, 120)
        ' GetExamByIndex reads the queue by slot without advancing it, so slot 0 is the same
        ' question GetNextExam gave first.
        Assert.Equal(first, c.GetExamByIndex(0))
    End Sub

    ''' <summary>
    ''' Sequential practice with a saved resume point of 40. With the limit on, the queue holds 100
    ''' questions and starts at question 1, ignoring 40. Without it, the queue holds 120 and starts
    ''' at 40.
    ''' </summary>
    <Theory>
    <InlineData(100, 100, 1)>
    <InlineData(0, 120, 40)>
    Public Sub Problem_Sequential_ResumesFromTheSavedQuestionWhenUnlimited(ByVal top As Integer, ByVal count As Integer, ByVal firstId As Integer)
        TestDb.TopNum = top
        ' SetFrom is called on an object that is then thrown away. The resume point lives in the
        ' database, so the next new CarCatagory sees it.
        Assert.True(New CarCatagory().SetFrom(40))
        Dim c As New CarCatagory
        c.Problem(False, False)
        Assert.Equal(count, c.ProblemCount_Begin)
        Assert.Equal(firstId, c.GetNextProblem())
        ' The stored point afterwards equals the first ID handed out. In the limited case the 40
        ' written above has been replaced by 1.
        Assert.Equal(firstId, New CarCatagory().GetFrom())
    End Sub

    ''' <summary>
    ''' Setting 1 restricts practice to chapters whose Exercise mark is set. Setting 0 ignores the
    ''' marks.
    ''' </summary>
    <Fact>
    Public Sub Problem_WithSetting1_QueuesOnlyTheChaptersMarkedForPractice()
        ' The run is unlimited, so the limit cannot cut the chapter selection short.
        TestDb.TopNum = 0
        ' As FrmSeting saves its chapter list: only 第二章 信号(选择题), ID 2, stays ticked.
        For Each dr As DataRow In New Chapter().GetSomeOneDataTable().Rows
            ' dr("ID") = 2 gives a Boolean, so every chapter entry is cleared except ID 2, which
            ' is set.
            Call New Chapter().SetExercise(dr("ID"), dr("ID") = 2)
        Next
        ' Chapter entry 2 is the choice half of chapter 2, so the expected IDs are the SQA5 rows
        ' with Chapter=2 and Verdict=1.
        Dim marked As List(Of Integer) = TestDb.Rows("select ID from SQA5 where Chapter=2 and Verdict=1 order by ID").Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToList()
        ' Setting 1 is written first, so the marked-chapter case runs before setting 0 is
        ' restored.
        For Each setting As Integer In {1, 0}
            Call New Setting().WriteSetValue(1, setting)
            For Each random As Boolean In {True, False}
                Dim c As New CarCatagory
                c.Problem(random, False)
                If setting = 0 Then
                    ' With setting 0 the marks have no effect, and both orders queue the whole
                    ' pool of 120.
                    Assert.Equal(120, c.ProblemCount_Begin)
                    Continue For
                End If
                Dim queued As New List(Of Integer)
                ' Exactly ProblemCount_Begin IDs are drawn, the size the queue reports.
                For i As Integer = 1 To c.ProblemCount_Begin
                    queued.Add(c.GetNextProblem())
                Next
                ' The IDs are sorted before comparing, because random order shuffles them.
                ' Equality also proves the queue has no repeats and no gaps.
                Assert.Equal(marked, queued.OrderBy(Function(x) x))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Targeted practice draws from the Aim table only.
    ''' </summary>
    <Fact>
    Public Sub Problem_Targeted_IsEmptyUntilAWrongAnswerIsAimed()
        ' With Aim empty, Problem returns -1.
        Assert.Equal(-1, New CarCatagory().Problem(True, True))
        ' Arguments False, 7 and True record question 7 as wrong and aimed. The Aim test below
        ' shows other argument combinations add nothing.
        Call New QAndA().SetFirstRight(False, 7, True)
        Dim c As New CarCatagory
        c.Problem(True, True)
        ' The queue then holds only question 7.
        Assert.Equal(1, c.ProblemCount_Begin)
        Assert.Equal(7, c.GetNextProblem())
    End Sub

    ''' <summary>
    ''' SetCarCatagory(9) marks class 9 as used and unmarks every other class.
    ''' </summary>
    <Fact>
    Public Sub SetCarCatagory_MarksOneClass_AndThePoolFollowsIt()
        Dim c As New CarCatagory
        c.SetCarCatagory(9)
        ' Exactly one row has Used=1 after the call.
        Assert.Equal(1, TestDb.Rows("Select * from CarCatagory where Used=1").Count)
        ' Used comes back as the text "1" or "0", not as a number.
        Assert.Equal("1", New CarCatagory("9").Used)
        Assert.Equal("0", New CarCatagory("5").Used)
        TestDb.TopNum = 0
        c.Exam()
        Assert.Equal("D", c.CarCatagoryCode)
        ' Class 9 has code D and a 90-question pool, so the next Exam follows the newly marked
        ' class.
        Assert.Equal(90, c.ProblemCount_Begin)
        ' The class list still has its 15 rows; marking a class adds or removes none.
        Assert.Equal(15, c.GetDataTable().Rows.Count)
    End Sub
End Class

Public Class SettingAndQuestionTests
    Inherits DbTest

    <Fact>
    Public Sub Setting_ReadsRows_AndWriteSetValueStoresText()
        ' The constructor loads the setting row by its ID. Row 4 holds "8".
        Assert.Equal("8", New Setting("4").Setvalue)
        ' A missing ID gives Exist = False rather than an error.
        Assert.False(New Setting("9").Exist)
        ' WriteSetValue returns a result whose AffectedNum counts the rows written. It accepts
        ' text or an Integer.
        Assert.Equal(1, New Setting().WriteSetValue(4, "12").AffectedNum)
        Assert.Equal("12", New Setting("4").Setvalue)
        Assert.Equal(1, New Setting().WriteSetValue(2, 0).AffectedNum)
        ' The Integer 0 is stored and read back as the text "0".
        Assert.Equal("0", New Setting("2").Setvalue)
        ' The writes update existing rows only; the table keeps its four rows.
        Assert.Equal(4, New Setting().GetDataTable().Rows.Count)
    End Sub

    ''' <summary>
    ''' Constructor mode 0 looks up by ID. The loaded fields come from the question joined with its
    ''' chapter and its verdict title.
    ''' </summary>
    <Fact>
    Public Sub QAndA_ById_JoinsChapterAndVerdict()
        Dim q As New QAndA(3, 0)
        Assert.True(q.Exist)
        Assert.StartsWith("题目3：", q.Question)
        ' Question 3 is true/false, so its third answer is Nothing.
        Assert.Null(q.Ans3)
        ' Verdict "-1" is the true/false kind, titled 判断题.
        Assert.Equal("-1", q.Verdict)
        Assert.Equal("判断题", q.VerdictTitle)
        Assert.Equal("第三章 安全", q.Chaptertitle)
        Assert.Equal("e3.htm", q.Explain)
        ' The lower-case letter "a" is accepted as the right answer to question 3.
        Assert.True(q.Judicious("a"))
    End Sub

    ''' <summary>
    ''' Constructor mode 1 looks up by question number.
    ''' </summary>
    <Fact>
    Public Sub QAndA_ByNumber_BlankExplanationFallsBackToNothingPage()
        Dim q As New QAndA(5, 1)
        ' Id comes back as a Long.
        Assert.Equal(5L, q.Id)
        Assert.Equal("说法丙", q.Ans3)
        ' A blank explanation is replaced by Nothing.htm, so callers always get a page name.
        Assert.Equal("Nothing.htm", q.Explain)
        ' Looking up an unknown number gives Exist = False.
        Assert.False(New QAndA(999, 1).Exist)
    End Sub

    <Fact>
    Public Sub QAndA_AddModifyDelete_ThroughTheCommandBuilder()
        ' Type C1, chapter 2 and verdict 1 put the new question in the choice half of chapter 2.
        Dim q As New QAndA With {.No = "131", .Question = "题目131：新加的题。", .Ans1 = "甲", .Ans2 = "乙", .Ans = "2",
                                 .Chapter = "2", .Type = "C1", .Verdict = "1"}
        Assert.Equal(1, q.AddItem().AffectedNum)
        Dim added As New QAndA(131, 1)
        Assert.Equal("乙", added.Ans2)
        ' Exercise reads back as "1" although the new question never set it.
        Assert.Equal("1", added.Exercise)
        added.Question = "题目131：改过的题。"
        Assert.Equal(1, added.ModItem().AffectedNum)
        Assert.Equal("题目131：改过的题。", New QAndA(131, 1).Question)
        ' SQA5 shows the 120 stock questions plus the one just added.
        Assert.Equal(121, TestDb.Rows("select * from SQA5").Count)
        Assert.Equal(1, added.DelItem().AffectedNum)
        Assert.False(New QAndA(131, 1).Exist)
        ' The first question goes into an empty bank as well.
        TestDb.Rows("delete from QA")
        Assert.Equal(1, q.AddItem().AffectedNum)
        Assert.True(New QAndA(131, 1).Exist)
    End Sub

    ''' <summary>
    ''' FindDataTable matches question text, optionally within one chapter.
    ''' </summary>
    <Fact>
    Public Sub FindDataTable_MatchesTextInAllOrOneChapter()
        Dim q As New QAndA
        ' 灯光 appears in 22 questions overall, 11 of them in chapter 1.
        Assert.Equal(22, q.FindDataTable("灯光").Rows.Count)
        Assert.Equal(11, q.FindDataTable("灯光", 1).Rows.Count)
        ' Chapter -1 gives no rows, while calling with no chapter gives 22. So -1 is searched as a
        ' chapter key, not treated as "all chapters".
        Assert.Equal(0, q.FindDataTable("灯光", -1).Rows.Count)
        Assert.Equal(43, q.FindDataTable("判断").Rows.Count)
        Assert.Equal(0, q.FindDataTable("没有这句话").Rows.Count)
    End Sub
End Class

Public Class ChapterAimFromTests
    Inherits DbTest

    ''' <summary>
    ''' Chapter keys are unique, and failures are reported in the result rather than thrown.
    ''' </summary>
    <Fact>
    Public Sub Chapter_AddModifyDelete()
        Dim c As New Chapter With {.ChapterNo = "9", .Title = "第九章 新章"}
        Assert.Equal(1, c.AddItem().AffectedNum)
        ' Adding the same number again fails and gives ErrNum 1 instead of an exception.
        Assert.Equal(1, c.AddItem().ErrNum)
        Assert.Equal("第九章 新章", New Chapter("9").Title)
        c.Title = "第九章 改名"
        Assert.Equal(1, c.ModItem().AffectedNum)
        Assert.Equal("第九章 改名", New Chapter("9").Title)
        ' GetSomeOne2DataTable has 10 rows once chapter 9 exists.
        Assert.Equal(10, c.GetSomeOne2DataTable().Rows.Count)
        Assert.Equal(1, c.DelItem().AffectedNum)
        Assert.False(New Chapter("9").Exist)
    End Sub

    ''' <summary>
    ''' Chapter list IDs are signed: entry -2 is the true/false half of chapter 2, titled 第二章
    ''' 信号(判断题).
    ''' </summary>
    <Fact>
    Public Sub Chapter_SetExercise_ShowsInSomeOne()
        Dim c As New Chapter
        ' Clearing entry -2 updates 11 rows, the same 11 questions GetQAByChapterDataTable(-2)
        ' returns.
        Assert.Equal(11, c.SetExercise(-2, False).AffectedNum)
        Dim row As DataRow = c.GetSomeOneDataTable().Select("ID = -2")(0)
        ' GetSomeOneDataTable reports the cleared mark as the Long 0.
        Assert.Equal(0L, row("Exercise"))
        Assert.Equal("第二章 信号(判断题)", row("Caption"))
        Assert.Equal(11, c.GetQAByChapterDataTable(-2).Rows.Count)
        ' GetQAByChapterDataTable(2, True) returns 33 rows.
        Assert.Equal(33, c.GetQAByChapterDataTable(2, True).Rows.Count)
    End Sub

    ''' <summary>
    ''' Of the four calls, only False with True aims a question.
    ''' </summary>
    <Fact>
    Public Sub Aim_InsertIgnoresRepeats_AndClearEmptiesIt()
        Dim q As New QAndA
        q.SetFirstRight(False, 12, True)
        ' Aiming question 12 a second time adds no second row.
        q.SetFirstRight(False, 12, True)
        q.SetFirstRight(True, 13, True)
        q.SetFirstRight(False, 14, False)
        ' Question 13 (first argument True) and question 14 (last argument False) add no rows, so
        ' Aim holds only question 12.
        Assert.Equal(1, TestDb.Rows("select * from Aim").Count)
        q.ClearAim()
        Assert.Equal(0, TestDb.Rows("select * from Aim").Count)
    End Sub

    <Fact>
    Public Sub From_ReadsAndUpdatesTheResumePoint()
        Dim c As New CarCatagory
        ' The fresh database's resume point is 1.
        Assert.Equal(1, c.GetFrom())
        Assert.True(c.SetFrom(17))
        Assert.Equal(17, c.GetFrom())
    End Sub

    <Fact>
    Public Sub ExamResult_WrittenInSlotOrder_WrongOnesApart()
        ' The 100 slots are built as Chr(0)-separated fields: ID, ID, caption, result. Result "1"
        ' is right, "0" wrong and "-1" unanswered.
        Dim slots(99) As String
        For i As Integer = 0 To 99
            ' Slots 0-89 are right, 90-94 wrong and 95-99 unanswered.
            Dim result As String = If(i < 90, "1", If(i < 95, "0", "-1"))
            slots(i) = If(result = "-1", "0" & Chr(0) & "0" & Chr(0) & "0", (i + 1) & Chr(0) & (i + 1) & Chr(0) & "题目" & (i + 1) & "：驾驶员's") & Chr(0) & result
        Next
        Dim c As New CarCatagory
        c.WriteExamResult(slots)
        Dim all As DataTable = c.ReadExamResult()
        ' ReadExamResult returns all 100 rows in slot order, and the last one keeps result -1.
        Assert.Equal(100, all.Rows.Count)
        Assert.Equal("题目1：驾驶员's", all.Rows(0)("Caption"))
        Assert.Equal(-1L, all.Rows(99)("Result"))
        Dim wrong As DataTable = c.ReadExamResult_Wrong()
        ' ReadExamResult_Wrong returns only result "0" rows: the five wrong ones. Slots 91-95
        ' carry IDs 91-95, and unanswered slots are left out.
        Assert.Equal(5, wrong.Rows.Count)
        Assert.Equal(91L, wrong.Rows(0)("OrigID"))
        ' GetAnsInut returns 5 rows, the 100 slots laid out in rows of 20.
        Assert.Equal(5, c.GetAnsInut().Rows.Count)
    End Sub
End Class

Public Class SchoolAndStudyTests
    Inherits DbTest

    <Fact>
    Public Sub School_ModItem_UpdatesTheRowThroughTheCommandBuilder()
        ' With the page already unpacked in the program's temp folder, New School(True) unpacks nothing.
        Dim tmp As String = Path.Combine(Path.GetTempPath(), "driverschool")
        ' The page is written into the temp folder beforehand, so School(True) finds it already
        ' there.
        Directory.CreateDirectory(tmp)
        File.WriteAllText(Path.Combine(tmp, "school.htm"), "<html></html>")
        Dim s As New School(True)
        Assert.Equal("【才饮软件工作室】", s.Name)
        ' Without an archive named, the stored one stays.
        Dim stored As Byte() = CType(s.GetDataTable().Rows(0)("InfoData"), Byte())
        s.Tel = "5678"
        Assert.Equal(1, s.ModItem().AffectedNum)
        ' With Infodata unset, ModItem leaves the blob byte for byte as it was.
        Assert.Equal(stored, CType(s.GetDataTable().Rows(0)("InfoData"), Byte()))
        Dim archive As String = Path.Combine(Folder, "info.zip")
        ' The four bytes written here are the file whose contents ModItem is expected to store.
        File.WriteAllBytes(archive, New Byte() {80, 75, 5, 6})
        s.Name = "示例驾校"
        s.Tel = "1234"
        ' Infodata takes a file path, and ModItem stores that file's bytes.
        s.Infodata = archive
        Assert.Equal(1, s.ModItem().AffectedNum)
        Dim row As DataRow = s.GetDataTable().Rows(0)
        Assert.Equal("示例驾校", row("Name"))
        Assert.Equal("1234", row("Tel"))
        ' The blob now equals the file's four bytes exactly.
        Assert.Equal(New Byte() {80, 75, 5, 6}, CType(row("InfoData"), Byte()))
    End Sub

    <Fact>
    Public Sub Study_TreeComesInIndexOrder()
        Dim top As DataTable = New Study().GetTopStudyDataTable()
        ' The top-level entries come back in index order.
        Assert.Equal({"学习资料", "练习与考试", "系统管理"}, top.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Caption"))))
        Dim kids As DataTable = New Study(1).GetChildDataTable()
        ' The children of entry 1 come back as IDs 10 to 13 in that order.
        Assert.Equal({10L, 11L, 12L, 13L}, kids.Rows.Cast(Of DataRow).Select(Function(r) CLng(r("ID"))))
        ' Category is read as text for each entry.
        Assert.Equal({"0", "4", "5", "8"}, {New Study(10).Category, New Study(25).Category, New Study(30).Category, New Study(26).Category})
        Assert.Equal(2, New Study(12).GetChildDataTable().Rows.Count)
        ' The full data set has four depth-0 rows, one more than the three GetTopStudyDataTable
        ' returns.
        Assert.Equal(4, New Study().GetALLDataSet().Tables(0).Select("Depth = 0").Length)
    End Sub

    <Fact>
    Public Sub Study_AddItemAndModItem_ThroughTheCommandBuilder()
        Dim page As String = Path.Combine(Folder, "new.htm")
        File.WriteAllText(page, "<html><body>新页</body></html>")
        Dim st As New Study With {.Caption = "新栏目", .Category = "0", .Parent = "2", .Depth = "1", .Index = "9", .Haschilds = "0",
                                  .Type = "1", .Filename = "new.htm", .Description = "说明", .Disable = "0", .Icon = "book.png", .Content = page}
        Assert.Equal(1, st.AddItem().AffectedNum)
        Dim kids As DataTable = New Study(2).GetChildDataTable()
        Dim last As DataRow = kids.Rows(kids.Rows.Count - 1)
        Assert.Equal("新栏目", last("Caption"))
        Dim loaded As New Study(CInt(last("ID")))
        ' Loading the entry writes the stored page out again, and FullFilePath names the file
        ' holding it.
        Assert.Equal("<html><body>新页</body></html>", File.ReadAllText(loaded.FullFilePath))
        loaded.Caption = "改过的栏目"
        ' Index 0 moves the entry first among its siblings, because GetChildDataTable sorts by
        ' Index.
        loaded.Index = "0"
        loaded.Content = page
        Assert.Equal(1, loaded.ModItem().AffectedNum)
        Assert.Equal("改过的栏目", New Study(2).GetChildDataTable().Rows(0)("Caption"))

        ' Entries without content: one stored so is modified, and one is the first of an empty table.
        Dim bare As New Study(20)
        bare.Caption = "随机练习题"
        Assert.Equal(1, bare.ModItem().AffectedNum)
        ' Entry 20 had no content; ModItem updates its caption and leaves Content as DBNull.
        Assert.True(IsDBNull(TestDb.Rows("select Content from Category where ID=20")(0)(0)))
        TestDb.Rows("delete from Category")
        st.Content = ""
        ' An empty Content string lets AddItem store a row with no page, and it works on an empty
        ' table.
        Assert.Equal(1, st.AddItem().AffectedNum)
        Assert.Equal("新栏目", TestDb.Rows("select Caption from Category")(0)(0))
    End Sub
End Class
