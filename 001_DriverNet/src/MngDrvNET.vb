' Two data classes map database tables onto properties: School treats the first row of the School
' table as a single record, and Setting reads and updates one row of the Setting table by its
' numeric SetID. Every string setter except School.InfoName stores an empty string as Nothing, so
' loaded values that were DBNull or blank come back as Nothing. School's constructor loads the row
' and writes the stored archive bytes to the temp folder to be unpacked. ModItem then reads that
' archive file back into the row. Each operation opens its own Conn and reports its outcome as a
' CMyErr built from the VB Err object and an affected-row count.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports ADODB
Imports System.ComponentModel

''' <summary>
''' Holds the single School record. Exist is True only when the constructor found a row, and
''' FullFilePath is set only once the stored archive's unpacked file is known.
''' </summary>
Public Class School
    Inherits BaseCls

    Private mName As String
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mName = Nothing
            Else
                mName = Value
            End If
        End Set
    End Property

    Private mAddress As String
    Public Property Address() As String
        Get
            Return mAddress
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mAddress = Nothing
            Else
                mAddress = Value
            End If
        End Set
    End Property

    Private mTel As String
    Public Property Tel() As String
        Get
            Return mTel
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mTel = Nothing
            Else
                mTel = Value
            End If
        End Set
    End Property

    Private mFax As String
    Public Property Fax() As String
        Get
            Return mFax
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mFax = Nothing
            Else
                mFax = Value
            End If
        End Set
    End Property

    Private mInfodata As String
    Public Property Infodata() As String
        Get
            Return mInfodata
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mInfodata = Nothing
            Else
                mInfodata = Value
            End If
        End Set
    End Property

    Private mInfoName As String
    Public Property InfoName() As String
        Get
            Return mInfoName
        End Get
        Set(ByVal Value As String)
            mInfoName = Value
        End Set
    End Property

    Private mFullFilePath As String
    Public ReadOnly Property FullFilePath() As String
        Get
            Return mFullFilePath
        End Get
    End Property

    Public Exist As Boolean

    ''' <summary>
    ''' ADODB counterpart of the OleDb calls below. Cmd.Execute fills RowCount through its first
    ''' argument with the number of records affected.
    ''' </summary>
    Private Function Execute(ByVal SQL As String) As CMyErr
        Dim cnn As Conn = New Conn(GetUID(), GetPsw())
        Dim Cmd As New Command
        Cmd.ActiveConnection = cnn.Connection
        Cmd.CommandText = SQL
        Dim RowCount As Integer
        Cmd.Execute(RowCount)
        Return New CMyErr(Err, RowCount)
    End Function

    Public Function AddItem() As CMyErr
        Return New CMyErr(Err, 0)
    End Function

    ''' <summary>
    ''' Reloads the table rather than trusting cached state, copies the current property values onto
    ''' its first row, and lets the adapter write back only the rows that ended up Modified. With no
    ''' rows it returns a count of 0 and writes nothing.
    ''' </summary>
    Public Function ModItem() As CMyErr
        Dim cnn As Conn = New Conn(GetUID(), GetPsw())
        Dim Cmd As New OleDb.OleDbCommand
        Dim dad As New OleDb.OleDbDataAdapter
        Dim ds As New DataSet
        Dim dt As DataTable
        Cmd.Connection = cnn.Connection
        Cmd.CommandText = NewSQL()
        Cmd.CommandType = CommandType.Text
        ' The command builder must be attached to the adapter before Update, because it derives
        ' the UPDATE statement from the select command; without it dad.Update has no command to
        ' run.
        Dim ocb As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(dad)
        dad.SelectCommand = Cmd
        dad.Fill(ds, "Table0")

        dt = ds.Tables(0)
        ' Attached before any column is assigned, so every assignment below logs to the console.
        AddHandler dt.RowChanged, New DataRowChangeEventHandler(AddressOf Row_Changed)
        If dt.Rows.Count = 0 Then
            Return New CMyErr(Err, 0)
        End If

        Dim objTmpFileStm As FileStream
        Dim bt() As Byte

        ' Infodata, when set, must name an existing file, because FileMode.Open throws otherwise.
        ' Without it (the page was already unpacked, or no archive is stored) the stored archive
        ' is kept.
        If Infodata IsNot Nothing Then
            objTmpFileStm = New FileStream(Infodata, FileMode.Open)
            ReDim bt(objTmpFileStm.Length - 1)
            objTmpFileStm.Read(bt, 0, objTmpFileStm.Length)
            objTmpFileStm.Close()
        End If

        dt.Rows(0)("Name") = Name
        dt.Rows(0)("Address") = Address
        dt.Rows(0)("Tel") = Tel
        dt.Rows(0)("Fax") = Fax
        dt.Rows(0)("InfoName") = InfoName
        ' bt stays Nothing when Infodata was not set, which leaves the stored Infodata column
        ' untouched.
        If bt IsNot Nothing Then dt.Rows(0)("Infodata") = bt

        ' Passing only ModifiedCurrent rows keeps rows the assignments did not change out of the
        ' update.
        Dim rows() As DataRow = dt.Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent)
        Dim RecordsAffected As Integer = dad.Update(rows)
        Return New CMyErr(Err, RecordsAffected)
    End Function

    Private Sub Row_Changed(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        Console.WriteLine("RowChanged " & e.Action.ToString() & vbTab & e.Row.ItemArray(0).ToString())
    End Sub

    ''' <summary>
    ''' Has no WHERE clause, so the class always works on whatever row the database returns first.
    ''' </summary>
    Public Function NewSQL() As String
        Return " select * from School "
    End Function

    Public Function GetDataSet() As DataSet
        Return GetDataSet("select * from School")
    End Function

    ''' <summary>
    ''' The caller supplies the whole statement text. The result always has one table named Table0,
    ''' which may be empty.
    ''' </summary>
    Public Function GetDataSet(ByVal strSQL As String) As DataSet
        Dim cnn As Conn = New Conn(GetUID(), GetPsw())
        Dim Cmd As New OleDb.OleDbCommand
        Dim dad As New OleDb.OleDbDataAdapter
        Dim ds As New DataSet
        Cmd.Connection = cnn.Connection
        Cmd.CommandText = strSQL
        Cmd.CommandType = CommandType.Text
        dad.SelectCommand = Cmd
        dad.Fill(ds, "Table0")
        Return ds
    End Function

    Public Function GetDataTable() As DataTable
        Return GetDataSet().Tables(0)
    End Function

    ''' <summary>
    ''' The parameter is untyped, so it arrives as Object under Option Strict Off and is converted
    ''' with CStr before use.
    ''' </summary>
    Public Function GetDataTable(ByVal strSQL) As DataTable
        Return GetDataSet(CStr(strSQL)).Tables(0)
    End Function

    ''' <summary>
    ''' Loads the first School row into the properties and prepares its stored archive. When blUnZip
    ''' is True and the unpacked file already sits in the temp folder, it stops there. Otherwise it
    ''' writes the archive to school.rar and unpacks it.
    ''' </summary>
    Private Sub NewUnZip(ByVal blUnZip As Boolean)
        Dim cnn As Conn = New Conn(GetUID(), GetPsw())
        Dim Cmd As New OleDb.OleDbCommand
        Dim dad As New OleDb.OleDbDataAdapter
        Dim ds As New DataSet
        Dim dt As DataTable
        Cmd.Connection = cnn.Connection
        Cmd.CommandText = NewSQL()
        Cmd.CommandType = CommandType.Text
        dad.SelectCommand = Cmd
        dad.Fill(ds, "Table0")

        dt = ds.Tables(0)
        ' On an empty table every property stays Nothing and Exist stays False.
        If dt.Rows.Count = 0 Then Exit Sub

        Dim dr As DataRow = dt.Rows(0)
        Exist = True

        ' Name is converted directly, so a DBNull Name makes CStr throw. The other columns are
        ' appended to an empty string, which turns DBNull into an empty string and then, through
        ' the setters, into Nothing.
        Name = CStr(dr.Item("Name"))
        Address = dr.Item("Address") & ""
        Tel = dr.Item("Tel") & ""
        Fax = dr.Item("Fax") & ""
        InfoName = dr.Item("InfoName") & ""

        ' Paths are built by plain concatenation, so GetTmpPath must return a folder ending in a
        ' separator for these names to point inside it.
        If File.Exists(GetTmpPath() & InfoName) And blUnZip Then
            mFullFilePath = GetTmpPath() & InfoName
            Exit Sub
        End If


        ' The same fixed file name is overwritten on each load, because FileMode.Create truncates
        ' an existing file.
        Dim SourceFile As String = GetTmpPath() & "school.rar"
        If dr.Item("InfoData") IsNot DBNull.Value Then

            Dim bt() As Byte = CType(dr.Item("InfoData"), Byte())
            Dim fs As New System.IO.FileStream(SourceFile, IO.FileMode.Create)
            fs.Write(bt, 0, bt.Length)
            fs.Close()
            ' Pointing Infodata at the archive just written means a later ModItem reads these same
            ' bytes back and stores them again.
            Infodata = SourceFile
            mFullFilePath = GetTmpPath() & InfoName
            ModTest.UnZip(SourceFile)
        Else
            ' The setter turns the empty string into Nothing, so ModItem will not try to open a
            ' file.
            Infodata = ""
        End If

    End Sub

    Sub New()
        NewUnZip(False)
    End Sub

    Sub New(ByVal blUnZip As Boolean)
        ' True reuses an already unpacked file; False, like the parameterless constructor, always
        ' unpacks again.
        NewUnZip(blUnZip)
    End Sub

    Private Function GetUID() As String
        Return "<db-user>"
    End Function

    Private Function GetPsw() As String
        Return "<db-password>"
    End Function


End Class


''' <summary>
''' One Setting row keyed by a numeric SetID. Unlike School, it does not derive from BaseCls.
''' </summary>
Public Class Setting
    Private mSetid As String
    Public Property Setid() As String
        Get
            Return mSetid
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mSetid = Nothing
            Else
                ' Normalises the id through a Long, so "0042" is stored as "42". Non-numeric text
                ' throws here.
                mSetid = CStr(CLng(Value))
            End If
        End Set
    End Property

    Private mDescription As String
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mDescription = Nothing
            Else
                mDescription = Value
            End If
        End Set
    End Property

    Private mSetvalue As String
    Public Property Setvalue() As String
        Get
            Return mSetvalue
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mSetvalue = Nothing
            Else
                mSetvalue = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' On Error Resume Next lets a failing step fall through to the return, so the error reaches
    ''' the caller inside the CMyErr instead of as an exception.
    ''' </summary>
    Public Function ModItem() As CMyErr
        On Error Resume Next
        Dim cnn As Conn = New Conn(GetUID(), GetPsw())
        Dim RowCount As Integer
        ' The row is matched by the Setid property itself, so it must already hold the id being
        ' updated.
        Dim strSQL As String = "update Setting set SetID=" & NullStr(Setid, False) & ",Description=" & NullStr(Description, True) & ",SetValue=" & NullStr(Setvalue, True) & " where SetID= " & Setid
        Dim Cmd As New OleDb.OleDbCommand
        Cmd.Connection = cnn.Connection
        Cmd.CommandText = strSQL
        RowCount = Cmd.ExecuteNonQuery
        Return New CMyErr(Err, RowCount)
    End Function

    Public Function WriteSetValue(ByVal SetID As Int32, ByVal SetValue As String) As CMyErr
        Try
            Dim cnn As Conn = New Conn(GetUID(), GetPsw())
            Dim RowCount As Integer
            ' SetValue goes through the positional ? placeholder, which OleDb fills in the order
            ' parameters are added; the name given to AddWithValue is not used for matching. A
            ' Nothing value is written as an empty string.
            Dim Strsql As String = "Update Setting set setvalue= ? where SetId=" & SetID
            Dim Cmd As New OleDb.OleDbCommand
            Cmd.Connection = cnn.Connection
            Cmd.CommandText = Strsql
            Cmd.Parameters.AddWithValue("@SetValue", If(SetValue, ""))
            RowCount = Cmd.ExecuteNonQuery
            WriteSetValue = New CMyErr(Err, RowCount)
        Catch ex As Exception
            ' Any exception becomes ErrNum 1 with the exception message and no affected rows, so
            ' callers check the returned object rather than catching.
            WriteSetValue = New CMyErr
            WriteSetValue.AffectedNum = 0
            WriteSetValue.ErrDescription = ex.Message
            WriteSetValue.ErrNum = 1
        End Try
    End Function

    Public Function NewSQL() As String
        Return " select * from Setting "
    End Function

    Public Function GetDataSet() As DataSet
        Return GetDataSet("select * from Setting")
    End Function

    Public Function GetDataSet(ByVal strSQL As String) As DataSet
        Dim cnn As Conn = New Conn(GetUID(), GetPsw())
        Dim Cmd As New OleDb.OleDbCommand
        Dim dad As New OleDb.OleDbDataAdapter
        Dim ds As New DataSet
        Cmd.Connection = cnn.Connection
        Cmd.CommandText = strSQL
        Cmd.CommandType = CommandType.Text
        dad.SelectCommand = Cmd
        dad.Fill(ds, "Table0")
        Return ds
    End Function

    Public Function GetDataTable() As DataTable
        Return GetDataSet().Tables(0)
    End Function

    Public Function GetDataTable(ByVal strSQL) As DataTable
        Return GetDataSet(CStr(strSQL)).Tables(0)
    End Function

    Public Exist As Boolean

    Sub New()
    End Sub

    ''' <summary>
    ''' Loads the row whose SetID equals ID. If none matches, Exist stays False and all properties
    ''' stay Nothing.
    ''' </summary>
    Sub New(ByVal ID As String)
        Dim cnn As Conn = New Conn(GetUID(), GetPsw())
        Dim Cmd As New OleDb.OleDbCommand
        Dim dad As New OleDb.OleDbDataAdapter
        Dim ds As New DataSet
        Dim dt As DataTable
        Cmd.Connection = cnn.Connection
        ' CLng forces the id into a number before it is put into the SQL, so non-numeric text
        ' throws before any query runs.
        Cmd.CommandText = NewSQL() & " where SetID=" & CLng(ID)
        Cmd.CommandType = CommandType.Text
        dad.SelectCommand = Cmd
        dad.Fill(ds, "Table0")

        dt = ds.Tables(0)
        If dt.Rows.Count = 0 Then Exit Sub

        Dim dr As DataRow = dt.Rows(0)
        Exist = True
        ' Appending an empty string turns DBNull into an empty string, which the setters then
        ' store as Nothing.
        Setid = dr.Item("SetID") & ""
        Description = dr.Item("Description") & ""
        Setvalue = dr.Item("SetValue") & ""

    End Sub

    Private Function GetUID() As String
        Return "<db-user>"
    End Function

    Private Function GetPsw() As String
        Return "<db-password>"
    End Function
End Class
