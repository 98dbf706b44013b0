''' <summary>
''' Represents one row of the Chapter table and runs the queries around it, all through a Conn that
''' each constructor builds with credentials from GetUID and GetPsw. The constructor that takes an
''' ID loads a row into ChapterNo and Title and sets Exist. AddItem, ModItem and DelItem write those
''' two properties back. SetExercise and the QA queries take a signed chapter ID whose sign selects
''' Verdict 1 or -1. The four writing methods catch every exception and return a CMyErr instead of
''' throwing, while the read methods return a DataSet or its first table.
''' </summary>
Public Class Chapter
    ''' <summary>
    ''' Written only by the ChapterNo setter, so it holds either Nothing or the text form of a Long
    ''' produced by CLng.
    ''' </summary>
    Private mChapter As String
    Private mTitle As String
    ''' <summary>
    ''' The ID constructor sets this to True when its lookup finds a row, and nothing else in this
    ''' class changes it.
    ''' </summary>
    Public Exist As Boolean
    Dim gcn As Conn
    Public Property ChapterNo() As String
        Get
            ChapterNo = mChapter
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mChapter = Nothing
            Else
                ' CLng rounds to even and the Long is turned back into text, so " 12 " is stored
                ' as "12" and "3.5" as "4". Non-numeric text throws InvalidCastException.
                mChapter = CLng(Value)

            End If
        End Set
    End Property
    Public Property Title() As String
        Get
            Title = mTitle
        End Get
        Set(ByVal Value As String)
            ' Empty text becomes Nothing, so AddItem and ModItem send DBNull rather than an empty
            ' string.
            If Value = "" Then
                mTitle = Nothing
            Else
                mTitle = Value

            End If
        End Set
    End Property

    Function SetExercise(ByVal ChapterID As Integer, ByVal IsExercise As Boolean) As CMyErr
        Dim RowCount As Integer
        Dim Cmd As OleDb.OleDbCommand
        Dim SQL As String
        Dim c As Integer
        ' A signed ChapterID carries two values: its magnitude is the chapter and its sign is the
        ' verdict. For example, -5 updates chapter 5 with Verdict -1, and 0 gives chapter 0 with
        ' Verdict -1 because only ChapterID > 0 yields 1.
        c = Math.Abs(ChapterID)
        Dim v As Integer
        v = IIf(ChapterID > 0, 1, -1)
        Try
            SQL = "Update QA set Exercise= " & IIf(IsExercise, 1, 0) & " where Chapter= " & c & " and Verdict= " & v

            Cmd = New OleDb.OleDbCommand()
            Cmd.Connection = gcn.Connection
            Cmd.CommandText = SQL

            ' Every QA row that matches both chapter and verdict is updated, and a chapter with no
            ' matching rows returns a count of 0 through the success path.
            RowCount = Cmd.ExecuteNonQuery()
            SetExercise = New CMyErr(Err, RowCount)
        Catch exp As Exception
            ' Any exception, including a failed connection open, becomes a result with ErrNum 1,
            ' AffectedNum 0 and the message, so callers have to inspect the result rather than
            ' catch.
            SetExercise = New CMyErr
            SetExercise.AffectedNum = 0
            SetExercise.ErrDescription = exp.Message
            SetExercise.ErrNum = 1
        End Try
    End Function
	
    Function AddItem() As CMyErr
        Dim RowCount As Integer
        Dim Cmd As OleDb.OleDbCommand
        Dim SQL As String
        Try
            ' OleDb binds parameters by position, so the one value added below fills the single ?
            ' and its @Title name is never matched against the text.
            SQL = "insert into Chapter( Chapter,Title) values ( " & _
            NullStr(Me.ChapterNo, False) & _
            ",?" & _
            ")"

            Cmd = New OleDb.OleDbCommand()
            Cmd.Connection = gcn.Connection
            Cmd.CommandText = SQL
            ' IIf returns Object, which lets a Nothing title go out as DBNull.Value.
            Cmd.Parameters.AddWithValue("@Title", IIf(Me.Title Is Nothing, DBNull.Value, Me.Title))

            RowCount = Cmd.ExecuteNonQuery()
            AddItem = New CMyErr(Err, RowCount)
        Catch exp As Exception
            AddItem = New CMyErr
            AddItem.AffectedNum = 0
            AddItem.ErrDescription = exp.Message
            AddItem.ErrNum = 1
        End Try
    End Function

    Function ModItem() As CMyErr
        Dim RowCount As Integer
        Dim Cmd As OleDb.OleDbCommand
        Dim SQL As String
        Try
            ' The row is located by the same number it is written with, so this cannot renumber a
            ' chapter. It only changes Title, and ChapterNo must already be set.
            SQL = "update Chapter set " & _
            "Chapter=" & _
            NullStr(Me.ChapterNo, False) & "," & _
            "Title=" & _
            "?" & _
            " where Chapter=" & Me.ChapterNo & ""


            Cmd = New OleDb.OleDbCommand()
            Cmd.Connection = gcn.Connection
            Cmd.CommandText = SQL
            Cmd.Parameters.AddWithValue("@Title", IIf(Me.Title Is Nothing, DBNull.Value, Me.Title))

            ' If ChapterNo is Nothing, the WHERE clause ends in "Chapter=", the statement fails,
            ' and the catch returns ErrNum 1.
            RowCount = Cmd.ExecuteNonQuery()
            ModItem = New CMyErr(Err, RowCount)
        Catch exp As Exception
            ModItem = New CMyErr
            ModItem.AffectedNum = 0
            ModItem.ErrDescription = exp.Message
            ModItem.ErrNum = 1
        End Try
    End Function
    Function DelItem() As CMyErr
        Dim RowCount As Integer
        Dim Cmd As OleDb.OleDbCommand
        Dim SQL As String
        Try
            ' A Nothing ChapterNo leaves this WHERE clause empty and ends in the catch.
            SQL = "Delete from Chapter where Chapter= " & Me.ChapterNo
            Cmd = New OleDb.OleDbCommand()
            Cmd.Connection = gcn.Connection
            Cmd.CommandText = SQL

            RowCount = Cmd.ExecuteNonQuery()
            DelItem = New CMyErr(Err, RowCount)
        Catch exp As Exception
            DelItem = New CMyErr
            DelItem.AffectedNum = 0
            DelItem.ErrDescription = exp.Message
            DelItem.ErrNum = 1
        End Try
    End Function

    Function NewSQL() As String
        ' The surrounding spaces let a WHERE clause be appended directly, as the ID constructor
        ' does.
        Return " select * from Chapter "
    End Function

    Function GetDataSet() As DataSet
        Return gcn.GetDataSet("select * from Chapter")
    End Function
    Function GetDataTable() As DataTable
        ' Reruns the full Chapter query on every call, and Tables(0) is the table that
        ' Conn.GetDataSet fills.
        Return GetDataSet.Tables(0)
    End Function

    Function GetDataTable(ByVal strSQL) As DataTable
        Return gcn.GetDataSet(strSQL).Tables(0)
    End Function

    Function GetSomeOneDataSet() As DataSet
        Return gcn.GetDataSet("select * from SomeOne")
    End Function

    Function GetSomeOneDataTable() As DataTable
        Return GetSomeOneDataSet.Tables(0)
    End Function
    Function GetSomeOne2DataSet() As DataSet
        Return gcn.GetDataSet("select * from SomeOne2")
    End Function

    Function GetSomeOne2DataTable() As DataTable
        Return GetSomeOne2DataSet.Tables(0)
    End Function

    Function GetQAByChapterDataSet(ByVal ChaptID As Integer, Optional ByVal IgnoreVerdict As Boolean = False) As DataSet
        Dim StrSQL As String
        Dim Q As New QAndA
        StrSQL = Q.NewSQL
        ' A ChaptID of 0 adds no filter, so every row of QAndA's base query is returned.
        If ChaptID = 0 Then '增加0 的显示,IGNORE
        Else
            If IgnoreVerdict Then
                StrSQL = StrSQL & " where QA.Chapter=" & Math.Abs(ChaptID)
            Else
                ' ChaptID -3 appends " where QA.Chapter=3 And QA.Verdict =-1", following the sign
                ' rule of SetExercise. IgnoreVerdict drops the verdict test, so chapter 3 rows
                ' come back whatever their Verdict.
                StrSQL = StrSQL & " where QA.Chapter=" & Math.Abs(ChaptID) & " And QA.Verdict =" & IIf(ChaptID > 0, 1, -1)

            End If
        End If

        Return gcn.GetDataSet(StrSQL)
    End Function
    Function GetQAByChapterDataTable(ByVal ChaptID As Integer, Optional ByVal IgnoreVerdict As Boolean = False) As DataTable
        Return GetQAByChapterDataSet(ChaptID, IgnoreVerdict).Tables(0)
    End Function

    Sub New()
        gcn = New Conn(GetUID, GetPsw)
    End Sub
    ''' <summary>
    ''' ID must be numeric, because CLng throws otherwise. If no row matches, Exist stays False and
    ''' ChapterNo and Title stay Nothing.
    ''' </summary>
    Sub New(ByVal ID As String)
        Dim StrSQL As String
        Dim Dt As DataTable
        Dim dR As DataRow
        gcn = New Conn(GetUID, GetPsw)
        StrSQL = NewSQL()
        ' CLng followed by CStr normalizes the ID, so "07" queries Chapter= 7.
        StrSQL = StrSQL + " where Chapter= " + CStr(CLng(ID))

        Dt = gcn.GetDataSet(StrSQL).Tables(0)

        If Dt.Rows.Count = 0 Then Exit Sub

        dR = Dt.Rows(0)
        Exist = True

        ' Appending "" turns a DBNull column into an empty string, which the setters then store as
        ' Nothing.
        Me.ChapterNo = dR("Chapter") & ""
        Me.Title = dR("Title") & ""
    End Sub

    ''' <summary>
    ''' Assembles the user name one character at a time with Mid, reading from the lowercase
    ''' alphabet and its uppercase copy.
    ''' </summary>
    Private Function GetUID() As String
        Dim glngFlag As String = "abcdefghijklmnopqrstuvwxyz"
        Dim Fg As String = UCase(glngFlag)
        GetUID = Mid(Fg, 26, 1)
        GetUID = GetUID + Mid(glngFlag, 8, 1)
        GetUID = GetUID + Mid(glngFlag, 21, 1)
        GetUID = GetUID + Mid(Fg, 10, 1)
        GetUID = GetUID + Mid(Fg, 3, 1)
    End Function

    Private Function GetPsw() As String

        Dim i As String
        i = 0 : i = 1 : i = 2 : i = 3 : i = 4 : i = 5 : i = 6 : i = 7 : i = 8 : i = 9
        Dim str As String = 8
        ' Only str accumulates the password, as digits are appended to it. The chains of
        ' assignments to i are each overwritten, and the final i = str is what gets returned.
        i = 0 : i = 1 : i = 2 : i = 3 : i = 4 : i = 5 : i = 6 : i = 7 : i = 8 : i = 9 : i = 90 : str = str & 8
        i = 0 : i = 1 : i = 2 : i = 3 : i = 4 : i = 5 : i = 6 : i = 7 : i = 8 : i = 9 : i = 90 : str = str & 6

        i = 0 : i = 1 : i = 2 : i = 3 : i = 4 : i = 5 : i = 6 : i = 7 : i = 8 : i = 9 : i = 90 : str = str & 6


        i = 0 : i = 1 : i = 2 : i = 3 : i = 4 : i = 5 : i = 6 : i = 7 : i = 8 : i = 9 : i = 90 : i = str

        Return i
    End Function
End Class
