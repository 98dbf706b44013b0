' Shows driving-test questions one at a time, stepping through the question sequence kept by
' FrmCarCatagory, and grades answers picked by mouse or keyboard. FrmStudy and FrmCarCatagory must
' be set before the form loads, because Load reads the study captions and fetches the first
' question at once. Three timers share the work: T updates an elapsed-time label every second, T2
' moves to the next question every SpeTime seconds when AutoTurnPage is on, and T3 moves on two
' seconds after a right answer when AutoNext is on. ShowQA is the single place that loads and
' draws a question, and InputAnsToGrid is the single place that grades an answer.
Option Explicit On

Imports System.IO
Public Class FrmAnswer
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Clock timer; each tick adds one second to the elapsed-time label.
    ''' </summary>
    Private T As New Timer
    ''' <summary>
    ''' Auto-advance timer; started in Load only when AutoTurnPage is true, and stopped once no
    ''' question can be shown.
    ''' </summary>
    Private T2 As New Timer
    ''' <summary>
    ''' Delayed advance after a correct answer; ShowQA stops it, so each start yields at most one
    ''' move to the next question.
    ''' </summary>
    Private T3 As New Timer
    Private m_LabCaption As String = ""
    Private mStudy As Study
    Private m_CarCatagory As CarCatagory
    Private QA As QAndA
    Private AutoNext As Boolean = False '是否自动进入下一题
    ''' <summary>
    ''' Read from Setting(4) in the constructor and multiplied by 1000 for T2's interval.
    ''' </summary>
    Private SpeTime As Integer = 0 '自动跳转间隔,单位s
    ''' <summary>
    ''' When true, ShowQA also marks the correct answer on screen while T2 pages through the
    ''' questions.
    ''' </summary>
    Private m_AutoTurnPage As Boolean = False  '是否自动翻页
    ''' <summary>
    ''' Shared by the label mouse handlers so a label looks pressed only while the left button is
    ''' held over it.
    ''' </summary>
    Private MouseDowning As Boolean = False '鼠标左键按下
#Region "属性"
    '2012.8.19增加
    Public Property AutoTurnPage() As Boolean
        Get
            Return m_AutoTurnPage
        End Get
        Set(ByVal value As Boolean)
            m_AutoTurnPage = value
        End Set
    End Property
    Public Property LabCaption() As String
        Get
            ' An empty caption falls back to the default practice title.
            If m_LabCaption.Length = 0 Then
                Return "随机出题练习"
            Else
                Return m_LabCaption
            End If
        End Get
        Set(ByVal value As String)
            m_LabCaption = value
        End Set
    End Property
    Public Property FrmStudy() As Study
        Get
            Return mStudy
        End Get
        Set(ByVal value As Study)
            mStudy = value
        End Set
    End Property
    Public Property FrmCarCatagory() As CarCatagory
        Get
            Return m_CarCatagory
        End Get
        Set(ByVal value As CarCatagory)
            m_CarCatagory = value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Timers are stopped first so no tick can call GetNext on a closing form, then the owner is
    ''' told via Tag and the shared ExamOpened flag is cleared.
    ''' </summary>
    Private Sub FrmAnswer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        T.Stop()
        T.Enabled = False
        T2.Stop()
        T2.Enabled = False
        T3.Stop()
        T3.Enabled = False
        CloseChildFrm(Me.Tag)
        ExamOpened = False
    End Sub

#Region "快捷操作"
    '增加了快捷键操作
    Private Sub FrmAnswer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Letter keys, number-row digits and keypad digits 1 to 3 all map to answers A to C.
        Select Case e.KeyCode
            Case Windows.Forms.Keys.A
                InputAnsToGrid("A")
            Case Windows.Forms.Keys.B
                InputAnsToGrid("B")
            Case Windows.Forms.Keys.C
                InputAnsToGrid("C")
            Case Windows.Forms.Keys.NumPad1
                InputAnsToGrid("A")
            Case Windows.Forms.Keys.NumPad2
                InputAnsToGrid("B")
            Case Windows.Forms.Keys.NumPad3
                InputAnsToGrid("C")
            Case Windows.Forms.Keys.D1
                InputAnsToGrid("A")
            Case Windows.Forms.Keys.D2
                InputAnsToGrid("B")
            Case Windows.Forms.Keys.D3
                InputAnsToGrid("C")
            ' Minus, keypad plus and comma go back; period, plus and Enter go forward.
            Case Windows.Forms.Keys.OemMinus, Windows.Forms.Keys.Add, Windows.Forms.Keys.Oemcomma
                GetPre()
            Case Windows.Forms.Keys.OemPeriod, Windows.Forms.Keys.Oemplus, Windows.Forms.Keys.Enter
                GetNext()
            Case Else

        End Select

    End Sub
