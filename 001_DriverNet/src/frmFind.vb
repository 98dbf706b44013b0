''' <summary>
''' Searches question-and-answer records for the study passed in through FrmStudy, which must be set
''' before Load reads its Caption and Description. Load fills the combo with chapter captions and a
''' final "全部" entry mapped to ID 0. A search passes the typed text and the selected entry's ID to
''' QAndA.FindDataTable and binds the result to the grid. Double-clicking a row opens FrmShowAns
''' modally for that row's ID.
''' </summary>
Public Class FrmFind
    Private mStudy As Study
    Public Property FrmStudy() As Study
        Get
            Return mStudy
        End Get
        Set(ByVal Value As Study)
            mStudy = Value
        End Set
    End Property

    ''' <summary>
    ''' Each entry holds the ID of the combo item at the same index, so SelectedIndex maps straight
    ''' to an ID.
    ''' </summary>
    Private CmbListID() As Integer

    Private Sub IniCmbList()
        ReDim CmbListID(0)
        Dim objTmp As New Chapter
        Dim objData As DataTable = objTmp.GetSomeOne2DataTable
        Dim dr As DataRow
        Dim i As Integer
        For Each dr In objData.Rows
            If i > 0 Then
                ReDim Preserve CmbListID(i)
            End If
            CmbListID(i) = dr("ID")
            CmbList.Items.Add(dr("Caption"))
            i += 1
        Next

        ' With three chapter rows, i ends at 3 and the array grows to index 3 for "全部". With no
        ' rows, the slot from the initial ReDim(0) is used.
        If i > 0 Then
            ReDim Preserve CmbListID(i)
        End If
        CmbList.Items.Add("全部")
        CmbListID(i) = 0
        If CmbList.Items.Count > 0 Then
            CmbList.SelectedIndex = CmbList.Items.Count - 1
        End If

    End Sub

    Private Sub FrmFind_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ModTest.CloseChildFrm(Me.Tag)
    End Sub

    Private Sub FrmFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = mStudy.Caption
        Me.LabMain.Text = mStudy.Caption
        Me.LabMemo.Text = mStudy.Description
        IniCmbList()
    End Sub

    Private Sub GridControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.DoubleClick
        If Me.GridView1.RowCount = 0 Then Exit Sub
        Dim selectedrow As Integer = Me.GridView1.GetSelectedRows()(0)
        Dim IntCol As Integer = Me.GridView1.FocusedColumn.AbsoluteIndex
        Dim objGridColumn As DevExpress.XtraGrid.Columns.GridColumn
        objGridColumn = Me.GridView1.Columns(0)
        ' The ID comes from the focused row's first column, whichever column was double-clicked.
        Dim IntID As Integer = Me.GridView1.GetFocusedRowCellValue(objGridColumn)
        Dim objform As New FrmShowAns
        objform.QAID = IntID
        objform.Title = "答案提示"
        objform.ShowDialog(Me)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Wildcards are removed before the empty check, so text made only of "%" or "*" runs no
        ' search.
        TxtFind.Text = TxtFind.Text.Replace("%", "")
        TxtFind.Text = TxtFind.Text.Replace("*", "")
        If TxtFind.Text.Trim.Length = 0 Then Exit Sub
        Dim objQA As New QAndA
        Dim objData As DataTable = objQA.FindDataTable(TxtFind.Text, CmbListID(Me.CmbList.SelectedIndex))
        ' A Nothing result leaves the earlier grid contents in place.
        If objData Is Nothing Then Exit Sub
        Me.GridControl1.DataSource = objData
    End Sub

    Private Sub TxtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFind.KeyDown
        ' Enter runs the same search as the button.
        If e.KeyCode = Keys.Enter Then
            Button1_Click(sender, e)
        End If
    End Sub

    Private Sub TxtFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFind.TextChanged
    End Sub
End Class
