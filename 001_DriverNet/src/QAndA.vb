' Holds one question row of the QA table, with its answers, chapter, verdict and picture, and
' moves it between the database and the program. The loading constructor fills the fields through
' GetNew, by ID or by NoID. After that, Judicious checks an answer, and ModItem and DelItem act on
' the same row by Id, while AddItem inserts the current field values as a new row. Reads go
' through NewSQL, which joins QA with Chapter and Verdict to get their titles; search and chapter
' listings return whole DataSets or tables. Each database method opens its own Conn with GetUID
' and GetPsw, and AddItem, ModItem and DelItem pass Err back inside a CMyErr.
Imports System.Data.OleDb
Imports System.IO

Public Class QAndA

    ''' <summary>
    ''' Set only by GetNew from the ID column, and stays 0 after the parameterless constructor.
    ''' ModItem, DelItem and SetFirstRight use it to pick the row.
    ''' </summary>
    Public ReadOnly Property Id() As Long
        Get
            Return m_Id
        End Get
    End Property
    ''' <summary>
    ''' Like the other setters, an empty string is stored as Nothing, and so is Nothing, because VB
    ''' compares it equal to "". Numeric fields go through CLng, so "007" is stored as "7" and
    ''' non-numeric text throws an InvalidCastException.
    ''' </summary>
    Public Property No() As String
        Get
            Return mNo
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mNo = Nothing
            Else
                mNo = CLng(Value).ToString
            End If
        End Set
    End Property

    Public Property Serial() As String
        Get
            Return mSerial
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mSerial = Nothing
            Else
                mSerial = Value
            End If
        End Set
    End Property
    Public Property Question() As String
        Get
            Return mQuestion
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mQuestion = Nothing
            Else
                mQuestion = Value
            End If
        End Set
    End Property
    Public Property Ans1() As String
        Get
            Return mAns1
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mAns1 = Nothing
            Else
                mAns1 = Value
            End If
        End Set
    End Property
    Public Property Ans2() As String
        Get
            Return mAns2
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mAns2 = Nothing
            Else
                mAns2 = Value
            End If
        End Set
    End Property
    Public Property Ans3() As String
        Get
            Return mAns3
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mAns3 = Nothing
            Else
                mAns3 = Value
            End If
        End Set
    End Property
    Public Property Ans() As String
        Get
            Return mAns
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mAns = Nothing
            Else
                mAns = CLng(Value).ToString
            End If
        End Set
    End Property
    ''' <summary>
    ''' The getter ignores mBmp and always returns "pic.gif", so AddItem, ModItem and the temporary
    ''' picture path in GetNew all use that name, whatever was set.
    ''' </summary>
    Public Property Bmp() As String
        Get
            Return "pic.gif"
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mBmp = Nothing
            Else
                mBmp = Value
            End If
        End Set
    End Property
    Public Property Pic() As String
        Get
            Return mPic
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mPic = Nothing
            Else
                mPic = Value
            End If
        End Set
    End Property
    Public Property Chapter() As String
        Get
            Return mChapter
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mChapter = Nothing
            Else
                mChapter = CLng(Value).ToString
            End If
        End Set
    End Property
    Public Property Type() As String
        Get
            Return mType
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mType = Nothing
            Else
                mType = Value
            End If
        End Set
    End Property
    Public Property Verdict() As String
        Get
            Return mVerdict
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mVerdict = Nothing
            Else
                mVerdict = CLng(Value).ToString
            End If
        End Set
    End Property
    Public Property Explain() As String
        Get
            Return mExplain
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mExplain = Nothing
            Else
                mExplain = Value
            End If
        End Set
    End Property
    Public Property Firstright() As String
        Get
            Return mFirstright
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mFirstright = Nothing
            Else
                mFirstright = CLng(Value).ToString
            End If
        End Set
    End Property
    Public Property Exercise() As String
        Get
            Return mExercise
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mExercise = Nothing
            Else
                mExercise = CLng(Value).ToString
            End If
        End Set
    End Property
    ''' <summary>
    ''' Set only when GetNew writes a stored blob to the temporary folder; otherwise it stays
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property FullFilePath() As String
        Get
            Return mFullFilePath
        End Get
    End Property

    ''' <summary>
    ''' Chaptertitle and VerdictTitle come from the joined Chapter and Verdict tables in GetNew and
    ''' are never written back.
    ''' </summary>
    Public ReadOnly Property Chaptertitle() As String
        Get
            Return mChaptertitle
        End Get
    End Property
    Public ReadOnly Property VerdictTitle() As String
        Get
            Return mVerdictTitle
        End Get
    End Property

    Private m_Id As Long
    Private mNo As String
    Private mSerial As String
    Private mQuestion As String
    Private mAns1 As String
    Private mAns2 As String
    Private mAns3 As String
    Private mAns As String
    Private mBmp As String
    Private mPic As String
    Private mChapter As String
    Private mType As String
    Private mVerdict As String
    Private mExplain As String
    Private mFirstright As String
    Private mExercise As String
    Private mFullFilePath As String
    Private mChaptertitle As String
    Private mVerdictTitle As String
    ''' <summary>
    ''' True only after GetNew finds a matching row. It stays False for the parameterless
    ''' constructor or an ID that matches nothing.
    ''' </summary>
    Public Exist As Boolean
    ''' <summary>
    ''' Accepts a, b or c in any case, or 1, 2 or 3, and maps them to answer numbers 1 to 3;
    ''' anything else becomes 0. Example: "B" lowers to "b", becomes 2, and matches when Ans is "2".
    ''' The string literals are converted to Integer on assignment.
    ''' </summary>
    Public Function Judicious(ByVal AnsInput As String) As Boolean
        Dim TmpAns As Integer

        Select Case AnsInput.ToLower
            Case "a"
                TmpAns = "1"
            Case "b"
                TmpAns = "2"
            Case "c"
                TmpAns = "3"
            Case "1"
                TmpAns = "1"
            Case "2"
                TmpAns = "2"
            Case "3"
                TmpAns = "3"
            Case Else
                TmpAns = 0
        End Select

        If TmpAns = CInt(Ans) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Inserts the current field values as a new QA row through a command builder and returns the
    ''' affected count in a CMyErr. FirstRight and Exercise are always written here as 0 and 1, not
    ''' taken from their properties.
    ''' </summary>
    Public Function AddItem() As CMyErr
        Dim MyMDB As Conn

        Dim mComm As OleDbCommand
        Dim mAdapter As OleDbDataAdapter
        Dim mCommandBuilder As OleDbCommandBuilder
        Dim mdst As DataSet
        Dim dtb1 As DataTable
        ' Each call opens a fresh Conn, and its objConn becomes the command's connection.
        MyMDB = New Conn(GetUID, GetPsw)

        mComm = New OleDbCommand
        mAdapter = New OleDbDataAdapter
        mdst = New DataSet

        mComm.Connection = MyMDB.objConn
        ' Only the schema matters here. The fetch gives NewRow the QA columns, with or without a
        ' row, and lets the command builder derive the INSERT.
        mComm.CommandText = "select top 1  * from QA "
        mComm.CommandType = CommandType.Text

        mCommandBuilder = New OleDbCommandBuilder(mAdapter)
        mAdapter.SelectCommand = mComm
        mAdapter.Fill(mdst, "Table0")

        dtb1 = mdst.Tables(0)


        Dim RecordsAffected As Integer
        Dim mrw As DataRow = dtb1.NewRow
        ' Row_Changed only writes each row change to the console.
        AddHandler dtb1.RowChanged, AddressOf Row_Changed
        Dim mresults() As DataRow

        ' Without the QA columns nothing is inserted and 0 records affected is returned. An empty
        ' QA still gives its columns, so the first question goes in.
        If dtb1.Columns.Count = 0 Then
            Return New CMyErr(Err, 0)
        End If

        ' When Pic is Nothing or names a missing file, the column is set to null. An existing file
        ' is read whole into the blob; a zero-byte file gives an empty array because the array's
        ' upper bound is -1.
        If Pic Is Nothing = False Then
            If File.Exists(Pic) = True Then

                Dim fs As New FileStream(Pic, FileMode.Open)
                Dim arrImage(CInt(fs.Length - 1)) As Byte
                fs.Read(arrImage, 0, CInt(fs.Length))
                fs.Close()
                mrw("Pic") = arrImage
            Else
                mrw("Pic") = DBNull.Value
            End If
        Else
            mrw("Pic") = DBNull.Value
        End If

        mrw("NoID") = No
        mrw("Serial") = Serial
        mrw("Question") = Question
        mrw("Ans1") = Ans1
        mrw("Ans2") = Ans2
        mrw("Ans3") = Ans3
        mrw("Ans") = Ans


        mrw("BMP") = Bmp

        ' With no chapter picked (the chapter list is empty) Chapter and Verdict stay null.
        If Chapter IsNot Nothing Then mrw("Chapter") = Chapter
        mrw("Type") = Type

        If Verdict IsNot Nothing Then mrw("Verdict") = Verdict
        mrw("Explain") = Explain
        mrw("FirstRight") = 0
        mrw("Exercise") = 1
        dtb1.Rows.Add(mrw)


        ' Only the row just added is in the Added state, so Update sends exactly one INSERT.
        mresults = dtb1.Select(Nothing, Nothing, DataViewRowState.Added)
        RecordsAffected = mAdapter.Update(mresults)

        Return New CMyErr(Err, RecordsAffected)

    End Function


    ''' <summary>
    ''' Reloads the row by Id, overwrites every column with the current properties, and updates it.
    ''' When no row has that Id, nothing is written and 0 is returned. Unlike AddItem, FirstRight
    ''' and Exercise come from the properties.
    ''' </summary>
    Public Function ModItem() As CMyErr
        Dim MyMDB As Conn

        Dim mComm As OleDbCommand
        Dim mAdapter As OleDbDataAdapter
        Dim mCommandBuilder As OleDbCommandBuilder
        Dim mdst As DataSet
        Dim dtb1 As DataTable
        MyMDB = New Conn(GetUID, GetPsw)

        mComm = New OleDbCommand
        mAdapter = New OleDbDataAdapter
        mdst = New DataSet
        mComm.Connection = MyMDB.objConn
        mComm.CommandText = "select * from QA where Id= " & Id
        mComm.CommandType = CommandType.Text

        mCommandBuilder = New OleDbCommandBuilder(mAdapter)
        mAdapter.SelectCommand = mComm
        mAdapter.Fill(mdst, "Table0")
        dtb1 = mdst.Tables(0)
        AddHandler dtb1.RowChanged, AddressOf Row_Changed

        Dim mresults() As DataRow
        Dim RecordsAffected As Integer
        If dtb1.Rows.Count = 0 Then
            Return New CMyErr(Err, 0)
        End If

        ' Same picture rule as AddItem: the blob is replaced by the file's bytes, or cleared when
        ' Pic is Nothing or the file is gone.
        If Pic Is Nothing = False Then
            If File.Exists(Pic) = True Then

                Dim fs As New FileStream(Pic, FileMode.Open)
                Dim arrImage(CInt(fs.Length - 1)) As Byte
                fs.Read(arrImage, 0, CInt(fs.Length))
                fs.Close()
                dtb1.Rows(0)("Pic") = arrImage

            Else
                dtb1.Rows(0)("Pic") = DBNull.Value
            End If
        Else
            dtb1.Rows(0)("Pic") = DBNull.Value

        End If

        dtb1.Rows(0)("NoID") = No
        dtb1.Rows(0)("Serial") = Serial
        dtb1.Rows(0)("Question") = Question
        dtb1.Rows(0)("Ans1") = Ans1
        dtb1.Rows(0)("Ans2") = Ans2
        dtb1.Rows(0)("Ans3") = Ans3
        dtb1.Rows(0)("Ans") = Ans


        dtb1.Rows(0)("BMP") = Bmp

        dtb1.Rows(0)("Chapter") = Chapter
        dtb1.Rows(0)("Type") = Type

        dtb1.Rows(0)("Verdict") = Verdict
        dtb1.Rows(0)("Explain") = Explain
        dtb1.Rows(0)("FirstRight") = Firstright
        dtb1.Rows(0)("Exercise") = Exercise
        ' Selecting ModifiedCurrent limits Update to the one edited row, which is sent as an
        ' UPDATE derived by the command builder.
        mresults = dtb1.Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent)
        RecordsAffected = mAdapter.Update(mresults)
        Return New CMyErr(Err, RecordsAffected)

    End Function

    Private Sub Row_Changed(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        Console.WriteLine("RowChanged " + e.Action.ToString + vbTab + _
        e.Row.ItemArray(0).ToString())
    End Sub

    ''' <summary>
    ''' Under On Error Resume Next a failure does not throw. Execution continues, RecordAffected
    ''' stays 0, and the error reaches the caller through Err in the CMyErr.
    ''' </summary>
    Public Function DelItem() As CMyErr
        Dim MyMDB As Conn
        On Error Resume Next

        Dim mComm As OleDbCommand
        Dim mstrSQL As String
        MyMDB = New Conn(GetUID, GetPsw)

        Dim RecordAffected As Integer
        mstrSQL = "Delete from QA where ID= " & Id
        mComm = New OleDbCommand
        mComm.Connection = MyMDB.objConn
        mComm.CommandText = mstrSQL
        RecordAffected = mComm.ExecuteNonQuery()
        Return New CMyErr(Err, RecordAffected)

    End Function

    ''' <summary>
    ''' The inner joins drop QA rows whose Chapter or Verdict is null or has no match in its table,
    ''' so GetNew, GetDataSet and the chapter queries never return such rows. Chaptertitle and
    ''' VerdictTitle are the aliases GetNew reads.
    ''' </summary>
    Public Function NewSQL() As String


        Return " SELECT QA.ID, QA.NoID, QA.Serial, QA.Question, QA.Ans1, QA.Ans2, QA.Ans3, QA.Ans, QA.bmp, QA.Pic, " & _
        "QA.Chapter, Chapter.Title as Chaptertitle, QA.Type, QA.Verdict, Verdict.Title as VerdictTitle, QA.Explain, QA.FirstRight, QA.Exercise " & _
    "FROM (Chapter INNER JOIN QA ON Chapter.Chapter = QA.Chapter) INNER JOIN Verdict ON QA.Verdict = Verdict.Verdict "
    End Function

    ''' <summary>
    ''' Appends a chapter filter to NewSQL; as with every fill here, the result table is named
    ''' Table0.
    ''' </summary>
    Public Function GetDataSetByChapter(ByVal IntChapter As Integer) As DataSet

        Return GetDataSet(NewSQL & " where QA.Chapter=" & IntChapter)

    End Function

    Public Function GetDataTableByChapter(ByVal IntChapter As Integer) As DataTable

        Return GetDataSetByChapter(IntChapter).Tables(0)

    End Function

    ''' <summary>
    ''' Writes only in one case: a wrong answer with IsAim set adds the question's ID to Aim. A
    ''' nonzero ID argument wins over this object's Id, and when both are 0 nothing happens.
    ''' Example: SetFirstRight(False, 12, True) inserts 12, while SetFirstRight(True, 12, True) does
    ''' nothing.
    ''' </summary>
    Public Sub SetFirstRight(ByVal IsRight As Boolean, Optional ByVal ID As Integer = 0, Optional ByVal IsAim As Boolean = False)


        Dim strSql As String
        Dim IntForId As Integer
        Dim MyMDB As Conn

        Dim mComm As OleDbCommand
        If ID = 0 Then
            If Me.Id = 0 Then
                IntForId = 0
            Else
                IntForId = CInt(Me.Id)
            End If
        Else
            IntForId = ID
        End If

        If IntForId = 0 Then
            Exit Sub
        End If

        If IsRight = False And IsAim = True Then
            strSql = "Insert into Aim(Aim) values (" & IntForId & ")"
            ' From here on, errors are ignored, so a failed insert returns silently.
            On Error Resume Next

            MyMDB = New Conn(GetUID, GetPsw)

            mComm = New OleDbCommand
            mComm.Connection = MyMDB.objConn
            mComm.CommandText = strSql
            mComm.ExecuteNonQuery()
        End If

    End Sub
    ''' <summary>
    ''' Empties Aim entirely. Errors here are not trapped and reach the caller.
    ''' </summary>
    Public Sub ClearAim()
        Dim MyMDB As Conn


        MyMDB = New Conn(GetUID, GetPsw)
        Dim mComm As OleDbCommand
        mComm = New OleDbCommand
        Dim strSql As String = ""

        strSql = "Delete from Aim"

        mComm.Connection = MyMDB.objConn
        mComm.CommandText = strSql
        mComm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Searches the question and the three answers for StrInput anywhere in the text; for example,
    ''' "brake" becomes the pattern "%brake%". Any exception yields Nothing, which FindDataTable
    ''' passes on.
    ''' </summary>
    Public Function FindDataSet(ByVal StrInput As String, Optional ByVal ChapterID As Integer = 0) As DataSet

        Dim strsql As String

        Try


            ' OleDb binds ? placeholders by position, not by name, so the four parameters below
            ' must stay in this order.
            strsql = "select * from QA where (Question like ? or Ans1 like ? or Ans2 like ? or Ans3 like ?)"

            ' The sign of ChapterID carries the verdict. 5 filters Chapter 5 with verdict 1, -5
            ' filters Chapter 5 with verdict -1, and 0 adds no filter.
            If ChapterID = 0 Then

            Else
                Dim IntChapterId As Integer = Math.Abs(ChapterID)
                Dim IntVerdictId As Integer = IIf(ChapterID > 0, 1, -1)
                strsql = strsql & " and Chapter= " & IntChapterId & " and verdict= " & IntVerdictId
            End If

            Dim MyMDB As Conn = New Conn(GetUID, GetPsw)
            Dim mComm As New OleDbCommand
            Dim mAdapter As New OleDbDataAdapter
            Dim mdst As New DataSet
            Dim StrPattern As String = "%" & StrInput & "%"

            mComm.Connection = MyMDB.objConn
            mComm.CommandText = strsql
            mComm.CommandType = CommandType.Text
            mComm.Parameters.AddWithValue("@Question", StrPattern)
            mComm.Parameters.AddWithValue("@Ans1", StrPattern)
            mComm.Parameters.AddWithValue("@Ans2", StrPattern)
            mComm.Parameters.AddWithValue("@Ans3", StrPattern)

            mAdapter.SelectCommand = mComm
            mAdapter.Fill(mdst, "Table0")
            Return mdst
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    Public Function FindDataTable(ByVal StrInput As String, Optional ByVal ChapterID As Integer = 0) As DataTable

        Dim ds As DataSet = FindDataSet(StrInput, ChapterID)


        If ds Is Nothing Then Return Nothing
        Return ds.Tables(0)
    End Function
    Public Function GetDataSet() As DataSet

        Dim strSQL As String = NewSQL()
        Return GetDataSet(strSQL)
    End Function
    ''' <summary>
    ''' Runs any query text on a fresh Conn and fills the result into a table named Table0; the
    ''' GetDataTable overloads take Tables(0) from it.
    ''' </summary>
    Public Function GetDataSet(ByVal strSQL As String) As DataSet

        Dim MyMDB As Conn

        Dim mComm As OleDbCommand
        Dim mAdapter As OleDbDataAdapter
        Dim mdst As DataSet

        MyMDB = New Conn(GetUID, GetPsw)


        mComm = New OleDbCommand
        mAdapter = New OleDbDataAdapter
        mdst = New DataSet

        mComm.Connection = MyMDB.objConn
        mComm.CommandText = strSQL
        mComm.CommandType = CommandType.Text


        mAdapter.SelectCommand = mComm
        mAdapter.Fill(mdst, "Table0")


        Return mdst

    End Function
    Public Function GetDataTable() As DataTable
        Return GetDataSet.Tables(0)
    End Function
    ''' <summary>
    ''' The parameter is an untyped Object and is turned into a string with CStr before the query
    ''' runs.
    ''' </summary>
    Public Function GetDataTable(ByVal strSQL) As DataTable
        Return GetDataSet(CStr(strSQL)).Tables(0)
    End Function
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Type 0 loads by QA.ID, and any other value loads by NoID. If nothing matches, the fields
    ''' stay empty and Exist stays False.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, Optional ByVal Type As Integer = 0)
        GetNew(CStr(ID), Type)
    End Sub

    Private Sub GetNew(ByVal StrID As String, ByVal Type As Integer)
        Dim MyMDB As Conn

        Dim mComm As OleDbCommand
        Dim mAdapter As OleDbDataAdapter
        Dim mdst As DataSet
        Dim dtb1 As DataTable

        MyMDB = New Conn(GetUID, GetPsw)
        mComm = New OleDbCommand
        mAdapter = New OleDbDataAdapter
        mdst = New DataSet

        mComm.Connection = MyMDB.objConn
        Dim mstrSQL As String = NewSQL()

        If Type = 0 Then
            mstrSQL = mstrSQL & " where QA.ID=" & StrID
        Else
            mstrSQL = mstrSQL & " where QA.[NoID]=" & StrID
        End If


        mComm.CommandText = mstrSQL
        mComm.CommandType = CommandType.Text
        mAdapter.SelectCommand = mComm
        mAdapter.Fill(mdst, "Table0")

        Dim mdr As DataRow

        dtb1 = mdst.Tables(0)
        If dtb1.Rows.Count = 0 Then
            Exit Sub
        End If

        mdr = dtb1.Rows(0)


        Exist = True
        ' Appending "" turns DBNull into "", which each setter then stores as Nothing.
        m_Id = CLng(mdr("ID"))
        No = mdr("NoID") & ""
        Serial = mdr("Serial") & ""
        Question = mdr("Question") & ""
        Ans1 = mdr("Ans1") & ""
        Ans2 = mdr("Ans2") & ""
        Ans3 = mdr("Ans3") & ""
        Ans = mdr("Ans") & ""

        Bmp = mdr("bmp") & ""
        Chapter = mdr("Chapter") & ""
        Me.Type = mdr("Type") & ""
        Verdict = mdr("Verdict") & ""

        Explain = mdr("Explain") & ""
        ' An empty or blank explanation falls back to Nothing.htm.
        If Explain Is Nothing Then
            Explain = "Nothing.htm"
        ElseIf Explain.Trim.Length = 0 Then
            Explain = "Nothing.htm"
        End If

        Firstright = mdr("FirstRight") & ""
        Exercise = mdr("Exercise") & ""
        mChaptertitle = mdr("Chaptertitle") & ""
        mVerdictTitle = mdr("VerdictTitle") & ""

        Dim PicPath As String
        ' Bmp always returns "pic.gif", so every load that finds a blob overwrites the same
        ' temporary file.
        PicPath = ModPub.GetTmpPath & Bmp

        ' A stored blob is written to the temporary path and used as Pic. Otherwise, a file named
        ' after No in the pic1 folder beside the executable is used if it exists; for example, No
        ' "42" gives pic1\42.gif.
        If mdr("Pic") Is DBNull.Value = False Then

            Dim mArrImage() As Byte
            mArrImage = CType(mdr("Pic"), Byte())
            Dim fs As New FileStream(PicPath, FileMode.Create)
            fs.Write(mArrImage, 0, mArrImage.Length)
            fs.Close()
            Pic = PicPath
            mFullFilePath = ModPub.GetTmpPath & Bmp

        Else


            PicPath = Application.StartupPath & "\pic1\" & No & ".gif"
            If File.Exists(PicPath) = True Then
                Pic = PicPath

            Else
                ' The setter turns "" into Nothing, so a later AddItem or ModItem stores a null
                ' picture.
                Pic = ""
            End If
        End If

    End Sub
    ''' <summary>
    ''' Supply the user name and password passed to every Conn this class creates.
    ''' </summary>
    Private Function GetUID() As String
        Return "<DB_USER>"
    End Function
    Private Function GetPsw() As String
        Return "<DB_PASSWORD>"
    End Function

End Class
