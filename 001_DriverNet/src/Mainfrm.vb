' Runs the main MDI window. On load it sets the title and address label from SchoolInfo, runs a
' registration check for one particular school name, builds a two-level navigation bar from Study
' rows, and shows the school info child before maximizing. Clicking a navigation item closes the
' other children, then either reactivates a window or opens a form chosen by the Study's Category.
' Open IDs are tracked in CountOfOpenfrm, and exam-style windows in ExamOpened. SchoolInfo must be
' set before the form loads.
Imports System.IO
Public Class Mainfrm

    ''' <summary>
    ''' Created with the form and shown as an MDI child in Mainfrm_Load, after it receives
    ''' SchoolInfo.
    ''' </summary>
    Private frm As New FrmSchollInfo
    ''' <summary>
    ''' Must be assigned before the form loads, because IniSchoolInfo reads its Name, Address and
    ''' Tel and would throw on Nothing.
    ''' </summary>
    Property SchoolInfo() As School

    Private Sub IniSchoolInfo()
        ' Only the two listed spellings of one school name go through the registration check. Any
        ' other name clears PelviRio and TopNum and hides PictureBox3 outright.
        Select Case SchoolInfo.Name
            Case "【才饮软件工作室】", "才饮软件工作室"
                '检查立即注册
                Dim Regcode As String
                Dim CurCode As String
                Regcode = ""
                CurCode = ""
                Regcode = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DrvNet\Reg", "RegCode", ""))
                Dim ID As DiskID = New DiskID
                CurCode = ID.GetCurRegCode
                Dim result As Integer
                ' String.Compare here is culture-sensitive and case-sensitive. Only a result of 0
                ' lifts the restriction; otherwise TopNum keeps the value it had before this call
                ' and PictureBox3 stays visible.
                result = String.Compare(Regcode, CurCode)
                If result = 0 Then
                    TopNum = 0
                    PictureBox3.Visible = False
                End If

            Case Else
                PelviRio = False
                TopNum = 0
                PictureBox3.Visible = False
        End Select
        ' A nonzero TopNum adds the limited-edition suffix to the title, so the check above
        ' decides how the window is captioned.
        Me.Text = SchoolInfo.Name & IIf(TopNum = 0, "", "(受限版)")
        LabAddress.Text = SchoolInfo.Name & _
            "    地址:" & SchoolInfo.Address & _
            "    电话:" & SchoolInfo.Tel
    End Sub

    Private Sub Ininavigation()
        '建立树形菜单
        '取第一级
        Dim st As New Study
        ' Each top-level Study row becomes one NavBarGroup. Its children, fetched through a Study
        ' built from that row's id, become the group's items, giving exactly two levels.
        Dim dt As DataTable = st.GetTopStudyDataTable
        For Each dr As DataRow In dt.Rows
            Dim groupItem As DevExpress.XtraNavBar.NavBarGroup = _
                    New DevExpress.XtraNavBar.NavBarGroup
            With groupItem
                .Name = "Key" & (dr.Item("ID"))
                .Caption = (dr.Item("Caption"))
                .Tag = (dr.Item("id"))
            End With
            AddHandler groupItem.ItemChanged, AddressOf NavItem_Changed
            NavBarControl1.Groups.Add(groupItem)
            '取二级
            Dim childStudy As New Study(CType(dr.Item("id"), Integer))
            Dim dtL2 As DataTable = childStudy.GetChildDataTable
            For Each drL2 As DataRow In dtL2.Rows
                Dim item As DevExpress.XtraNavBar.NavBarItem = _
                New DevExpress.XtraNavBar.NavBarItem()
                With item
                    .Name = "Key" & (drL2.Item("ID"))
                    .Caption = (drL2.Item("Caption"))
                    ' NavItem_Clicked converts this Tag back to an Integer to build its Study, so
                    ' the ID must stay numeric.
                    .Tag = drL2.Item("ID")
                End With
                ' The icon is skipped when the column is DBNull, blank or names a missing file
                ' under StartupPath\Icon. The image is read from the file's bytes, so the file
                ' stays unlocked (and a backslashed path works under Mono's IO mapping).
                If Not drL2.Item("icon") Is DBNull.Value Then
                    Dim icon As String
                    If CStr(drL2.Item("icon")).Trim.Length > 0 Then
                        icon = Application.StartupPath & "\Icon\" & drL2.Item("icon")
                        If System.IO.File.Exists(icon) Then item.SmallImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(icon)))
                    Else
                        icon = ""
                    End If
                End If
                ' Every item shares this one click handler, and the Study's Category decides which
                ' window opens.
                AddHandler item.LinkClicked, AddressOf NavItem_Clicked
                groupItem.ItemLinks.Add(item)
            Next

        Next

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub NavA01_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs)
        Dim singInfoForm As New FrmSingInfo
        singInfoForm.MdiParent = Me
        singInfoForm.Show()
    End Sub
    Private Sub NavItem_Clicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs)
        '判断是否已经打开
        For Each frm As Form In Me.MdiChildren
            If frm.Text = "驾校信息" Then
            Else
                frm.Close()
            End If
        Next


        Dim nID As Integer
        nID = CType(e.Link.Item.Tag, Integer)

        Dim st As New Study(nID)

        Dim index As Integer = -1
        ' An ID already in CountOfOpenfrm counts as opened before. The child with the matching Tag
        ' is activated and no new form is made.
        index = CountOfOpenfrm.IndexOf(nID)
        If index >= 0 Then
            '=0 不是第一次打开
            For Each frm As Form In Me.MdiChildren
                If frm.Tag = st.Id Then
                    frm.Activate()
                    Exit For
                End If
            Next
            Exit Sub
        Else
            ' GetUpperBound(0) is the child count minus one, so a new window is refused once 16
            ' children are open. With 15 children the bound is 14 and the open goes ahead; with
            ' none it is -1.
            If Me.MdiChildren.GetUpperBound(0) >= 15 Then
                MsgBox("已经打开的窗体数太多(不超过15个)." & Chr(13) & Chr(10) & _
                        "请关闭一部分窗口，然后再重试.", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
        End If

        ' Categories 1 to 4, 6 and 7 share the ExamOpened flag, so only one of them can be started
        ' at a time. The flag is set here, before the form is created.
        Select Case st.Category
            Case 1, 2, 3, 4, 6, 7
                If ExamOpened Then
                    MsgBox("模拟考试或练习出题一次只能打开一个!", MsgBoxStyle.Information, "提示")
                    Exit Sub
                Else
                    ExamOpened = True
                End If
            Case Else
        End Select

        ' The ID is added for every category that gets this far, including any category that
        ' matches no case. The modal dialogs 201 and 202 remove it again once they close.
        CountOfOpenfrm.Add(nID)
        Select Case st.Category
            Case 0
                If st.Haschilds = 0 Then '单页显示
                    Dim singInfoForm As New FrmSingInfo
                    singInfoForm.MdiParent = Me
                    singInfoForm.FrmStudy = st
                    singInfoForm.Tag = st.Id
                    singInfoForm.Show()
                Else
                    Dim multiInfoForm As New FrmMutiInfo
                    multiInfoForm.MdiParent = Me
                    multiInfoForm.FrmStudy = st
                    multiInfoForm.Tag = st.Id
                    multiInfoForm.Show()
                End If

            Case 1

                Dim frm As New FrmAnswer
                frm.MdiParent = Me
                frm.FrmStudy = st


                Dim Carcat As New CarCatagory
                ' Cases 1 and 6 pass (True, False) and are captioned as random; cases 2 and 7 pass
                ' (False, False) and are captioned as sequential; case 3 passes (True, True). The
                ' loaded CarCatagory reaches the form through FrmCarCatagory.
                Carcat.Problem(True, False)
                frm.LabCaption = "随机出题练习(" & Carcat.CarCatagoryCode & "." & _
                    Carcat.CarCatagoryName & ")"
                frm.FrmCarCatagory = Carcat
                frm.Tag = st.Id
                frm.Show()

            Case 2

                Dim frm As New FrmAnswer
                frm.MdiParent = Me
                frm.FrmStudy = st
                Dim Carcat As New CarCatagory
                Carcat.Problem(False, False)
                frm.LabCaption = "顺序出题练习(" & Carcat.CarCatagoryCode & "." & _
                    Carcat.CarCatagoryName & ")"
                frm.FrmCarCatagory = Carcat
                frm.Tag = st.Id
                frm.Show()

            Case 3

                Dim frm As New FrmAnswer
                frm.MdiParent = Me
                frm.FrmStudy = st
                Dim Carcat As New CarCatagory
                '错误
                Carcat.Problem(True, True)
                frm.LabCaption = "有的放矢练习(" & Carcat.CarCatagoryCode & "." & _
                    Carcat.CarCatagoryName & ")"
                frm.FrmCarCatagory = Carcat
                frm.Tag = st.Id
                frm.Show()

            Case 4

                Dim frm As New FrmBeforExam
                frm.MdiParent = Me
                frm.FrmStudy = st
                Dim Carcat As New CarCatagory
                ' The mock exam loads its data with BeforeExam instead of Problem and opens
                ' FrmBeforExam rather than FrmAnswer.
                Carcat.BeforeExam()
                frm.LabCaption = "模拟考试(" & Carcat.CarCatagoryCode & "." & _
                    Carcat.CarCatagoryName & ")"
                frm.FrmCarCatagory = Carcat
                frm.Tag = st.Id
                frm.Show()

            Case 5
                Dim frm As New FrmManage
                frm.MdiParent = Me
                frm.Tag = st.Id
                frm.Show()

            Case 6

                Dim frm As New FrmAnswer
                frm.MdiParent = Me
                frm.FrmStudy = st
                '出题模式 不使用首页

                frm.AutoTurnPage = True
                Dim Carcat As New CarCatagory
                Carcat.Problem(True, False)
                frm.LabCaption = "随机浏览模式(" & Carcat.CarCatagoryCode & "." & _
                    Carcat.CarCatagoryName & ")"
                frm.FrmCarCatagory = Carcat
                frm.Tag = st.Id
                frm.Show()

            Case 7
                Dim frm As New FrmAnswer
                frm.MdiParent = Me
                frm.FrmStudy = st
                '出题模式 不使用首页
                frm.AutoTurnPage = True
                Dim Carcat As New CarCatagory
                Carcat.Problem(False, False)
                frm.LabCaption = "顺序浏览模式(" & Carcat.CarCatagoryCode & "." & _
                    Carcat.CarCatagoryName & ")"
                frm.FrmCarCatagory = Carcat
                frm.Tag = st.Id
                frm.Show()

            Case 8
                Dim findForm As FrmFind
                findForm = New FrmFind
                findForm.MdiParent = Me
                findForm.FrmStudy = st
                findForm.Tag = st.Id
                findForm.Show()

            ' Both 100 and 101 open FrmRMVB with the Study attached.
            Case 100, 101
                Dim frm As New FrmRMVB
                frm.MdiParent = Me
                frm.FrmStudy = st
                frm.Tag = st.Id
                frm.Show()

            Case 201
                Dim modSchoolForm As New FrmModSchool
                ' ShowDialog blocks until the dialog closes, so CloseChildFrm runs only
                ' afterwards. These two dialogs are modal and get no MdiParent or Tag.
                modSchoolForm.ShowDialog(Me)
                CloseChildFrm(nID)
            Case 202
                Dim modStudyForm As New FrmModStudy
                modStudyForm.ShowDialog(Me)
                CloseChildFrm(nID)

        End Select

    End Sub
    Private Sub NavItem_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Mainfrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing the main window ends the whole application, including any other top-level forms.
        Application.Exit()
    End Sub

    Private Sub Mainfrm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Quiting keeps the confirmation from appearing twice. Application.Exit raises FormClosing
        ' again for open forms, and with the flag already set that pass goes straight through.
        If Not Quiting Then
            If MsgBox("确定要退出 电子驾校.NET 吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示") = _
             MsgBoxResult.No Then
                ' Answering No cancels the close and leaves every window open.
                e.Cancel = True
            Else
                Quiting = True
                Application.Exit()
            End If
        End If
    End Sub


    Private Sub Mainfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IniSchoolInfo()
        Ininavigation()
        frm.SchoolInfo = SchoolInfo
        frm.MdiParent = Me
        ' DoEvents lets pending messages for the new title and navigation bar run before the
        ' school info child is shown.
        System.Windows.Forms.Application.DoEvents()
        frm.Show()
        ' Timer1_Tick turns the timer off on its first tick and maximizes the window, so
        ' maximizing happens about 500 ms after Load rather than during it.
        Timer1.Interval = 500
        Timer1.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The navigation bar and its splitter are toggled together, so the splitter never shows
        ' without the panel.
        NavBarControl1.Visible = Not NavBarControl1.Visible
        Splitter1.Visible = Not Splitter1.Visible
    End Sub

    Private Sub BtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim aboutForm As FrmAbout
        aboutForm = New FrmAbout
        aboutForm.ShowDialog(Me)
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Dim aboutForm As FrmAbout
        aboutForm = New FrmAbout
        aboutForm.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        aboutForm.Dispose()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Dim regForm As FrmReg
        regForm = New FrmReg
        ' PictureBox3 opens this dialog, and IniSchoolInfo hides PictureBox3 whenever it sets
        ' TopNum to 0.
        regForm.ShowDialog(Me)
        regForm.Dispose()
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer first makes this tick run only once.
        Timer1.Enabled = False
        Timer1.Stop()
        System.Windows.Forms.Application.DoEvents()
        Me.WindowState = FormWindowState.Maximized
    End Sub
End Class
