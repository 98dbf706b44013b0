' Stand-in for the Jet OLE DB provider (System.Data.OleDb): the data adapter and command builder, handing Fill and Update to Mono.Data.Sqlite's.
Imports System.ComponentModel
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Fills tables from its <see cref="SelectCommand"/> and writes changed rows back, through a
    ''' SQLite data adapter underneath. Rows are written by the commands that an attached
    ''' <see cref="OleDbCommandBuilder"/> derives.
    ''' </summary>
    Public NotInheritable Class OleDbDataAdapter
        Inherits Component

        Private ReadOnly mInner As New SqliteDataAdapter()
        Private mBuilder As OleDbCommandBuilder
        Private mSelectSql As String

        Public Sub New()
        End Sub

        Public Property SelectCommand As OleDbCommand

        Friend ReadOnly Property Inner As SqliteDataAdapter
            Get
                Return mInner
            End Get
        End Property

        Friend Property Builder As OleDbCommandBuilder
            Get
                Return mBuilder
            End Get
            Set(ByVal value As OleDbCommandBuilder)
                mBuilder = value
            End Set
        End Property

        ''' <summary>Adds (or refreshes) the named table of the data set; returns the number of rows read.</summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Run(Function() mInner.Fill(dataSet, srcTable))
        End Function

        ''' <summary>Writes the given rows (inserted, changed, deleted); returns the rows affected.</summary>
        Public Function Update(ByVal dataRows() As DataRow) As Integer
            Return Run(Function() mInner.Update(dataRows))
        End Function

        ''' <summary>Hands our select command to the SQLite adapter as it stands now, then runs the work.</summary>
        Private Function Run(Of T)(ByVal work As Func(Of T)) As T
            If SelectCommand IsNot Nothing Then
                Dim sql As String = SelectCommand.CommandText
                If mBuilder IsNot Nothing AndAlso mSelectSql IsNot Nothing AndAlso mSelectSql <> sql Then mBuilder.RefreshSchema()
                mSelectSql = sql
            End If
            Dim c As SqliteCommand = If(SelectCommand Is Nothing, Nothing, SelectCommand.CreateSqlite())
            Try
                mInner.SelectCommand = c
                Return work()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            Finally
                mInner.SelectCommand = Nothing
                If c IsNot Nothing Then c.Dispose()
            End Try
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then mInner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' Derives the INSERT, UPDATE and DELETE of an adapter's rows from its select (through SQLite's
    ''' command builder). The select must return the table's key column.
    ''' </summary>
    Public NotInheritable Class OleDbCommandBuilder
        Inherits Component

        Private ReadOnly mInner As New SqliteCommandBuilder()
        Private mAdapter As OleDbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            DataAdapter = adapter
        End Sub

        Public Property DataAdapter As OleDbDataAdapter
            Get
                Return mAdapter
            End Get
            Set(ByVal value As OleDbDataAdapter)
                If mAdapter IsNot Nothing Then mAdapter.Builder = Nothing
                mAdapter = value
                If value Is Nothing Then
                    mInner.DataAdapter = Nothing
                Else
                    value.Builder = Me
                    mInner.DataAdapter = value.Inner
                End If
            End Set
        End Property

        Public Sub RefreshSchema()
            mInner.RefreshSchema()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                DataAdapter = Nothing
                mInner.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
