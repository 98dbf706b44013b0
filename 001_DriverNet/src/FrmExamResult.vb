''' <summary>
''' Tallies stored exam answers as correct (Result 1), wrong (0) or unanswered (any other value),
''' declares a pass at 90 correct, and lists the wrong answers in a grid. Load tallies once and
''' starts a 500 ms timer that re-tallies until the three counts reach 100. Double-clicking a grid
''' row opens the answer dialog for that row's question.
''' </summary>
Public Class FrmExamResult

    Dim ResultA As Integer = 0
    Dim ResultB As Integer = 0
    Dim ResultC As Integer = 0
    Dim t As Timer

    Public Sub New()
        MyBase.New()

        '此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' The timer starts only in Load, so the first re-read comes 500 ms after the form appears.
        t = New Timer
        t.Interval = 500
        AddHandler t.Tick, New EventHandler(AddressOf T_Tick)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub FrmExamResult_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FrmRefresh()
        t.Start()
    End Sub

    Private Sub FrmExamResult_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A closed form re-reads nothing; showing it again starts the timer in Load.
        t.Stop()
    End Sub
    ''' <summary>
    ''' Adds onto the counters without resetting them, so any repeat caller must zero them first, as
    ''' T_Tick does.
    ''' </summary>
    Private Sub FrmRefresh()
        Dim c As New CarCatagory
        Dim table As DataTable = c.ReadExamResult
        For Each r As DataRow In table.Rows
            If r("Result") = 1 Then
                ResultA += 1
            ElseIf r("Result") = 0 Then
                ResultB += 1
            Else
                ResultC += 1
            End If
        Next
        LabMessage.Text = "回答正确:" & ResultA & " 回答错误:" & ResultB & " 没有回答:" & ResultC
        LabResult.Text = ResultA
        If ResultA >= 90 Then
            Label1.Text = "恭喜恭喜,你顺利通过理科考试!"
        Else
            Label1.Text = "很遗憾，您未能通过理科考试，还需努力!"
        End If
        table = c.ReadExamResult_Wrong
        Me.GridControl1.DataSource = table
    End Sub
    Private Sub GridControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.DoubleClick
        If Me.GridView1.RowCount = 0 Then Exit Sub
        Dim selectedRow As Integer = Me.GridView1.GetSelectedRows()(0)
        Dim colIndex As Integer = Me.GridView1.FocusedColumn.AbsoluteIndex
        Dim colQAID As DevExpress.XtraGrid.Columns.GridColumn
        colQAID = Me.GridView1.Columns(0)
        ' The question ID comes from grid column 0 of the focused row.
        Dim QAID As Integer = Me.GridView1.GetFocusedRowCellValue(colQAID)

        Dim frm As New FrmShowAns
        frm.QAID = QAID
        frm.Title = "答案提示"
        frm.ShowDialog(Me)
    End Sub

    Private Sub T_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        t.Stop()
        t.Enabled = False
        ' Once 100 or more answers are counted, the timer stays stopped.
        If ResultA + ResultB + ResultC >= 100 Then
            Exit Sub
        End If
        ResultA = 0
        ResultB = 0
        ResultC = 0
        FrmRefresh()
        t.Enabled = True
        t.Start()
    End Sub

End Class
