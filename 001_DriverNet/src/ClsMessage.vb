''' <summary>
''' Shows a modal FrmMessage and reports the chosen result. Show copies the prompt, title and
''' question into the form, hands the form this object, and returns MessageResult once the dialog
''' closes.
''' </summary>
Public Class ClsMessage

#Region "局部变量"

    Private _MessageResult As DialogResult, _MessageStyle As MsgBoxStyle
    Private m_Parent As Form

#Region "mdiParent & OwnerWindow"

    Public Property Parent() As Form
        Get
            Return m_Parent
        End Get
        Set(ByVal Value As Form)
            m_Parent = Value
        End Set
    End Property

#End Region

    Public Property MessageResult() As DialogResult
        Get
            Return _MessageResult
        End Get
        Set(ByVal Value As DialogResult)
            _MessageResult = Value
        End Set
    End Property
    Public Property MessageStyle() As MsgBoxStyle
        Get
            Return _MessageStyle
        End Get
        Set(ByVal Value As MsgBoxStyle)
            _MessageStyle = Value
        End Set
    End Property
    Public Function Show(ByVal Prompt As String, ByVal Buttons As MsgBoxStyle, ByVal Title As String, Optional ByVal Question As String = "") As DialogResult
        MessageStyle = Buttons
        Dim f As FrmMessage
        f = New FrmMessage
        f.ClsMessage = Me
        f.TxtMessage_ = Prompt
        f.Lab_Caption_ = Title
        f.LabQuestion_ = Question
        f.Title = Title
        ' Show never assigns MessageResult itself, so it returns whatever was set through the
        ' reference given to the form during the dialog, or the value left over from earlier.
        ' Without a Parent, the dialog has no explicit owner.
        If Parent Is Nothing Then
            f.ShowDialog()
        Else
            f.ShowDialog(Parent)
        End If

        Return Me.MessageResult
    End Function

#End Region

End Class
