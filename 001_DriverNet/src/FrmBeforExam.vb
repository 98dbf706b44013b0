''' <summary>
''' The page before the mock exam: shows the rules and starts the exam. FrmStudy, LabCaption and
''' FrmCarCatagory must be set before the form is shown.
''' </summary>
Public Class FrmBeforExam

    Dim m_LabCaption As String = ""
    Public Property LabCaption() As String
        Get
            Return m_LabCaption
        End Get
        Set(ByVal Value As String)
            m_LabCaption = Value
        End Set
    End Property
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

    Private Sub FrmBeforExam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = mStudy.Caption
        LabMain.Text = LabCaption
        LabMemo.Text = mStudy.Description
    End Sub

    Private Sub FrmBeforExam_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Mainfrm recorded this page and marked an exam as open before showing it.
        CloseChildFrm(Me.Tag)
        ExamOpened = False
    End Sub

    Private Sub BtStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtStart.Click
        ' Exam fills the 100-slot question pool and returns -1 when the bank has no questions.
        If m_CarCatagory.Exam() = -1 Then
            Dim msg As New ClsMessage
            msg.Parent = Me
            msg.Show("题库中没有当前准驾车型的考题,无法进行模拟考试!", MsgBoxStyle.OkOnly, "模拟考试", "")
            Exit Sub
        End If
        Dim frm As New FrmExam
        frm.FrmStudy = mStudy
        frm.FrmCarCatagory = m_CarCatagory
        frm.LabCaption = LabCaption
        frm.ShowDialog(Me)
        ' Exam() adds to the pool without clearing it: the next start needs a fresh CarCatagory.
        m_CarCatagory = New CarCatagory
    End Sub

End Class
