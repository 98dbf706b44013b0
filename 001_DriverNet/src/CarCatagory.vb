' Keeps the active licence category and a driving-test question list, reading and writing an OLE
' DB database through Conn objects that take credentials from GetUID and GetPsw. Exam or Problem
' must run before any navigation method. Each looks up the category row marked Used=1 (falling
' back to C1), loads question IDs from table SQA followed by that category's ID into the pool
' ArraySourProblem, and sets IniProblem. Navigation methods then draw IDs from the pool, in order
' (ShunXu) or at random (SuiJi). Each drawn ID is removed from the pool and recorded in
' UsedProblem at position CurProblem, so moving back replays earlier questions. Exam answers are
' stored in and read back from ExamResult.
Imports System.Data.OleDb

Public Class CarCatagory
#Region "数据集操作"
    ''' <summary>
    ''' Set only by the ID constructor, from the row's ID column.
    ''' </summary>
    Private m_Id As String ''Member 
    Public ReadOnly Property Id() As String
        Get
            Return m_Id
        End Get
    End Property
    Private mName As String
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            ' In VB a Nothing string also equals "", so both empty and missing values are stored
            ' as Nothing.
            If Value = "" Then
                mName = Nothing
            Else
                mName = Value
            End If
        End Set
    End Property
    Private mCaption As String
    Public Property Caption() As String
        Get
            Return mCaption

        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mCaption = Nothing
            Else
                mCaption = Value
            End If
        End Set
    End Property
    Private mUsed As String
    Public Property Used() As String
        Get
            Return mUsed
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mUsed = Nothing
            Else
                ' The text goes through Long and back to String, so "01" is stored as "1", and
                ' non-numeric text throws InvalidCastException.
                mUsed = CType(Value, Long)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Becomes True only when the ID constructor finds a matching row.
    ''' </summary>
    Public Exist As Boolean

    ''' <summary>
    ''' Set by Exam or Problem once the pool is loaded; navigation methods return -1 while it is
    ''' False.
    ''' </summary>
    Private IniProblem As Boolean = False
    Private IniUsed As Boolean = False


    ''' <summary>
    ''' History of drawn question IDs, indexed by position. Exam creates 100 slots where 0 means not
    ''' drawn yet; the Problem path starts with Nothing and grows it one slot per new draw.
    ''' </summary>
    Private UsedProblem() As Integer
    ''' <summary>
    ''' Question IDs not yet drawn; SuiJi and ShunXu remove each ID they hand out.
    ''' </summary>
    Private ArraySourProblem As New ArrayList
    ''' <summary>
    ''' Zero-based position in UsedProblem. Exam sets it to -1 so the first GetNextExam lands on
    ''' slot 0.
    ''' </summary>
    Private CurProblem As Integer = 0
    Private m_ProblemCount As Integer

#End Region

#Region "属性"
    Public ReadOnly Property ProblemCount_Begin() As Integer
        Get
            Return m_ProblemCount
        End Get
    End Property
    ''' <summary>
    ''' Drops as questions are drawn: 500 loaded and 3 drawn gives 497, while ProblemCount_Begin
    ''' stays 500.
    ''' </summary>
    Public ReadOnly Property ProblemCount_Now() As Integer
        Get
            Return ArraySourProblem.Count
        End Get
    End Property
    Private m_CarCatagoryID As Integer
    Private m_CarCatagoryCode As String
    Private m_CarCatagoryName As String
    Public ReadOnly Property CarCatagoryName() As String
        Get
            Return m_CarCatagoryName
        End Get
    End Property
    Public ReadOnly Property CarCatagoryID() As Integer
        Get
            Return m_CarCatagoryID
        End Get
    End Property
    Public ReadOnly Property CarCatagoryCode() As String
        Get
            Return m_CarCatagoryCode
        End Get
    End Property
    Public ReadOnly Property CurProblemIndex() As Integer
        Get
            Return (CurProblem + 1)
        End Get
    End Property
    Public ReadOnly Property CurProblemIndexOriginality() As Integer
        Get
            Return CurProblem
        End Get
    End Property
    ''' <summary>
    ''' Chosen by Problem; GetNextProblem uses it to pick SuiJi (True) or ShunXu (False) for new
    ''' draws.
    ''' </summary>
    Private m_Rnd As Boolean
    ''' <summary>
    ''' Clamps the position into the history. Negative input becomes 0, and anything at or above the
    ''' upper bound becomes the upper bound, so 150 becomes 99 with Exam's 100 slots. Returns False
    ''' only when no history exists yet.
    ''' </summary>
    Public Function SetCurProblemIndex(ByVal InputValue As Integer) As Boolean
        If UsedProblem Is Nothing Then
            Return False
        End If

        If InputValue < 0 Then
            CurProblem = 0
            Return True
        ElseIf InputValue >= UsedProblem.GetUpperBound(0) Then
            CurProblem = UsedProblem.GetUpperBound(0)
            Return True
        End If

        CurProblem = InputValue
        Return True

    End Function
