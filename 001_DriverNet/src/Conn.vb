' Opens an OLE DB connection to the Jet database and its workgroup file in the data folder beside
' the executable, using the credentials given to the constructor. It then runs SQL text on that
' connection. Every query method obtains its connection through Connection, which opens it only
' when it is not already open.
Imports System.Data.OleDb
Public Class Conn
    Private mUID As String
    Private mPWD As String
    Public ReadOnly Property Connection() As OleDb.OleDbConnection
        Get
            ' g_Conn is not a member of Conn, so all instances use one connection object. Once it
            ' is open, the credentials of any later instance are ignored.
            If (g_Conn.State = ConnectionState.Open) Then
                Return g_Conn
            End If
            Dim StrConnect As String
            StrConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & Application.StartupPath() + "\data\driver.mdb; Jet OLEDB:System database=" & Application.StartupPath() & "\data\DRV.MDW;User ID=" & mUID & ";Password=" & mPWD
            g_Conn.ConnectionString = StrConnect
            g_Conn.Open()
            Return g_Conn

        End Get
    End Property
    ''' <summary>
    ''' The same opened shared connection that Connection returns.
    ''' </summary>
    Public ReadOnly Property objConn() As OleDb.OleDbConnection
        Get
            Return Connection
        End Get
    End Property

    Function GetDataSet(ByVal strSQL As String) As DataSet

        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        cmd.Connection = Connection
        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        da.SelectCommand = cmd
        ' The filled table is named "Table0", and Tables(0) in GetDataTable and in callers refers
        ' to it.
        da.Fill(ds, "Table0")
        Return ds
    End Function
    Function GetDataTable(ByVal strSQL) As DataTable
        Return GetDataSet(strSQL).Tables(0)
    End Function
    Function ExecuteNonQuery(ByVal StrSQL As String) As Integer
        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        cmd.CommandText = StrSQL
        cmd.CommandType = CommandType.Text

        ExecuteNonQuery = cmd.ExecuteNonQuery()
    End Function
    Function ExecuteReader(ByVal StrSQL As String) As OleDbDataReader
        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        cmd.CommandText = StrSQL
        cmd.CommandType = CommandType.Text

        ' The reader stays open on the shared connection, and OleDb allows one open reader per
        ' connection, so close it before running other commands.
        ExecuteReader = cmd.ExecuteReader()
    End Function
    Function ExecuteScalar(ByVal StrSQL As String)
        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        cmd.CommandText = StrSQL
        cmd.CommandType = CommandType.Text
        ' With no declared return type, the result is Object: the first column of the first row,
        ' or Nothing when no row is returned.
        ExecuteScalar = cmd.ExecuteScalar()
    End Function
    Sub New(ByVal UID As String, ByVal PWD As String)
        MyBase.New()
        Me.mUID = UID
        Me.mPWD = PWD
    End Sub
End Class
