''' <summary>
''' Provides a Windows form for viewing, adding and editing one question in a question bank. The
''' constructor fills the chapter combo box and the parallel CmbListID array. Load then passes QAID
''' to ShowQA, which copies a QAndA record into the controls. BtOK_Click copies the controls back
''' and calls AddItem or ModItem. The QA field decides which of the two is called: ShowQA sets it
''' for any non-negative QAID, so a new record is added only when QAID is negative and QA stays
''' Nothing.
''' </summary>
Public Class FrmQAndA
    Private QA As QAndA
    ''' <summary>
    ''' Holds the chapter IDs in the same order as CmbList items, so a combo index maps directly to
    ''' an ID; IDs may be negative.
    ''' </summary>
    Private CmbListID() As Integer
    Private m_QAID As Integer
    Public Property QAID() As Integer
        Get
            Return m_QAID
        End Get
        Set(ByVal Value As Integer)
            m_QAID = Value
        End Set
    End Property
    ''' <summary>
    ''' Runs from the constructor, so the list exists before Load calls ShowQA. When the table is
    ''' empty, the array keeps one zero element and the combo box has no items.
    ''' </summary>
    Private Sub IniCmbList()
        Dim i As Integer
        Dim dr As DataRow
        ReDim CmbListID(0)
        Dim ChapterObj As New Chapter
        Dim tab As DataTable = ChapterObj.GetSomeOne2DataTable()
        For Each dr In tab.Rows
            ' Index 0 already exists from the ReDim above, so the array grows only for the second
            ' and later rows.
            If i > 0 Then ReDim Preserve CmbListID(i)
            CmbListID(i) = dr("ID")
            CmbList.Items.Add(dr("Caption"))
            i += 1
        Next
        If CmbList.Items.Count > 0 Then
            CmbList.SelectedIndex = 0
        End If
    End Sub
    Private Sub ShowQA(ByVal I As Integer)
        Dim ind As Integer
        ' A negative ID skips loading and leaves QA as Nothing, which puts BtOK_Click into append
        ' mode.
        If I < 0 Then Exit Sub
        QA = New QAndA(I, 0)
        ' QA is assigned before this check, so after the message the form still holds that object
        ' and OK would call ModItem on it.
        If QA.Id = 0 Then
            MsgBox("此题号在题库中已经不存在!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Me.TxtQuestion.Text = QA.Question
        Me.TxtA.Text = QA.Ans1
        Me.TxtB.Text = QA.Ans2
        If QA.Ans3 Is Nothing Then
            Me.ChkC.Checked = False
            Me.TxtC.Text = ""
            Me.AnsC.Visible = False
            ' If C is the marked correct answer, its radio button stays visible even with no text
            ' for C.
            If Me.AnsC.Checked Then Me.AnsC.Visible = True
        Else
            If QA.Ans3.Trim.Length = 0 Then
                Me.ChkC.Checked = False
                Me.TxtC.Text = ""
                Me.AnsC.Visible = False
                If Me.AnsC.Checked Then Me.AnsC.Visible = True
            Else
                Me.ChkC.Checked = True
                Me.TxtC.Text = QA.Ans3
            End If
        End If
        ' The picture is shown only if the stored path exists on disk; otherwise the picture box
        ' and path box are cleared.
        If System.IO.File.Exists(QA.Pic) Then
            Me.Pic.Load(QA.Pic)
            ChkPic.Checked = True
            Me.TxtPic.Text = QA.Pic
        Else
            Me.Pic.Image = Nothing
            ChkPic.Checked = False
            Me.TxtPic.Text = ""
        End If
        Me.TxtNoID.Text = QA.No
        ' The question number cannot be edited once an existing record has been loaded.
        Me.TxtNoID.ReadOnly = True
        ' Combines chapter and verdict into the signed combo ID; for example, chapter 4 with
        ' verdict -1 gives -4. If that ID is not in CmbListID, IndexOf returns -1 and the combo
        ' selection is cleared.
        ind = CInt(QA.Chapter * QA.Verdict)
        ind = Array.IndexOf(Of Integer)(CmbListID, ind)
        Me.CmbList.SelectedIndex = ind


        ' Type is a string of concatenated category codes. Each code is the checkbox name after
        ' its 11-character "ChkCatagory" prefix, so ChkCatagoryB2 gives "B2". A box is ticked when
        ' its code appears anywhere in the string.
        Dim type As String = QA.Type
        If type.IndexOf(ChkCatagoryA1.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryA1.Checked = True
        Else
            Me.ChkCatagoryA1.Checked = False
        End If
        If type.IndexOf(ChkCatagoryA2.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryA2.Checked = True
        Else
            Me.ChkCatagoryA2.Checked = False
        End If
        If type.IndexOf(ChkCatagoryA3.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryA3.Checked = True
        Else
            Me.ChkCatagoryA3.Checked = False
        End If

        If type.IndexOf(ChkCatagoryB1.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryB1.Checked = True
        Else
            Me.ChkCatagoryB1.Checked = False
        End If
        If type.IndexOf(ChkCatagoryB2.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryB2.Checked = True
        Else
            Me.ChkCatagoryB2.Checked = False
        End If

        If type.IndexOf(ChkCatagoryC1.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryC1.Checked = True
        Else
            Me.ChkCatagoryC1.Checked = False
        End If
        If type.IndexOf(ChkCatagoryC2.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryC2.Checked = True
        Else
            Me.ChkCatagoryC2.Checked = False
        End If
        If type.IndexOf(ChkCatagoryC3.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryC3.Checked = True
        Else
            Me.ChkCatagoryC3.Checked = False
        End If
        If type.IndexOf(ChkCatagoryC4.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryC4.Checked = True
        Else
            Me.ChkCatagoryC4.Checked = False
        End If
        If type.IndexOf(ChkCatagoryD.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryD.Checked = True
        Else
            Me.ChkCatagoryD.Checked = False
        End If
        If type.IndexOf(ChkCatagoryE.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryE.Checked = True
        Else
            Me.ChkCatagoryE.Checked = False
        End If
        If type.IndexOf(ChkCatagoryF.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryF.Checked = True
        Else
            Me.ChkCatagoryF.Checked = False
        End If
        If type.IndexOf(ChkCatagoryM.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryM.Checked = True
        Else
            Me.ChkCatagoryM.Checked = False
        End If
        If type.IndexOf(ChkCatagoryN.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryN.Checked = True
        Else
            Me.ChkCatagoryN.Checked = False
        End If
        If type.IndexOf(ChkCatagoryP.Name.Substring(11)) >= 0 Then
            Me.ChkCatagoryP.Checked = True
        Else
            Me.ChkCatagoryP.Checked = False
        End If

        ' Values other than 1 to 3 leave the radio buttons as they were.
        Select Case QA.Ans
            Case 1
                Me.AnsA.Checked = True
            Case 2
                Me.AnsB.Checked = True
            Case 3
                Me.AnsC.Checked = True
        End Select
    End Sub

    Private Sub BtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtClose.Click
        Me.Close()
    End Sub

    Private Sub BtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtOK.Click
        Dim bAppend As Boolean = False
        Dim err As CMyErr
        ' Only a form that never loaded a record reaches this line with QA Nothing.
        If QA Is Nothing Then
            QA = New QAndA
            bAppend = True
        End If
        QA.No = Me.TxtNoID.Text
        QA.Question = Me.TxtQuestion.Text
        QA.Ans1 = Me.TxtA.Text
        QA.Ans2 = Me.TxtB.Text
        If Me.ChkC.Checked Then
            QA.Ans3 = Me.TxtC.Text
        Else
            QA.Ans3 = ""
        End If
        ' A ticked picture box whose path no longer exists on disk saves an empty picture path.
        If Not Me.ChkPic.Checked Then
            QA.Pic = ""
        Else
            If System.IO.File.Exists(TxtPic.Text) Then
                QA.Pic = Me.TxtPic.Text
            Else
                QA.Pic = ""
            End If
        End If

        ' This reverses the encoding above. For example, an ID of -3 gives chapter 3 and verdict
        ' -1, and an ID of 5 gives chapter 5 and verdict 1. With nothing selected the question
        ' keeps the chapter and verdict it has.
        If Me.CmbList.SelectedIndex >= 0 Then
            QA.Chapter = Math.Abs(CmbListID(Me.CmbList.SelectedIndex))
            QA.Verdict = IIf(CmbListID(Me.CmbList.SelectedIndex) > 0, 1, -1)
        End If

        If Me.AnsA.Checked Then
            QA.Ans = 1
        ElseIf Me.AnsB.Checked Then
            QA.Ans = 2
        Else
            QA.Ans = 3
        End If

        ' Rebuilds Type in the same code format that ShowQA parses, in a fixed order from A1 to P.
        Dim s As String = ""
        If Me.ChkCatagoryA1.Checked Then s += Me.ChkCatagoryA1.Name.Substring(11)
        If Me.ChkCatagoryA2.Checked Then s += Me.ChkCatagoryA2.Name.Substring(11)
        If Me.ChkCatagoryA3.Checked Then s += Me.ChkCatagoryA3.Name.Substring(11)

        If Me.ChkCatagoryB1.Checked Then s += Me.ChkCatagoryB1.Name.Substring(11)
        If Me.ChkCatagoryB2.Checked Then s += Me.ChkCatagoryB2.Name.Substring(11)

        If Me.ChkCatagoryC1.Checked Then s += Me.ChkCatagoryC1.Name.Substring(11)
        If Me.ChkCatagoryC2.Checked Then s += Me.ChkCatagoryC2.Name.Substring(11)
        If Me.ChkCatagoryC3.Checked Then s += Me.ChkCatagoryC3.Name.Substring(11)
        If Me.ChkCatagoryC4.Checked Then s += Me.ChkCatagoryC4.Name.Substring(11)

        If Me.ChkCatagoryD.Checked Then s += Me.ChkCatagoryD.Name.Substring(11)
        If Me.ChkCatagoryE.Checked Then s += Me.ChkCatagoryE.Name.Substring(11)
        If Me.ChkCatagoryF.Checked Then
            s += Me.ChkCatagoryF.Name.Substring(11)
        End If
        If Me.ChkCatagoryM.Checked Then s += Me.ChkCatagoryM.Name.Substring(11)
        If Me.ChkCatagoryN.Checked Then s += Me.ChkCatagoryN.Name.Substring(11)
        If Me.ChkCatagoryP.Checked Then s += Me.ChkCatagoryP.Name.Substring(11)
        QA.Type = s
        If bAppend Then
            err = QA.AddItem
            ' When no row is affected, a message is shown and the form stays open with the user's
            ' input intact.
            If err.AffectedNum = 0 Then
                Dim msg As New ClsMessage
                msg.Parent = Me
                msg.Show("添加失败", MsgBoxStyle.OkOnly, "题库添加", "")
                Exit Sub
            End If
        Else
            err = QA.ModItem
            If err.AffectedNum = 0 Then
                Dim msg As New ClsMessage
                msg.Parent = Me
                msg.Show("修改失败", MsgBoxStyle.OkOnly, "题库修改", "")
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    Private Sub FrmQAndA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowQA(QAID)
    End Sub

    Public Sub New()
        Me.InitializeComponent()
        IniCmbList()
    End Sub

    ''' <summary>
    ''' While C is the correct answer, ChkC is forced back on, so answer C cannot be hidden.
    ''' Otherwise the C radio button follows the checkbox.
    ''' </summary>
    Private Sub ChkC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkC.CheckedChanged
        If Not Me.AnsC.Checked Then
            If Me.ChkC.Checked Then
                Me.AnsC.Visible = True
            Else
                Me.AnsC.Visible = False
            End If
        Else
            Me.ChkC.Checked = True
            Me.AnsC.Visible = True
        End If
    End Sub

    Private Sub AnsC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnsC.CheckedChanged
        ' Fires on both checking and unchecking, so any change to answer C enables option C.
        Me.ChkC.Checked = True

    End Sub

    Private Sub BtBrower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtBrower.Click

        With Me.OpenFileDialog1
            '指定文件类型过滤选项
            .Filter = "(*.gif)|*.gif"
            .Title = "查找图片" '指定标题
            '创建两个属性的初始值
            .FileName = ""
            .DefaultExt = "gif" '指定默认的文件扩展名
        End With

        '调用ShowDialog方法并判断其返回值是否等
        '于DialogResult.Cancel。如果是，则退出
        If Me.OpenFileDialog1.ShowDialog(Me) = DialogResult.Cancel Then Exit Sub
        Dim s As String
        s = Me.OpenFileDialog1.FileName
        Me.TxtPic.Text = s
        Me.Pic.Load(s)
        ' Ticks the picture box so that OK keeps the chosen path.
        Me.ChkPic.Checked = True
    End Sub

End Class