#End Region

#Region "新方法"
    Public Function NewSQL() As String
        ' The trailing space lets callers append a where clause directly.
        Return "select * from CarCatagory "
    End Function
    Public Function GetDataSet() As DataSet
        Return GetDataSet("select * from CarCatagory")
    End Function

    ''' <summary>
    ''' Fills a table named "Table0"; both GetDataTable overloads return it as Tables(0). Fill opens
    ''' the connection itself if it is closed.
    ''' </summary>
    Public Function GetDataSet(ByVal strSQL As String) As DataSet
        Dim DA As OleDbDataAdapter
        Dim DC As OleDbCommand
        Dim DS As DataSet

        Dim Db As Conn

        Db = New Conn(GetUID(), GetPsw())

        DC = New OleDbCommand
        DA = New OleDbDataAdapter
        DS = New DataSet
        DC.Connection = Db.Connection
        DC.CommandText = strSQL
        DC.CommandType = CommandType.Text
        DA.SelectCommand = DC
        DA.Fill(DS, "Table0")

        Return DS
    End Function
    Public Function GetDataTable() As DataTable
        Return GetDataSet().Tables(0)
    End Function
    Public Function GetDataTable(ByVal strSQL) As DataTable
        Return GetDataSet(strSQL).Tables(0)
    End Function
#End Region

#Region "DataSet"
    Public Sub New()

    End Sub

    ''' <summary>
    ''' First clears Used on every row, then marks the given Id. This order keeps at most one row
    ''' marked, which is why readers take Rows(0). If the Id matches no row, nothing is marked and
    ''' the next lookup falls back to C1 again.
    ''' </summary>
    Public Sub SetCarCatagory(ByVal IntCarCatagory As Integer)
        Dim Db As Conn
        Dim DC As OleDbCommand

        Dim strSql As String

        Db = New Conn(GetUID(), GetPsw())

        DC = New OleDbCommand

        DC.Connection = Db.Connection
        strSql = "Update CarCatagory set Used=0"

        DC.CommandText = strSql
        DC.CommandType = CommandType.Text

        DC.ExecuteNonQuery()

        strSql = "Update CarCatagory set Used=1 where Id= " & IntCarCatagory

        DC.CommandText = strSql
        DC.CommandType = CommandType.Text

        DC.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' CLng throws on non-numeric ID text. With no matching row, Exist stays False and all fields
    ''' stay Nothing. Appending "" turns DBNull into an empty string, which the setters store as
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal ID As String)
        Dim Db As Conn
        Dim DA As OleDbDataAdapter
        Dim DC As OleDbCommand
        Dim DR As DataRow
        Dim DS As DataSet
        Dim DT As DataTable
        Db = New Conn(GetUID(), GetPsw())
        DC = New OleDbCommand
        DA = New OleDbDataAdapter
        DS = New DataSet
        DC.Connection = Db.Connection
        DC.CommandText = NewSQL() & " where id = " & CLng(ID)
        DC.CommandType = CommandType.Text
        DA.SelectCommand = DC
        DA.Fill(DS, "Table0")
        DT = DS.Tables(0)
        If DT.Rows.Count = 0 Then
            Exit Sub
        End If
        DR = DT.Rows(0)
        Exist = True
        Me.m_Id = DR("ID") & ""
        Me.Name = DR("Name") & ""
        Me.Caption = DR("Caption") & ""
        Me.Used = DR("Used") & ""
    End Sub
#End Region

