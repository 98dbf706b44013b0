''' <summary>
''' Edits the single School row. Infodata is the path of the rar archive holding the InfoName page;
''' School.ModItem stores that file in the row.
''' </summary>
Public Class FrmModSchool

    Private sch As School

    Private Sub FrmModSchool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loading the row writes its archive to the temp folder, and Infodata names that copy.
        sch = New School
        TxtName.Text = sch.Name
        TxtAddress.Text = sch.Address
        TxtTel.Text = sch.Tel
        TxtFax.Text = sch.Fax
        TxtInfoName.Text = sch.InfoName
        TxtInfodata.Text = sch.Infodata
    End Sub

    Private Sub BtBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtBrowse.Click
        With OpenFileDialog1
            .Filter = "rar压缩文件(*.rar)|*.rar|所有文件(*.*)|*.*"
            .Title = "查找..."
            .FileName = ""
            .DefaultExt = "rar"
        End With
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            TxtInfodata.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub BtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtOK.Click
        Dim msg As New ClsMessage
        msg.Parent = Me
        ' Unregistered copies (TopNum not 0) may not change the school: its name decides registration.
        If TopNum <> 0 Then
            msg.Show("未注册版本不能进行设置和题库维护.", MsgBoxStyle.OkOnly, "提示", "")
            Exit Sub
        End If
        If TxtName.Text.Trim.Length = 0 Then
            msg.Show("学校名称不能为空!", MsgBoxStyle.OkOnly, "驾校信息", "")
            Exit Sub
        End If
        ' ModItem reads the archive, so it must exist.
        If Not System.IO.File.Exists(TxtInfodata.Text) Then
            msg.Show("驾校介绍文件不存在,请选择驾校介绍的压缩文件(*.rar)!", MsgBoxStyle.OkOnly, "驾校信息", "")
            Exit Sub
        End If
        sch.Name = TxtName.Text
        sch.Address = TxtAddress.Text
        sch.Tel = TxtTel.Text
        sch.Fax = TxtFax.Text
        sch.InfoName = TxtInfoName.Text
        sch.Infodata = TxtInfodata.Text

        Dim err As CMyErr
        Try
            err = sch.ModItem
        Catch ex As Exception
            msg.Show("修改失败" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "驾校信息", "")
            Exit Sub
        End Try
        If err.AffectedNum > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            msg.Show("修改失败" & vbCrLf & err.ErrDescription, MsgBoxStyle.OkOnly, "驾校信息", "")
        End If
    End Sub

End Class
