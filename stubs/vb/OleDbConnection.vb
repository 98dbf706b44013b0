' Stand-in for the Jet OLE DB provider (System.Data.OleDb): the connection opens the SQLite file named by "Data Source" through Mono.Data.Sqlite.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' A connection to the database file that the connection string's "Data Source" names. That
    ''' file is a SQLite database. Provider, workgroup file ("Jet OLEDB:System database"), user and
    ''' password are read past and ignored.
    ''' </summary>
    Public Class OleDbConnection
        Inherits DbConnection

        Private mConnectionString As String = ""
        Private mInner As SqliteConnection

        Public Sub New()
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return mConnectionString
            End Get
            Set(ByVal value As String)
                If State <> ConnectionState.Closed Then
                    Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property while the connection is open.")
                End If
                mConnectionString = If(value, "")
            End Set
        End Property

        ''' <summary>The file the connection string names: backslashes made '/', spaces and quotes trimmed.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Item("Data Source").Trim(""""c, "'"c).Trim().Replace("\"c, "/"c)
            End Get
        End Property

        ''' <summary>The value of one "key=value" part of the connection string ("" when absent).</summary>
        Private Function Item(ByVal key As String) As String
            Dim value As String = ""
            For Each part As String In mConnectionString.Split(";"c)
                Dim eq As Integer = part.IndexOf("="c)
                If eq > 0 AndAlso String.Equals(part.Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    value = part.Substring(eq + 1).Trim()
                End If
            Next
            Return value
        End Function

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return If(mInner Is Nothing, "", mInner.ServerVersion)
            End Get
        End Property

        Public Overrides ReadOnly Property ConnectionTimeout As Integer
            Get
                Return 15
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                If mInner Is Nothing Then Return ConnectionState.Closed
                Return mInner.State
            End Get
        End Property

        ''' <summary>The SQLite connection underneath (Nothing while closed).</summary>
        Friend ReadOnly Property Inner As SqliteConnection
            Get
                Return mInner
            End Get
        End Property

        Public Overrides Sub Open()
            If State = ConnectionState.Open Then
                Throw New InvalidOperationException("The connection is already open.")
            End If
            Dim path As String = DataSource
            If path.Length = 0 Then
                Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            End If
            ' SQLite would make an empty database where Jet reports the missing file.
            If Not File.Exists(path) Then
                Throw New OleDbException("Could not find file '" & path & "'.", Nothing)
            End If
            Dim csb As New SqliteConnectionStringBuilder()
            csb.DataSource = path
            csb.FailIfMissing = True
            Dim c As New SqliteConnection(csb.ConnectionString)
            Try
                c.Open()
            Catch ex As SqliteException
                c.Dispose()
                Throw New OleDbException(ex.Message, ex)
            End Try
            mInner = c
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        Public Overrides Sub Close()
            If mInner Is Nothing Then Exit Sub
            mInner.Dispose()
            mInner = Nothing
            OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException("A Jet database file holds one database.")
        End Sub

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            If mInner Is Nothing Then Throw New InvalidOperationException("The connection is closed.")
            Return mInner.BeginTransaction(If(isolationLevel = IsolationLevel.Unspecified, IsolationLevel.Serializable, isolationLevel))
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The error the provider raises; a SQLite error is passed on as one of these.</summary>
    <Serializable()>
    Public Class OleDbException
        Inherits DbException

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

End Namespace
