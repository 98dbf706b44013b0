Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExam
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmExam))
        Me.PanelAnswer = New System.Windows.Forms.Panel
        Me.LabAnsC = New System.Windows.Forms.Label
        Me.BtNext = New System.Windows.Forms.Button
        Me.BtPre = New System.Windows.Forms.Button
        Me.LabAnsB = New System.Windows.Forms.Label
        Me.LabAnsA = New System.Windows.Forms.Label
        Me.LabAns = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LabC = New System.Windows.Forms.Label
        Me.LabB = New System.Windows.Forms.Label
        Me.LabA = New System.Windows.Forms.Label
        Me.LabQuestion = New System.Windows.Forms.Label
        Me.LabIndex = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelWebrower = New System.Windows.Forms.Panel
        Me.GridAnsInput = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabMemo = New System.Windows.Forms.Label
        Me.LabTime = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabMain = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelAnswer.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelWebrower.SuspendLayout()
        CType(Me.GridAnsInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelAnswer
        '
        Me.PanelAnswer.BackColor = System.Drawing.Color.White
        Me.PanelAnswer.Controls.Add(Me.LabAnsC)
        Me.PanelAnswer.Controls.Add(Me.BtNext)
        Me.PanelAnswer.Controls.Add(Me.BtPre)
        Me.PanelAnswer.Controls.Add(Me.LabAnsB)
        Me.PanelAnswer.Controls.Add(Me.LabAnsA)
        Me.PanelAnswer.Controls.Add(Me.LabAns)
        Me.PanelAnswer.Controls.Add(Me.Label1)
        Me.PanelAnswer.Controls.Add(Me.PictureBox1)
        Me.PanelAnswer.Controls.Add(Me.LabC)
        Me.PanelAnswer.Controls.Add(Me.LabB)
        Me.PanelAnswer.Controls.Add(Me.LabA)
        Me.PanelAnswer.Controls.Add(Me.LabQuestion)
        Me.PanelAnswer.Controls.Add(Me.LabIndex)
        Me.PanelAnswer.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAnswer.Location = New System.Drawing.Point(0, 78)
        Me.PanelAnswer.Name = "PanelAnswer"
        Me.PanelAnswer.Size = New System.Drawing.Size(792, 241)
        Me.PanelAnswer.TabIndex = 6
        '
        'LabAnsC
        '
        Me.LabAnsC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabAnsC.Location = New System.Drawing.Point(33, 191)
        Me.LabAnsC.Name = "LabAnsC"
        Me.LabAnsC.Size = New System.Drawing.Size(477, 35)
        Me.LabAnsC.TabIndex = 16
        Me.LabAnsC.Text = "答案"
        '
        'BtNext
        '
        Me.BtNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtNext.Image = Global.Driver.Net.My.Resources.Resources.Right
        Me.BtNext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtNext.Location = New System.Drawing.Point(695, 197)
        Me.BtNext.Name = "BtNext"
        Me.BtNext.Size = New System.Drawing.Size(85, 29)
        Me.BtNext.TabIndex = 6
        Me.BtNext.TabStop = False
        Me.BtNext.Text = "下一题"
        Me.BtNext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtNext.UseVisualStyleBackColor = True
        '
        'BtPre
        '
        Me.BtPre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtPre.Image = Global.Driver.Net.My.Resources.Resources.Left
        Me.BtPre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtPre.Location = New System.Drawing.Point(603, 197)
        Me.BtPre.Name = "BtPre"
        Me.BtPre.Size = New System.Drawing.Size(85, 29)
        Me.BtPre.TabIndex = 5
        Me.BtPre.TabStop = False
        Me.BtPre.Text = "上一题"
        Me.BtPre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtPre.UseVisualStyleBackColor = True
        '
        'LabAnsB
        '
        Me.LabAnsB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabAnsB.Location = New System.Drawing.Point(33, 146)
        Me.LabAnsB.Name = "LabAnsB"
        Me.LabAnsB.Size = New System.Drawing.Size(477, 35)
        Me.LabAnsB.TabIndex = 16
        Me.LabAnsB.Text = "答案"
        '
        'LabAnsA
        '
        Me.LabAnsA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabAnsA.Location = New System.Drawing.Point(33, 101)
        Me.LabAnsA.Name = "LabAnsA"
        Me.LabAnsA.Size = New System.Drawing.Size(477, 35)
        Me.LabAnsA.TabIndex = 16
        Me.LabAnsA.Text = "答案"
        '
        'LabAns
        '
        Me.LabAns.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabAns.AutoSize = True
        Me.LabAns.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabAns.Location = New System.Drawing.Point(667, 155)
        Me.LabAns.Name = "LabAns"
        Me.LabAns.Size = New System.Drawing.Size(47, 12)
        Me.LabAns.TabIndex = 10
        Me.LabAns.Text = "   C   "
        Me.LabAns.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(620, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "答案："
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Location = New System.Drawing.Point(516, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(266, 108)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'LabC
        '
        Me.LabC.Location = New System.Drawing.Point(10, 191)
        Me.LabC.Name = "LabC"
        Me.LabC.Size = New System.Drawing.Size(17, 33)
        Me.LabC.TabIndex = 4
        Me.LabC.Text = "C."
        '
        'LabB
        '
        Me.LabB.Location = New System.Drawing.Point(10, 146)
        Me.LabB.Name = "LabB"
        Me.LabB.Size = New System.Drawing.Size(17, 33)
        Me.LabB.TabIndex = 3
        Me.LabB.Text = "B."
        '
        'LabA
        '
        Me.LabA.Location = New System.Drawing.Point(10, 101)
        Me.LabA.Name = "LabA"
        Me.LabA.Size = New System.Drawing.Size(17, 33)
        Me.LabA.TabIndex = 2
        Me.LabA.Text = "A."
        '
        'LabQuestion
        '
        Me.LabQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabQuestion.Location = New System.Drawing.Point(10, 44)
        Me.LabQuestion.Name = "LabQuestion"
        Me.LabQuestion.Size = New System.Drawing.Size(500, 46)
        Me.LabQuestion.TabIndex = 1
        Me.LabQuestion.Text = "问题"
        '
        'LabIndex
        '
        Me.LabIndex.AutoSize = True
        Me.LabIndex.Location = New System.Drawing.Point(10, 14)
        Me.LabIndex.Name = "LabIndex"
        Me.LabIndex.Size = New System.Drawing.Size(59, 12)
        Me.LabIndex.TabIndex = 0
        Me.LabIndex.Text = "【第0题】"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "OK.ico")
        Me.ImageList1.Images.SetKeyName(1, "Wrong.ico")
        Me.ImageList1.Images.SetKeyName(2, "Speaker.ico")
        Me.ImageList1.Images.SetKeyName(3, "1.ico")
        Me.ImageList1.Images.SetKeyName(4, "2.ico")
        Me.ImageList1.Images.SetKeyName(5, "3.ico")
        '
        'PanelWebrower
        '
        Me.PanelWebrower.Controls.Add(Me.GridAnsInput)
        Me.PanelWebrower.Controls.Add(Me.Panel3)
        Me.PanelWebrower.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelWebrower.Location = New System.Drawing.Point(0, 319)
        Me.PanelWebrower.Name = "PanelWebrower"
        Me.PanelWebrower.Size = New System.Drawing.Size(792, 254)
        Me.PanelWebrower.TabIndex = 0
        '
        'GridAnsInput
        '
        Me.GridAnsInput.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.GridAnsInput.EmbeddedNavigator.Name = ""
        Me.GridAnsInput.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.GridAnsInput.Location = New System.Drawing.Point(0, 40)
        Me.GridAnsInput.MainView = Me.GridView1
        Me.GridAnsInput.Name = "GridAnsInput"
        Me.GridAnsInput.Size = New System.Drawing.Size(792, 214)
        Me.GridAnsInput.TabIndex = 0
        Me.GridAnsInput.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.GridView2})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21})
        Me.GridView1.GridControl = Me.GridAnsInput
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsMenu.EnableColumnMenu = False
        Me.GridView1.OptionsMenu.EnableFooterMenu = False
        Me.GridView1.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "题号"
        Me.GridColumn1.FieldName = "IntRow"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.OptionsColumn.AllowGroup = DefaultBoolean.False
        Me.GridColumn1.OptionsColumn.AllowIncrementalSearch = False
        Me.GridColumn1.OptionsColumn.AllowMove = False
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        Me.GridColumn1.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn1.OptionsFilter.AllowFilter = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 52
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "1"
        Me.GridColumn2.FieldName = "A"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn2.OptionsFilter.AllowFilter = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 33
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "2"
        Me.GridColumn3.FieldName = "B"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn3.OptionsFilter.AllowFilter = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 33
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "3"
        Me.GridColumn4.FieldName = "C"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowMove = False
        Me.GridColumn4.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn4.OptionsFilter.AllowFilter = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 33
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "4"
        Me.GridColumn5.FieldName = "D"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.AllowMove = False
        Me.GridColumn5.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn5.OptionsFilter.AllowFilter = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        Me.GridColumn5.Width = 33
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "5"
        Me.GridColumn6.FieldName = "E"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.AllowMove = False
        Me.GridColumn6.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn6.OptionsFilter.AllowFilter = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        Me.GridColumn6.Width = 33
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "6"
        Me.GridColumn7.FieldName = "F"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.AllowMove = False
        Me.GridColumn7.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn7.OptionsFilter.AllowFilter = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 6
        Me.GridColumn7.Width = 33
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "7"
        Me.GridColumn8.FieldName = "G"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.OptionsColumn.AllowMove = False
        Me.GridColumn8.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn8.OptionsFilter.AllowFilter = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 7
        Me.GridColumn8.Width = 33
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "8"
        Me.GridColumn9.FieldName = "H"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.AllowMove = False
        Me.GridColumn9.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn9.OptionsFilter.AllowFilter = False
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 8
        Me.GridColumn9.Width = 33
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "9"
        Me.GridColumn10.FieldName = "I"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.AllowMove = False
        Me.GridColumn10.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn10.OptionsFilter.AllowFilter = False
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 9
        Me.GridColumn10.Width = 33
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "10"
        Me.GridColumn11.FieldName = "J"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.OptionsColumn.AllowMove = False
        Me.GridColumn11.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn11.OptionsFilter.AllowFilter = False
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 10
        Me.GridColumn11.Width = 33
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "11"
        Me.GridColumn12.FieldName = "K"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.AllowEdit = False
        Me.GridColumn12.OptionsColumn.AllowMove = False
        Me.GridColumn12.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn12.OptionsFilter.AllowFilter = False
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 11
        Me.GridColumn12.Width = 33
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "12"
        Me.GridColumn13.FieldName = "L"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowEdit = False
        Me.GridColumn13.OptionsColumn.AllowMove = False
        Me.GridColumn13.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn13.OptionsFilter.AllowFilter = False
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 12
        Me.GridColumn13.Width = 33
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "13"
        Me.GridColumn14.FieldName = "M"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowEdit = False
        Me.GridColumn14.OptionsColumn.AllowMove = False
        Me.GridColumn14.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn14.OptionsFilter.AllowFilter = False
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 13
        Me.GridColumn14.Width = 33
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "14"
        Me.GridColumn15.FieldName = "N"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.OptionsColumn.AllowEdit = False
        Me.GridColumn15.OptionsColumn.AllowMove = False
        Me.GridColumn15.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn15.OptionsFilter.AllowFilter = False
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 14
        Me.GridColumn15.Width = 33
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "15"
        Me.GridColumn16.FieldName = "O"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.OptionsColumn.AllowEdit = False
        Me.GridColumn16.OptionsColumn.AllowMove = False
        Me.GridColumn16.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn16.OptionsFilter.AllowFilter = False
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 15
        Me.GridColumn16.Width = 33
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "16"
        Me.GridColumn17.FieldName = "P"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.OptionsColumn.AllowEdit = False
        Me.GridColumn17.OptionsColumn.AllowMove = False
        Me.GridColumn17.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn17.OptionsFilter.AllowFilter = False
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 16
        Me.GridColumn17.Width = 33
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "17"
        Me.GridColumn18.FieldName = "Q"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.OptionsColumn.AllowEdit = False
        Me.GridColumn18.OptionsColumn.AllowMove = False
        Me.GridColumn18.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn18.OptionsFilter.AllowFilter = False
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 17
        Me.GridColumn18.Width = 33
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "18"
        Me.GridColumn19.FieldName = "R"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.OptionsColumn.AllowEdit = False
        Me.GridColumn19.OptionsColumn.AllowMove = False
        Me.GridColumn19.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn19.OptionsFilter.AllowFilter = False
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 18
        Me.GridColumn19.Width = 33
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "19"
        Me.GridColumn20.FieldName = "S"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.OptionsColumn.AllowEdit = False
        Me.GridColumn20.OptionsColumn.AllowMove = False
        Me.GridColumn20.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn20.OptionsFilter.AllowFilter = False
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 19
        Me.GridColumn20.Width = 33
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "20"
        Me.GridColumn21.FieldName = "T"
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.OptionsColumn.AllowEdit = False
        Me.GridColumn21.OptionsColumn.AllowMove = False
        Me.GridColumn21.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn21.OptionsFilter.AllowFilter = False
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 20
        Me.GridColumn21.Width = 33
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridAnsInput
        Me.GridView2.Name = "GridView2"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(792, 40)
        Me.Panel3.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox2.Image = Global.Driver.Net.My.Resources.Resources.HelpYouw
        Me.PictureBox2.Location = New System.Drawing.Point(657, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(135, 40)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "鼠标单击显示提示")
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 40)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "输入答案"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Image = Global.Driver.Net.My.Resources.Resources.Up
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(695, 29)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 29)
        Me.Button1.TabIndex = 6
        Me.Button1.TabStop = False
        Me.Button1.Text = " 交 卷"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(655, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "剩余时间:"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(14, 70)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(766, 1)
        Me.Panel2.TabIndex = 3
        '
        'LabMemo
        '
        Me.LabMemo.AutoSize = True
        Me.LabMemo.Location = New System.Drawing.Point(12, 46)
        Me.LabMemo.Name = "LabMemo"
        Me.LabMemo.Size = New System.Drawing.Size(53, 12)
        Me.LabMemo.TabIndex = 1
        Me.LabMemo.Text = "练习说明"
        '
        'LabTime
        '
        Me.LabTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabTime.AutoSize = True
        Me.LabTime.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabTime.Location = New System.Drawing.Point(727, 9)
        Me.LabTime.Name = "LabTime"
        Me.LabTime.Size = New System.Drawing.Size(53, 12)
        Me.LabTime.TabIndex = 7
        Me.LabTime.Text = "00:00:00"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.LabTime)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.LabMemo)
        Me.Panel1.Controls.Add(Me.LabMain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(792, 78)
        Me.Panel1.TabIndex = 5
        '
        'LabMain
        '
        Me.LabMain.AutoSize = True
        Me.LabMain.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabMain.Location = New System.Drawing.Point(10, 9)
        Me.LabMain.Name = "LabMain"
        Me.LabMain.Size = New System.Drawing.Size(161, 24)
        Me.LabMain.TabIndex = 0
        Me.LabMain.Text = "练习(题类型)"
        '
        'FrmExam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.PanelWebrower)
        Me.Controls.Add(Me.PanelAnswer)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "FrmExam"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "模拟"
        Me.PanelAnswer.ResumeLayout(False)
        Me.PanelAnswer.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelWebrower.ResumeLayout(False)
        CType(Me.GridAnsInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelAnswer As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents LabAns As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabC As System.Windows.Forms.Label
    Friend WithEvents LabB As System.Windows.Forms.Label
    Friend WithEvents LabA As System.Windows.Forms.Label
    Friend WithEvents LabQuestion As System.Windows.Forms.Label
    Friend WithEvents LabIndex As System.Windows.Forms.Label
    Friend WithEvents PanelWebrower As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabMemo As System.Windows.Forms.Label
    Friend WithEvents BtPre As System.Windows.Forms.Button
    Friend WithEvents LabTime As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtNext As System.Windows.Forms.Button
    Friend WithEvents LabMain As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GridAnsInput As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LabAnsA As System.Windows.Forms.Label
    Friend WithEvents LabAnsC As System.Windows.Forms.Label
    Friend WithEvents LabAnsB As System.Windows.Forms.Label
End Class
