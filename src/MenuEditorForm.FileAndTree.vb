Imports System.Xml
Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    Public WithEvents xmld As XmlDocument


    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        LoadMenu()
    End Sub


    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        LoadMenu()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        xmld.Save(tbFilePath.Text)
        MsgBox("File saved" & vbNewLine & tbFilePath.Text, MsgBoxStyle.Information, "MenuEditor")
    End Sub

    Private Sub SaveToToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToToolStripMenuItem.Click
        SaveFileDialog1.CheckPathExists = True
        SaveFileDialog1.FileName = "menu.ml"
        If (SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
            xmld.Save(SaveFileDialog1.FileName)
            MsgBox("File saved" & vbNewLine & SaveFileDialog1.FileName, MsgBoxStyle.Information, "MenuEditor")
        End If
    End Sub

    Private Sub LoadMenu1(ByVal sFileName As String)
        If IsNothing(xmld) Then
            xmld = New XmlDocument
        End If

        InitComboboxes()
        Dim fi_ As New System.IO.FileInfo(sFileName)
        dirPath_ = fi_.DirectoryName

        tbFilePath.Text = sFileName
        RemoveHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
        RemoveHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
        RemoveHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved
        tbInnerXml.Text = Nothing

        tabViever.SelectedIndex = 0
        ClearEl()
        ClearM1()
        ClearM2()
        ClearM3()
        Dim bLoaded As Boolean = LoadMenu(tbFilePath.Text)

        rtbXMLLoaderLog.Text = "Load File: " & tbFilePath.Text & vbNewLine
        AddHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
        AddHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
        AddHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

        tabViever.Visible = True
        tabViever.Enabled = False
        SaveToolStripMenuItem.Enabled = bLoaded
        SaveToToolStripMenuItem.Enabled = bLoaded
        btnSaveInnerXml.Enabled = True
        tbInnerXml.Enabled = True

        tvMenu.Enabled = True
    End Sub

    Private Sub LoadMenu()
        If IsNothing(xmld) Then
            xmld = New XmlDocument
        End If

        OpenFileDialog1.RestoreDirectory = True
        OpenFileDialog1.ShowReadOnly = True
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.FileName = STR_MENU_FILENAME
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Filter = "SE Menu|*.ml|All Files|*.*"
        If (OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
            LoadMenu1(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Function LoadMenu(ByVal sFilePath As String) As Boolean
        ' The tree is cleared whether or not the file loads: a failed load empties the document.
        tvMenu.Nodes.Clear()
        Try
            xmld.Load(sFilePath)
        Catch ex As Exception
            MsgBox(sFilePath & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Error load XML <CHECK it will open in IE browser or fix it>")
            Return False
        End Try
        tvMenu.Enabled = False
        Dim trSelectNode As TreeNode = Nothing
        Dim pathList As XmlNodeList = xmld.SelectNodes(STR_XML_LOAD_PATH)
        For Each node As XmlNode In pathList
            Dim nType As String
            nType = node.Name
            If nType.Equals(STR_ELEMENT) Then
                nType = node.Attributes("id").Value
                Dim tvnel As TreeNode = tvMenu.Nodes.Add(nType)
                tvnel.Tag = node
                tvnel.ImageIndex = 4
                tvnel.SelectedImageIndex = 4
                AddChildNodes(tvnel)
            ElseIf nType.Equals(STR_MENU) Then
                nType = node.Attributes("id").Value
                Dim tvnm As TreeNode = tvMenu.Nodes.Add(nType)
                tvnm.Tag = node
                tvnm.ImageIndex = 0
                tvnm.SelectedImageIndex = 0
                trSelectNode = tvnm
                AddChildNodes(tvnm)
            End If
        Next
        tvMenu.ExpandAll()
        If Not IsNothing(trSelectNode) Then
            tvMenu.SelectedNode = trSelectNode
        End If
        tvMenu.Enabled = True
        tvMenu.Focus()
        Return True
    End Function

    Private Sub AddChildNodes(ByVal parentNode As TreeNode)
        Dim parentXNode As XmlNode = parentNode.Tag
        For Each node As XmlNode In parentXNode.ChildNodes
            Dim nType As String
            nType = node.Name
            If nType.Equals(STR_ELEMENT) Then
                Dim bNext As Boolean = False
                Try
                    If node.Attributes("replace").Value.ToLower.Equals("next") Then
                        bNext = True
                    End If
                Catch ex As Exception
                    bNext = False
                End Try
                nType = node.Attributes("id").Value
                Dim tvnel As TreeNode = parentNode.Nodes.Add(nType)
                tvnel.Tag = node
                If bNext Then
                    tvnel.ImageIndex = 5
                    tvnel.SelectedImageIndex = 5
                Else
                    tvnel.ImageIndex = 4
                    tvnel.SelectedImageIndex = 4
                End If

                If nType.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND1) > 0 AndAlso nType.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND2) > 0 Then
                    tvnel.ImageIndex = 6
                    tvnel.SelectedImageIndex = 6
                End If

                AddChildNodes(tvnel)
            ElseIf nType.Equals(STR_MENU) Then
                nType = node.Attributes("id").Value
                Dim le As String
                Try
                    le = node.Attributes(STR_MENU_ATTR_LAYOUT).Value
                Catch ex As Exception
                    le = "SingleRow"
                End Try
                Dim tvnm As TreeNode = parentNode.Nodes.Add(nType)
                tvnm.Tag = node
                If le.ToLower.IndexOf("desktop") >= 0 Then
                    tvnm.ImageIndex = 1
                    tvnm.SelectedImageIndex = 1
                End If
                If le.ToLower.Equals("tabmenu") Then
                    tvnm.ImageIndex = 2
                    tvnm.SelectedImageIndex = 2
                End If
                If le.ToLower.IndexOf("row") >= 0 Then
                    tvnm.ImageIndex = 3
                    tvnm.SelectedImageIndex = 3
                End If

                AddChildNodes(tvnm)
            End If
        Next
    End Sub

    Private Sub fillDataFromSelectedTVNode(ByVal tvNode As TreeNode)
        If Not IsNothing(trSelBeforeNode) Then
            If trSelBeforeNode Is tvMenu.SelectedNode Then
                Exit Sub
            End If
        End If
        m_bFillManual = False
        trSelBeforeNode = tvMenu.SelectedNode
        Dim bLostFocus As Boolean = tvMenu.Focused
        Dim xn As XmlNode = tvNode.Tag
        tbInnerXml.Text = xn.InnerXml.Replace("><", ">" & vbNewLine & "<")
        Dim sType As String = xn.Name
        If IsNothing(tvNode.Parent) Then
            tabViever.SelectedIndex = 0
            tabViever.Enabled = False
            m_bFillManual = True
            Exit Sub
        End If

        If sType.Equals(STR_ELEMENT) Then
            tabViever.Enabled = True
            For Each cntl1 As Control In tabViever.TabPages(1).Controls
                cntl1.Enabled = False
            Next
            For Each cntl2 As Control In tabViever.TabPages(2).Controls
                cntl2.Enabled = False
            Next
            For Each cntl3 As Control In tabViever.TabPages(3).Controls
                cntl3.Enabled = False
            Next
            tabViever.SelectedIndex = 0
            For Each cntl4 As Control In tabViever.TabPages(0).Controls
                cntl4.Enabled = True
            Next
            FillElementData(tvNode)
        End If
        If sType.Equals(STR_MENU) Then
            tabViever.Enabled = True
            For Each cntl1 As Control In tabViever.TabPages(0).Controls
                cntl1.Enabled = False
            Next

            Dim sLayoutType As String
            Try
                sLayoutType = xn.Attributes(STR_MENU_ATTR_LAYOUT).Value
            Catch ex As Exception
                sLayoutType = "SingleRow"
            End Try

            If sLayoutType.ToLower.IndexOf("desktop") >= 0 Then
                tabViever.SelectedIndex = 1
                For Each cntl2 As Control In tabViever.TabPages(1).Controls
                    cntl2.Enabled = True
                Next
                For Each cntl3 As Control In tabViever.TabPages(2).Controls
                    cntl3.Enabled = False
                Next
                For Each cntl4 As Control In tabViever.TabPages(3).Controls
                    cntl4.Enabled = False
                Next
                FillMenu3x4Data(tvNode)
            End If
            If sLayoutType.ToLower.Equals("tabmenu") Then
                tabViever.SelectedIndex = 2
                For Each cntl2 As Control In tabViever.TabPages(2).Controls
                    cntl2.Enabled = True
                Next
                For Each cntl3 As Control In tabViever.TabPages(1).Controls
                    cntl3.Enabled = False
                Next
                For Each cntl4 As Control In tabViever.TabPages(3).Controls
                    cntl4.Enabled = False
                Next
                FillMenuTabData(tvNode, 0)
            End If

            If sLayoutType.ToLower.IndexOf("row") >= 0 Then
                tabViever.SelectedIndex = 3
                For Each cntl2 As Control In tabViever.TabPages(3).Controls
                    cntl2.Enabled = True
                Next
                For Each cntl3 As Control In tabViever.TabPages(1).Controls
                    cntl3.Enabled = False
                Next
                For Each cntl4 As Control In tabViever.TabPages(2).Controls
                    cntl4.Enabled = False
                Next
                FillMenuListData(tvNode, 0)
            End If
        End If
        If bLostFocus Then
            tvMenu.Focus()
        End If
        m_bFillManual = True
    End Sub

    Private Sub tvMenu_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMenu.AfterSelect
        fillDataFromSelectedTVNode(e.Node)
    End Sub

    Private Sub FillMenuListData(ByVal Node As TreeNode, Optional ByVal nSelectedItem As Integer = 0)
        ClearM3()
        btnM3_DelCurMenu.Enabled = True
        Dim xNode As XmlNode = Node.Tag
        tabViever.TabPages(3).Tag = xNode
        tbMenu3_ID.Text = Nothing
        tbMenu3_ID.Tag = xNode
        tbMenu3_ID.Text = xNode.Attributes("id").Value

        cmbMenu3_Layout.Text = Nothing
        cmbMenu3_Layout.Enabled = True
        cmbMenu3_Layout.Tag = xNode
        Dim laOut As String = ""
        Try
            laOut = xNode.Attributes(STR_MENU_ATTR_LAYOUT).Value
            cmbMenu3_Layout.Enabled = True
            cmbMenu3_Layout.Text = laOut
        Catch ex As Exception
            cmbMenu3_Layout.Text = "SingleRow"
        End Try

        ' add listview
        lvItems.Items.Clear()
        lvItems.SmallImageList.Images.Clear()
        lvItems.StateImageList.Images.Clear()
        ColumnHeader2.Width = lvItems.Width - 65

        For Each lNode As XmlNode In xNode.ChildNodes
            If lNode.Name.ToLower.Equals(STR_ELEMENT) Then
                If lNode.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND1) <= 0 OrElse lNode.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND2) <= 0 Then
                    Dim lvItem As ListViewItem = lvItems.Items.Add(lNode.Attributes("id").Value)
                    lvItem.Tag = lNode
                    For Each poNode As XmlNode In lNode.ChildNodes
                        If poNode.Name.ToLower.Equals("menu") Then
                            lvItem.SubItems.Add(">")
                            Exit For
                        End If
                    Next
                    For Each poNode As XmlNode In lNode.ChildNodes
                        If poNode.Name.ToLower.Equals(STR_ELEMENT_NODE_ICON) Then
                            If poNode.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("left") Then
                                Try
                                    Dim sType As String = poNode.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
                                    If sType.ToLower.Equals("internal") Then Exit Try
                                    Dim sPath As String = dirPath_ & IO.Path.DirectorySeparatorChar & poNode.InnerText.Replace("/", IO.Path.DirectorySeparatorChar)
                                    Dim im As System.Drawing.Image = System.Drawing.Image.FromFile(sPath)
                                    If Not IsNothing(im) Then
                                        lvItems.StateImageList.Images.Add(lNode.Attributes("id").Value, im)
                                        lvItem.StateImageIndex = lvItems.StateImageList.Images.IndexOfKey(lNode.Attributes("id").Value)
                                    End If
                                Catch ex As Exception
                                End Try
                            End If
                            If poNode.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("right") Then
                                Try
                                    Dim sType As String = poNode.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
                                    If sType.ToLower.Equals("internal") Then Continue For
                                    Dim sPath As String = dirPath_ & IO.Path.DirectorySeparatorChar & poNode.InnerText.Replace("/", IO.Path.DirectorySeparatorChar)
                                    Dim im As System.Drawing.Image = System.Drawing.Image.FromFile(sPath)
                                    If Not IsNothing(im) Then
                                        lvItems.SmallImageList.Images.Add(lNode.Attributes("id").Value, im)
                                        lvItem.ImageIndex = lvItems.SmallImageList.Images.IndexOfKey(lNode.Attributes("id").Value)
                                    End If
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    Next
                End If
            End If
        Next

        If lvItems.Items.Count > 0 Then
            lvItems.Focus()
            If nSelectedItem <= 0 Then
                Dim litem_ As ListViewItem = lvItems.Items.Item(0)
                litem_.Selected = True
                lvItems.FocusedItem = litem_
            Else
                If nSelectedItem <= lvItems.Items.Count - 1 Then
                    Dim litem_ As ListViewItem = lvItems.Items.Item(nSelectedItem)
                    litem_.Selected = True
                    lvItems.FocusedItem = litem_
                Else
                    Dim litem_ As ListViewItem = lvItems.Items.Item(0)
                    litem_.Selected = True
                    lvItems.FocusedItem = litem_
                End If
            End If
        End If
    End Sub

    Private Sub lvItems_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvItems.KeyDown
        If (e.KeyCode = System.Windows.Forms.Keys.Enter) Then
            GotoNext(btnMN3_Enter)
        End If
        If (e.KeyCode = System.Windows.Forms.Keys.Back) Then
            GoBack()
        End If
        If (e.KeyCode = System.Windows.Forms.Keys.Delete) Then
            btnM3_Del_Click(btnM3_Del, Nothing)
        End If
    End Sub


    Private Sub lvItems_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvItems.MouseDoubleClick
        GotoNext(btnMN3_Enter)
    End Sub

End Class
