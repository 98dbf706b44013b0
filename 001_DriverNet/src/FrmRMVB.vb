''' <summary>
''' Layout is designer-only; the video area is PanelPlayer, filling below the header.
''' </summary>
Public Class FrmRMVB

    Dim mStudy As Study
    Public Property FrmStudy() As Study
        Get
            Return mStudy
        End Get
        Set(ByVal value As Study)
            mStudy = value
        End Set
    End Property

    Private Sub FrmRMVB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseChildFrm(Me.Tag)
    End Sub

End Class
