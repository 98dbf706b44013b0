''' <summary>
''' Shows the assigned School's file in an embedded browser when the form loads, and cancels every
''' close request while Quiting is false.
''' </summary>
Public Class FrmSchollInfo
    Private mSchoolInfo As School
    Public Property SchoolInfo() As School
        Get
            Return mSchoolInfo
        End Get
        Set(ByVal Value As School)
            mSchoolInfo = Value
        End Set
    End Property

    Private Sub FrmSchollInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not Quiting Then
            e.Cancel = True
        End If
    End Sub

    Private Sub FrmSchollInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' SchoolInfo must be assigned before the form loads, because its FullFilePath is read
        ' here.
        WebBrowser1.Navigate(SchoolInfo.FullFilePath)
    End Sub
End Class
