' Settings dialog that loads car categories, chapters and stored settings into the controls on
' Load, then checks the input and writes it all back when OK is pressed. IniFrm fills the
' controls. The two ID arrays keep the database ID of each list item at the same index, so
' OK_Button_Click can map a selected or checked position back to a row ID. The ChkSet1 check box
' decides whether the chapter list is enabled.
Imports DevExpress.XtraEditors
Public Class FrmSeting

#Region "窗体初始化"
    Private Sub IniFrm()

        ' The array starts with one slot and only grows from the second row on, so three rows give
        ' indices 0, 1 and 2, matching the combo item positions.
        ReDim CmbListID(0)
        Dim n, i As Integer

        i = -1

        Dim Ca As New CarCatagory
        Dim DT As DataTable
        DT = Ca.GetDataTable()
        For Each dr As DataRow In DT.Rows
            If n > 0 Then ReDim Preserve CmbListID(n)
            CmbListID(n) = dr("ID")
            CmbList.Items.Add(dr("Caption") & "(" & dr("Name") & ")")
            ' i is overwritten on each match, so the last row with Used = 1 wins. If no row
            ' matches, i stays -1 and the first item is selected.
            If dr("Used") = 1 Then
                i = n
            End If
            n = n + 1
        Next

        If CmbList.Items.Count > 0 Then
            If i >= 0 Then
                CmbList.SelectedIndex = i
            Else
                CmbList.SelectedIndex = 0
            End If
        End If

        n = 0
        ReDim ChkListID(0)
        Dim Cp As New Chapter
        DT = Cp.GetSomeOneDataTable()
        For Each dr As DataRow In DT.Rows
            If n > 0 Then ReDim Preserve ChkListID(n)
            ChkListID(n) = dr("ID")
            ' The item is pre-checked when its Exercise column is 1.
            ChkList.Items.Add(dr("Caption"), IIf(dr("Exercise") = 1, True, False))
            n = n + 1
        Next

        '设置部分
        Dim CarCatagory As New CarCatagory
        Dim CarFrom As Integer
        CarFrom = CarCatagory.GetFrom
        Dim QA As New QAndA(CarFrom, 0)
        TxtFrom.Text = QA.No
        Dim St As Setting
        St = New Setting
        DT = St.GetDataTable()
        For Each dr As DataRow In DT.Rows
            If dr("SetID") = 1 Then
                ChkSet1.Checked = IIf(dr("SetValue") = 1, True, False)
                ' Applied here on load because the CheckedChanged handler only sets the list's
                ' enabled state when the check value changes.
                If Not ChkSet1.Checked Then
                    ChkList.Enabled = False
                End If
            ElseIf dr("SetID") = 2 Then
                ChkSet2.Checked = IIf(dr("SetValue") = 1, True, False)
            ElseIf dr("SetID") = 3 Then
                ChkSet3.Checked = IIf(dr("SetValue") = 1, True, False)
            ElseIf dr("SetID") = 4 Then
                TxtSet4.Value = dr("SetValue")
            End If

        Next
    End Sub
#End Region
    ''' <summary>
    ''' Parallel to the list items: element k holds the ID of item k.
    ''' </summary>
    Dim CmbListID() As Integer
    Dim ChkListID() As Integer


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' When TopNum is nonzero, the form closes without checking or saving anything.
        If TopNum <> 0 Then
            Me.Close()
            Exit Sub
        End If
        If Not IsNumeric(TxtSet4.Text) Then
            MsgBox("间隔时间输入错误!", vbInformation, "提示")
            Exit Sub
        End If

        ' Int truncates, so "2.9" becomes 2 and is rejected, while "60.5" becomes 60 and passes.
        If Int(TxtSet4.Text) < 3 Or Int(TxtSet4.Text) > 60 Then
            MsgBox("时间间隔必须在3-60之间", vbInformation, "提示")
            Exit Sub
        End If

        If Not IsNumeric(TxtFrom.Text) Then
            MsgBox("顺序题号输入错误!", vbInformation, "提示")
            Exit Sub
        End If

        Dim CarListID As Integer = CmbListID(CmbList.SelectedIndex)
        Dim Ca As New CarCatagory
        Ca.SetCarCatagory(CarListID)

        Dim Cp As New Chapter
        Dim I As Integer
        For I = 0 To ChkList.Items.Count - 1
            Cp.SetExercise(ChkListID(I), ChkList.GetItemChecked(I))
        Next

        Dim St As New Setting
        St.WriteSetValue(1, IIf(ChkSet1.Checked, 1, 0))
        St.WriteSetValue(2, IIf(ChkSet2.Checked, 1, 0))
        St.WriteSetValue(3, IIf(ChkSet3.Checked, 1, 0))
        St.WriteSetValue(4, TxtSet4.Text)

        Dim QA As QAndA
        ' The typed number is looked up as a question. Only an Id above zero is stored through
        ' SetFrom.
        QA = New QAndA(TxtFrom.Text, 1)

        Dim Conf_ID As Integer
        Conf_ID = QA.Id

        If Conf_ID > 0 Then
            Dim Ca2 As New CarCatagory
            If Not Ca2.SetFrom(Conf_ID) Then
                MsgBox("答题顺序未保存成功!", vbInformation, "提示")
            End If
        Else
            MsgBox("答题顺序未保存成功!输入的题号不存在", vbInformation, "提示")
        End If
        ' Reached even after a failed save message, so the caller still gets OK.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmSeting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call IniFrm()
    End Sub

    Private Sub ChkSet1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSet1.CheckedChanged
        ' Chapter selection is editable only while ChkSet1 is checked.
        If ChkSet1.Checked Then
            ChkList.Enabled = True
        Else
            ChkList.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Conf_QA As New QAndA
        Conf_QA.ClearAim()
    End Sub
End Class
