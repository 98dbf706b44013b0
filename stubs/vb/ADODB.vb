' Stand-in for the ADODB COM library (ADODB.Command), which no package registry serves: only the members School.Execute calls, running the command through the OleDb connection it is handed.
Imports System.Data.OleDb

Namespace Global.ADODB

    Public Class Command

        Private m_Connection As OleDbConnection
        Private m_CommandText As String = ""

        ''' <summary>The open connection the command runs on.</summary>
        Public Property ActiveConnection() As OleDbConnection
            Get
                Return m_Connection
            End Get
            Set(ByVal value As OleDbConnection)
                m_Connection = value
            End Set
        End Property

        Public Property CommandText() As String
            Get
                Return m_CommandText
            End Get
            Set(ByVal value As String)
                m_CommandText = value
            End Set
        End Property

        ''' <summary>
        ''' Runs CommandText on ActiveConnection; RecordsAffected receives the number of rows the
        ''' statement changed, which is also returned.
        ''' </summary>
        Public Function Execute(ByRef RecordsAffected As Integer) As Integer
            Dim cmd As New OleDbCommand
            cmd.Connection = m_Connection
            cmd.CommandText = m_CommandText
            RecordsAffected = cmd.ExecuteNonQuery()
            Return RecordsAffected
        End Function

    End Class

End Namespace
