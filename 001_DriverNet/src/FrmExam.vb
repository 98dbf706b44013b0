' Runs one timed exam session: questions are fetched by index from FrmCarCatagory, shown in labels
' and a picture, and answered by click or keyboard. Each answer is written to two places, a
' DevExpress grid with 20 answer columns per row bound through _BindingSource, and the 100-slot
' _ExamResult array, both addressed by CurProblemIndexOriginality. Moving the grid focus opens
' that question, and navigating by button or key moves the grid focus, with FormLoading keeping
' the two from triggering each other. A one-second Timer counts down 45 minutes; when time runs
' out, or on the submit button or window close, JiaoJuan passes _ExamResult to WriteExamResult and
' shows FrmExamResult. FrmStudy and FrmCarCatagory must be set before the form loads, because Load
' reads both.
Partial Public Class FrmExam

    Private T As New Timer
    Public Property LabCaption() As String
        Get
            ' An empty caption falls back to the default practice title, so callers only set this
            ' for other modes.
            If m_LabCaption.Length = 0 Then
                Return "随机出题练习"
            Else
                Return m_LabCaption
            End If
        End Get
        Set(ByVal Value As String)
            m_LabCaption = Value
        End Set
    End Property
    Dim m_LabCaption As String = ""
    Dim mStudy As Study
    Public Property FrmStudy() As Study
        Get
            Return mStudy
        End Get
        Set(ByVal Value As Study)
            mStudy = Value
        End Set
    End Property
    Dim m_CarCatagory As CarCatagory
    Public Property FrmCarCatagory() As CarCatagory
        Get
            Return m_CarCatagory
        End Get
        Set(ByVal Value As CarCatagory)
            m_CarCatagory = Value
        End Set
    End Property
    Private QA As QAndA
    Dim _BindingSource As BindingSource
    Dim FormLoading As Boolean = False
    ''' <summary>
    ''' Stopping the timer here means AddTime no longer touches the labels once the form is gone.
    ''' </summary>
    Private Sub FrmExam_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        T.Stop()
        T.Enabled = False
    End Sub

    Private Sub FrmExam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the window during an exam submits the paper. JiaoJuan clears isExaming before it
        ' calls Me.Close, so the second pass through this handler does not submit again.
        If isExaming Then
            JiaoJuan()
        End If
    End Sub

    Private Sub FrmExam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Letters, numeric-keypad digits and top-row digits all map to the same three choices.
        ' Keys not listed are ignored.
        Select Case e.KeyCode
            Case Keys.A
                InputAnsToGrid("A")
            Case Keys.B
                InputAnsToGrid("B")
            Case Keys.C
                InputAnsToGrid("C")
            Case Keys.NumPad1
                InputAnsToGrid("A")
            Case Keys.NumPad2
                InputAnsToGrid("B")
            Case Keys.NumPad3
                InputAnsToGrid("C")

            Case Keys.D1
                InputAnsToGrid("A")
            Case Keys.D2
                InputAnsToGrid("B")
            Case Keys.D3
                InputAnsToGrid("C")

            Case Keys.Add, Keys.Oemcomma, Keys.OemMinus '上一题
                GetPre()

            Case Keys.Enter, Keys.OemPeriod, Keys.Oemplus '下一题
                GetNext()

            Case Keys.Home
                GetFirst()

            Case Keys.End
                GetLast()

            Case Else

        End Select

    End Sub

    Private Sub FrmExam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FormLoading stays set while the grid is bound and the first question is shown, so the
        ' focus events raised by binding do not run FocusedChanged before FrmCarCatagory is
        ' positioned.
        FormLoading = True
        Me.Text = mStudy.Caption
        LabMain.Text = LabCaption
        LabMemo.Text = mStudy.Description
        _BindingSource.DataSource = FrmCarCatagory.GetAnsInut
        GridAnsInput.DataSource = _BindingSource
        GetNext()
        T.Interval = 1000
        AddHandler T.Tick, AddressOf T_Tick
        T.Start()
        FormLoading = False
    End Sub
    Private Sub StartAdd()
        T.Enabled = True
        T.Start()

    End Sub
    Private Sub StopAdd()
        T.Stop()
        T.Enabled = False
    End Sub
    Private Sub T_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AddTime()
    End Sub
    Private Sub AddTime()
        Try
            ' CDate of a time-only string gives a DateTime on the first day of year 1, and Static
            ' keeps the value across ticks for this form. After 2700 ticks it reads 00:00:00, and
            ' the next AddSeconds(-1) would fall before DateTime.MinValue and throw, which lands
            ' in the Catch below and submits automatically.
            Static RemainTime As DateTime = CDate("00:45:00")
            RemainTime = RemainTime.AddSeconds(-1)
            LabTime.Text = RemainTime.ToLongTimeString
        Catch ex As Exception
            T.Stop()
            T.Enabled = False
            '时间到交卷
            Call JiaoJuan(True)
        End Try
    End Sub
    Private Sub GetNext()
        Dim I As Integer
        I = FrmCarCatagory.GetNextExam
        ShowQA(I)
        SetFocuse()
    End Sub
    Private Sub GetPre()
        Dim I As Integer
        I = FrmCarCatagory.GetPreExam
        ShowQA(I)
        SetFocuse()
    End Sub
    Private Sub GetFirst()
        Dim I As Integer
        ' Index 0 is the first slot and index 99 is the last of the 100 result slots. A negative
        ' return is handled by ShowQA.
        I = FrmCarCatagory.GetExamByIndex(0)
        ShowQA(I)
        SetFocuse()
    End Sub
    Private Sub GetLast()
        Dim I As Integer
        I = FrmCarCatagory.GetExamByIndex(99)
        ShowQA(I)
        SetFocuse()
    End Sub
    Private Sub ShowQA(ByVal I As Integer)
        If I < 0 Then
            LabQuestion.Visible = False
            LabA.Visible = False
            LabB.Visible = False
            LabC.Visible = False
            LabAnsA.Visible = False
            LabAnsB.Visible = False
            LabAnsC.Visible = False
            PictureBox1.Visible = False
            ' Nothing is shown now, so the next question is loaded again even if it was shown before.
            m_MyCurProblem = I
            MsgBox("未找到指定的试题!", MsgBoxStyle.Information, "提示")
            Exit Sub
        ElseIf I <> MyCurProblem Then
            LabQuestion.Visible = True
            LabA.Visible = True
            LabB.Visible = True
            LabC.Visible = True
            LabAnsA.Visible = True
            LabAnsB.Visible = True
            LabAnsC.Visible = True
            PictureBox1.Visible = True
        End If
        ' Refocusing the current cell does not reload the question, so the answer shown in LabAns
        ' is kept, and so are the labels that were hidden for it.
        If I = MyCurProblem Then
            Exit Sub
        End If
        ' The number is recorded before the Id check, so refocusing a question that no longer
        ' exists exits early rather than repeating the message.
        m_MyCurProblem = I
        QA = New QAndA(I, 0)
        If QA.Id = 0 Then
            MsgBox("此题号试题在题库中已经不存在!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If YiBiaoPan Then
            ' When YiBiaoPan is set, positions past XiaZaiBanMaxIndex + 1 keep the options and
            ' picture hidden and show a notice in place of the question text.
            If FrmCarCatagory.CurProblemIndex > XiaZaiBanMaxIndex + 1 Then
                LabA.Visible = False
                LabB.Visible = False
                LabC.Visible = False
                LabAnsA.Visible = False
                LabAnsB.Visible = False
                LabAnsC.Visible = False
                PictureBox1.Visible = False
                LabQuestion.Text = " 为了保护一些人的利益，下载版每次只能随机答题" & (XiaZaiBanMaxIndex + 1) & "道题。" & vbCrLf &
                    " 但是因为题库没有限制，可以多考几次，基本可以达到同样效果。"
                Exit Sub
            End If
        End If
        LabIndex.Text = "【第" & FrmCarCatagory.CurProblemIndex & "题】"
        LabQuestion.Text = QA.Question
        LabAnsA.Text = QA.Ans1
        LabAnsB.Text = QA.Ans2
        ' A missing or blank third answer hides the C labels. InputAnsToGrid checks those labels,
        ' so pressing C on a two-choice question is ignored.
        If QA.Ans3 Is Nothing Then
            LabAnsC.Visible = False
            LabC.Visible = False
        Else
            If QA.Ans3.Trim.Length = 0 Then
                LabAnsC.Visible = False
                LabC.Visible = False
            Else
                LabAnsC.Visible = True
                LabC.Visible = True
                LabAnsC.Text = QA.Ans3
            End If
        End If
        If IO.File.Exists(QA.Pic) Then
            PictureBox1.Load(QA.Pic)
        Else
            PictureBox1.Image = Nothing
        End If
        ' The blank line is reset for every new question. FocusedChanged then puts back an answer
        ' already stored in the grid cell.
        LabAns.Text = "___________"

        m_MyCurProblem = I
    End Sub

    Private Sub BtPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtPre.Click
        GetPre()
    End Sub

    Private Sub BtNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtNext.Click
        GetNext()
    End Sub

    Private Sub BtA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The answer letter is the last character of the sender's name, so a button ending in A
        ' enters A.
        Dim s As String
        s = CType(sender, Button).Name
        s = s.Substring(s.Length - 1)
        InputAnsToGrid(s)
    End Sub
    Private Sub InputAnsToGrid(ByVal StrAns As String)
        Dim ColumnIndex, RowIndex As Integer
        ' A choice whose labels are hidden cannot be entered. This also blocks every choice while
        ' the notice for positions past the limit is shown.
        If Not LabA.Visible Or Not LabAnsA.Visible Then
            If StrAns.ToLower = "a" Or StrAns = "1" Then
                Exit Sub
            End If
        End If
        If Not LabB.Visible Or Not LabAnsB.Visible Then
            If StrAns.ToLower = "b" Or StrAns = "2" Then
                Exit Sub
            End If
        End If
        If Not LabC.Visible Or Not LabAnsC.Visible Then
            If StrAns.ToLower = "c" Then
                Exit Sub
            End If
        End If

        LabAns.Text = "_____" & StrAns & "_____"
        ' The flat index maps to a 20-wide grid. For example, index 47 gives row 47 \ 20 = 2 and
        ' column 47 Mod 20 = 7, written to grid column 8 because answer columns start at column 1.
        RowIndex = FrmCarCatagory.CurProblemIndexOriginality \ 20 '取得行号，从0开始
        ColumnIndex = FrmCarCatagory.CurProblemIndexOriginality Mod 20 '取得列号，从0开始。
        Dim c As DevExpress.XtraGrid.Columns.GridColumn
        c = GridView1.Columns.Item(ColumnIndex + 1)
        GridView1.SetRowCellValue(RowIndex, c, StrAns)
        ' Each slot holds Id, No, question text and "1" or "0" for right or wrong, separated by
        ' Spe (Chr(0)). Answering again overwrites the slot, so only the last choice counts.
        _ExamResult(FrmCarCatagory.CurProblemIndexOriginality) = QA.Id & Spe & QA.No & Spe & QA.Question & Spe & IIf(QA.Judicious(StrAns), "1", "0")
    End Sub
    Private Sub SetFocuse()
        Dim ColumnIndex, RowIndex As Integer
        RowIndex = FrmCarCatagory.CurProblemIndexOriginality \ 20 '取得行号，从0开始
        ColumnIndex = FrmCarCatagory.CurProblemIndexOriginality Mod 20 '取得列号，从0开始。
        Dim c As DevExpress.XtraGrid.Columns.GridColumn
        c = GridView1.Columns.Item(ColumnIndex + 1)
        ' Moving the focus raises FocusedRowChanged and FocusedColumnChanged. The flag makes
        ' FocusedChanged skip them, so navigation does not look the question up a second time.
        FormLoading = True
        GridView1.FocusedRowHandle = RowIndex
        GridView1.FocusedColumn = c
        FormLoading = False
        Me.GridAnsInput.Focus()

    End Sub

    Private Sub _BindingSource_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        _BindingSource = New BindingSource

        AddHandler _BindingSource.PositionChanged, AddressOf _BindingSource_PositionChanged
        For i As Integer = 0 To 99
            ' Every slot starts as an unanswered record, with zeros for Id, No and question and -1
            ' in place of the 1 or 0 right or wrong flag.
            _ExamResult(i) = "0" & Spe & "0" & Spe & "0" & Spe & "-1"
        Next
    End Sub
    Dim _ExamResult(99) As String
    ''' <summary>
    ''' -1 means no question has been shown yet, so the first ShowQA call with any valid number
    ''' loads it.
    ''' </summary>
    Dim m_MyCurProblem As Integer = -1
    Private ReadOnly Property MyCurProblem() As Integer
        Get
            Return m_MyCurProblem
        End Get
    End Property
    Private Sub FocusedChanged()
        Dim RowIndex, ColumnIndex, I As Integer
        ' This is the inverse of the mapping in InputAnsToGrid: row 2, column 8 gives 2 * 20 + 7 =
        ' 47.
        If FormLoading Then Exit Sub
        RowIndex = GridView1.GetSelectedRows(0)
        ColumnIndex = GridView1.FocusedColumn.AbsoluteIndex
        I = RowIndex * 20 + (ColumnIndex - 1)

        Dim SI As Integer
        SI = FrmCarCatagory.GetExamByIndex(I)
        ShowQA(SI)
        Dim TA As String
        ' Appending an empty string turns a Nothing cell value into an empty string, so Trim does
        ' not fail on cells that were never answered.
        TA = GridView1.GetFocusedValue & ""
        If TA.Trim.Length > 0 Then
            LabAns.Text = "_____" & TA & "_____"
        End If
    End Sub

    Private Sub GridView1_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Call FocusedChanged()
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Call FocusedChanged()
    End Sub

    Private Sub LabAns1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim s As String
        ' As in BtA_Click, the last character of the sender's name is the answer letter.
        s = CType(sender, Label).Name
        s = s.Substring(s.Length - 1)
        InputAnsToGrid(s)
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Dim msgstr As String = "用鼠标：    " & vbCrLf & _
                               "    点击答案即可。" & vbCrLf & _
                               "键盘：    " & vbCrLf & _
                               "    A,1                  选择A " & vbCrLf & _
                               "    B,2                  选择B " & vbCrLf & _
                               "    C,3                  选择C " & vbCrLf & _
                               "    +(数字键盘),  <      上一题 " & vbCrLf & _
                               "    Enter(回车),  >      下一题 " & vbCrLf & _
                               "    Home                 第一题 " & vbCrLf & _
                               "    End                  最后一题 " & vbCrLf & _
                               vbCrLf & _
                               " 在输入时如果发现输入不进去，请将输入法关掉。"
        Dim Frm As New ClsMessage
        Frm.Parent = Me
        Frm.Show(msgstr, MsgBoxStyle.OkOnly, "快捷键提示", "")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        JiaoJuan()
    End Sub
    ''' <summary>
    ''' ShiJianDao is True only when AddTime reaches the end of the countdown, and it changes only
    ''' the wording of the notice.
    ''' </summary>
    Private Sub JiaoJuan(Optional ByVal ShiJianDao As Boolean = False)
        Dim Frm As FrmInfomation
        T.Stop()
        T.Enabled = False
        ' Clearing the flag here stops FormClosing from submitting again when Me.Close runs at the
        ' end.
        isExaming = False
        Frm = New FrmInfomation
        If ShiJianDao Then
            Frm.LabCaption = "时间到,系统自动交卷..."
        Else
            Frm.LabCaption = "正在交卷..."
        End If
        Frm.Show(Me)
        ' The notice is painted before WriteExamResult runs, so it is visible while the results
        ' are written.
        Application.DoEvents()
        FrmCarCatagory.WriteExamResult(_ExamResult)
        For I As Integer = 0 To 10
            Application.DoEvents()
            I += 1
        Next
        Frm.Close()

        Dim Frm1 As FrmExamResult
        Frm1 = New FrmExamResult
        Frm1.Title = "考试结果"
        ' The result dialog is modal, so the exam form closes only after the user dismisses it.
        Frm1.ShowDialog(Me)
        Me.Close()
    End Sub
    Private Sub LabAnsA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabAnsA.Click, LabAnsB.Click, LabAnsC.Click, LabA.Click, LabB.Click, LabC.Click
        Dim s As String
        ' LabA and LabAnsA both end in A, so clicking either the letter or the answer text selects
        ' the same choice.
        s = CType(sender, Label).Name
        s = s.Substring(s.Length - 1)
        InputAnsToGrid(s)
    End Sub
    Dim MouseDowning As Boolean = False
    Private Sub LabAnsC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabAnsA.MouseDown, LabAnsB.MouseDown, LabAnsC.MouseDown, LabA.MouseDown, LabB.MouseDown, LabC.MouseDown
        MouseDowning = True
        ' A grey background shows a label as pressed; MouseUp and MouseLeave restore it. (A border
        ' change here rebuilds the label's window under Mono, and the click is lost.)
        CType(sender, Label).BackColor = SystemColors.Control
    End Sub

    Private Sub LabAnsC_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabAnsA.MouseUp, LabAnsB.MouseUp, LabAnsC.MouseUp, LabA.MouseUp, LabB.MouseUp, LabC.MouseUp
        MouseDowning = False
        CType(sender, Label).BackColor = Color.Empty
    End Sub

    Private Sub LabAnsC_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabAnsA.MouseMove, LabAnsB.MouseMove, LabAnsC.MouseMove, LabA.MouseMove, LabB.MouseMove, LabC.MouseMove
        ' While the button is held, moving over a label keeps it grey.
        If MouseDowning Then
            CType(sender, Label).BackColor = SystemColors.Control
        End If
    End Sub

    Private Sub LabAnsC_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabAnsA.MouseLeave, LabAnsB.MouseLeave, LabAnsC.MouseLeave, LabA.MouseLeave, LabB.MouseLeave, LabC.MouseLeave
        ' Leaving the label clears the pressed state, so coming back with the button still down
        ' does not grey it again.
        If MouseDowning Then
            CType(sender, Label).BackColor = Color.Empty
            MouseDowning = False
        End If
    End Sub
    ''' <summary>
    ''' Starts True because the form opens straight into an exam. JiaoJuan clears it.
    ''' </summary>
    Dim isExaming As Boolean = True
End Class
