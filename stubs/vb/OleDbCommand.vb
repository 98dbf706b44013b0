' Stand-in for the Jet OLE DB provider (System.Data.OleDb): commands and their '?' parameters, run by SQLite through Mono.Data.Sqlite.
Imports System.Collections.Generic
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' A SQL statement on an <see cref="OleDbConnection"/>. The text goes to SQLite as written,
    ''' apart from the Jet forms <see cref="OleDbJetSql"/> rewrites; the parameters fill the '?'
    ''' marks by position, their names are ignored (as Jet's OLE DB provider does).
    ''' </summary>
    Public Class OleDbCommand
        Inherits DbCommand

        Private mText As String = ""
        Private mTimeout As Integer = 30
        Private mType As CommandType = CommandType.Text
        Private mConnection As OleDbConnection
        Private mTransaction As DbTransaction
        Private ReadOnly mParameters As New OleDbParameterCollection()
        Private mUpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Private mDesignTimeVisible As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            mConnection = connection
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return mTimeout
            End Get
            Set(ByVal value As Integer)
                ' Any value is kept here, while the provider's setter throws ArgumentException for
                ' a negative timeout.
                mTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return mType
            End Get
            Set(ByVal value As CommandType)
                mType = value
            End Set
        End Property

        Public Shadows Property Connection As OleDbConnection
            Get
                Return mConnection
            End Get
            Set(ByVal value As OleDbConnection)
                mConnection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return mConnection
            End Get
            Set(ByVal value As DbConnection)
                mConnection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return mParameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return mParameters
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return mTransaction
            End Get
            Set(ByVal value As DbTransaction)
                mTransaction = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return mDesignTimeVisible
            End Get
            Set(ByVal value As Boolean)
                mDesignTimeVisible = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return mUpdatedRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                mUpdatedRowSource = value
            End Set
        End Property

        ''' <summary>
        ''' An empty body in this stub: the provider's Cancel asks the data source to stop a running
        ''' command, while this one does nothing.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Empty in this stub; the provider's Prepare builds a compiled form of the command on the
        ''' data source and throws when the connection is not open, and neither happens here.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return CreateParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using c As SqliteCommand = CreateSqlite()
                Try
                    Return c.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw New OleDbException(ex.Message, ex)
                End Try
            End Using
        End Function

        ''' <summary>The first column of the first row; Nothing when there is no row.</summary>
        Public Overrides Function ExecuteScalar() As Object
            Using c As SqliteCommand = CreateSqlite()
                Try
                    Return c.ExecuteScalar()
                Catch ex As SqliteException
                    Throw New OleDbException(ex.Message, ex)
                End Try
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Dim c As SqliteCommand = CreateSqlite()
            Try
                ' The reader closes our connection itself, so SQLite's is left to it.
                Dim r As SqliteDataReader = c.ExecuteReader(behavior And Not CommandBehavior.CloseConnection)
                Dim owner As OleDbConnection = If((behavior And CommandBehavior.CloseConnection) <> 0, mConnection, Nothing)
                Return New OleDbDataReader(r, c, owner)
            Catch ex As SqliteException
                c.Dispose()
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        ''' <summary>
        ''' The SQLite command for this one: the rewritten text, the open SQLite connection, and one
        ''' unnamed parameter for each of ours, in order (SQLite fills '?' marks by position).
        ''' </summary>
        Friend Function CreateSqlite() As SqliteCommand
            If mConnection Is Nothing Then
                Throw New InvalidOperationException("The Connection property has not been initialized.")
            End If
            If mConnection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The command requires an open and available Connection. The connection's current state is closed.")
            End If
            Dim text As String = mText
            If mType <> CommandType.Text AndAlso Not text.TrimStart().StartsWith("select", StringComparison.OrdinalIgnoreCase) Then
                ' A table or a saved query called by name.
                text = "SELECT * FROM [" & text.Trim().Trim("["c, "]"c) & "]"
            End If
            Dim c As New SqliteCommand(OleDbJetSql.ToSqlite(text), mConnection.Inner)
            c.CommandTimeout = mTimeout
            If TypeOf mTransaction Is SqliteTransaction Then c.Transaction = CType(mTransaction, SqliteTransaction)
            For Each p As OleDbParameter In mParameters
                Dim sp As New SqliteParameter()
                sp.Value = If(p.Value, DBNull.Value)
                sp.SourceColumn = p.SourceColumn
                sp.SourceVersion = p.SourceVersion
                sp.SourceColumnNullMapping = p.SourceColumnNullMapping
                ' Direction is passed on, but nothing is copied back after the command runs, so
                ' output and return-value parameters keep their old Value, unlike the provider,
                ' which fills them in.
                sp.Direction = p.Direction
                c.Parameters.Add(sp)
            Next
            Return c
        End Function
    End Class

    ''' <summary>A value for one '?' of a command.</summary>
    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Private mName As String = ""
        Private mValue As Object
        Private mDbType As DbType = DbType.String
        Private mDirection As ParameterDirection = ParameterDirection.Input
        Private mNullable As Boolean
        Private mSize As Integer
        Private mSourceColumn As String = ""
        Private mSourceVersion As DataRowVersion = DataRowVersion.Current
        Private mNullMapping As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            mValue = value
        End Sub

        Public Overrides Property ParameterName As String
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = If(value, "")
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                ' Setting a value leaves DbType as it was, unlike the provider, which infers the
                ' parameter's type from the type of the value.
                mValue = value
            End Set
        End Property

        ''' <summary>Recorded only: SQLite stores each value by its own type.</summary>
        Public Overrides Property DbType As DbType
            Get
                Return mDbType
            End Get
            Set(ByVal value As DbType)
                mDbType = value
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            mDbType = DbType.String
        End Sub

        Public Overrides Property Direction As ParameterDirection
            Get
                Return mDirection
            End Get
            Set(ByVal value As ParameterDirection)
                mDirection = value
            End Set
        End Property

        Public Overrides Property IsNullable As Boolean
            Get
                Return mNullable
            End Get
            Set(ByVal value As Boolean)
                mNullable = value
            End Set
        End Property

        Public Overrides Property Size As Integer
            Get
                Return mSize
            End Get
            Set(ByVal value As Integer)
                mSize = value
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return mSourceColumn
            End Get
            Set(ByVal value As String)
                mSourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return mSourceVersion
            End Get
            Set(ByVal value As DataRowVersion)
                mSourceVersion = value
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping As Boolean
            Get
                Return mNullMapping
            End Get
            Set(ByVal value As Boolean)
                mNullMapping = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return mName
        End Function
    End Class

    ''' <summary>The parameters of a command, in the order of its '?' marks.</summary>
    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly mList As New List(Of OleDbParameter)()

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            If value Is Nothing Then Throw New ArgumentNullException("value")
            ' A parameter already held by this or another collection is simply added again here;
            ' the provider throws ArgumentException instead.
            mList.Add(value)
            Return value
        End Function

        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            Add(CType(value, OleDbParameter))
            Return mList.Count - 1
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return mList
            End Get
        End Property

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return mList(index)
            End Get
            Set(ByVal value As OleDbParameter)
                mList(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(ByVal parameterName As String) As OleDbParameter
            Get
                Return mList(IndexOrThrow(parameterName))
            End Get
            Set(ByVal value As OleDbParameter)
                mList(IndexOrThrow(parameterName)) = value
            End Set
        End Property

        Private Function IndexOrThrow(ByVal parameterName As String) As Integer
            Dim i As Integer = IndexOf(parameterName)
            If i < 0 Then Throw New IndexOutOfRangeException("No parameter named '" & parameterName & "'.")
            Return i
        End Function

        Public Overrides Sub Clear()
            mList.Clear()
        End Sub

        Public Overloads Overrides Function Contains(ByVal value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overloads Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(mList, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return mList.GetEnumerator()
        End Function

        Protected Overloads Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return mList(index)
        End Function

        Protected Overloads Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return mList(IndexOrThrow(parameterName))
        End Function

        Public Overloads Overrides Function IndexOf(ByVal value As Object) As Integer
            Return mList.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overloads Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return mList.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            mList.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            mList.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal index As Integer)
            mList.RemoveAt(index)
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal parameterName As String)
            mList.RemoveAt(IndexOrThrow(parameterName))
        End Sub

        Protected Overloads Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            mList(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overloads Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            mList(IndexOrThrow(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

End Namespace
