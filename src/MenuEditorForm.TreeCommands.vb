' Edits the menu tree in tvMenu, where each TreeNode holds the XmlNode it shows in its Tag. Each
' rename, delete and insert here changes that XmlNode and the TreeNode together and then calls
' ReloadInnerXml. A right-click selects a node and attaches cmsTV only when the node has a parent
' and a Tag, so the context-menu handlers can rely on a selected, tagged node. After a change, the
' node is handed to the Fill routine that matches tabViever's selected tab (0 to 3). The file also
' fills combo boxes from text files in the Settings folder beside the executable, and rebuilds the
' template entries of the Create menu on each menu strip click.
Imports System.IO
Imports System.Xml
Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Commits an in-place rename of a tree node as the XML "id" attribute of its XmlNode. Setting
    ''' e.CancelEdit puts the old label back, so the tree and the XML stay in step whenever the new
    ''' id is refused.
    ''' </summary>
    Private Sub tvMenu_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles tvMenu.AfterLabelEdit
        ' e.Label is Nothing when the user leaves edit mode without changing the text, so nothing
        ' is written.
        If Not IsNothing(e.Label) Then
            ' A label that is empty or only spaces is refused, because an element or menu would be
            ' left without a usable id.
            If e.Label.Trim.Length = 0 Then
                e.CancelEdit = True
                Exit Sub
            End If

            Dim s As String = e.Label

            ' The check is case-insensitive and matches anywhere in the label, so
            ' "My_AccessoryHook" is refused just like the bare reserved string.
            If s.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND1) >= 0 Then
                e.CancelEdit = True
                MsgBox("Error!" & vbCrLf & "ID can not contain reseved string as '_accessoryhook'" & vbCrLf & "Please input ID", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' Uniqueness is checked only among siblings, the "element" and "menu" children of the
            ' parent's XmlNode, ignoring case. The node being edited is one of those children, so
            ' a label equal to its current id, even with different case, is also refused.
            For Each nd As XmlNode In CType(e.Node.Parent.Tag, XmlNode).ChildNodes
                If nd.Name.ToLower.Equals("element") OrElse nd.Name.ToLower.Equals("menu") Then
                    If nd.Attributes("id").Value.ToLower.Equals(s.ToLower) Then
                        e.CancelEdit = True
                        MsgBox("Error!" & vbCrLf & "ID :" & nd.Attributes("id").Value & " already exist" & vbCrLf & "Please input enather ID", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If
            Next

            ' The XML receives the label as typed, while the ID boxes below receive the trimmed
            ' text.
            CType(e.Node.Tag, XmlNode).Attributes("id").Value = e.Label
            ' Only the ID box of the visible tab (0 to 3) is updated, and the other tabs keep
            ' their old text.
            If Me.tabViever.SelectedIndex = 0 Then
                tbEL_Id.Text = e.Label.Trim
            End If
            If Me.tabViever.SelectedIndex = 1 Then
                tbMenu1_ID.Text = e.Label.Trim
            End If
            If Me.tabViever.SelectedIndex = 2 Then
                tbMenu2_ID.Text = e.Label.Trim
            End If
            If Me.tabViever.SelectedIndex = 3 Then
                tbMenu3_ID.Text = e.Label.Trim
            End If
            ReloadInnerXml()
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected item from the XML and the tree, and then picks a neighbour as the new
    ''' selection. Callers must ensure the selected node has a parent and a Tag: the Delete key
    ''' handler checks this, and the context menu is attached only under the same condition.
    ''' </summary>
    Private Sub DeleteNode()
        If MsgBox("Do you realy whant delete this item?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim xNode As XmlNode = CType(tvMenu.SelectedNode.Tag, System.Xml.XmlNode)
            ' The XML is detached first, so the document no longer holds the item even though the
            ' tree still shows it until the removal below.
            xNode.ParentNode.RemoveChild(xNode)
            ' The parent and the index are captured before Node.Remove, because a removed node no
            ' longer has a parent or a position.
            Dim Parent As TreeNode = tvMenu.SelectedNode.Parent
            Dim i As Integer = tvMenu.SelectedNode.Index
            Dim Node As TreeNode = tvMenu.SelectedNode
            tvMenu.SelectedNode = Nothing
            Node.Remove()

            Dim newselNode As TreeNode = Nothing

            ' The next sibling moves into the freed index. If the deleted node was the last child,
            ' Parent.Nodes(i) throws, and the exception leaves newselNode as Nothing.
            Try
                newselNode = Parent.Nodes(i)
            Catch ex As Exception
                newselNode = Nothing
            End Try
            If Not IsNothing(newselNode) Then
                tvMenu.SelectedNode = newselNode
            Else
                ' For example, if the parent had 3 children and index 2 was deleted, Nodes(2)
                ' fails, Count is 2, and Nodes(1) is selected. If the only child was deleted,
                ' Count is 0 and the parent itself is selected.
                If Parent.Nodes.Count > 0 Then
                    tvMenu.SelectedNode = Parent.Nodes(i - 1)
                Else
                    tvMenu.SelectedNode = Parent
                End If
            End If
            ReloadInnerXml()
        End If
    End Sub

    ''' <summary>
    ''' The Delete key applies the same preconditions as the context menu, so the root node and
    ''' untagged nodes are never deleted.
    ''' </summary>
    Private Sub tvMenu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvMenu.KeyDown
        If (e.KeyCode = Keys.Delete) Then
            If Not IsNothing(tvMenu.SelectedNode) AndAlso Not IsNothing(tvMenu.SelectedNode.Parent) AndAlso Not IsNothing(tvMenu.SelectedNode.Tag) Then
                DeleteNode()
            End If
        End If
    End Sub


    ''' <summary>
    ''' On a right-click, selects the node under the cursor and prepares cmsTV for it. The menu is
    ''' first detached, so clicking empty space, the root node or an untagged node shows no context
    ''' menu at all.
    ''' </summary>
    Private Sub tvMenu_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvMenu.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            tvMenu.ContextMenuStrip = Nothing
            Dim node As TreeNode = tvMenu.GetNodeAt(e.X, e.Y)
            If Not IsNothing(node) Then
                tvMenu.SelectedNode = node
                If Not IsNothing(node.Parent) AndAlso Not IsNothing(tvMenu.SelectedNode.Tag) Then

                    tvMenu.ContextMenuStrip = Me.cmsTV
                    ' The clicked node is stored on the menu's Tag, so handlers can reach it
                    ' through the strip as well as through SelectedNode.
                    tvMenu.ContextMenuStrip.Tag = node
                    If tvMenu.SelectedNode.Nodes.Count = 0 Then
                        DeleteChildToolStripMenuItem.Enabled = False
                    Else
                        DeleteChildToolStripMenuItem.Enabled = True
                    End If
                    Dim xNode As XmlNode = CType(tvMenu.SelectedNode.Tag, System.Xml.XmlNode)
                    ' A "menu" node may receive elements but not a submenu, and any other node
                    ' gets the reverse. The element checks below can narrow this further.
                    If xNode.Name.ToLower.Equals("menu") Then
                        CreateSubMenuToolStripMenuItem1.Enabled = False
                        CreateElementToolStripMenuItem.Enabled = True
                    Else
                        CreateSubMenuToolStripMenuItem1.Enabled = True
                        CreateElementToolStripMenuItem.Enabled = False
                    End If
                    ' An element may take a submenu only while it has no children, and only if its
                    ' id does not contain both accessory-hook strings.
                    If xNode.Name.ToLower.Equals("element") Then
                        If tvMenu.SelectedNode.Nodes.Count = 0 Then
                            ' s is declared as Object, so ToLower and IndexOf bind late at
                            ' runtime.
                            Dim s As Object = xNode.Attributes("id").Value
                            If s.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND1) > 0 AndAlso s.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND2) > 0 Then
                                CreateSubMenuToolStripMenuItem1.Enabled = False
                            Else
                                CreateSubMenuToolStripMenuItem1.Enabled = True
                            End If
                        Else
                            CreateSubMenuToolStripMenuItem1.Enabled = False
                        End If
                    End If

                    ' The layout choices depend on the parent's "layout" attribute: under a
                    ' "tabmenu" parent all six layout items are disabled. If the parent has no
                    ' layout attribute, Attributes("layout") is Nothing, the exception is caught,
                    ' and all six items are enabled.
                    If xNode.Name.ToLower.Equals("element") Then
                        Dim Parent As XmlNode = CType(tvMenu.SelectedNode.Parent.Tag, System.Xml.XmlNode)
                        If Not IsNothing(Parent) Then
                            Try
                                If Parent.Attributes("layout").Value.ToLower.Equals("tabmenu") Then
                                    DesktopTopMenuGFX2ToolStripMenuItem.Enabled = False
                                    DesktopFullScreenToolStripMenuItem.Enabled = False
                                    DesktopSmallToolStripMenuItem.Enabled = False
                                    DesktopMediumToolStripMenuItem.Enabled = False
                                    DesktopLargeToolStripMenuItem.Enabled = False
                                    TabMenuToolStripMenuItem.Enabled = False
                                Else
                                    DesktopTopMenuGFX2ToolStripMenuItem.Enabled = True
                                    DesktopFullScreenToolStripMenuItem.Enabled = True
                                    DesktopSmallToolStripMenuItem.Enabled = True
                                    DesktopMediumToolStripMenuItem.Enabled = True
                                    DesktopLargeToolStripMenuItem.Enabled = True
                                    TabMenuToolStripMenuItem.Enabled = True
                                End If
                            Catch ex As Exception
                                DesktopTopMenuGFX2ToolStripMenuItem.Enabled = True
                                DesktopFullScreenToolStripMenuItem.Enabled = True
                                DesktopSmallToolStripMenuItem.Enabled = True
                                DesktopMediumToolStripMenuItem.Enabled = True
                                DesktopLargeToolStripMenuItem.Enabled = True
                                TabMenuToolStripMenuItem.Enabled = True
                            End Try
                        Else
                            ' When the parent tree node has no XmlNode, the element cannot take a
                            ' submenu.
                            CreateSubMenuToolStripMenuItem1.Enabled = False
                        End If
                    End If

                End If
            End If
        End If
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        DeleteNode()
    End Sub

    ''' <summary>
    ''' Removes every child of the selected node from both the XML and the tree, but keeps the node
    ''' itself.
    ''' </summary>
    Private Sub DeleteChildToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteChildToolStripMenuItem.Click
        If MsgBox("Do you realy whant remove all child items?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MenuEditor") = MsgBoxResult.Yes Then
            Dim Node As TreeNode = tvMenu.SelectedNode
            Dim xnode As XmlNode = CType(Node.Tag, System.Xml.XmlNode)
            ' Only the XmlNodes are removed inside the loop, which leaves Node.Nodes unchanged
            ' while it is being enumerated. The tree children are cleared in one step afterwards.
            For Each n As TreeNode In Node.Nodes
                Dim xn As XmlNode = CType(n.Tag, System.Xml.XmlNode)
                xn.ParentNode.RemoveChild(xn)
            Next
            tvMenu.SelectedNode.Nodes.Clear()
            tvMenu.SelectedNode = Node
            ' The panel of the active tab is refreshed, so it no longer lists the removed
            ' children.
            If Me.tabViever.SelectedIndex = 0 Then
                FillElementData(Node)
            End If
            If Me.tabViever.SelectedIndex = 1 Then
                FillMenu3x4Data(Node)
            End If
            If Me.tabViever.SelectedIndex = 2 Then
                FillMenuTabData(Node, 0)
            End If
            If Me.tabViever.SelectedIndex = 3 Then
                FillMenuListData(Node, 0)
            End If
            ReloadInnerXml()
        End If
    End Sub

    ''' <summary>
    ''' Each layout item of the context menu has its own handler, but all of them pass their sender
    ''' to CreateSubMenuForToolStripMenu, which is how the chosen layout item is identified.
    ''' </summary>
    Private Sub DesktopTopMenuGFX2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesktopTopMenuGFX2ToolStripMenuItem.Click
        CreateSubMenuForToolStripMenu(sender, True)
    End Sub

    Private Sub DesktopFullScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesktopFullScreenToolStripMenuItem.Click
        CreateSubMenuForToolStripMenu(sender, True)
    End Sub

    Private Sub DesktopSmallToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesktopSmallToolStripMenuItem.Click
        CreateSubMenuForToolStripMenu(sender, True)
    End Sub

    Private Sub DesktopMediumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesktopMediumToolStripMenuItem.Click
        CreateSubMenuForToolStripMenu(sender, True)
    End Sub

    Private Sub DesktopLargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesktopLargeToolStripMenuItem.Click
        CreateSubMenuForToolStripMenu(sender, True)
    End Sub

    Private Sub TabMenuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabMenuToolStripMenuItem.Click
        CreateSubMenuForToolStripMenu(sender, True)
    End Sub

    Private Sub SingleRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleRowToolStripMenuItem.Click
        CreateSubMenuForToolStripMenu(sender, True)
    End Sub

    Private Sub TwoRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwoRowToolStripMenuItem.Click
        CreateSubMenuForToolStripMenu(sender, True)
    End Sub

    Private Sub TwoRowLargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwoRowLargeToolStripMenuItem.Click
        CreateSubMenuForToolStripMenu(sender, True)
    End Sub

    Private Sub TwoRowHighlightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwoRowHighlightToolStripMenuItem.Click
        CreateSubMenuForToolStripMenu(sender, True)
    End Sub

    ''' <summary>
    ''' Adds a new element under the selected node. CreateElement builds it with the "El_" prefix,
    ''' and the tree node shows its generated id with image 4.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        If Not IsNothing(tvMenu.SelectedNode) AndAlso Not IsNothing(tvMenu.SelectedNode.Tag) Then
            Dim xNode As XmlNode = CType(tvMenu.SelectedNode.Tag, XmlNode)
            Dim subNode As XmlNode = CreateElement(xNode, "El_", False, True, False)
            ' The XmlNode is appended before the tree node is created, so the tree label can read
            ' the id that CreateElement assigned.
            xNode.AppendChild(subNode)
            Dim te As New TreeNode(subNode.Attributes("id").Value)
            te.Tag = subNode
            te.ImageIndex = 4
            te.SelectedImageIndex = 4
            tvMenu.SelectedNode.Nodes.Add(te)
            ' The XML view is reloaded first, and then the panel of the active tab is refreshed
            ' for the parent node, which is still the selected node.
            ReloadInnerXml()
            If Me.tabViever.SelectedIndex = 0 Then
                FillElementData(tvMenu.SelectedNode)
            End If
            If Me.tabViever.SelectedIndex = 1 Then
                FillMenu3x4Data(tvMenu.SelectedNode)
            End If
            If Me.tabViever.SelectedIndex = 2 Then
                FillMenuTabData(tvMenu.SelectedNode, 0)
            End If
            If Me.tabViever.SelectedIndex = 3 Then
                FillMenuListData(tvMenu.SelectedNode, 0)
            End If
            MsgBox("Item Added." & vbCrLf & "Please change and fill needed attributes", vbInformation)
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a special item from a dialog initialised with
    ''' Settings\accessoryhooks.txt, and adds it as a child element of the selected node.
    ''' </summary>
    Private Sub SpecialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpecialToolStripMenuItem.Click
        Dim AppPath As String = System.Windows.Forms.Application.ExecutablePath
        Dim fi As FileInfo = New FileInfo(AppPath)
        AppPath = fi.DirectoryName()
        AppPath = AppPath & "\Settings\accessoryhooks.txt"
        Dim dlgHooks As dlgAccessoryHooks = New dlgAccessoryHooks
        dlgHooks.FilePath = AppPath
        dlgHooks.Init(Nothing)
        Dim dlgResult As DialogResult = dlgHooks.ShowDialog()
        dlgHooks.Dispose()
        If dlgResult = DialogResult.OK Then
            ' Nothing is added if the dialog returns no item or no tagged node is selected.
            Dim el As String = dlgHooks.SelectedItem
            If Not IsNothing(el) AndAlso Not IsNothing(tvMenu.SelectedNode) AndAlso Not IsNothing(tvMenu.SelectedNode.Tag) Then
                Dim top As XmlNode = CType(tvMenu.SelectedNode.Tag, System.Xml.XmlNode)
                ' Only "element" children are compared, ignoring case. A sibling "menu" with the
                ' same id does not block the insert, unlike the rename check.
                For Each node As XmlNode In top.ChildNodes
                    If node.Name.ToLower.Equals("element") Then
                        If node.Attributes("id").Value.ToLower.Equals(el.ToLower) Then
                            MsgBox("Special Item '" & el & "' already exist", MsgBoxStyle.Exclamation, "MenuEditor")
                            Exit Sub
                        End If
                    End If
                Next
                ' This differs from the plain new element in two ways: the chosen name is passed
                ' instead of the "El_" prefix, and the last flag is True. Image 6 marks the item
                ' in the tree.
                Dim xNode As XmlNode = CreateElement(top, el, False, True, True)
                top.AppendChild(xNode)
                Dim te As New TreeNode(xNode.Attributes("id").Value)
                te.Tag = xNode
                te.ImageIndex = 6
                te.SelectedImageIndex = 6
                tvMenu.SelectedNode.Nodes.Add(te)
                ReloadInnerXml()
            End If
        End If
    End Sub

    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        AboutBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Refills the combo boxes that offer icon source ids, text ids and element ids. Each Settings
    ''' file feeds a fixed group of combos that share the same id kind.
    ''' </summary>
    Private Sub InitComboboxes()
        ' Every combo is cleared first, so calling this again replaces the lists instead of adding
        ' duplicates from the previous load.
        Me.cmbEL_IcLeft_SourceId.Items.Clear()
        Me.cmbMN3_IcLeft_SourceId.Items.Clear()
        Me.cmbEL_IcRight_SourceId.Items.Clear()
        Me.cmbMN3_IcRight_SourceId.Items.Clear()
        Me.cmbEL_IcSel_SourceId.Items.Clear()
        Me.cmbMN1_IcSel_SourceId.Items.Clear()
        Me.cmbMN2_IcSel_SourceId.Items.Clear()
        Me.cmbEL_IcShortcut_SourceId.Items.Clear()
        Me.cmbMN1_IcShortcut_SourceId.Items.Clear()
        Me.cmbMN3_IcShortcut_SourceId.Items.Clear()
        Me.cmbEL_IcUnSel_SourceId.Items.Clear()
        Me.cmbMN1_IcUnSel_SourceId.Items.Clear()
        Me.cmbMN2_IcUnSel_SourceId.Items.Clear()
        Me.cmbEL_LbHelp_TextID.Items.Clear()
        Me.cmbMN3_LbHelp_TextID.Items.Clear()
        Me.cmbEL_LbName_TextID.Items.Clear()
        Me.cmbMN1_LbName_TextID.Items.Clear()
        Me.cmbMN2_LbName_TextID.Items.Clear()
        Me.cmbMN3_LbName_TextID.Items.Clear()
        Me.cmbEL_LbUnav_TextID.Items.Clear()
        Me.cmbMN3_LbUnav_TextID.Items.Clear()
        Me.tbEL_Id.Items.Clear()
        Me.tbMenu1_ElementId.Items.Clear()
        Me.tbMenu2_ElementId.Items.Clear()
        Me.tbMenu3_ElementId.Items.Clear()

        Dim AppPath As String = System.Windows.Forms.Application.ExecutablePath
        Dim fi As FileInfo = New FileInfo(AppPath)
        AppPath = fi.DirectoryName()
        AppPath = AppPath & "\Settings\IconLeft.txt"
        ' Each file is read line by line. A non-blank line is trimmed and added to every combo of
        ' its group, and a line repeated in the file appears repeated in the combos. A missing or
        ' unreadable file is swallowed, which leaves that group empty and lets the remaining files
        ' still load.
        Try
            Using sr As StreamReader = New StreamReader(AppPath)
                Dim i As Integer = 0
                While sr.Peek() >= 0
                    Dim s As String = sr.ReadLine()
                    If Not IsNothing(s) AndAlso s.Trim.Length > 0 Then
                        Me.cmbEL_IcLeft_SourceId.Items.Add(s.Trim)
                        Me.cmbMN3_IcLeft_SourceId.Items.Add(s.Trim)
                    End If
                End While
                sr.Close()
            End Using
        Catch e As Exception
        End Try

        AppPath = fi.DirectoryName()
        AppPath = AppPath & "\Settings\IconRight.txt"
        Try
            Using sr As StreamReader = New StreamReader(AppPath)
                Dim i As Integer = 0
                While sr.Peek() >= 0
                    Dim s As String = sr.ReadLine()
                    If Not IsNothing(s) AndAlso s.Trim.Length > 0 Then
                        Me.cmbEL_IcRight_SourceId.Items.Add(s.Trim)
                        Me.cmbMN3_IcRight_SourceId.Items.Add(s.Trim)
                    End If
                End While
                sr.Close()
            End Using
        Catch e As Exception
        End Try

        AppPath = fi.DirectoryName()
        AppPath = AppPath & "\Settings\IconSelected.txt"
        Try
            Using sr As StreamReader = New StreamReader(AppPath)
                Dim i As Integer = 0
                While sr.Peek() >= 0
                    Dim s As String = sr.ReadLine()
                    If Not IsNothing(s) AndAlso s.Trim.Length > 0 Then
                        Me.cmbEL_IcSel_SourceId.Items.Add(s.Trim)
                        Me.cmbMN1_IcSel_SourceId.Items.Add(s.Trim)
                        Me.cmbMN2_IcSel_SourceId.Items.Add(s.Trim)
                    End If
                End While
                sr.Close()
            End Using
        Catch e As Exception
        End Try

        AppPath = fi.DirectoryName()
        AppPath = AppPath & "\Settings\IconShortcut.txt"
        Try
            Using sr As StreamReader = New StreamReader(AppPath)
                Dim i As Integer = 0
                While sr.Peek() >= 0
                    Dim s As String = sr.ReadLine()
                    If Not IsNothing(s) AndAlso s.Trim.Length > 0 Then
                        Me.cmbEL_IcShortcut_SourceId.Items.Add(s.Trim)
                        Me.cmbMN1_IcShortcut_SourceId.Items.Add(s.Trim)
                        Me.cmbMN3_IcShortcut_SourceId.Items.Add(s.Trim)
                    End If
                End While
                sr.Close()
            End Using
        Catch e As Exception
        End Try

        AppPath = fi.DirectoryName()
        AppPath = AppPath & "\Settings\IconUnSelected.txt"
        Try
            Using sr As StreamReader = New StreamReader(AppPath)
                Dim i As Integer = 0
                While sr.Peek() >= 0
                    Dim s As String = sr.ReadLine()
                    If Not IsNothing(s) AndAlso s.Trim.Length > 0 Then
                        Me.cmbEL_IcUnSel_SourceId.Items.Add(s.Trim)
                        Me.cmbMN1_IcUnSel_SourceId.Items.Add(s.Trim)
                        Me.cmbMN2_IcUnSel_SourceId.Items.Add(s.Trim)
                    End If
                End While
                sr.Close()
            End Using
        Catch e As Exception
        End Try

        AppPath = fi.DirectoryName()
        AppPath = AppPath & "\Settings\LabelHelpText.txt"
        Try
            Using sr As StreamReader = New StreamReader(AppPath)
                Dim i As Integer = 0
                While sr.Peek() >= 0
                    Dim s As String = sr.ReadLine()
                    If Not IsNothing(s) AndAlso s.Trim.Length > 0 Then
                        Me.cmbEL_LbHelp_TextID.Items.Add(s.Trim)
                        Me.cmbMN3_LbHelp_TextID.Items.Add(s.Trim)
                    End If
                End While
                sr.Close()
            End Using
        Catch e As Exception
        End Try

        AppPath = fi.DirectoryName()
        AppPath = AppPath & "\Settings\LabelName.txt"
        Try
            Using sr As StreamReader = New StreamReader(AppPath)
                Dim i As Integer = 0
                While sr.Peek() >= 0
                    Dim s As String = sr.ReadLine()
                    If Not IsNothing(s) AndAlso s.Trim.Length > 0 Then
                        Me.cmbEL_LbName_TextID.Items.Add(s.Trim)
                        Me.cmbMN1_LbName_TextID.Items.Add(s.Trim)
                        Me.cmbMN2_LbName_TextID.Items.Add(s.Trim)
                        Me.cmbMN3_LbName_TextID.Items.Add(s.Trim)
                    End If
                End While
                sr.Close()
            End Using
        Catch e As Exception
        End Try

        AppPath = fi.DirectoryName()
        AppPath = AppPath & "\Settings\LabelUnavailable.txt"
        Try
            Using sr As StreamReader = New StreamReader(AppPath)
                Dim i As Integer = 0
                While sr.Peek() >= 0
                    Dim s As String = sr.ReadLine()
                    If Not IsNothing(s) AndAlso s.Trim.Length > 0 Then
                        Me.cmbEL_LbUnav_TextID.Items.Add(s.Trim)
                        Me.cmbMN3_LbUnav_TextID.Items.Add(s.Trim)
                    End If
                End While
                sr.Close()
            End Using
        Catch e As Exception
        End Try

        AppPath = fi.DirectoryName()
        AppPath = AppPath & "\Settings\ElementId.txt"
        Try
            Using sr As StreamReader = New StreamReader(AppPath)
                Dim i As Integer = 0
                While sr.Peek() >= 0
                    Dim s As String = sr.ReadLine()
                    If Not IsNothing(s) AndAlso s.Trim.Length > 0 Then
                        Me.tbEL_Id.Items.Add(s.Trim)
                        Me.tbMenu1_ElementId.Items.Add(s.Trim)
                        Me.tbMenu2_ElementId.Items.Add(s.Trim)
                        Me.tbMenu3_ElementId.Items.Add(s.Trim)
                    End If
                End While
                sr.Close()
            End Using
        Catch e As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the template entries of the Create menu whenever any item of the main menu strip is
    ''' clicked, so folders added while the editor is running show up.
    ''' </summary>
    Private Sub MenuStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked
        Dim subm As Integer = CreateToolStripMenuItem.DropDownItems.Count
        ' The first two drop-down items are fixed. The rest are removed from the end backwards so
        ' the remaining indices stay valid: with 5 items, indices 4, 3 and 2 are removed.
        If subm > 2 Then
            For i As Integer = subm - 1 To 2 Step -1
                CreateToolStripMenuItem.DropDownItems.RemoveAt(i)
            Next
        End If

        Dim AppPath As String = System.Windows.Forms.Application.ExecutablePath
        Dim fi As FileInfo = New FileInfo(AppPath)
        AppPath = fi.DirectoryName()
        AppPath = AppPath & "\Settings\Menu"
        Try
            Dim di As DirectoryInfo = New DirectoryInfo(AppPath)
            Dim dir As DirectoryInfo
            ' Each subdirectory of Settings\Menu becomes one entry, named after the folder and
            ' handled by tsTemplate_Click. The full path of its menu.ml file is stored in
            ' ToolTipText.
            For Each dir In di.GetDirectories
                Dim MenuItem As ToolStripItem = Me.CreateToolStripMenuItem.DropDownItems.Add(dir.Name, Nothing, AddressOf tsTemplate_Click)
                MenuItem.ToolTipText = AppPath & "\" & dir.Name & "\menu.ml"
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new menu from Settings\blankmenu.ml: the template is loaded, the save handler is
    ''' run, and then the file named by SaveFileDialog1.FileName is loaded.
    ''' </summary>
    Private Sub NewblankToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewblankToolStripMenuItem.Click
        Try
            Dim AppPath1 As String = System.Windows.Forms.Application.ExecutablePath
            Dim fi As FileInfo = New FileInfo(AppPath1)
            AppPath1 = fi.DirectoryName()
            AppPath1 = AppPath1 & "\Settings\blankmenu.ml"
            Dim fim As FileInfo = New FileInfo(AppPath1)
            ' A missing template is reported before anything is loaded, so the current menu is
            ' left untouched.
            If fim.Exists = False Then
                MsgBox("Error in Settings for this menu" & vbCrLf & "\Settings\BlankMenu.ml not exist" & vbCrLf & "Please create it, or do not use this item in menu", MsgBoxStyle.Exclamation, "MenuEditor")
                Exit Sub
            End If
            LoadMenu1(AppPath1)
            ' The save handler is called directly with Nothing for both arguments, and the reload
            ' on the next line takes its file name from SaveFileDialog1.
            SaveToToolStripMenuItem_Click(Nothing, Nothing)
            LoadMenu1(Me.SaveFileDialog1.FileName)
        Catch ex As Exception
            ' Any failure during load, save or reload shows the same missing-template message,
            ' whatever its real cause.
            MsgBox("Error in Settings for this menu" & vbCrLf & "\Settings\BlankMenu.ml not exist" & vbCrLf & "Please create it, or do not use this item in menu", MsgBoxStyle.Exclamation, "MenuEditor")
        End Try
    End Sub

End Class
