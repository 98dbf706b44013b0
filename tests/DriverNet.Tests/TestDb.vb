Imports System.Data.Common
Imports System.IO
Imports System.Reflection
Imports Driver.Net

''' <summary>
''' Puts a fresh copy of the built database (data/driver.mdb beside DriverNet.exe) in a temp folder
''' and opens the program's shared connection, ModTest.g_Conn, on it; Conn.i then reuses that open
''' connection. ModTest is Friend, so its fields are reached by reflection.
''' </summary>
Public Module TestDb
    Private ReadOnly ModTest As Type = GetType(Conn).Assembly.GetType("Driver.Net.ModTest", True)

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

    Public Function BuiltDatabase() As String
        Dim dir As String = Path.GetDirectoryName(New Uri(GetType(Conn).Assembly.CodeBase).LocalPath)
        Return Path.Combine(dir, "data", "driver.mdb")
    End Function

    ''' <summary>Copies the database, opens g_Conn on the copy (path given Windows-style) and returns its folder.</summary>
    Public Function OpenCopy() As String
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

    ''' <summary>Rows of a query, run through the program's own Conn.</summary>
    Public Function Rows(ByVal sql As String) As DataRowCollection
        Return New Conn("", "").GetDataTable(sql).Rows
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
