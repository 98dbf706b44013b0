''' <summary>
''' Registration dialog that, on load, fills three text boxes with fixed Chinese explanation,
''' purchase and payment text. It then fills the machine and registration-code fields, either from
''' the disk code or from values stored under the DrvNet\Reg registry key. Button1 writes both
''' fields back to that key and tells the user the check happens after a restart, while Button2 only
''' closes. The link label opens a web page in the default browser through VisitLink. Load and
''' Button1 share that registry key as their only persistent state, so the value names used in both
''' must stay in step.
''' </summary>
Public Class FrmReg

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub FrmReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lines are joined with Chr(13)+Chr(10) (CR LF) so multi-line text boxes break them.
        ' strVal is reused for three blocks, each assigned to its box before the next overwrites
        ' it.
        Dim strVal As String = "①  未注册版本只能回答前100道题,注册后则无此限制." + Chr(13) + Chr(10) + _
                               "②  未注册版本不能进行设置和题库维护." + _
                               Chr(13) + Chr(10) + "③  注册后如果您想看视频教程,我们会给您寄一套光盘（需另付邮递费12元）" + Chr(13) + Chr(10) + "④  注册是对作者极大的支持."
        TxtWhy.Text = strVal
        strVal = "在线购买：" + Chr(13) + Chr(10) + "网址 : www.pcsoft.com.cn() " + Chr(13) + Chr(10) + "电话 : (010)51262258/64630671 " + Chr(13) + Chr(10) + "邮箱 : fuwu@(pcsoft.com.cn) " + _
        Chr(13) + Chr(10) + "传真 : 010-64643858"
        TxtHuaJun.Text = strVal
        strVal = " 注册费：18 元人民币。 " + Chr(13) + Chr(10) + " 请选择较近的工商银行办理电子汇款,收款人:张明,收款城市:陕西西安。" + Chr(13) + Chr(10) + " 银行汇款后,请立即发邮件至register@mail.example或发短信至13900001234。您需要告知我们您的银行帐号和注册编号,我们在对您的汇款进行查询核实后,会立即将注册码发给您。" + _
                 Chr(13) + Chr(10) + " 如果您想要光盘，请将您的银行帐号、注册编号、邮编、地址、收件人等详细信息发送到register@mail.example,我们会马上给您寄去（需另付邮递费12元）。"
        TxtHow.Text = strVal
        ' When PelviRio is set, the machine field comes from the disk code and is locked.
        ' Otherwise it shows the stored RegNum and stays editable.
        If PelviRio Then
            Dim disk As New DiskID
            TxtMachine.Text = disk.GetDiskCode
            TxtMachine.ReadOnly = True
            Dim strRegCode As String = ""
            ' The "" default covers a missing RegCode value, so a first run shows an empty code
            ' box.
            strRegCode = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DrvNet\Reg", "RegCode", "")
            TxtRegCode.Text = strRegCode
        Else
            Dim strRegCode As String = ""
            strRegCode = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DrvNet\Reg", "RegNum", "")
            TxtMachine.Text = strRegCode
            strRegCode = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DrvNet\Reg", "RegCode", "")
            TxtRegCode.Text = strRegCode
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' A whitespace-only code counts as empty, so nothing is written and the form just closes
        ' like Button2. Both values are stored trimmed, and nothing here checks that the code is
        ' valid.
        If TxtRegCode.Text.Trim.Length > 0 Then
            ' RegNum is saved with RegCode because the non-PelviRio branch of Load reads it back
            ' into TxtMachine, so the two must be written together.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DrvNet\Reg", "RegNum", TxtMachine.Text.Trim)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DrvNet\Reg", "RegCode", TxtRegCode.Text.Trim)
            MsgBox("重新启动程序后会检验是否注册成功！", MsgBoxStyle.Information, "电子驾校.NET")
        End If
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Any failure to open the browser is swallowed, so the dialog stays open with no error
        ' shown.
        Try
            VisitLink()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The link is marked visited before the launch, so its color changes even if Process.Start
    ''' throws.
    ''' </summary>
    Private Sub VisitLink()
        ' Change the color of the link text by setting LinkVisited 
        ' to True.
        LinkLabel1.LinkVisited = True
        '调用系统的默认浏览器访问指定的网址。  
        System.Diagnostics.Process.Start("http://www.pcsoft.com.cn/Card/page_card_info_new.aspx?CardID=6273 ")
    End Sub
End Class
