Imports System.IO
Imports Driver.Net
Imports DevExpress.XtraNavBar

' The start as ModTest.Main does it: the school record (its archive unpacked), then Mainfrm's Load.

Public Class StartTests
    Inherits DbTest

    <Fact>
    Public Sub School_UnpacksItsInfoArchiveIntoTheTempFolder()
        ' Only the page name is taken from this instance; deleting the file makes the next check
        ' depend on the parameterless constructor unpacking it.
        Dim page As String = TmpPath() & New School(False).InfoName
        File.Delete(page)

        ' The parameterless constructor unpacks the info archive into TmpPath, and FullFilePath
        ' points at that file.
        Dim sch As New School
        Assert.True(File.Exists(page))
        Assert.Equal(page, sch.FullFilePath)
        Assert.Contains("示例驾校", File.ReadAllText(page))
    End Sub

    <Fact>
    Public Sub MainWindow_AfterLoad_ShowsTheSchoolAndBuildsTheNavigationFromCategory()
        ' The registration check at start is tested with FrmReg in VideoRegTests.
        Dim fr As New Mainfrm
        ' SchoolInfo is set before Show because Load builds the title and address label from it.
        fr.SchoolInfo = New School(False)
        Try
            fr.Show()
            Assert.StartsWith("【才饮软件工作室】", fr.Text)
            Assert.StartsWith("【才饮软件工作室】    地址:", fr.Controls.Find("LabAddress", True)(0).Text)

            Dim nav As NavBarControl = CType(fr.Controls.Find("NavBarControl1", True)(0), NavBarControl)
            ' Groups are the enabled rows at Depth 0, ordered by Index; each group's items are the
            ' rows whose parent is its ID, also by Index, and the nav bar must match both by
            ' position.
            Dim groups As DataRowCollection = TestDb.Rows("select * from Category where Depth=0 and disable=0 order by [Index]")
            Assert.Equal(groups.Count, nav.Groups.Count)
            For g As Integer = 0 To groups.Count - 1
                Assert.Equal(CStr(groups(g)("Caption")), nav.Groups(g).Caption)
                Dim items As DataRowCollection = TestDb.Rows("select * from Category where parent=? order by [Index]", groups(g)("ID"))
                Assert.Equal(items.Count, nav.Groups(g).ItemLinks.Count)
                For i As Integer = 0 To items.Count - 1
                    Assert.Equal(CStr(items(i)("Caption")), nav.Groups(g).ItemLinks(i).Item.Caption)
                Next
            Next
            ' Load also opens the school info form as an MDI child.
            Assert.Contains(fr.MdiChildren, Function(f) TypeOf f Is FrmSchollInfo)
        Finally
            fr.Dispose()
        End Try
    End Sub
End Class
