''' <summary>
''' Shows one Study: its caption becomes the window title (through ReturnTxt) and header label, its
''' description fills the memo label, and the browser loads its document for viewing and print
''' preview.
''' </summary>
Public Class FrmSingInfo
    Dim mStudy As Study
    Public Property FrmStudy() As Study
        Get
            Return mStudy
        End Get
        Set(ByVal value As Study)
            mStudy = value
        End Set
    End Property

    Private Sub FrmSingInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs for every close reason, handing the form's Tag to CloseChildFrm.
        CloseChildFrm(Me.Tag)
    End Sub

    ''' <summary>
    ''' FrmStudy must be set before the form loads; every line here dereferences it.
    ''' </summary>
    Private Sub FrmSingInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = ReturnTxt(mStudy.Caption)
        Me.LabMain.Text = mStudy.Caption
        Me.LabMemo.Text = mStudy.Description
        If mStudy.Filename.ToLower.IndexOf("http://") = 0 Then
            Me.WebBrowser1.Navigate(mStudy.Filename)
        Else
            Me.WebBrowser1.Navigate(mStudy.FullFilePath)
        End If
    End Sub

    Private Sub BuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuPrint.Click
        ' Previews whatever page the browser currently holds.
        WebBrowser1.ShowPrintPreviewDialog()

    End Sub
End Class