#End Region

    ''' <summary>
    ''' The first question is shown before the clock starts, so the time label starts counting once
    ''' a question is on screen.
    ''' </summary>
    Private Sub FrmAnswer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = mStudy.Caption
        LabMain.Text = LabCaption
        LabMemo.Text = mStudy.Description
        GetNext()
        T.Interval = 1000
        AddHandler T.Tick, AddressOf T_Tick
        T.Start()
        If AutoTurnPage Then
            T2.Interval = SpeTime * 1000
            AddHandler T2.Tick, AddressOf T2_Tick
            T2.Start()
        End If

        ' T3 shares T2's handler but stays stopped here; only a correct answer in InputAnsToGrid
        ' starts it.
        If AutoNext Then
            T3.Interval = 2000
            AddHandler T3.Tick, AddressOf T2_Tick
            T3.Stop()
            T3.Enabled = False
        End If
    End Sub
    Private Sub StartAdd()
        T.Enabled = True
        T.Start()
    End Sub
    Private Sub StopAdd()
        T.Stop()
        T.Enabled = False

    End Sub
    Private Sub T_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        AddTime()
    End Sub
    Private Sub T2_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        GetNext()
    End Sub
    Private Sub AddTime()
        ' The static local keeps its value between ticks, so it accumulates seconds: after 65
        ' ticks it shows 00:01:05 in the current culture's long time format.
        Static c As DateTime = "00:00:00"
        c = c.AddSeconds(1)
        LabTime.Text = c.ToLongTimeString
    End Sub
    Private Sub LabAns1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub BtNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtNext.Click
        GetNext()
        ChkReferrence.Focus()
    End Sub
    Private Sub GetNext()
        '刷新到下一题
        Dim lNext As Integer
        ' A negative index means no question was found, which ShowQA handles by hiding the
        ' question area.
        lNext = FrmCarCatagory.GetNextProblem
        ShowQA(lNext)
    End Sub
    Private Sub GetPre()
        Dim lPre As Integer
        lPre = FrmCarCatagory.GetProcProblem
        ShowQA(lPre)
    End Sub
    Private Sub ShowQA(ByVal I As Integer)
        T3.Stop()
        T3.Enabled = False

        ' Tick marks from the previous question are cleared before anything else is shown.
        PicA.Visible = False
        PicB.Visible = False
        PicC.Visible = False
        ' With no question, auto paging stops so the message box is not raised again on each T2
        ' tick.
        If I < 0 Then

            T2.Stop()
            T2.Enabled = False

            LabQuestion.Visible = False
            LabA.Visible = False
            LabB.Visible = False
            LabC.Visible = False

            LabAnsA.Visible = False
            LabAnsB.Visible = False
            LabAnsC.Visible = False
            PicA.Visible = False
            PicB.Visible = False
            PicC.Visible = False
            PictureBox1.Visible = False
            MsgBox("未找到指定的试题!", MsgBoxStyle.Information, "提示")
            Return
        Else
            LabQuestion.Visible = True
            LabA.Visible = True
            LabB.Visible = True
            LabC.Visible = True

            LabAnsA.Visible = True
            LabAnsB.Visible = True
            LabAnsC.Visible = True
            PictureBox1.Visible = True
        End If


        ' An Id of 0 after construction means the index no longer exists in the question bank.
        QA = New QAndA(I, 0)


        If QA.Id = 0 Then
            ' The labels are left as they are, still showing the previous question, and paging
            ' stops.
            T2.Stop()
            T2.Enabled = False
            MsgBox("此题号在题库中已经不存在!", MsgBoxStyle.Information, Nothing)
            Return
        End If


        LabIndex.Text = "【第" & FrmCarCatagory.CurProblemIndex & "题】"
        LabQuestion.Text = QA.Question
        LabAnsA.Text = QA.Ans1
        LabAnsB.Text = QA.Ans2
        ' The third answer is optional; when it is missing or blank, option C is hidden, and
        ' InputAnsToGrid then refuses C.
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

        ' The picture is loaded only if the file exists; otherwise the old image is cleared.
        If File.Exists(QA.Pic) Then
            PictureBox1.Load(QA.Pic)
        Else
            PictureBox1.Image = Nothing
        End If

        ' The explanation page is read from the Pic1 folder under the startup path only while the
        ' checkbox is ticked.
        If ChkReferrence.Checked Then

            Referrence.Navigate(Application.StartupPath & "\Pic1\" & QA.Explain)
        Else

            Referrence.Navigate("")
        End If
        LabAns.Text = "___________"

        PicAns.Image = Nothing
        ' QA.Ans 1, 2 or 3 maps to A, B or C. For example, Ans = 2 shows the tick image on PicB,
        ' hides LabB and sets LabAns to "__B________". Hiding that letter label also makes
        ' InputAnsToGrid refuse B.
        If AutoTurnPage Then
            Dim tempstr As String = ""
            Select Case QA.Ans
                Case 1
                    tempstr = "A"
                    PicA.Image = ImageList1.Images(0)
                    PicA.Visible = True
                    LabA.Visible = False
                Case 2
                    tempstr = "B"
                    PicB.Image = ImageList1.Images(0)
                    PicB.Visible = True
                    LabB.Visible = False
                Case 3
                    tempstr = "C"
                    PicC.Image = ImageList1.Images(0)
                    PicC.Visible = True
                    LabC.Visible = False
            End Select
            LabAns.Text = "__" & tempstr & "________"
        End If

    End Sub

    Private Sub BtPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtPre.Click
        GetPre()
        ChkReferrence.Focus()
    End Sub

    ''' <summary>
    ''' The answer letter is the last character of the button's Name.
    ''' </summary>
    Private Sub BtA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim btn As Button = CType(sender, Button)
        Dim strAns As String

        strAns = btn.Name
        strAns = strAns.Substring(strAns.Length - 1)

        InputAnsToGrid(strAns)


    End Sub

    Private Sub ChkReferrence_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkReferrence.CheckedChanged
        ' Before the first question is loaded there is no explanation to show.
        If QA Is Nothing Then Exit Sub
        If ChkReferrence.Checked Then

            Referrence.Navigate(Application.StartupPath & "\Pic1\" & QA.Explain)
        Else

            Referrence.Navigate("")
        End If

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Toggling the checkbox raises CheckedChanged, which reloads or clears the explanation.
        ChkReferrence.Checked = Not ChkReferrence.Checked
    End Sub

    ''' <summary>
    ''' The last character of the label name is the answer, so both LabB and LabAnsB yield "B".
    ''' </summary>
    Private Sub LabAnsA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabA.Click, LabB.Click, LabC.Click, LabAnsA.Click, LabAnsB.Click, LabAnsC.Click
        Dim lab As Label = CType(sender, Label)
        Dim strAns As String

        strAns = lab.Name
        strAns = strAns.Substring(strAns.Length - 1)

        InputAnsToGrid(strAns)
    End Sub
    ''' <summary>
    ''' Accepts "A" to "C" or "1" to "3". It returns early for an option whose letter label or text
    ''' label is hidden, shows the choice, grades it with QA.Judicious and records the result with
    ''' SetFirstRight.
    ''' </summary>
    Private Sub InputAnsToGrid(ByVal StrAns As String)
        If Not LabA.Visible Or Not LabAnsA.Visible Then
            If StrAns.ToLower = "a" Or StrAns = "1" Then Exit Sub
        End If

        If Not LabB.Visible Or Not LabAnsB.Visible Then
            If StrAns.ToLower = "b" Or StrAns = "2" Then Exit Sub
        End If

        If Not LabAnsC.Visible Or Not LabC.Visible Then
            If StrAns.ToLower = "c" Or StrAns = "3" Then Exit Sub
        End If


        ' The chosen letter is shown even if no question is loaded yet.
        LabAns.Text = "__" & StrAns & "________"

        If QA Is Nothing Then Return

        If Not QA.Judicious(StrAns) Then

            ' ImageList1 index 1 is the wrong-answer mark and index 0 the right-answer mark.
            PicAns.Image = ImageList1.Images(1)


            ' IsWritetoAim, read from Setting(3), is passed along with the result.
            QA.SetFirstRight(False, QA.Id, IsWritetoAim)
        Else

            PicAns.Image = ImageList1.Images(0)
            QA.SetFirstRight(True, QA.Id, IsWritetoAim)

            '2012.10.12增加
            If AutoNext Then
                T3.Enabled = True
                T3.Start()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Help text is shown through ClsMessage with this form as parent.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Dim msg As ClsMessage
        Dim strMsg As String

        strMsg = "用鼠标：    " & vbNewLine & _
                    "    点击答案即可。" & vbNewLine & _
                    "键盘：    " & vbNewLine & _
                    "    A,1                  选择A " & vbNewLine & _
                    "    B,2                  选择B " & vbNewLine & _
                    "    C,3                  选择C " & vbNewLine & _
                    "    +(数字键盘),  <      上一题 " & vbNewLine & _
                    "    Enter(回车),  >      下一题 " & vbNewLine & _
                    "    Home                 第一题 " & vbNewLine & _
                    "    End                  最后一题 " & vbNewLine & _
                    "" & vbNewLine & _
                    " 在输入时如果发现输入不进去，请将输入法关掉。"
        msg = New ClsMessage
        msg.Parent = Me
        msg.Show(strMsg, MsgBoxStyle.OkOnly, "快捷键提示", "")

    End Sub
    Public Sub New()


        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' Settings are read once here: Setting(4) gives the paging interval in seconds, and a
        ' nonzero Setting(3) or Setting(2) turns on IsWritetoAim or AutoNext.
        Dim tempSetting As New Setting(4)
        SpeTime = tempSetting.Setvalue

        tempSetting = New Setting(3)
        IsWritetoAim = IIf(tempSetting.Setvalue = 0, False, True)

        tempSetting = New Setting(2)
        AutoNext = IIf(tempSetting.Setvalue = 0, False, True)


        '在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
    ''' <summary>
    ''' Down, up, move and leave handlers together give the answer labels a pressed 3D border.
    ''' </summary>
    Private Sub LabAnsC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabAnsC.MouseDown, LabA.MouseDown, LabAnsB.MouseDown, LabAnsA.MouseDown, LabB.MouseDown, LabC.MouseDown
        MouseDowning = True
        Dim lab As Label = CType(sender, Label)
        lab.BorderStyle = BorderStyle.Fixed3D
    End Sub

    Private Sub LabAnsC_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabAnsC.MouseUp, LabA.MouseUp, LabAnsB.MouseUp, LabAnsA.MouseUp, LabB.MouseUp, LabC.MouseUp
        MouseDowning = False
        Dim lab As Label = CType(sender, Label)
        lab.BorderStyle = BorderStyle.None
    End Sub
    Private Sub LabAnsC_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabAnsC.MouseMove, LabA.MouseMove, LabAnsB.MouseMove, LabAnsA.MouseMove, LabB.MouseMove, LabC.MouseMove
        If MouseDowning Then
            Dim lab As Label = CType(sender, Label)
            lab.BorderStyle = BorderStyle.Fixed3D
        End If

    End Sub
    ''' <summary>
    ''' Leaving while pressed resets both the border and the flag, so moving back over the label
    ''' does not look pressed again.
    ''' </summary>
    Private Sub LabAnsC_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabAnsC.MouseLeave, LabA.MouseLeave, LabAnsB.MouseLeave, LabAnsA.MouseLeave, LabB.MouseLeave, LabC.MouseLeave
        If MouseDowning Then
            Dim lab As Label = CType(sender, Label)
            lab.BorderStyle = BorderStyle.None
            MouseDowning = False
        End If

    End Sub

    ''' <summary>
    ''' Set in the constructor and passed to SetFirstRight each time an answer is graded.
    ''' </summary>
    Private IsWritetoAim As Boolean = False
End Class