#Region "匹配DataSet"

    Public Function GetAnsInut() As DataTable
        Dim Db As Conn
        Db = New Conn(GetUID(), GetPsw())
        Return Db.GetDataTable("Select * from AnsInput")
    End Function
    ''' <summary>
    ''' Clears ExamResult first, so the table holds only this call's entries. Each entry's array
    ''' position becomes its ID, so ReadExamResult returns entries in input order. For example,
    ''' entry 0 made of "12", "3", "It's" and "1" joined by Spe inserts (0,12,3,'It''s',1), with the
    ''' quote doubled for SQL.
    ''' </summary>
    Public Function WriteExamResult(ByVal Str() As String) As Boolean
        Dim I As Integer
        Dim TempStr As String
        Dim Db As Conn
        Db = New Conn(GetUID(), GetPsw())
        Db.ExecuteNonQuery("Delete from ExamResult")
        TempStr = ""
        For I = 0 To Str.GetUpperBound(0)
            ' Each entry holds at least four fields separated by Spe (Chr(0)): OrigID, NoId, Caption and
            ' Result. Fields 0, 1 and 3 go into the SQL unquoted, so they must be numeric text.
            Dim TempStrArr() As String = Split(Str(I), Spe)

            TempStr = "Insert into ExamResult(ID,OrigID,NoId,Caption,Result) values ( " & I & _
            "," & TempStrArr(0) & _
            "," & TempStrArr(1) & _
            ",'" & Replace(TempStrArr(2), "'", "''") & _
            "'," & TempStrArr(3) & _
            ")"
            Db.ExecuteNonQuery(TempStr)
        Next
    End Function
    Public Function ReadExamResult() As DataTable
        Dim Db As Conn
        Db = New Conn(GetUID(), GetPsw())
        Return Db.GetDataTable("Select * from ExamResult order by ID")
    End Function
    ''' <summary>
    ''' Same as ReadExamResult, limited to rows whose Result is 0.
    ''' </summary>
    Public Function ReadExamResult_Wrong() As DataTable
        Dim Db As Conn
        Db = New Conn(GetUID(), GetPsw())
        Return Db.GetDataTable("Select * from ExamResult where Result=0 order by ID")
    End Function

    ''' <summary>
    ''' Runs the same category lookup as Exam and Problem and fills the CarCatagory fields, without
    ''' loading any questions.
    ''' </summary>
    Public Function BeforeExam() As Integer
        Dim TDT As DataTable
        Dim TDR As DataRow
        Dim MyCarCatagoryID As Integer

        TDT = GetDataTable("Select * from CarCatagory where Used=1")
        If TDT.Rows.Count = 0 Then
            ' With no category marked, category C1 is chosen and saved as the active one.
            SetCarCatagory(EnumCarCatagory.C1)
            MyCarCatagoryID = EnumCarCatagory.C1
            m_CarCatagoryID = MyCarCatagoryID
            m_CarCatagoryName = "小型汽车"
            m_CarCatagoryCode = "C1"
        Else
            TDR = TDT.Rows(0)

            ' Takes the first marked row; SetCarCatagory keeps at most one row marked.
            MyCarCatagoryID = TDR("ID")
            m_CarCatagoryID = MyCarCatagoryID
            m_CarCatagoryName = TDR("Caption")
            m_CarCatagoryCode = TDR("Name")
        End If
    End Function

    ''' <summary>
    ''' Loads the question pool for an exam and prepares 100 empty history slots. Questions are not
    ''' drawn here; GetExamByIndex draws each one the first time its slot is visited. Returns -1 and
    ''' closes the progress form when the question table is empty.
    ''' </summary>
    Public Function Exam() As Integer
        Dim D As New FrmInfomation
        Dim DT As DataTable
        Dim DR As DataRow
        Dim MyCarCatagoryID As Integer

        D.LabCaption = "正在初始化题库..."
        D.Show()
        Application.DoEvents()

        Console.WriteLine("初始化答案输入区")

        Console.WriteLine("开始查找准驾车型...")
        Console.WriteLine(Date.Now.ToString & "." & Date.Now.Millisecond)

        DT = GetDataTable("Select * from CarCatagory where Used=1")
        If DT.Rows.Count = 0 Then
            SetCarCatagory(EnumCarCatagory.C1)
            MyCarCatagoryID = EnumCarCatagory.C1
            m_CarCatagoryID = MyCarCatagoryID
            m_CarCatagoryName = "小型汽车"
            m_CarCatagoryCode = "C1"
        Else
            DR = DT.Rows(0)

            MyCarCatagoryID = DR("ID")
            m_CarCatagoryID = MyCarCatagoryID
            m_CarCatagoryName = DR("Caption")
            m_CarCatagoryCode = DR("Name")
        End If

        Console.WriteLine("开始查找准驾车型相应考题...")
        Console.WriteLine(Date.Now.ToString & "." & Date.Now.Millisecond)
        Dim SqlStr As String
        If TopNum = 0 Then
            ' The table name ends in the category ID, so category ID 3 reads SQA3. A non-zero
            ' TopNum keeps only the first TopNum rows by NoID.
            SqlStr = "Select * from SQA" & MyCarCatagoryID & " order by NoID "
        Else
            SqlStr = "Select Top " & TopNum & " * from SQA" & MyCarCatagoryID & " order by NoID "
        End If
        DT = GetDataTable(SqlStr)
        If DT.Rows.Count = 0 Then
            D.Close()
            Return -1
        End If
        Console.WriteLine("开始填充数据...")
        Console.WriteLine(Date.Now.ToString & "." & Date.Now.Millisecond)
        For Each DR In DT.Rows
            ' The first column of each row is taken as the question ID.
            ArraySourProblem.Add(DR(0))
        Next
        m_ProblemCount = ArraySourProblem.Count
        IniProblem = True
        Console.WriteLine("完成填充数据...")
        Console.WriteLine(Date.Now.ToString & "." & Date.Now.Millisecond)
        ' Slots 0 to 99 all start at 0, the value GetExamByIndex treats as "not drawn yet".
        ReDim UsedProblem(99)
        For I As Integer = 0 To 99
            UsedProblem(I) = 0
        Next
        CurProblem = -1
        D.Close()
    End Function

    ''' <summary>
    ''' Index must be within 0 to 99 once Exam has run. CurProblem is set before SuiJi because SuiJi
    ''' also writes the drawn ID into UsedProblem(CurProblem). On the first visit to slot 5 a random
    ''' ID such as 42 is drawn and kept; later visits return 42. If the pool is empty, SuiJi's -1 is
    ''' stored in the slot and returned on every later visit.
    ''' </summary>
    Public Function GetExamByIndex(ByVal Index) As Integer
        If Not IniProblem Then
            Return -1
        End If
        If ArraySourProblem.Count = 0 And UsedProblem Is Nothing Then
            Return -1
        End If
        CurProblem = Index
        If UsedProblem(Index) = 0 Then
            UsedProblem(Index) = SuiJi() ''只要浏览到的题目没有抽到，就抽到它
        End If
        CurProblem = Index
        Return UsedProblem(Index)
    End Function

    ''' <summary>
    ''' Wraps from slot 0 to slot 99.
    ''' </summary>
    Public Function GetPreExam() As Integer
        CurProblem = CurProblem - 1
        If CurProblem < 0 Then
            CurProblem = 99
        End If
        Return GetExamByIndex(CurProblem)
    End Function

    ''' <summary>
    ''' Wraps from slot 99 to slot 0.
    ''' </summary>
    Public Function GetNextExam() As Integer
        CurProblem = CurProblem + 1
        If CurProblem > 99 Then
            CurProblem = 0
        End If
        Return GetExamByIndex(CurProblem)
    End Function

    ''' <summary>
    ''' Loads a practice pool. IsAim keeps only IDs listed in table Aim, and Setting(1) equal to "1"
    ''' keeps only rows with Exercise=1. The query at 425 only tests whether any rows exist. History
    ''' is not created here; it grows as GetNextProblem draws.
    ''' </summary>
    Public Function Problem(ByVal InputRnd As Boolean, ByVal IsAim As Boolean) As Integer
        Dim D As New FrmInfomation
        Dim DT As DataTable
        Dim DR As DataRow

        D.LabCaption = "正在初始化题库..."
        D.Show()
        Application.DoEvents()

        Console.WriteLine("开始查找准驾车型...")
        Console.WriteLine(Date.Now.ToString & "." & Date.Now.Millisecond)
        Dim MyCarCatagoryID As Integer
        DT = GetDataTable("Select * from CarCatagory where Used=1")
        If DT.Rows.Count = 0 Then
            SetCarCatagory(EnumCarCatagory.C1)
            MyCarCatagoryID = EnumCarCatagory.C1
            m_CarCatagoryID = MyCarCatagoryID
            m_CarCatagoryName = "小型汽车"
            m_CarCatagoryCode = "C1"
        Else
            DR = DT.Rows(0)

            MyCarCatagoryID = DR("ID")
            m_CarCatagoryID = MyCarCatagoryID
            m_CarCatagoryName = DR("Caption")
            m_CarCatagoryCode = DR("Name")
        End If

        Console.WriteLine("开始查找准驾车型相应考题...")
        Console.WriteLine(Date.Now.ToString & "." & Date.Now.Millisecond)
        Dim SqlStr As String
        Dim TemSqlStr As String
        If TopNum = 0 Then
            SqlStr = "Select * from SQA" & MyCarCatagoryID
        Else
            SqlStr = "Select Top " & TopNum & " * from SQA" & MyCarCatagoryID
        End If
        TemSqlStr = ""
        ' The first condition must begin with "where", and any later condition with "and".
        If IsAim Then
            TemSqlStr = TemSqlStr + " where ID in (select aim from  Aim) "
        End If
        Dim tempSetting As New Setting(1)
        If tempSetting.Setvalue = "1" Then
            If TemSqlStr.Length = 0 Then
                TemSqlStr = TemSqlStr + " where Exercise=1"
            Else
                TemSqlStr = TemSqlStr + " and  Exercise=1"
            End If
        End If
        SqlStr = SqlStr & TemSqlStr & " order by NoID "

        m_Rnd = InputRnd
        DT = GetDataTable(SqlStr)

        If DT.Rows.Count = 0 Then
            D.Close()
            Return -1
        End If

        ' A separate instance is created only to read the saved starting ID from [From].
        Dim TopIdentity As New CarCatagory
        Dim IntTopIdentity As Integer = TopIdentity.GetFrom()

        Dim SqlStrBeforIntTopIdentity As String = ""
        Dim SqlStrAfterIntTopIdentity As String = ""
        ' Without TopNum, the pool is rotated so it starts at the saved ID: IDs at or above it
        ' come first, then the lower IDs, each group in ID order. With IDs 1 to 10 and a saved ID
        ' of 7, the order is 7,8,9,10,1,2,...,6.
        If TopNum = 0 Then
            If TemSqlStr.Length = 0 Then
                SqlStrBeforIntTopIdentity = " Select * from SQA" & MyCarCatagoryID & TemSqlStr & " where [ID]>=" & IntTopIdentity & " order by [ID]"
                SqlStrAfterIntTopIdentity = " Select * from SQA" & MyCarCatagoryID & TemSqlStr & " where [ID]<" & IntTopIdentity & " order by [ID]"
            Else
                SqlStrBeforIntTopIdentity = " Select * from SQA" & MyCarCatagoryID & TemSqlStr & " and [ID]>=" & IntTopIdentity & " order by [ID]"
                SqlStrAfterIntTopIdentity = " Select * from SQA" & MyCarCatagoryID & TemSqlStr & " and [ID]<" & IntTopIdentity & " order by [ID]"
            End If


            DT = GetDataTable(SqlStrBeforIntTopIdentity)
            Console.WriteLine("开始填充顺序答题题号之前的数据...")
            Console.WriteLine(Date.Now.ToString & "." & Date.Now.Millisecond)
            For Each DR In DT.Rows
                ArraySourProblem.Add(DR(0))
            Next
            DT = GetDataTable(SqlStrAfterIntTopIdentity)
            Console.WriteLine("开始填充顺序答题题号之后的数据...")
            Console.WriteLine(Date.Now.ToString & "." & Date.Now.Millisecond)
            For Each DR In DT.Rows
                ArraySourProblem.Add(DR(0))
            Next
        Else

            ' With TopNum set, there is no rotation; the pool is the first TopNum rows by NoID.
            If TemSqlStr.Length = 0 Then
                SqlStrBeforIntTopIdentity = " Select top " & TopNum & " * from SQA" & MyCarCatagoryID & TemSqlStr & " order  by NoID "
            Else
                SqlStrBeforIntTopIdentity = " Select top " & TopNum & " * from SQA" & MyCarCatagoryID & TemSqlStr & " order by NoID "
            End If
            DT = GetDataTable(SqlStrBeforIntTopIdentity)
            Console.WriteLine("开始填充有限制的下载版的数据...")
            Console.WriteLine(Date.Now.ToString & "." & Date.Now.Millisecond)
            For Each DR In DT.Rows
                ArraySourProblem.Add(DR(0))
            Next
        End If
        ''ArrayLst bufen
        m_ProblemCount = ArraySourProblem.Count
        ' From here GetNextProblem and GetProcProblem can be used.
        IniProblem = True
        Console.WriteLine("完成填充数据...")
        Console.WriteLine(Date.Now.ToString & "." & Date.Now.Millisecond)

        D.Close()

    End Function

    ''' <summary>
    ''' Steps back through the history without drawing anything. At position 0 it wraps to the last
    ''' recorded slot: with 5 slots it moves to position 4. With a single slot it stays on slot 0.
    ''' </summary>
    Public Function GetProcProblem() As Integer
        If Not IniProblem Then
            Return -1
        End If
        If ArraySourProblem.Count = 0 And UsedProblem Is Nothing Then
            Return -1
        End If
        If UsedProblem Is Nothing Then
            Return -1
        End If

        If CurProblem = 0 Then
            If UsedProblem.GetUpperBound(0) > 0 Then
                CurProblem = UsedProblem.GetUpperBound(0)
                Return UsedProblem(CurProblem)
            Else
                CurProblem = 0
                Return UsedProblem(0)
            End If
        Else
            CurProblem = CurProblem - 1
            Return UsedProblem(CurProblem)
        End If

    End Function
    ''' <summary>
    ''' The checks run in order. If the pool is empty but a history exists, it cycles through the
    ''' history and wraps to 0. At or past XiaZaiBanMaxIndex it jumps to slot 0. If there is no
    ''' history yet, the first question is drawn. Inside the history it moves forward and replays.
    ''' At the last slot it advances and draws a new ID, which grows the history by one: with slots
    ''' 0 to 2 and CurProblem 2, slot 3 is created and filled.
    ''' </summary>
    Public Function GetNextProblem() As Integer
        Dim TemVal As Integer
        If Not IniProblem Then
            Return -1
        End If
        If ArraySourProblem.Count = 0 And UsedProblem Is Nothing Then
            Return -1
        End If
        If Not UsedProblem Is Nothing And ArraySourProblem.Count = 0 Then
            If CurProblem >= UsedProblem.GetUpperBound(0) Then
                CurProblem = 0
            Else
                CurProblem = CurProblem + 1
            End If
            TemVal = UsedProblem(CurProblem)
            Return TemVal
        End If

        If Not UsedProblem Is Nothing And CurProblem >= XiaZaiBanMaxIndex Then
            CurProblem = 0
            TemVal = UsedProblem(CurProblem)
            Return TemVal
        End If


        If UsedProblem Is Nothing Then
            If m_Rnd = False Then
                Return ShunXu()
            Else
                Return SuiJi()
            End If
        Else
            If CurProblem < UsedProblem.GetUpperBound(0) Then
                CurProblem = CurProblem + 1
                TemVal = UsedProblem(CurProblem)
                Return TemVal
            Else
                CurProblem = CurProblem + 1
                If m_Rnd = False Then
                    Return ShunXu()
                Else
                    Return SuiJi()
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' GetNextProblem reaches this only with a non-empty pool, because the earlier checks return
    ''' when the pool is empty. It takes the front of the pool, stores it at CurProblem and saves it
    ''' to [From] through SetFrom. The next Problem session then rotates its pool to start with this
    ''' same question.
    ''' </summary>
    Private Function ShunXu() As Integer
        Dim TemShunXu As Integer
        If UsedProblem Is Nothing Then
            CurProblem = 0
            ReDim UsedProblem(0)
        Else
            ReDim Preserve UsedProblem(CurProblem)
        End If
        TemShunXu = ArraySourProblem(0)
        UsedProblem(CurProblem) = TemShunXu
        ArraySourProblem.RemoveAt(0)
        SetFrom(TemShunXu)
        Return TemShunXu
    End Function
    ''' <summary>
    ''' Grows the history only when CurProblem is past its end. Exam's preallocated slots are filled
    ''' in place.
    ''' </summary>
    Private Function SuiJi() As Integer
        Dim TemSuiJi As Integer
        Dim index As Integer
        If UsedProblem Is Nothing Then
            CurProblem = 0
            ReDim UsedProblem(0)
        Else
            If UsedProblem.GetUpperBound(0) < CurProblem Then
                ReDim Preserve UsedProblem(CurProblem)
            End If
        End If

        Randomize()
        ' Randomize reseeds from the system timer on every draw. Any question left in the pool may be
        ' drawn; an empty pool returns -1 and leaves the history slot unchanged.
        index = Int(ArraySourProblem.Count * Rnd())
        If index >= ArraySourProblem.Count Then
            Return -1
        End If
        TemSuiJi = ArraySourProblem.Item(index)
        UsedProblem(CurProblem) = TemSuiJi

        ArraySourProblem.RemoveAt(index)
        Return TemSuiJi
    End Function

    ''' <summary>
    ''' Reads the saved starting ID from the first row of [From]. An empty table makes Rows(0)
    ''' throw.
    ''' </summary>
    Public Function GetFrom() As Integer
        Dim TempDT As DataTable
        Dim TempDR As DataRow

        TempDT = GetDataTable("Select * from [From]")
        TempDR = TempDT.Rows(0)
        Return TempDR("ID")
    End Function

    ''' <summary>
    ''' Writes the ID into every row of [From]. Returns True when at least one row was updated.
    ''' </summary>
    Public Function SetFrom(ByVal InputID As Integer) As Boolean
        Dim D As Conn
        Dim I As Integer

        D = New Conn(GetUID(), GetPsw())

        I = D.ExecuteNonQuery("Update [From] Set [ID]=" & InputID)
        If I > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Builds the first argument passed to every Conn by picking letters out of the alphabet by
    ''' position. It returns the same value on every call.
    ''' </summary>
    Private Function GetUID() As String
        Dim TemStr As String
        Dim TemStr2 As String

        TemStr = "abcdefghijklmnopqrstuvwxyz"
        TemStr2 = UCase(TemStr)
        Dim TemC As String
        TemC = Mid(TemStr2, 26, 1)
        TemC = TemC & Mid(TemStr, 8, 1)
        TemC = TemC & Mid(TemStr, 21, 1)

        TemC = TemC & Mid(TemStr2, 10, 1)
        TemC = TemC & Mid(TemStr2, 3, 1)
        Return TemC
    End Function

    ''' <summary>
    ''' Returns the same string on every call; it is the second argument passed to Conn alongside
    ''' GetUID.
    ''' </summary>
    Private Function GetPsw() As String
        Dim TemStr As String
        Dim TemStr4 As String

        TemStr4 = "0"
        TemStr4 = "1"
        TemStr4 = "2"
        TemStr4 = "3"
        TemStr4 = "4"
        TemStr4 = "5"
        TemStr4 = "6"
        TemStr4 = "7"
        TemStr4 = "8"
        TemStr4 = "9"

        TemStr = 8
        TemStr4 = "0"
        TemStr4 = "1"
        TemStr4 = "2"
        TemStr4 = "3"
        TemStr4 = "4"
        TemStr4 = "5"
        TemStr4 = "6"
        TemStr4 = "7"
        TemStr4 = "8"
        TemStr4 = "9"
        TemStr4 = "90"
        TemStr = TemStr & 8
        TemStr4 = "0"
        TemStr4 = "1"
        TemStr4 = "2"
        TemStr4 = "3"
        TemStr4 = "4"
        TemStr4 = "5"
        TemStr4 = "6"
        TemStr4 = "7"
        TemStr4 = "8"
        TemStr4 = "9"
        TemStr4 = "90"
        TemStr = TemStr & 6
        TemStr4 = "0"
        TemStr4 = "1"
        TemStr4 = "2"
        TemStr4 = "3"
        TemStr4 = "4"
        TemStr4 = "5"
        TemStr4 = "6"
        TemStr4 = "7"
        TemStr4 = "8"
        TemStr4 = "9"
        TemStr4 = "90"
        TemStr = TemStr & 6
        TemStr4 = "0"
        TemStr4 = "1"
        TemStr4 = "2"
        TemStr4 = "3"
        TemStr4 = "4"
        TemStr4 = "5"
        TemStr4 = "6"
        TemStr4 = "7"
        TemStr4 = "8"
        TemStr4 = "9"
        TemStr4 = "90"

        TemStr4 = TemStr
        Return TemStr4

    End Function

#End Region

End Class
