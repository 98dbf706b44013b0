''' <summary>
''' About box: the program's name and the school it is set up for.
''' </summary>
Public Class FrmAbout

    Private Sub FrmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The school comes from the main window that opens this box.
        Dim main As Mainfrm = TryCast(Me.Owner, Mainfrm)
        If main IsNot Nothing AndAlso main.SchoolInfo IsNot Nothing Then
            LabSchool.Text = main.SchoolInfo.Name
        End If
    End Sub

End Class
