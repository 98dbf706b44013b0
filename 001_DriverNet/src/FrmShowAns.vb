' Shows one question from the question bank with its answer options, picture, correct-answer
' letter and an optional reference page. The caller sets QAID before the form loads, and the Load
' handler passes it to ShowQA, which builds a QAndA and fills the controls. ShowQA stores that
' object in the QA field so the checkbox handler can later show or clear the reference page for
' the same question. Clicking PictureBox2 flips the checkbox, which runs that same handler.
Imports System.IO
Public Class FrmShowAns
    Dim QA As QAndA
    Private m_QAID As Integer
    Public Property QAID() As Integer
        Get
            Return m_QAID
        End Get
        Set(ByVal value As Integer)
            m_QAID = value
        End Set
    End Property

    ''' <summary>
    ''' Negative ids are ignored. An Id of 0 on the loaded object is taken to mean the question no
    ''' longer exists, so a notice is shown and the controls keep their old contents.
    ''' </summary>
    Private Sub ShowQA(ByVal I As Integer)
        If I < 0 Then
            Exit Sub
        End If

        QA = New QAndA(I, 0)

        If QA.Id = 0 Then
            MsgBox("此题号在题库中已经不存在!", vbInformation)
            Exit Sub
        End If

        LabQuestion.Text = QA.Question
        LabAns1.Text = QA.Ans1
        LabAns2.Text = QA.Ans2
        ' Option C is optional, so its label and letter are hidden when the text is Nothing or
        ' only whitespace.
        If QA.Ans3 Is Nothing Then
            LabAns3.Visible = False
            LabC.Visible = False
        Else
            If QA.Ans3.Trim.Length = 0 Then
                LabAns3.Visible = False
                LabC.Visible = False
            Else
                LabAns3.Visible = True
                LabC.Visible = True
                LabAns3.Text = QA.Ans3
            End If
        End If

        If File.Exists(QA.Pic) Then
            PictureBox3.Load(QA.Pic)
        Else
            PictureBox3.Image = Nothing
        End If

        If ChkReferrence.Checked Then
            Referrence.Navigate(Application.StartupPath & "\Pic1\" & QA.Explain)
        Else
            Referrence.Navigate("")
        End If

        Dim AnsStr As String = ""
        ' Ans values 1, 2 and 3 map to A, B and C; any other value leaves AnsStr empty, so the
        ' label reads "____".
        Select Case QA.Ans
            Case 1
                AnsStr = "A"
            Case 2
                AnsStr = "B"
            Case 3
                AnsStr = "C"

        End Select

        LabAns.Text = "__" & AnsStr & "__"

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ChkReferrence.Checked = Not ChkReferrence.Checked
    End Sub

    Private Sub ChkReferrence_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkReferrence.CheckedChanged
        ' QA is still Nothing until ShowQA has loaded a question, and also when the id was
        ' negative.
        If QA Is Nothing Then
            Exit Sub
        End If

        If ChkReferrence.Checked Then
            Referrence.Navigate(Application.StartupPath & "\Pic1\" & QA.Explain)
        Else
            Referrence.Navigate("")
        End If
    End Sub

    Private Sub FrmShowAns_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowQA(QAID)
    End Sub
End Class
