Imports System.Data.Common
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports Driver.Net

''' <summary>
''' Puts a fresh copy of the built database (data/driver.mdb beside DriverNet.exe) in a temp folder
''' and opens the program's shared connection, ModTest.g_Conn, on it; Conn.Connection then reuses that open
''' connection. ModTest is Friend, so its fields are reached by reflection.
''' </summary>
Public Module TestDb
    Public ReadOnly ModTest As Type = GetType(Conn).Assembly.GetType("Driver.Net.ModTest", True)

    Public ReadOnly Property Connection As DbConnection
        Get
            Return CType(ModTest.GetField("g_Conn").GetValue(Nothing), DbConnection)
        End Get
    End Property

    ''' <summary>ModTest.TopNum: 100 while unregistered (pools hold the first 100 by NoID), 0 registered.</summary>
    Public Property TopNum As Integer
        Get
            Return CInt(ModTest.GetField("TopNum").GetValue(Nothing))
        End Get
        Set(ByVal value As Integer)
            ModTest.GetField("TopNum").SetValue(Nothing, value)
        End Set
    End Property

    ''' <summary>ModPub.GetTmpPath(): the folder archives are unpacked into.</summary>
    Public Function TmpPath() As String
        Return CStr(GetType(Conn).Assembly.GetType("Driver.Net.ModPub", True).GetMethod("GetTmpPath").Invoke(Nothing, Nothing))
    End Function

    ''' <summary>
    ''' ModTest.UnZip runs rar from Application.StartupPath, which in a test is the test host's folder:
    ''' the built stand-in is copied there before the first database test.
    ''' </summary>
    Private Sub EnsureRar()
        Dim rar As String = Path.Combine(Application.StartupPath, "rar")
        If File.Exists(rar) Then Return
        Dim built As String = Path.Combine(Path.GetDirectoryName(Path.GetDirectoryName(BuiltDatabase())), "rar")
        Dim cp As Process = Process.Start("cp", "-p """ & built & """ """ & rar & """")
        cp.WaitForExit()
        If cp.ExitCode <> 0 Then Throw New IOException("cp " & built & " " & rar & " failed with " & cp.ExitCode)
    End Sub

    ''' <summary>Mono's MsgBox window.</summary>
    Public Function IsMsgBox(ByVal f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    ''' <summary>A control of a form by name (the forms' controls are Friend).</summary>
    Public Function Ctl(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Runs trigger, which shows a dialog modally, and lets reply act on that dialog once it is
    ''' visible. A dialog still open after 20 s is closed so the test fails instead of hanging.
    ''' </summary>
    Public Sub Answer(ByVal isDialog As Func(Of Form, Boolean), ByVal trigger As Action, ByVal reply As Action(Of Form))
        Dim replied As Boolean = False
        Dim failed As Exception = Nothing
        Dim started As DateTime = DateTime.Now
        Dim tm As New Timer With {.Interval = 50}
        Dim watchdog As New Timer With {.Interval = 1000}
        AddHandler tm.Tick, Sub()
                                Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso isDialog(x))
                                If f Is Nothing Then Return
                                tm.Stop()
                                replied = True
                                Try
                                    reply(f)
                                Catch ex As Exception
                                    failed = ex
                                    f.Close()
                                End Try
                            End Sub
        AddHandler watchdog.Tick, Sub()
                                      If (DateTime.Now - started).TotalSeconds < 20 Then Return
                                      watchdog.Stop()
                                      For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                          If failed Is Nothing Then failed = New TimeoutException(f.GetType().Name & " was left open")
                                          f.Close()
                                      Next
                                  End Sub
        tm.Start()
        watchdog.Start()
        Try
            trigger()
        Finally
            tm.Dispose()
            watchdog.Dispose()
        End Try
        If failed IsNot Nothing Then Throw New Exception("Answering the dialog failed", failed)
        Assert.True(replied, "the dialog never showed")
    End Sub

    Public Sub Answer(Of T As Form)(ByVal trigger As Action, ByVal reply As Action(Of T))
        Answer(Function(f) TypeOf f Is T, trigger, Sub(f) reply(CType(f, T)))
    End Sub

    Public Function BuiltDatabase() As String
        Dim dir As String = Path.GetDirectoryName(New Uri(GetType(Conn).Assembly.CodeBase).LocalPath)
        Return Path.Combine(dir, "data", "driver.mdb")
    End Function

    ''' <summary>Puts rar in place, copies the database, opens g_Conn on the copy (path given Windows-style) and returns its folder.</summary>
    Public Function OpenCopy() As String
        EnsureRar()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "drvtest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim copy As String = Path.Combine(folder, "driver.mdb")
        File.Copy(BuiltDatabase(), copy)
        Dim c As DbConnection = Connection
        If c.State <> ConnectionState.Closed Then c.Close()
        c.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & copy.Replace("/", "\") &
            "; Jet OLEDB:System database=C:\nowhere\DRV.MDW;User ID=x;Password=y"
        c.Open()
        Return folder
    End Function

    ''' <summary>Rows of a query on the program's own connection; its ? marks take values, in order.</summary>
    Public Function Rows(ByVal sql As String, ByVal ParamArray values() As Object) As DataRowCollection
        Dim cmd As DbCommand = New Conn("", "").Connection.CreateCommand()
        cmd.CommandText = sql
        For Each value As Object In values
            Dim p As DbParameter = cmd.CreateParameter()
            p.Value = value
            cmd.Parameters.Add(p)
        Next
        Dim table As New DataTable
        Using reader As DbDataReader = cmd.ExecuteReader()
            table.Load(reader)
        End Using
        Return table.Rows
    End Function
End Module

''' <summary>Base of the database tests: each test gets its own copy, closed and removed afterwards.</summary>
<Collection("Database")>
Public MustInherit Class DbTest
    Implements IDisposable
    Protected ReadOnly Folder As String = TestDb.OpenCopy()

    Public Sub Dispose() Implements IDisposable.Dispose
        TestDb.Connection.Close()
        TestDb.TopNum = 100
        Try
            Directory.Delete(Folder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
