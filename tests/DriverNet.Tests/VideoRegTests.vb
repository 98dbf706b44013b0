Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports Driver.Net
Imports DevExpress.XtraNavBar

' Video lectures (FrmRMVB through ModTest.CheckInstalled/CheckCDROM) and the register dialog FrmReg
' with the check at the next start. Modal boxes are closed by a timer that runs inside their loop.

Public Class VideoRegTests
    Inherits DbTest

    ''' <summary>
    ''' InstallKey holds InstallPath, where videos are looked up; RegKey holds RegNum and RegCode,
    ''' written by FrmReg.
    ''' </summary>
    Private Const InstallKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\DrvNet\1.0"
    Private Const RegKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\DrvNet\Reg"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this reset runs before every test.
    ''' </summary>
    Public Sub New()
        ' CDRomPath keeps what an earlier search found; each test starts with none.
        ModTest.GetField("CDRomPath").SetValue(Nothing, "")
        DeleteInstallPath()
    End Sub

    Private Shared Sub DeleteInstallPath()
        ' The key is opened writable and may be absent; DeleteValue with False also ignores a
        ' missing value.
        Using k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\DrvNet\1.0", True)
            If k IsNot Nothing Then k.DeleteValue("InstallPath", False)
        End Using
    End Sub

    ''' <summary>Runs show; the first open form of the given type that appears meanwhile is read by
    ''' <paramref name="read"/> and closed.</summary>
    Private Shared Sub CloseWhenShown(ByVal typeName As String, ByVal read As Action(Of Form), ByVal show As Action)
        ' The timer ticks inside the modal loop of whatever show() opens, so it can read and close
        ' a box that would otherwise block; it polls every 200 ms.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.GetType().Name = typeName Then
                                       ' Stopping before read keeps a later tick from handling a
                                       ' second form while read runs.
                                       t.Stop()
                                       read(f)
                                       f.Close()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            ' If no matching form appears, show() returns normally and read is never called,
            ' leaving the caller's variable untouched.
            show()
        Finally
            ' Disposing stops the timer, so it cannot catch forms opened by later code.
            t.Dispose()
        End Try
    End Sub

    Private Shared Function Player(ByVal frm As Form) As VideoPlayer
        Return CType(frm.Controls.Find("VideoPlayer1", True)(0), VideoPlayer)
    End Function

    Private Shared Function VideoStudy() As Study
        ' The video study is the Category row with Category 100; its ID is what the nav item Tag
        ' and Study use.
        Return New Study(CInt(TestDb.Rows("select ID from Category where Category=100")(0)("ID")))
    End Function

    <Fact>
    Public Sub VideoItem_WithAnInstallPath_PlaysItsFileFromTheVideoFolder_AndTheButtonsStopAndPlay()
        ' The fake install lives under the test's own folder, which DbTest deletes; the empty file
        ' bears the name the video study expects.
        Dim install As String = Path.Combine(Folder, "install")
        Directory.CreateDirectory(Path.Combine(install, "Video"))
        File.WriteAllText(Path.Combine(install, "Video", "avseq04.rmvb"), "")
        ' SetValue creates the key if it does not yet exist.
        My.Computer.Registry.SetValue(InstallKey, "InstallPath", install)
        Dim fr As New Mainfrm
        fr.SchoolInfo = New School(False)
        Try
            fr.Show()
            Dim nav As NavBarControl = CType(fr.Controls.Find("NavBarControl1", True)(0), NavBarControl)
            ' Searches every group for the link whose Tag is the video category ID.
            Dim link As NavBarItemLink = nav.Groups.Cast(Of NavBarGroup)().SelectMany(Function(g) g.ItemLinks.Cast(Of NavBarItemLink)()).
                First(Function(l) CInt(l.Item.Tag) = VideoStudy().Id)
            ' A message here would mean the video was not found: it is read and closed, not waited on.
            Dim message As String = Nothing
            ' Clicking should open FrmRMVB; if a message form appeared instead, its text would
            ' land in message.
            CloseWhenShown("FrmMessage", Sub(f) message = f.Controls.Find("TxtMessage", True)(0).Text, Sub() link.PerformClick())
            Assert.Null(message)

            Dim rm As Form = fr.MdiChildren.Single(Function(f) TypeOf f Is FrmRMVB)
            Dim p As VideoPlayer = Player(rm)
            ' The expected path joins install, Video and the file name with backslashes, whatever
            ' separator install itself uses.
            Assert.Equal(install & "\Video\" & VideoStudy().Filename, p.FileName)
            Assert.Equal(VideoPlayerState.Playing, p.State)
            ' BtStop stops the player; BtPause on a stopped player starts it playing again.
            CType(rm.Controls.Find("BtStop", True)(0), Button).PerformClick()
            Assert.Equal(VideoPlayerState.Stopped, p.State)
            CType(rm.Controls.Find("BtPause", True)(0), Button).PerformClick()
            Assert.Equal(VideoPlayerState.Playing, p.State)
            rm.Close()
        Finally
            fr.Dispose()
            ' Deleted here too, so a failure midway leaves no InstallPath for later tests.
            DeleteInstallPath()
        End Try
    End Sub

    <Fact>
    Public Sub Video_WithoutInstallPathOrDisc_TellsTheUserAndPlaysNothing()
        ' With InstallPath removed and CDRomPath empty, showing the form finds no video.
        Dim rm As New FrmRMVB
        rm.FrmStudy = VideoStudy()
        Dim message As String = Nothing
        Try
            ' The message appears during Show, so the timer reads and closes it; the player is
            ' left without a file.
            CloseWhenShown("FrmMessage", Sub(f) message = f.Controls.Find("TxtMessage", True)(0).Text, Sub() rm.Show())
            Assert.Contains("没有找到视频讲座光盘", message)
            Assert.Equal("", Player(rm).FileName)
        Finally
            rm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Register_StoresTheMachineNumberAndTypedCode_AndTheNextStartRefusesAMismatch()
        ModTest.GetField("PelviRio").SetValue(Nothing, True)
        Dim reg As New FrmReg
        Dim said As String = ""
        Try
            reg.Show()
            Dim machine As TextBox = CType(reg.Controls.Find("TxtMachine", True)(0), TextBox)
            ' The machine box shows the DiskID code and is read-only, so it cannot be edited.
            Assert.Equal(New DiskID().GetDiskCode(), machine.Text)
            Assert.True(machine.ReadOnly)
            ' The code is typed with surrounding spaces; the stored RegCode checked below has them
            ' trimmed.
            reg.Controls.Find("TxtRegCode", True)(0).Text = " not-the-machine-code "
            ' The box's text sits in a private field of Mono's MessageBoxForm: any string field holding it.
            CloseWhenShown("MessageBoxForm",
                Sub(f) said = String.Join("|", f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).
                    Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f)))),
                Sub() CType(reg.Controls.Find("Button1", True)(0), Button).PerformClick())
        Finally
            reg.Dispose()
        End Try
        ' The confirmation box says the registration is verified when the program next starts.
        Assert.Contains("重新启动程序后会检验是否注册成功", said)
        Assert.Equal(New DiskID().GetDiskCode(), My.Computer.Registry.GetValue(RegKey, "RegNum", ""))
        Assert.Equal("not-the-machine-code", My.Computer.Registry.GetValue(RegKey, "RegCode", ""))

        ' On this next start, the stored RegCode does not fit RegNum, so Load keeps the limited
        ' mode: the restricted title, TopNum at 100 and PictureBox3 visible.
        Dim fr As New Mainfrm
        fr.SchoolInfo = New School(False)
        Try
            fr.Show()
            Assert.Equal("【才饮软件工作室】(受限版)", fr.Text)
            ' TopNum 100 keeps the question pools to the first 100 by NoID.
            Assert.Equal(100, TestDb.TopNum)
            Assert.True(fr.Controls.Find("PictureBox3", True)(0).Visible)
        Finally
            fr.Dispose()
        End Try
    End Sub
End Class
