Imports System.Collections
Imports System.Reflection
Imports Driver.Net
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

' The mock exam (Category 4): FrmBeforExam starts it, FrmExam takes the answers on its 5x20 sheet,
' FrmExamResult counts them from table ExamResult.

Public Class ExamTests
    Inherits DbTest

    ' What a key press reaches through KeyPreview: the form's KeyDown.
    Private Shared Sub Press(ByVal f As Form, ByVal key As Keys)
        ' Form.OnKeyDown is protected, so it is invoked by reflection. This raises KeyDown as a
        ' real key press would, with no focus or message loop needed.
        GetType(Form).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {New KeyEventArgs(key)})
    End Sub

    Private Shared Function Shown(ByVal exam As FrmExam) As QAndA
        ' QA is the private field holding the question on screen, read to learn which ID the
        ' current slot shows.
        Return CType(GetType(FrmExam).GetField("QA", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(exam), QAndA)
    End Function

    Private Shared Function Sheet(ByVal exam As FrmExam) As DataTable
        ' The answer grid is bound through a BindingSource, so the sheet's DataTable is two
        ' DataSource levels down.
        Return CType(CType(Ctl(Of GridControl)(exam, "GridAnsInput").DataSource, BindingSource).DataSource, DataTable)
    End Function

    <Fact>
    Public Sub Exam_FromTheStartPageToTheResult_CountsTheSheetAndPassesAtNinety()
        ' This is the ID of the Category 4 entry, the mock-exam page.
        Dim id As Integer = CInt(TestDb.Rows("select ID from Category where Category=4")(0)(0))
        ' As Mainfrm leaves things for code 4: the exam marked open, the page's id recorded.
        ModTest.GetField("ExamOpened").SetValue(Nothing, True)
        CType(ModTest.GetField("CountOfOpenfrm").GetValue(Nothing), ArrayList).Add(id)
        Dim cat As New CarCatagory
        ' BeforeExam prepares the class object the start page is given.
        cat.BeforeExam()
        Dim before As New FrmBeforExam With {.FrmStudy = New Study(id), .FrmCarCatagory = cat, .LabCaption = "模拟考试(C1.小型汽车)", .Tag = id}
        before.Show()
        Assert.Equal("模拟考试(C1.小型汽车)", Ctl(Of Label)(before, "LabMain").Text)
        Assert.Equal("100题，45分钟，90分及格", Ctl(Of Label)(before, "LabMemo").Text)

        Dim wrong As New List(Of Long)
        Dim answerShown As Boolean = False
        Answer(Of FrmExam)(Sub() Ctl(Of Button)(before, "BtStart").PerformClick(),
            Sub(exam)
                ' 90 right (letters and digits by turns), 2 wrong, 8 left blank.
                For slot As Integer = 0 To 99
                    ' The index label shows the slot 1-based, so slot 0 reads 【第1题】.
                    Assert.Equal("【第" & (slot + 1) & "题】", Ctl(Of Label)(exam, "LabIndex").Text)
                    Dim qa As QAndA = Shown(exam)
                    ' The right answer is read from QA as its number, 1 to 4.
                    Dim ans As Integer = CInt(TestDb.Rows("select Ans from QA where ID=?", qa.Id)(0)(0))
                    If slot < 90 Then
                        ' Keys.A to Keys.D and Keys.D1 to Keys.D4 are consecutive, so adding ans -
                        ' 1 picks the key. For example, ans 3 gives C on an even slot and D3 on an
                        ' odd one.
                        Press(exam, CType(If(slot Mod 2 = 0, Keys.A, Keys.D1) + ans - 1, Keys))
                    ElseIf slot < 92 Then
                        ' The first answer is wrong unless it is the right one, so B is pressed
                        ' when A is right and A otherwise.
                        Press(exam, If(ans = 1, Keys.B, Keys.A))
                        wrong.Add(qa.Id)
                    End If
                    ' Enter moves to the next slot whether or not an answer was pressed.
                    Press(exam, Keys.Enter)
                Next
                ' Columns 1 to 20 of the 5 rows are the 100 answer cells. 90 right plus 2 wrong
                ' makes 92 filled cells.
                Assert.Equal(92, Sheet(exam).Rows.Cast(Of DataRow)().Sum(Function(r) Enumerable.Range(1, 20).Count(Function(c) (r(c) & "").Length > 0)))
                Answer(Of FrmExamResult)(Sub() Ctl(Of Button)(exam, "Button1").PerformClick(),
                    Sub(res)
                        Try
                            Assert.Equal("考试结果", Ctl(Of Label)(res, "LabTitle").Text)
                            Assert.Equal("回答正确:90 回答错误:2 没有回答:8", Ctl(Of Label)(res, "LabMessage").Text)
                            Assert.Equal("恭喜恭喜,你顺利通过理科考试!", Ctl(Of Label)(res, "Label1").Text)
                            Dim grid As GridControl = Ctl(Of GridControl)(res, "GridControl1")
                            ' The result grid lists only the wrong answers, in slot order; the 8
                            ' blank slots are not there.
                            Assert.Equal(wrong, CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CLng(r("OrigID"))))
                            ' OnDoubleClick is raised on the grid by reflection, and it opens
                            ' FrmShowAns for the focused first wrong row.
                            Answer(Of FrmShowAns)(Sub() GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, New Object() {EventArgs.Empty}),
                                Sub(ans)
                                    Assert.Equal("答案提示", Ctl(Of Label)(ans, "LabTitle").Text)
                                    Assert.Equal(New QAndA(CInt(wrong(0)), 0).Question, Ctl(Of Label)(ans, "LabQuestion").Text)
                                    answerShown = True
                                    ans.Close()
                                End Sub)
                        Finally
                            ' The result form is closed even when an assertion fails, so its modal
                            ' loop ends and the test does not hang.
                            res.Close()
                        End Try
                    End Sub)
            End Sub)
        ' By the time the result form has closed, the exam form has closed as well.
        Assert.Empty(Application.OpenForms.OfType(Of FrmExam)())
        Assert.Equal(2, wrong.Count)
        Assert.True(answerShown)
        ' After the exam the start page holds a different class object from the one it was given.
        Assert.NotSame(cat, before.FrmCarCatagory)

        before.Close()
        ' Closing the start page clears ExamOpened and removes its ID from CountOfOpenfrm.
        Assert.False(CBool(ModTest.GetField("ExamOpened").GetValue(Nothing)))
        Assert.False(CType(ModTest.GetField("CountOfOpenfrm").GetValue(Nothing), ArrayList).Contains(id))
    End Sub

    <Fact>
    Public Sub Sheet_MapsSlotToCellAndCellToSlot()
        Dim cat As New CarCatagory
        Assert.Equal(0, cat.Exam())
        Dim exam As New FrmExam With {.FrmStudy = New Study(CInt(TestDb.Rows("select ID from Category where Category=4")(0)(0))), .FrmCarCatagory = cat}
        exam.Show()
        Try
            Dim view As GridView = CType(Ctl(Of GridControl)(exam, "GridAnsInput").MainView, GridView)
            ' Slot 47 is row 2 (41-60), answer column 8 (field H).
            For i As Integer = 1 To 47
                Press(exam, Keys.Enter)
            Next
            Assert.Equal(2, view.FocusedRowHandle)
            Assert.Equal("H", view.FocusedColumn.FieldName)
            Press(exam, Keys.A)
            ' Key A writes the letter "A" into the focused cell.
            Assert.Equal("A", Sheet(exam).Rows(2)("H"))

            ' A click on row 3 (61-80), answer column 15 (field O) is slot 74.
            Dim cells As DataGridView = Ctl(Of GridControl)(exam, "GridAnsInput").Controls.OfType(Of DataGridView)().First()
            ' Selecting a cell moves the exam to that slot: row 3, column 15 gives 3 * 20 + 15 - 1
            ' = 74.
            cells.CurrentCell = cells.Rows(3).Cells(15)
            Assert.Equal(74, cat.CurProblemIndexOriginality)
            Assert.Equal("【第75题】", Ctl(Of Label)(exam, "LabIndex").Text)
            Press(exam, Keys.D2)
            ' Digit keys are stored as letters, so D2 writes "B".
            Assert.Equal("B", Sheet(exam).Rows(3)("O"))
        Finally
            ' Closing hands the paper in; the result dialog is closed as it opens.
            Answer(Of FrmExamResult)(Sub() exam.Close(), Sub(r) r.Close())
        End Try
    End Sub

    <Fact>
    Public Sub SmallBank_EmptySlotThenBack_ShowsOnlyTheQuestionsOwnChoices()
        ' One true/false question (A and B only): slot 2 finds none, and going back shows it again.
        TestDb.Rows("delete from QA where ID<>3")
        Dim cat As New CarCatagory
        Assert.Equal(0, cat.Exam())
        Dim exam As New FrmExam With {.FrmStudy = New Study(25), .FrmCarCatagory = cat}
        exam.Show()
        Try
            ' Enter moves to slot 2, where a message box reports no question. With no question
            ' shown, the answer labels are hidden.
            Answer(AddressOf IsMsgBox, Sub() Press(exam, Keys.Enter), Sub(f) f.Close())
            Assert.False(Ctl(Of Label)(exam, "LabAnsA").Visible)
            ' OemMinus steps back one slot.
            Press(exam, Keys.OemMinus)
            Assert.Equal(3L, Shown(exam).Id)
            ' Only the labels for answers the question has are visible; C stays hidden for a
            ' true/false question.
            Assert.Equal({True, True, False}, {"LabAnsA", "LabAnsB", "LabAnsC"}.Select(Function(n) Ctl(Of Label)(exam, n).Visible))
        Finally
            Answer(Of FrmExamResult)(Sub() exam.Close(), Sub(r) r.Close())
        End Try
    End Sub

    <Fact>
    Public Sub Result_ClosedBeforeAHundredAreCounted_StopsReading()
        ' ExamResult is still empty, so the result keeps re-reading until it is closed.
        Dim res As New FrmExamResult
        res.Show()
        ' The private timer t drives the re-reading and is read by reflection.
        Dim t As Timer = CType(GetType(FrmExamResult).GetField("t", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(res), Timer)
        Assert.True(t.Enabled)
        res.Close()
        ' Closing the form stops the timer, so nothing re-reads after close.
        Assert.False(t.Enabled)
    End Sub
End Class
