Imports System.IO
Imports System.Reflection
Imports Driver.Net
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraNavBar

' Maintenance through the forms: FrmManage (settings, chapters, questions), FrmModSchool (201) and
' FrmModStudy (202). Modal dialogs are answered from inside their own modal loop by a timer.

Public Class MaintenanceTests
    Inherits DbTest

    ''' <summary>
    ''' Buttons are found by control name and clicked.
    ''' </summary>
    Private Shared Sub Click(ByVal f As Control, ByVal name As String)
        Ctl(Of Button)(f, name).PerformClick()
    End Sub

    ''' <summary>LinkLabels have no PerformClick: call the handler the link calls.</summary>
    Private Shared Sub ClickLink(ByVal f As Form, ByVal name As String)
        ' The handler gets Nothing for both sender and e, so this works only with handlers that
        ' use neither.
        f.GetType().GetMethod(name & "_LinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, Nothing})
    End Sub

    Private Shared Function Pick(ByVal cmb As ComboBox, ByVal caption As String) As Integer
        ' Items are picked by caption text. A missing caption gives index -1, which the assertion
        ' rejects.
        cmb.SelectedIndex = cmb.Items.IndexOf(caption)
        Assert.NotEqual(-1, cmb.SelectedIndex)
        Return cmb.SelectedIndex
    End Function

    Private Shared Function ShownManage() As FrmManage
        ' The form is shown without blocking so its Load runs and its controls exist before the
        ' test uses them.
        Dim frm As New FrmManage
        frm.Show()
        Return frm
    End Function

    ''' <summary>Clicks a form's button while unregistered and returns the refusal shown.</summary>
    Private Shared Function Refusal(ByVal frm As Form, ByVal button As String) As String
        ' TopNum 100 is the unregistered state that makes the click refuse.
        Assert.Equal(100, TestDb.TopNum)
        Dim text As String = Nothing
        Answer(Of FrmMessage)(Sub() Click(frm, button),
            Sub(msg)
                ' The refusal text is read from the message form before BtOK closes it, so the
                ' click returns.
                text = Ctl(Of TextBox)(msg, "TxtMessage").Text
                Click(msg, "BtOK")
            End Sub)
        Return text
    End Function

    <Fact>
    Public Sub Chapter_RefusedWhileUnregistered_ThenAddedModifiedAndDeletedThroughFrmChaptedit()
        Dim manage As FrmManage = ShownManage()
        Dim titles As New List(Of String)
        Try
            ' While unregistered, the chapter button only shows the refusal and opens no dialog.
            Assert.Equal("未注册版本不能进行设置和题库维护.", Refusal(manage, "BtChapter"))
            TestDb.TopNum = 0
            Answer(Of FrmChapter)(Sub() Click(manage, "BtChapter"),
                Sub(chap)
                    Dim view As GridView = CType(Ctl(Of GridControl)(chap, "GridControl1").MainView, GridView)
                    ' Each dialog's Title is collected; the delete step uses FrmMessage and adds
                    ' none.
                    titles.Add(chap.Title)
                    Answer(Of FrmChaptedit)(Sub() ClickLink(chap, "LinkAdd"),
                        Sub(edit)
                            titles.Add(edit.Title)
                            ' Chapter 9 is not yet taken, so the add succeeds.
                            Ctl(Of TextBox)(edit, "TxtChapter").Text = "9"
                            Ctl(Of TextBox)(edit, "TxtTitle").Text = "第九章 新章"
                            Click(edit, "BtOK")
                        End Sub)
                    Assert.Equal("第九章 新章", New Chapter("9").Title)

                    ' The grid was reloaded in chapter order: the new chapter is the last row.
                    view.FocusedRowHandle = view.RowCount - 1
                    ' Column 0 holds the chapter number as a Long.
                    Assert.Equal(9L, CLng(view.GetFocusedRowCellValue(view.Columns(0))))
                    Answer(Of FrmChaptedit)(Sub() ClickLink(chap, "LinkMod"),
                        Sub(edit)
                            titles.Add(edit.Title)
                            ' In modify mode the number box is read-only, so only the title can
                            ' change.
                            Assert.True(Ctl(Of TextBox)(edit, "TxtChapter").ReadOnly)
                            Assert.Equal("第九章 新章", Ctl(Of TextBox)(edit, "TxtTitle").Text)
                            Ctl(Of TextBox)(edit, "TxtTitle").Text = "第九章 改名"
                            Click(edit, "BtOK")
                        End Sub)
                    Assert.Equal("第九章 改名", New Chapter("9").Title)

                    view.FocusedRowHandle = view.RowCount - 1
                    ' LinkDel deletes the focused row after a FrmMessage confirmation; BtYes
                    ' answers it.
                    Answer(Of FrmMessage)(Sub() ClickLink(chap, "LinkDel"), Sub(msg) Click(msg, "BtYes"))
                    Assert.False(New Chapter("9").Exist)
                    ' The grid is reloaded after the delete and shows four rows again.
                    Assert.Equal(4, view.RowCount)
                    ' Button1 closes the chapter dialog, ending its modal loop so Answer returns.
                    Click(chap, "Button1")
                End Sub)
            Assert.Equal({"章节维护", "增加章节", "修改章节"}, titles)
        Finally
            manage.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FrmChaptedit_AddingAnExistingNumber_ReportsTheFailureAndStaysOpen()
        ' ChapterID -1 opens the dialog in add mode.
        Dim edit As New FrmChaptedit With {.ChapterID = -1}
        Dim message As String = Nothing
        Answer(Of FrmChaptedit)(Sub() edit.ShowDialog(),
            Sub(f)
                ' Chapter 2 already exists, so the save fails.
                Ctl(Of TextBox)(f, "TxtChapter").Text = "2"
                Ctl(Of TextBox)(f, "TxtTitle").Text = "重复的章"
                Answer(Of FrmMessage)(Sub() Click(f, "BtOK"),
                    Sub(msg)
                        message = Ctl(Of TextBox)(msg, "TxtMessage").Text
                        Click(msg, "BtOK")
                    End Sub)
                ' After the failure message, the dialog is still shown.
                Assert.True(f.Visible)
                Click(f, "BtClose")
            End Sub)
        Assert.StartsWith("保存失败!", message)
        ' Leaving by BtClose sets DialogResult to Cancel.
        Assert.Equal(DialogResult.Cancel, edit.DialogResult)
        ' The failed add left chapter 2's title unchanged.
        Assert.Equal("第二章 信号", New Chapter("2").Title)
        edit.Dispose()
    End Sub

    <Fact>
    Public Sub Question_RefusedWhileUnregistered_ThenAddedModifiedAndDeleted()
        Dim manage As FrmManage = ShownManage()
        Try
            Assert.Equal("未注册版本不能进行设置和题库维护.", Refusal(manage, "BtQAAdd"))
            TestDb.TopNum = 0
            Dim list As ListView = Ctl(Of ListView)(manage, "LvwQA")
            ' Choosing the chapter first makes LvwQA list that chapter's questions, so the new one
            ' can be found there.
            Pick(Ctl(Of ComboBox)(manage, "CmbList"), "第二章 信号(选择题)")
            Answer(Of FrmQAndA)(Sub() Click(manage, "BtQAAdd"),
                Sub(qa)
                    Ctl(Of TextBox)(qa, "TxtNoID").Text = "131"
                    Ctl(Of TextBox)(qa, "TxtQuestion").Text = "题目131：新加的题。"
                    Ctl(Of TextBox)(qa, "TxtA").Text = "甲"
                    Ctl(Of TextBox)(qa, "TxtB").Text = "乙"
                    ' With C unticked only two answers are saved; AnsB stores Ans "2", and
                    ' ChkCatagoryC1 stores Type C1.
                    Ctl(Of CheckBox)(qa, "ChkC").Checked = False
                    Ctl(Of RadioButton)(qa, "AnsB").Checked = True
                    Ctl(Of CheckBox)(qa, "ChkCatagoryC1").Checked = True
                    ' Picking the choice half of chapter 2 stores Chapter "2" and Verdict "1".
                    Pick(Ctl(Of ComboBox)(qa, "CmbList"), "第二章 信号(选择题)")
                    Click(qa, "BtOK")
                End Sub)
            Dim added As New QAndA(131, 1)
            Assert.Equal({"2", "1", "2", "C1"}, {added.Chapter, added.Verdict, added.Ans, added.Type})
            ' Single finds the new question's item in the refreshed list and fails on zero or two
            ' matches.
            Dim item As ListViewItem = list.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "131")

            ' BtQAMod edits the selected item, which must be selected first.
            item.Selected = True
            Answer(Of FrmQAndA)(Sub() Click(manage, "BtQAMod"),
                Sub(qa)
                    Assert.Equal("题目131：新加的题。", Ctl(Of TextBox)(qa, "TxtQuestion").Text)
                    Ctl(Of TextBox)(qa, "TxtQuestion").Text = "题目131：改过的题。"
                    Click(qa, "BtOK")
                End Sub)
            Assert.Equal("题目131：改过的题。", New QAndA(131, 1).Question)

            list.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "131").Selected = True
            Answer(Of FrmMessage)(Sub() Click(manage, "BtQADel"), Sub(msg) Click(msg, "BtYes"))
            Assert.False(New QAndA(131, 1).Exist)
            ' The list is refreshed after the delete and no longer has item 131.
            Assert.DoesNotContain(list.Items.Cast(Of ListViewItem)(), Function(i) i.Text = "131")

            ' With no chapter to pick, a new question is saved without one.
            TestDb.Rows("delete from Chapter")
            ' QAID -1 opens the form in add mode.
            Dim add As New FrmQAndA With {.QAID = -1}
            Answer(Of FrmQAndA)(Sub() add.ShowDialog(),
                Sub(qa)
                    Ctl(Of TextBox)(qa, "TxtNoID").Text = "132"
                    Ctl(Of TextBox)(qa, "TxtQuestion").Text = "题目132：没有章节的题。"
                    Ctl(Of TextBox)(qa, "TxtA").Text = "甲"
                    Ctl(Of TextBox)(qa, "TxtB").Text = "乙"
                    Click(qa, "BtOK")
                End Sub)
            add.Dispose()
            ' The question saved without a chapter stores DBNull in Chapter.
            Assert.True(IsDBNull(TestDb.Rows("select Chapter from QA where NoID=132")(0)(0)))
        Finally
            manage.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Settings_FromFrmManage_SavedOnlyWhenRegistered()
        Dim manage As FrmManage = ShownManage()
        Try
            ' The unregistered pass runs first, so it still sees the stock values 8 and 1.
            For Each top As Integer In {100, 0}
                TestDb.TopNum = top
                Answer(Of FrmSeting)(Sub() Click(manage, "BtSeting"),
                    Sub(seting)
                        Ctl(Of Control)(seting, "TxtSet4").Text = "15"
                        Ctl(Of CheckBox)(seting, "ChkSet2").Checked = False
                        Click(seting, "OK_Button")
                    End Sub)
                ' Unregistered, nothing changes. Registered, TxtSet4 stores "15" and the cleared
                ' box stores "0".
                Dim expected As String() = If(top = 0, {"15", "0"}, {"8", "1"})
                Assert.Equal(expected, {New Setting("4").Setvalue, New Setting("2").Setvalue})
            Next
        Finally
            manage.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ModSchool_SavesTheSchoolRow_AndOpensAgainFromTheNavigationBar()
        TestDb.TopNum = 0
        Dim fr As New Mainfrm
        ' The main form is given a School object before Show.
        fr.SchoolInfo = New School(False)
        Try
            fr.Show()
            Dim nav As NavBarControl = Ctl(Of NavBarControl)(fr, "NavBarControl1")
            ' The link is searched across every group's items, and Single requires exactly one
            ' with the caption 驾校信息修改.
            Dim link As NavBarItemLink = nav.Groups.Cast(Of NavBarGroup)().SelectMany(Function(g) g.ItemLinks.Cast(Of NavBarItemLink)()).
                Single(Function(l) l.Item.Caption = "驾校信息修改")

            Answer(Of FrmModSchool)(Sub() link.PerformClick(),
                Sub(f)
                    Assert.Equal("【才饮软件工作室】", Ctl(Of TextBox)(f, "TxtName").Text)
                    Ctl(Of TextBox)(f, "TxtAddress").Text = "新地址8号"
                    Ctl(Of TextBox)(f, "TxtTel").Text = "010-1234567"
                    Click(f, "BtOK")
                End Sub)
            Dim row As DataRow = TestDb.Rows("select * from School")(0)
            ' Address and Tel are saved while InfoName stays school.htm.
            Assert.Equal({"新地址8号", "010-1234567", "school.htm"}, {CStr(row("Address")), CStr(row("Tel")), CStr(row("InfoName"))})

            ' A second click opens the dialog again, showing what was saved.
            Dim shown As String = Nothing
            Answer(Of FrmModSchool)(Sub() link.PerformClick(),
                Sub(f)
                    shown = Ctl(Of TextBox)(f, "TxtTel").Text
                    Click(f, "BtClose")
                End Sub)
            Assert.Equal("010-1234567", shown)
        Finally
            fr.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ModSchool_RefusedWhileUnregistered_LeavesTheSchoolRow()
        ' The whole School row is captured, so any changed column would fail the final comparison.
        Dim before As Object() = TestDb.Rows("select * from School")(0).ItemArray
        Dim text As String = Nothing
        Dim frm As New FrmModSchool
        Answer(Of FrmModSchool)(Sub() frm.ShowDialog(),
            Sub(f)
                Ctl(Of TextBox)(f, "TxtTel").Text = "010-1234567"
                ' The refusal is shown from BtOK inside the dialog's own modal loop.
                text = Refusal(f, "BtOK")
                ' BtClose then ends the dialog without saving.
                Click(f, "BtClose")
            End Sub)
        frm.Dispose()
        Assert.Equal("未注册版本不能进行设置和题库维护.", text)
        Assert.Equal(before, TestDb.Rows("select * from School")(0).ItemArray)
    End Sub

    <Fact>
    Public Sub ModStudy_ModifiesTheShownEntry_AndAddsANewOne()
        Dim page As String = Path.Combine(Folder, "new.htm")
        File.WriteAllText(page, "<html><body>新页</body></html>")
        Dim frm As New FrmModStudy
        Try
            frm.Show()
            ' Modify before any entry is shown does nothing.
            Click(frm, "Button2")
            Dim tree As TreeView = Ctl(Of TreeView)(frm, "Tvw")
            ' Nodes(0).Nodes(0).Nodes(0) is entry 10, and selecting it fills TxtID with "10".
            tree.SelectedNode = tree.Nodes(0).Nodes(0).Nodes(0)
            Assert.Equal("10", Ctl(Of TextBox)(frm, "TxtID").Text)
            Ctl(Of TextBox)(frm, "TxtCaption").Text = "驾校介绍"
            ' A save by Button2 is confirmed by a message box, which is closed.
            Answer(AddressOf IsMsgBox, Sub() Click(frm, "Button2"), Sub(f) f.Close())
            Assert.Equal("驾校介绍", New Study(10).Caption)

            ' The page is picked while the type box is still empty; the picked file stays after the add.
            Ctl(Of TextBox)(frm, "TxtCaption").Text = "新栏目"
            Ctl(Of TextBox)(frm, "TxtParent").Text = "2"
            Ctl(Of TextBox)(frm, "TxtIndex").Text = "9"
            ' The type box is emptied before the content path is entered and set to 1 afterwards.
            Ctl(Of TextBox)(frm, "TxtType").Text = ""
            Ctl(Of TextBox)(frm, "TxtContent").Text = page
            Ctl(Of TextBox)(frm, "TxtType").Text = "1"
            Ctl(Of TextBox)(frm, "TxtFileName").Text = "new.htm"
            ' Button1 adds a new entry from the boxes; its confirmation box is closed.
            Answer(AddressOf IsMsgBox, Sub() Click(frm, "Button1"), Sub(f) f.Close())
            Dim kids As DataTable = New Study(2).GetChildDataTable()
            Dim last As DataRow = kids.Rows(kids.Rows.Count - 1)
            Assert.Equal({"新栏目", "new.htm"}, {CStr(last("Caption")), CStr(last("FileName"))})
            ' The picked page file still exists after the add.
            Assert.True(File.Exists(page))

            ' An entry with no stored content (随机练习) is modified too.
            tree.SelectedNode = tree.Nodes(0).Nodes(1).Nodes(0)
            Assert.Equal("", Ctl(Of TextBox)(frm, "TxtContent").Text)
            Ctl(Of TextBox)(frm, "TxtCaption").Text = "随机练习题"
            Answer(AddressOf IsMsgBox, Sub() Click(frm, "Button2"), Sub(f) f.Close())
            Assert.Equal("随机练习题", New Study(20).Caption)

            ' Button5 reloads the tree. The new entry has parent 2 and appears last under
            ' Nodes(0).Nodes(1), because it has the highest index, 9.
            Click(frm, "Button5")
            Dim practice As TreeNode = tree.Nodes(0).Nodes(1)
            Assert.Equal("新栏目", practice.Nodes(practice.Nodes.Count - 1).Text)
        Finally
            frm.Dispose()
        End Try
    End Sub
End Class
