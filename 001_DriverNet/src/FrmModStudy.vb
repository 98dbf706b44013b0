''' <summary>
''' Edits study entries. A tree is loaded recursively from the top entries down through each entry's
''' children. Picking a node fills the text boxes with that entry's fields. The buttons add a new
''' entry from the boxes, save changes to the shown one, or pick a content file. The field st holds
''' the entry last shown or added, and the showing flag keeps GetRarName from rewriting the content
''' path while ShowStudy fills the boxes.
''' </summary>
Public Class FrmModStudy
    Dim st As Study
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ShowStudy(TxtID.Text)
    End Sub
    Dim showing As Boolean = False
    Private Sub ShowStudy(ByVal StrInput As String)
        ' Non-numeric input, such as the root node's tag "root", leaves both the boxes and st as
        ' they were.
        If Not IsNumeric(StrInput) Then Exit Sub
        st = New Study(CInt(StrInput))
        ' An ID of 0 after loading is taken to mean no entry was found; st is then cleared, so a
        ' later save through Button2 does nothing.
        If st.Id = 0 Then st = Nothing
        ' Set before any box changes so that the TextChanged handlers of TxtContent and TxtType
        ' skip GetRarName while stored values are being shown.
        showing = True
        If st Is Nothing Then
            TxtID.Text = ""
            TxtCaption.Text = ""
            TxtCategory.Text = ""
            TxtParent.Text = ""
            TxtDepth.Text = ""
            TxtIndex.Text = ""
            TxthasChilds.Text = ""
            TxtType.Text = ""
            TxtFileName.Text = ""
            TxtDescription.Text = ""
            TxtDisable.Text = ""
            TxtIcon.Text = ""
            TxtContent.Text = ""
        Else
            TxtID.Text = st.Id
            TxtCaption.Text = st.Caption
            TxtCategory.Text = st.Category
            TxtParent.Text = st.Parent
            TxtDepth.Text = st.Depth
            TxtIndex.Text = st.Index
            TxthasChilds.Text = st.Haschilds
            TxtType.Text = st.Type
            TxtFileName.Text = st.Filename
            TxtDescription.Text = st.Description
            TxtDisable.Text = st.Disable
            TxtIcon.Text = st.Icon
            TxtContent.Text = st.Content
        End If

        showing = False

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A fresh Study with no ID is filled from the boxes, so whatever TxtID shows is ignored,
        ' and st now refers to this new entry.
        st = New Study
        st.Caption = TxtCaption.Text
        st.Category = TxtCategory.Text
        st.Parent = TxtParent.Text
        st.Depth = TxtDepth.Text
        st.Index = TxtIndex.Text
        st.Haschilds = TxthasChilds.Text
        st.Type = TxtType.Text
        st.Filename = TxtFileName.Text
        st.Description = TxtDescription.Text
        st.Disable = TxtDisable.Text
        st.Icon = TxtIcon.Text
        st.Content = TxtContent.Text

        Dim m As CMyErr = st.AddItem
        ' Zero affected rows counts as failure, and the error text carried in the returned CMyErr
        ' is shown.
        If m.AffectedNum = 0 Then
            MsgBox("添加错误!" & vbCrLf & m.ErrDescription)
        Else
            ' The content file is deleted only after the database reports affected rows, and only
            ' when it is a temporary copy; a picked file, or a failure, leaves it.
            If st.Content <> "" AndAlso st.Content.StartsWith(GetTmpPath()) Then System.IO.File.Delete(st.Content)
            MsgBox("添加成功")
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        AddTreeRoot()
    End Sub
    Private Sub AddTreeRoot()
        ' Clearing first makes each call rebuild the whole tree rather than add a second copy
        ' under the old one.
        Tvw.Nodes.Clear()
        Dim tNode As New TreeNode
        tNode.Text = "root"
        ' The string tag marks this node as the root so ShowTree asks for top entries; every other
        ' node's tag holds a row ID.
        tNode.Tag = "root"
        Tvw.Nodes.Add(tNode)

        ShowTree(tNode)
    End Sub

    ''' <summary>
    ''' Fills the given node depth-first: each row becomes a node tagged with its ID and is expanded
    ''' by a recursive call straight away, so the whole tree is loaded at once, with one query per
    ''' node.
    ''' </summary>
    Private Sub ShowTree(ByVal tNodeInput As TreeNode)
        '生成树菜单
        If tNodeInput.Tag.ToString = "root" Then
            Dim stD As New Study
            Dim dt As DataTable = stD.GetTopStudyDataTable

            For Each dr As DataRow In dt.Rows
                Dim tNode As New TreeNode
                tNode.Text = dr("Caption")
                tNode.Tag = dr("ID")
                tNodeInput.Nodes.Add(tNode)
                ShowTree(tNode)
            Next dr
        Else

            Dim stD As New Study(CInt(tNodeInput.Tag))
            Dim dt As DataTable = stD.GetChildDataTable
            ' A node whose child query returns Nothing simply gets no children.
            If Not dt Is Nothing Then
                For Each dr As DataRow In dt.Rows
                    Dim tNode As New TreeNode
                    tNode.Text = dr("Caption")
                    tNode.Tag = dr("ID")
                    tNodeInput.Nodes.Add(tNode)
                    ShowTree(tNode)
                Next dr
            End If

        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' This edits the entry held in st, so an entry must have been shown or added first; without
    ''' one nothing happens.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If st Is Nothing Then Exit Sub
        st.Caption = TxtCaption.Text
        st.Category = TxtCategory.Text
        st.Parent = TxtParent.Text
        st.Depth = TxtDepth.Text
        st.Index = TxtIndex.Text
        st.Haschilds = TxthasChilds.Text
        st.Type = TxtType.Text
        st.Filename = TxtFileName.Text
        st.Description = TxtDescription.Text
        st.Disable = TxtDisable.Text
        st.Icon = TxtIcon.Text
        st.Content = TxtContent.Text

        Dim m As CMyErr = st.ModItem
        ' Same rule as adding: zero affected rows is failure, and the temporary content file is
        ' then kept.
        If m.AffectedNum = 0 Then
            MsgBox("修改错误!" & vbCrLf & m.ErrDescription)
        Else
            If st.Content <> "" AndAlso st.Content.StartsWith(GetTmpPath()) Then System.IO.File.Delete(st.Content)
            MsgBox("修改成功")
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        With OpenFileDialog1
            .Filter = "网页资源(*.htm)|*.htm|rar压缩文件(*.rar)|*.rar|所有文件(*.*)|*.*"
            .Title = "查找..."
            .FileName = ""
            .DefaultExt = "htm"
        End With
        ' Cancel leaves both boxes as they were.
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then

        Else
            Dim FullName As String
            FullName = OpenFileDialog1.FileName
            ' Setting TxtContent raises its TextChanged, which may swap the path for Study.rar
            ' when the type is 0; TxtFileName, set afterwards, still gets the picked file's own
            ' name.
            TxtContent.Text = FullName
            Dim finfo As New System.IO.FileInfo(FullName)
            TxtFileName.Text = finfo.Name
        End If
    End Sub

    Private Sub Tvw_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tvw.AfterSelect
        Dim tNode As TreeNode = e.Node
        ' For the root node the tag reads "root", so ShowStudy returns without changing anything.
        ShowStudy(tNode.Tag)
    End Sub


    Private Sub TxtContent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtContent.TextChanged

        GetRarName(True)

    End Sub

    Private Sub GetRarName(ByVal Change As Boolean)
        ' Skipped while ShowStudy fills the boxes, and whenever the content text is not an
        ' existing file, so a path still being typed is left alone.
        If showing = True Then Exit Sub
        If Not System.IO.File.Exists(TxtContent.Text) Then Exit Sub
        Dim finfo As New System.IO.FileInfo(TxtContent.Text)

        '判断是否Study;
        If IsNumeric(TxtType.Text) AndAlso TxtType.Text = 0 Then
            ' Swaps the picked file's name for Study.rar, e.g. C:\a\x.rar becomes C:\a\Study.rar.
            ' Only the name is replaced, not the folders. The new text raises TextChanged again,
            ' but a second swap leaves the text unchanged.
            TxtContent.Text = System.IO.Path.Combine(finfo.DirectoryName, "Study.rar")
        Else
        End If

    End Sub

    Private Sub TxtType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtType.TextChanged
        ' Changing the type to 0 after a file is already in TxtContent triggers the same swap as
        ' picking the file.
        GetRarName(False)
    End Sub

    Private Sub FrmModStudy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tree is built as the form loads, so Button5 is needed only to reload it.
        AddTreeRoot()
    End Sub
End Class
