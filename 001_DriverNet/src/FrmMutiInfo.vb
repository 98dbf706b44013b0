''' <summary>
''' Displays a Study's caption and description, fills a combo box with its child records, and shows
''' the selected child's file in the web browser. FrmStudy must be set before the form loads. Load
''' then calls IniCmb, which selects the first item; that raises SelectedIndexChanged and navigates
''' to that child.
''' </summary>
Public Class FrmMutiInfo
    Dim mStudy As Study
    Public Property FrmStudy() As Study
        Get
            Return mStudy
        End Get
        Set(ByVal Value As Study)
            mStudy = Value
        End Set
    End Property
    Dim CmbListID() As Integer
    Private Sub IniCmb()
        Me.CmbList.Items.Clear()
        Dim dt As DataTable = FrmStudy.GetChildDataTable()
        Dim i As Integer = 0
        ' CmbListID stays parallel to CmbList.Items. ReDim(0) already gives the first row its
        ' slot, so later rows grow the array by one; for example, three rows fill indices 0 to 2.
        ReDim CmbListID(0)
        For Each dr As DataRow In dt.Rows
            Me.CmbList.Items.Add(dr("Caption"))
            If i > 0 Then
                ReDim Preserve CmbListID(i)
            End If
            CmbListID(i) = CInt(dr("ID"))
            i += 1
        Next
        If Me.CmbList.Items.Count > 0 Then
            Me.CmbList.SelectedIndex = 0
        End If
    End Sub
    Private Sub FrmMutiInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseChildFrm(Me.Tag)
    End Sub
    Private Sub FrmMutiInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = ReturnTxt(mStudy.Caption)
        Me.LabMain.Text = mStudy.Caption
        Me.LabMemo.Text = mStudy.Description
        IniCmb()
    End Sub
    Private Sub CmbList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbList.SelectedIndexChanged
        Dim childStudy As New Study(CmbListID(CmbList.SelectedIndex))
        Me.WebBrowser1.Navigate(childStudy.FullFilePath)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        WebBrowser1.ShowPrintPreviewDialog()
    End Sub
End Class
