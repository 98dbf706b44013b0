' Maps one row of the Category table to an object. The ID and Name constructors call GetNew, which
' copies the row's columns into string-backed properties, writes any stored Content bytes to a
' file in the temporary folder, and sets Content to that file's path. AddItem and ModItem work the
' other way: they read the file named by Content back into bytes and push the row through an
' OleDbDataAdapter, whose commands an OleDbCommandBuilder derives from the select that NewSQL
' returns. The list helpers run fixed or given SELECTs through GetDataSet, and GetParent moves one
' level up by ID. Option Strict Off is what lets numeric setters store CLng results in String
' fields and lets those fields be compared with 0.
Option Strict Off
Option Explicit On 
Imports System.Data.OleDb
Imports System.IO

Public Class Study
    ''' <summary>
    ''' Every field except m_id is a String, even the ones that hold numbers.
    ''' </summary>
    Private m_id As Long
    '分类名称
    Private mCaption As String
    '类别
    Private mCategory As String
    '上级目录的ID，第一级的Parent值为0
    Private mParent As String
    '深度
    Private mDepth As String
    '目录次序值
    Private mIndex As String
    '是否有子目录
    Private mHaschilds As String
    '类型[0是软件，1是文档资料]
    Private mType As String
    '文件名称
    Private mFilename As String
    '存储内容所在的文件路径
    Private mContent As String
    '描述
    Private mDescription As String
    '是否禁用
    Private mDisable As String
    '图标
    Private mIcon As String
    '文件完整路径
    Private mFullFilePath As String

    ''' <summary>
    ''' Only GetNew sets this to True, and only when its lookup finds a row. The parameterless
    ''' constructor, or a lookup that matches nothing, leaves it False and leaves the properties
    ''' Nothing.
    ''' </summary>
    Public Exist As Boolean

    Public Property Id() As Long
        Get
            Return m_id
        End Get
        Set(ByVal Value As Long)
            m_id = Value
        End Set
    End Property

    Public Property Caption() As String
        Get
            Return mCaption
        End Get
        Set(ByVal Value As String)
            ' In VB, comparing with "" is also true for Nothing, so both an empty string and
            ' Nothing are stored as Nothing. Every setter below does the same except Icon.
            If Value = "" Then
                mCaption = Nothing
            Else
                mCaption = Value
            End If
        End Set
    End Property

    Public Property Category() As String
        Get
            Return mCategory
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mCategory = Nothing
            Else
                ' CLng parses and rounds the text, and the Long goes back to String when stored.
                ' So "007" becomes "7", "2.5" rounds to even and becomes "2", and non-numeric text
                ' throws InvalidCastException. Parent, Depth, Index, Haschilds, Type and Disable
                ' follow the same rule.
                mCategory = CLng(Value)
            End If
        End Set
    End Property

    Public Property Parent() As String
        Get
            Return mParent
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mParent = Nothing
            Else
                mParent = CLng(Value)
            End If
        End Set
    End Property

    Public Property Depth() As String
        Get
            Return mDepth
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mDepth = Nothing
            Else
                mDepth = CLng(Value)
            End If
        End Set
    End Property

    Public Property Index() As String
        Get
            Return mIndex
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mIndex = Nothing
            Else
                mIndex = CLng(Value)
            End If
        End Set
    End Property

    Public Property Haschilds() As String
        Get
            Return mHaschilds
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mHaschilds = Nothing
            Else
                mHaschilds = CLng(Value)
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
                mType = CLng(Value)
            End If
        End Set
    End Property

    Public Property Filename() As String
        Get
            Return mFilename
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mFilename = Nothing
            Else
                mFilename = Value
            End If
        End Set
    End Property

    Public Property Content() As String
        Get
            Return mContent
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mContent = Nothing
            Else
                mContent = Value
            End If
        End Set
    End Property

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

    Public Property Disable() As String
        Get
            Return mDisable
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mDisable = Nothing
            Else
                mDisable = CLng(Value)
            End If
        End Set
    End Property

    Public Property Icon() As String
        Get
            Return mIcon
        End Get
        Set(ByVal Value As String)
            ' There is no empty-to-Nothing step here. An empty Icon, including the one GetNew
            ' makes from a NULL column, is kept and written back as an empty string.
            mIcon = Value
        End Set
    End Property

    ''' <summary>
    ''' Only GetNew sets this, and only when the row has Content: the temporary folder plus
    ''' Filename. For Type 0 that differs from the file actually written.
    ''' </summary>
    Public ReadOnly Property FullFilePath() As String
        Get
            Return mFullFilePath
        End Get
    End Property

    ''' <summary>
    ''' Content, when set, must hold the path of an existing file. Its bytes are stored in the
    ''' Content column, and FileStream throws if the file is missing. Without Content the column
    ''' stays empty.
    ''' </summary>
    Public Function AddItem() As CMyErr
        ' Each call opens its own Conn, adapter and DataSet. Methods share nothing except the
        ' property values.
        Dim cnn As New Conn(GetUID, GetPsw)
        ' Create a connection
        ' Create a command, row, recordset
        Dim mycmd As New OleDbCommand
        ' Create an adapter
        Dim myda As New OleDbDataAdapter
        Dim mycb As OleDbCommandBuilder

        ' Create a dataset
        Dim ds As New DataSet()

        ' Set connection for the commands
        mycmd.Connection = cnn.Connection
        ' Write a SQL select statement
        mycmd.CommandText = NewSQL()
        mycmd.CommandType = CommandType.Text

        ' mycb is not read again, but creating it binds it to myda. That lets Update derive the
        ' INSERT from the columns the select returns, so it must exist before Update runs.
        mycb = New OleDbCommandBuilder(myda)

        ' The select reads the whole Category table. Here it supplies the schema, and the loaded
        ' rows stay Unchanged.
        myda.SelectCommand = mycmd
        ' Fill the dataset with selected records
        myda.Fill(ds, "Table0")


        ' Retrieve the table from the dataset
        Dim tb As DataTable = ds.Tables(0)
        ' The handler is attached only after Fill, so the trace shows the new row's events and not
        ' the loaded rows.
        AddHandler tb.RowChanged, AddressOf Row_Changed

        ' Without the Category columns this returns a count of 0 before the file is read, and
        ' nothing is added. An empty table still has its columns, so the first item goes in.
        If 0 = tb.Columns.Count Then
            Return New CMyErr(Err, 0)
        End If

        '在数据库中添加一个记录
        '覆盖处理存储的Content
        Dim mybyt() As Byte
        If Content IsNot Nothing Then
            Dim fs As New FileStream(Content, FileMode.Open)
            ' For an empty file, Length - 1 is -1. That gives a zero-length array rather than
            ' Nothing, so an empty byte array is still stored.
            ReDim mybyt(fs.Length - 1) ' 为字节数组创建缓冲区
            fs.Read(mybyt, 0, fs.Length)
            fs.Close()
        End If


        '建立新的数据行
        Dim NewRow As DataRow = tb.NewRow()
        ' Each named column must exist in the Category schema, or the indexer throws before
        ' anything is sent.
        NewRow("Caption") = Caption
        NewRow("Category") = Category
        NewRow("Parent") = Parent
        NewRow("Depth") = Depth
        NewRow("Index") = Index
        NewRow("HasChilds") = Haschilds
        NewRow("Type") = Type
        NewRow("FileName") = Filename
        NewRow("Description") = Description
        NewRow("Disable") = Disable
        NewRow("Icon") = Icon
        If mybyt IsNot Nothing Then NewRow("Content") = mybyt
        tb.Rows.Add(NewRow)
        ' Selecting by DataViewRowState.Added gives Update only the new row, so one INSERT is
        ' issued and count is the number of rows it affected.
        Dim datarows() As DataRow = tb.Select(Nothing, Nothing, DataViewRowState.Added)
        '申请修改
        Dim count As Integer = myda.Update(datarows)
        Return New CMyErr(Err, count)
    End Function
    ''' <summary>
    ''' Loads the row whose ID equals Id, overwrites its columns from the properties and saves it.
    ''' Id must name an existing row; otherwise the table is empty and 0 is returned.
    ''' </summary>
    Public Function ModItem() As CMyErr
        Dim cnn As New Conn(GetUID, GetPsw)
        ' Create a connection
        ' Create a command, row, recordset
        Dim mycmd As New OleDbCommand
        ' Create an adapter
        Dim myda As New OleDbDataAdapter
        Dim mycb As OleDbCommandBuilder

        ' Create a dataset
        Dim ds As New DataSet()

        ' Set connection for the commands
        mycmd.Connection = cnn.Connection
        ' Write a SQL select statement
        mycmd.CommandText = NewSQL() & " where Id= " & Id
        mycmd.CommandType = CommandType.Text

        mycb = New OleDbCommandBuilder(myda)

        myda.SelectCommand = mycmd
        ' Fill the dataset with selected records
        myda.Fill(ds, "Table0")


        ' Retrieve the table from the dataset
        Dim tb As DataTable = ds.Tables(0)
        AddHandler tb.RowChanged, AddressOf Row_Changed

        If 0 = tb.Rows.Count Then
            Return New CMyErr(Err, 0)
        End If

        '覆盖处理存储的Content
        ' Without Content (an entry loaded with none stored) the stored column is kept.
        Dim mybyt() As Byte
        ' An object loaded by a constructor has Content pointing at the temporary file GetNew
        ' wrote, so an unchanged load writes the same bytes back. That file must still exist or
        ' FileStream throws.
        If Content IsNot Nothing Then
            Dim fs As New FileStream(Content, FileMode.Open)
            ReDim mybyt(fs.Length - 1) ' 为字节数组创建缓冲区
            fs.Read(mybyt, 0, fs.Length)
            fs.Close()
        End If

        tb.Rows(0).Item("Caption") = Caption
        tb.Rows(0).Item("Category") = Category
        tb.Rows(0).Item("Parent") = Parent
        tb.Rows(0).Item("Depth") = Depth
        tb.Rows(0).Item("Index") = Index
        tb.Rows(0).Item("HasChilds") = Haschilds
        tb.Rows(0).Item("Type") = Type
        tb.Rows(0).Item("FileName") = Filename
        tb.Rows(0).Item("Description") = Description
        tb.Rows(0).Item("Disable") = Disable
        tb.Rows(0).Item("Icon") = Icon
        If mybyt IsNot Nothing Then tb.Rows(0).Item("Content") = mybyt
        ' ModifiedCurrent picks the edited row. The builder then issues an UPDATE matched on the
        ' original values loaded by Fill.
        Dim datarows() As DataRow = tb.Select(Nothing, Nothing, DataViewRowState.ModifiedCurrent)
        '进行修改
        Dim count As Integer = myda.Update(datarows)
        Return New CMyErr(Err, count)
    End Function
    ''' <summary>
    ''' Writes each RowChanged event to the console: the action (Add on Rows.Add, Change on each
    ''' column set, Commit when Update accepts the row) and the value of the first column.
    ''' </summary>
    Private Sub Row_Changed(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs)
        Console.WriteLine("RowChanged " + e.Action.ToString + vbTab + e.Row.ItemArray(0).ToString())
    End Sub
    '遍历
    Public Function GetParent() As Study
        ' Parent is text, so under Option Strict Off this is a numeric comparison. A Parent of 0
        ' marks a top-level entry, which has no parent object.
        If Parent = 0 Then
            Return Nothing
        End If

        ' CInt selects the ID constructor. Passing the String Parent directly would bind to the
        ' Name constructor. If no row has that ID, the result has Exist False.
        Return New Study(CInt(Parent))
    End Function
    '找到所有子目录
    Public Function GetChildDataSet() As DataSet
        ' This query does not filter on disable, unlike the top-level and default queries, so
        ' disabled children are included.
        Dim StrSQL As String = " select * from Category where parent= " & Id & " order by Index"
        Return GetDataSet(StrSQL)
    End Function
    '找到所有子目录表
    Public Function GetChildDataTable() As DataTable
        Return GetChildDataSet().Tables(0)
    End Function
    Public Function NewSQL() As String
        ' The shared base select. AddItem uses it as is; ModItem and GetNew append a WHERE clause.
        Return " select * from Category "
    End Function
    '找到所有目录
    Public Function GetALLDataSet() As DataSet
        ' Disabled entries are included.
        Return GetDataSet("select * from Category  ")
    End Function
    '找到所有目录
    Public Function GetAllDataTable() As DataTable
        '从数据库中获取所有目录表
        Return GetALLDataSet().Tables(0)
    End Function
    '找到所有最上层目录
    Public Function GetTopStudyDataSet() As DataSet
        '找到所有最上层目录
        Dim StrSQL As String = " select * from Category where Depth=0 and disable=0 order by index"
        ' Top level here means Depth 0, not Parent 0, and disabled entries are left out.
        Return GetDataSet(StrSQL)
    End Function
    '找到所有最上层目录表
    Public Function GetTopStudyDataTable() As DataTable
        Return GetTopStudyDataSet().Tables(0)
    End Function
    Public Function GetDataSet() As DataSet
        ' Returns every enabled entry at any depth.
        Return GetDataSet("select * from Category where disable=0 ")
    End Function
    ''' <summary>
    ''' Runs the given SELECT text unchanged into a new DataSet, whose first table, Table0, holds
    ''' the result. Every list helper calls this and reads Tables(0).
    ''' </summary>
    Public Function GetDataSet(ByVal strSQL As String) As DataSet
        ' Create a connection
        Dim cnn As New Conn(GetUID, GetPsw)
        ' Create a command, row, recordset
        Dim mycmd As New OleDbCommand
        ' Create an adapter
        Dim myda As New OleDbDataAdapter

        ' Create a dataset
        Dim ds As New DataSet()

        ' Set connection for the commands
        mycmd.Connection = cnn.Connection
        ' Write a SQL select statement
        mycmd.CommandText = strSQL
        mycmd.CommandType = CommandType.Text

        myda.SelectCommand = mycmd
        ' Fill the dataset with selected records
        myda.Fill(ds, "Table0")
        GetDataSet = ds
    End Function
    '找到所有目录
    Public Function GetDataTable() As DataTable
        Return GetDataSet().Tables(0)
    End Function
    '找到所有目录
    Public Function GetDataTable(ByVal strSQL) As DataTable
        ' strSQL has no declared type, so under Option Strict Off it is an Object and is converted
        ' to String when passed on.
        Return GetDataSet(strSQL).Tables(0)
    End Function

    '数据初始化
    Public Sub New()
        ' No database access happens here. Id stays 0, every other property stays Nothing, and
        ' Exist stays False.
        MyBase.New()
    End Sub


    '按名称设置常规变量
    Public Sub New(ByVal StrName As String)
        MyBase.New()
        ' Any Type other than 0 takes GetNew's Name branch.
        GetNew(1, StrName)
    End Sub

    '按ID设置常规变量
    Public Sub New(ByVal ID As Integer)
        MyBase.New()
        ' The Integer ID reaches GetNew as text and is concatenated into the WHERE clause.
        GetNew(0, ID)
    End Sub

    '统一读取数据 
    Private Sub GetNew(ByVal Type As Integer, ByVal InputValue As String)
        ' Create a connection
        Dim cnn As New Conn(GetUID, GetPsw)
        ' Create a command, row, recordset
        Dim mycmd As New OleDbCommand
        ' Create an adapter
        Dim myda As New OleDbDataAdapter

        ' Create a dataset
        Dim ds As New DataSet()

        Dim strSQL As String
        strSQL = NewSQL()
        Dim mybyt() As Byte
        Dim fsTemp As FileStream
        ' The Type parameter picks the lookup: 0 by ID, anything else by Name. It shadows the Type
        ' property, so the property is reached through Me below.
        Select Case Type

            Case 0
                strSQL = strSQL & " where ID= " & InputValue
            Case Else
                ' OleDb binds ? placeholders by position, so the parameter name is never matched;
                ' only its order counts.
                strSQL = strSQL & " where Name=?"
                mycmd.Parameters.AddWithValue("Name", InputValue)
        End Select

        ' Set connection for the commands
        mycmd.Connection = cnn.Connection
        ' Write a SQL select statement
        mycmd.CommandText = strSQL
        mycmd.CommandType = CommandType.Text

        myda.SelectCommand = mycmd
        ' Fill the dataset with selected records
        myda.Fill(ds, "Table0")


        ' Retrieve the table from the dataset
        Dim tb As DataTable = ds.Tables(0)

        ' When nothing matches, Exist stays False and no property is touched.
        If 0 = tb.Rows.Count Then
            Exit Sub
        End If
        Dim dr As DataRow
        dr = tb.Rows(0)
        Exist = True '标识存在
        m_id = dr("ID")
        ' Concatenating with "" turns a DBNull column into an empty string, which the setter then
        ' stores as Nothing.
        Caption = dr("Caption") & ""
        Category = dr("Category") & ""
        Parent = dr("Parent") & ""
        Depth = dr("Depth") & ""
        Index = dr("Index") & ""
        Haschilds = dr("HasChilds") & ""
        Me.Type = dr("Type") & ""
        Filename = dr("FileName") & ""
        Description = dr("Description") & ""
        Disable = dr("Disable") & ""
        Icon = dr("Icon") & ""
        Dim StrFullName As String
        ' Type 0 content is written under the fixed name Study.rar and unzipped; any other type is
        ' written under its Filename. FileMode.Create overwrites, so each Type 0 load replaces the
        ' previous Study.rar. GetTmpFilePath runs before the Content check, so an out-of-folder
        ' Filename throws even for a row with no content.
        If Me.Type = 0 Then
            StrFullName = GetTmpPath() & "Study.rar"
        Else
            '将文件的正确命名
            StrFullName = GetTmpFilePath(Filename)
        End If
        If (dr("Content") Is System.DBNull.Value) = False Then
            mybyt = CType(dr("Content"), Byte())
            '写入临时文件
            fsTemp = New FileStream(StrFullName, FileMode.Create)
            fsTemp.Write(mybyt, 0, mybyt.Length)
            fsTemp.Close()
            ' Content now holds the written file's path, which is what AddItem and ModItem read
            ' back.
            Content = StrFullName
            mFullFilePath = GetTmpFilePath(Filename)
            If Me.Type = 0 Then UnZip(StrFullName)
        Else
            Content = ""
        End If
    End Sub

    ''' <summary>
    ''' Builds the temporary-folder path for Name and throws when the name resolves outside that
    ''' folder.
    ''' </summary>
    Private Function GetTmpFilePath(ByVal Name As String) As String
        Dim StrPath As String = GetTmpPath() + Name
        ' Appending "x", resolving, and taking the directory gives the temporary folder in
        ' absolute form. For example, a temp path of C:\tmp\ gives C:\tmp.
        Dim BaseDir As String = Path.GetDirectoryName(Path.GetFullPath(GetTmpPath() + "x"))
        ' The trailing separator stops a sibling such as C:\tmp2\a from passing the prefix test
        ' for C:\tmp.
        If Not BaseDir.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            BaseDir = BaseDir + Path.DirectorySeparatorChar
        End If
        Dim FullPath As String = Path.GetFullPath(StrPath)
        ' Example: "..\a.txt" resolves to C:\a.txt, which does not start with C:\tmp\, so this
        ' throws. "sub\a.txt" resolves to C:\tmp\sub\a.txt and passes.
        If Not FullPath.StartsWith(BaseDir, StringComparison.OrdinalIgnoreCase) Then
            Throw New UnauthorizedAccessException("File name is outside the temporary folder: " + Name)
        End If
        ' The unresolved path is returned; only the check uses the resolved form.
        Return StrPath
    End Function

    ''' <summary>
    ''' These credentials go to every Conn the class creates.
    ''' </summary>
    Private Function GetUID() As String
        GetUID = "DB_USER"
    End Function
    Private Function GetPsw() As String
        GetPsw = "DB_PASSWORD"
    End Function

End Class
