' Holds the program's shared state and its startup path. Main shows a splash screen, builds a
' School and hands it to Mainfrm, then closes the splash and starts a message loop that has no
' main form. CheckInstalled reads an install folder from the registry into CDRomPath. CheckCDROM
' first tests that folder for a known video file and otherwise overwrites CDRomPath with the first
' drive that has it, so CheckInstalled should run first. CountOfOpenfrm is a shared list of
' open-window numbers that CloseChildFrm removes entries from.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Module ModTest
    '定义Form属性的Public Enum
    Enum EnumCarCatagory
        A1
        A2
        A3
        B1
        B2
        C1
        C2
        C3
        C4
        D
        E
        F
        M
        N
        P
    End Enum
    '连接数据库不能定时退出标志
    Public Quiting As Boolean = False
    '关于托放点击窗体
    Public Const HTCAPTION = 2
    ''' <summary>
    ''' These are the Win32 values for a non-client left-button press on the caption; sent through
    ''' SendMessage after ReleaseCapture, they let a click on a form body drag the window.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN = &HA1
    Public Const Spe As Char = ChrW(0)
    Public Declare Function SendMessage Lib "user32" Alias _
        "SendMessageA" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, _
        ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32" () As Integer
    '全局数据库连接及使用ADO进行的操作
    Public g_Conn As New OleDbConnection
    ''用于计算打开窗口的个数,删除时从此数组中删除
    Public CountOfOpenfrm As New ArrayList
    Public ExamOpened As Boolean = False
    '用于控制仪表盘的显示与不显示
    Public YiBiaoPan As Boolean = True
    '用于定义下载版视频讲座的最大限制

    Public XiaZaiBanMaxIndex As Integer = 99
    Public TopNum As Integer = 100
    '注册版本:学校自己的版本(Mainfrm 置 False)不读取硬盘机器码
    Public PelviRio As Boolean = True
    Public CaiYin As Boolean = True
    Public rtValue As String = ""

    Public Sub OpenStatus()

    End Sub
    Public Sub CloseStatus()

    End Sub

    Public CDRomPath As String = ""
    ''' <summary>
    ''' Windows Forms needs its UI thread to be a single-threaded apartment for COM-based features
    ''' such as dialogs and the clipboard.
    ''' </summary>
    <STAThread()> _
    Public Sub Main()
        '弹入Splash
        Dim mySplashScreen As New SplashScreen
        mySplashScreen.Show()
        ' Pumping messages here lets the splash paint before the slower construction of School and
        ' Mainfrm.
        Application.DoEvents()
        Dim sch As New School

        Dim fr As New Mainfrm
        fr.SchoolInfo = sch
        fr.Show()
        Application.DoEvents()
        mySplashScreen.Close()
        Application.DoEvents()
        ' With no form passed, the loop does not end when Mainfrm closes; Application.Exit or
        ' ExitThread must be called to stop the process.
        Application.Run()
    End Sub
    ''检查CD，则软件运行
    Public Function CheckInstalled() As Boolean
        Dim myfile As String = ""
        ' GetValue returns Nothing when the key itself is absent and the "" default when only the
        ' value is missing, so both cases are checked below.
        myfile = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DrvNet\1.0", "InstallPath", "")
        If IsNothing(myfile) Then
            Return False
        End If
        If myfile.Trim.Length > 0 Then
            CDRomPath = myfile
            Return True
        Else
            Return False

        End If
    End Function
    '检查CD是否在职，则软件运行
    Public Function CheckCDROM() As Boolean
        Dim locidrives As Long
        Dim i As Long
        Dim Mvs As String
        Dim re As Boolean = False
        ''判断硬盘上是否已经完成安装
        If IO.File.Exists(CDRomPath & "\Video\avseq04.rmvb") Then
            re = True
        Else
            re = False
        End If
        ' Fallback scan: a missing or emptied install folder leaves re False, and each drive
        ' letter is tried in order.
        If re = False Then
            locidrives = GetLogicalDrives()
            Mvs = "Available drives:"
            For i = 0 To 25
                ' Bit i of the GetLogicalDrives mask marks drive letter 65+i; for example, bit 3
                ' (value 8) gives Chr(68) & ":" = "D:". Only the first match is kept, and if
                ' nothing matches, CDRomPath keeps its earlier value.
                If (locidrives And (CLng(2 ^ i))) Then
                    Mvs = Chr(65 + i) & ":"
                    ''查找介质中是否有某文件，判断CD是在位
                    If IO.File.Exists(Mvs & "\Video\avseq04.rmvb") Then
                        re = True
                        CDRomPath = Mvs
                        Exit For
                    Else
                        re = False
                    End If
                End If
            Next i
        End If
        Return re
    End Function

    Private Declare Function GetLogicalDrives Lib "kernel32" () As Long
    Private Declare Function GetDriveType Lib "kernel32" Alias "GetDriveTypeA" (ByVal nDrive As String) As Long
    Public Sub UnZip(ByVal FileName As String)
        Dim str As String
        ' Runs the rar program from the startup folder with x (extract with paths) and -y (assume
        ' yes, so existing files are overwritten) into the temp folder GetTmpPath returns.
        str = System.Windows.Forms.Application.StartupPath & "\rar  x -y """ & FileName & """ """ & GetTmpPath() & "\"""
        ' Waits at most 5000 ms, then returns even if extraction is still running.
        Shell(str, vbHide, True, 5000)
    End Sub
    Public Sub CloseChildFrm(ByVal frmtag As String)
        Dim i As Integer = -1
        ' A non-numeric tag becomes 0. IndexOf matches only an Integer entry of equal value, so
        ' numbers stored as String or Long are never found, and only the first match is removed.
        If Not IsNumeric(frmtag) Then frmtag = 0

        i = CountOfOpenfrm.IndexOf(CInt(frmtag))

        If i >= 0 Then
            CountOfOpenfrm.RemoveAt(i)
        End If
    End Sub
    ''' <summary>
    ''' InputTxt must not be Nothing. Text of up to 7 characters is returned as is; longer text is
    ''' cut to 5 characters plus "...", e.g. "ABCDEFGH" becomes "ABCDE...".
    ''' </summary>
    Public Function ReturnTxt(ByVal InputTxt As String) As String
        If InputTxt.Length <= 7 Then
            Return InputTxt
        End If
        Return InputTxt.Substring(0, 5) & "..."
    End Function
    'For Test
    Private Sub Test()
        Dim ca As New CarCatagory
        Dim i As Integer = ca.Problem(True, False)

        Console.WriteLine(i)
        Console.ReadLine()
    End Sub

    Private Sub Test2()
        Dim cn As New Conn("ExampleUser", "PASSWORD_PLACEHOLDER")
        Dim conn As OleDbConnection = cn.Connection
        Dim tbl As DataTable
        Dim row As DataRow
        Dim strName As String

        Dim sch As New School
        tbl = sch.GetDataTable
        For Each row In tbl.Rows
            Console.WriteLine("原学校名称：" & row.Item(0))
        Next

        Console.Write("输入新的驾校名称：")
        strName = Console.ReadLine()
        sch.Name = strName
        sch.InfoName = "示例驾校.htm"
        sch.Infodata = "c:\school.rar"
        sch.ModItem()

        ' A new School runs GetDataTable again after ModItem, so the printed name is the one just
        ' saved.
        sch = New School
        tbl = sch.GetDataTable
        For Each row In tbl.Rows
            Console.WriteLine("新学校名称：" & row.Item(0))
        Next

        Console.WriteLine("成功完成...")
        Console.Read()
        Console.Read()
    End Sub
End Module
