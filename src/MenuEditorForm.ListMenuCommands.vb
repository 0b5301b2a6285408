' Handlers that keep three views of one menu in step: the XML menu document, the tree view tvMenu
' whose nodes carry XmlNode objects in their Tag, and the list view lvItems that shows the
' children of the selected tree node. Most edits change the XML node first, then find the tree
' node whose Tag is that same object (compared by reference with Is) and mirror the change there,
' then rebuild the list through FillMenuListData and call ReloadInnerXml. The up and down moves
' detach the document's NodeChanged, NodeInserted and NodeRemoved handlers around their
' remove-and-reinsert and attach them again afterwards. The layout combos and the ID editor use
' m_bFillManual as a re-entry guard, so text the code sets itself does not run their handlers
' again.
Imports System.Xml
Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the selected list item, but only when a direct child of the selected tree node tags
    ''' the same XmlNode. The confirmation is asked only after that match is found, so an item with
    ''' no tree counterpart is left as it is. After removal the same list index is selected, or the
    ''' last item if the removed one was last.
    ''' </summary>
    Private Sub btnM3_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM3_Del.Click
        'This method delete item
        If lvItems.SelectedItems.Count > 0 Then
            Dim lvItem As ListViewItem = lvItems.SelectedItems(0)
            If Not IsNothing(lvItem.Tag) Then
                Dim xmlItem As XmlNode = lvItem.Tag
                Dim xmlItemParent As XmlNode = xmlItem.ParentNode
                ' The first matching tree node ends the handler through Exit Sub. The collection
                ' being enumerated is therefore never read again after tnAnc.Remove() changes it.
                For Each tnAnc As TreeNode In tvMenu.SelectedNode.Nodes
                    If Not IsNothing(tnAnc.Tag) Then
                        Dim xmlAncItem As XmlNode = tnAnc.Tag
                        If xmlAncItem Is xmlItem Then
                            If MsgBox("Do you realy whant delete this item?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MenuEditor") = MsgBoxResult.Yes Then
                                '---if item contain answers - need ask about remove
                                Dim flgRemoveContains As Boolean = False
                                ' Only the first child named "menu" (trimmed, any case) triggers
                                ' the second question, because Exit For leaves right after it.
                                ' Children with other names never block the delete.
                                If xmlItem.HasChildNodes Then
                                    For Each xmlAnc As XmlNode In xmlItem.ChildNodes
                                        If xmlAnc.Name.Trim.ToLower.Equals("menu") Then
                                            If MsgBox("Element contain child items (Sub Menu). All subitems will be deleted." + vbNewLine + "Do you rely whant delete item?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "MenuEditor") = MsgBoxResult.Yes Then
                                                flgRemoveContains = False
                                            Else
                                                ' True here means the user declined, so the removal
                                                ' below is skipped and nothing changes.
                                                flgRemoveContains = True
                                            End If
                                            Exit For
                                        End If
                                    Next
                                End If
                                '---
                                If Not flgRemoveContains Then
                                    ' The tree node and XML node go before the list item. The list
                                    ' index must still be read from SelectedIndices before
                                    ' RemoveAt, because removing the item also drops it from the
                                    ' selection.
                                    tnAnc.Remove()
                                    xmlItemParent.RemoveChild(xmlItem)
                                    Dim indexRemove As Integer = (lvItems.SelectedIndices(0))
                                    lvItems.Items.RemoveAt(indexRemove)
                                    If lvItems.Items.Count > 0 Then
                                        ' With 3 items and index 1 removed, 2 remain, and 1 <= 1
                                        ' selects the item that moved up into place 1.
                                        If indexRemove <= (lvItems.Items.Count - 1) AndAlso lvItems.Items.Count > 0 Then lvItems.Items(indexRemove).Selected = True
                                        ' With 3 items and index 2 removed, 2 remain, and 2 > 1
                                        ' selects the new last item at index 1.
                                        If indexRemove > (lvItems.Items.Count - 1) Then lvItems.Items(lvItems.Items.Count - 1).Selected = True
                                    End If
                                    ReloadInnerXml()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        End If
    End Sub


    ''' <summary>
    ''' Removes every "element" and "menu" child of the selected item's XML node, while "link" and
    ''' other children stay. Before removal it records whether a "link" child exists, so the closing
    ''' message can report it.
    ''' </summary>
    Private Sub btnM3_DelChilds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM3_DelChilds.Click
        If lvItems.SelectedItems.Count > 0 Then
            Dim lvItem As ListViewItem = lvItems.SelectedItems(0)
            If Not IsNothing(lvItem.Tag) Then
                If MsgBox("Do you realy whant remove all child items?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MenuEditor") = MsgBoxResult.No Then Exit Sub
                ' The button is disabled once the user confirms, and nothing in this handler
                ' enables it again.
                btnM3_DelChilds.Enabled = False
                Dim tagXmlnode As XmlNode = lvItem.Tag
                '----------for check link exist
                Dim flgLinkExist As Boolean = False
                '----------
                If tagXmlnode.HasChildNodes Then
                    ' The children are copied into a list first. RemoveChild on the live
                    ' ChildNodes collection during enumeration would shift it, and the copy lets
                    ' every child be visited once.
                    For Each xnAnc As XmlNode In tagXmlnode.ChildNodes.Cast(Of XmlNode)().ToList()
                        ' Names are compared lower-cased but not trimmed here, unlike the "menu"
                        ' check in the delete handler.
                        If xnAnc.Name.ToLower.Equals("link") Then flgLinkExist = True
                        If xnAnc.Name.ToLower.Equals("element") OrElse _
                        xnAnc.Name.ToLower.Equals("menu") Then
                            tagXmlnode.RemoveChild(xnAnc)
                        End If
                    Next
                End If
                ' The count is held in an Object, so the comparison and the subtraction are
                ' late-bound. When exactly two subitems exist, the one at index 1 is removed, and
                ' any other count leaves the subitems as they are.
                Dim iCheckSubItemsCount As Object = lvItem.SubItems.Count
                If iCheckSubItemsCount = 2 Then
                    lvItem.SubItems.RemoveAt(iCheckSubItemsCount - 1)
                End If
                ' Only the first direct child of the selected tree node that tags this XML node
                ' has its subtree cleared. The tree node itself stays, matching the XML node that
                ' keeps its non-element children.
                If Not IsNothing(tvMenu.SelectedNode) AndAlso Not IsNothing(tvMenu.SelectedNode.Tag) Then
                    For Each tnAnc As TreeNode In tvMenu.SelectedNode.Nodes
                        If Not IsNothing(tnAnc.Tag) Then
                            Dim xnAncChilds As XmlNode = tnAnc.Tag
                            If xnAncChilds Is tagXmlnode Then
                                tnAnc.Nodes.Clear()
                                Exit For
                            End If
                        End If
                    Next
                End If
                ReloadInnerXml()

                '----------For check link exist
                Dim strLinkExistNow As String
                ' The flag was captured before the removal loop. Since "link" children are never
                ' removed, it still describes the node's current state.
                If flgLinkExist Then
                    strLinkExistNow = "Currently: Link - Exist"
                Else
                    strLinkExistNow = "Currently: Link - Not Exist"
                End If

                MsgBox("All child removed" + vbNewLine + vbNewLine + _
                        "Pay attention at node: Link" + vbNewLine + _
                        "If Element has not subitems, Link mast exist" + vbNewLine + vbNewLine + _
                        strLinkExistNow, MsgBoxStyle.Information)
                '---------------
                lvItems.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected element one place up among its parent's "element" children. Other kinds
    ''' of sibling nodes are skipped when searching for the previous one. If the item is the first
    ''' element, xmlItemPrevious stays Nothing and nothing changes.
    ''' </summary>
    Private Sub btM3_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btM3_UP.Click
        If lvItems.SelectedItems.Count > 0 Then
            Dim lvItem As ListViewItem = lvItems.SelectedItems(0)
            If Not IsNothing(lvItem.Tag) Then
                Dim xmlItem As XmlNode = lvItem.Tag
                Dim xmlItemParent As XmlNode = xmlItem.ParentNode
                If Not IsNothing(xmlItemParent) Then
                    '---------clasic finde previos
                    Dim xmlItemPrevious As XmlNode = Nothing
                    ' For elements A, P and B with B selected, the loop leaves P in
                    ' xmlItemPrevious and exits at B.
                    For Each xmlItemChild As XmlNode In xmlItemParent.ChildNodes
                        If xmlItemChild.Name.ToLower.Equals("element") Then
                            If xmlItemChild Is xmlItem Then
                                Exit For
                            Else
                                xmlItemPrevious = xmlItemChild
                            End If
                        End If
                    Next
                    If Not IsNothing(xmlItemPrevious) Then
                        '--------------long replace
                        '----------- check if is replace next
                        Dim iReplaceNext As Boolean = False
                        ' iReplaceNext marks a previous element that the message below says the
                        ' menu view does not display. Either a replace="next" attribute (any case)
                        ' or an id holding both hook strings sets it.
                        If Not IsNothing(xmlItemPrevious.Attributes("replace")) Then
                            If xmlItemPrevious.Attributes("replace").Value.ToLower.Equals("next") Then iReplaceNext = True
                        End If
                        ' Requires the previous element to have an id attribute. IndexOf > 0 means
                        ' a match that starts at the very first character does not count. The ID
                        ' editor below rejects FIND1 at any position (>= 0).
                        If xmlItemPrevious.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND1) > 0 AndAlso xmlItemPrevious.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND2) > 0 Then
                            iReplaceNext = True
                        End If
                        '-------------
                        RemoveHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                        RemoveHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                        RemoveHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved
                        ' The node itself is moved, so the tree nodes below it keep tagging
                        ' nodes of the document.
                        xmlItemParent.RemoveChild(xmlItem)
                        xmlItemParent.InsertBefore(xmlItem, xmlItemPrevious)
                        ' Held as Object, so indexInsert - 1 is late-bound. When the previous
                        ' element is visible, the new list position is one less: selected at 3
                        ' gives FillMenuListData(node, 2). When it is hidden, the visible order is
                        ' unchanged and 3 is passed.
                        Dim indexInsert As Object = lvItems.SelectedIndices(0)
                        '--------replace next 
                        If Not iReplaceNext Then
                            FillMenuListData(tvMenu.SelectedNode, indexInsert - 1)
                        Else
                            FillMenuListData(tvMenu.SelectedNode, indexInsert)
                        End If
                        '-------------
                        ReloadInnerXml()
                        WriteSpecialTrace("Long Operaion: Clone, Delete Old, Insert New", System.Drawing.Color.DarkRed)
                        AddHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                        AddHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                        AddHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved
                        '-------------long replace end
                        Dim tvMenuParent As TreeNode = tvMenu.SelectedNode
                        ' The tree shows hidden elements too, so the tree node always moves
                        ' one place, whatever iReplaceNext says.
                        For Each tnAncestors As TreeNode In tvMenuParent.Nodes
                            ' Tags are read as XmlNode directly, so an untagged tree node gives
                            ' Nothing and is skipped by the check below.
                            Dim xmlAncestorsChild As XmlNode = tnAncestors.Tag
                            If Not IsNothing(xmlAncestorsChild) Then
                                If xmlAncestorsChild Is xmlItem Then
                                    ' The index is taken before Remove, because a removed node no
                                    ' longer has a position. For nodes [A, P, B] with B at 2,
                                    ' removal gives [A, P], and inserting at 1 gives [A, B, P].
                                    Dim indexNew As Integer = tnAncestors.Index
                                    Dim tvMenuTwo As TreeNode
                                    ' The clone carries the node's whole subtree. Its Tag is set
                                    ' again explicitly, so it points at the same moved XML node
                                    ' whose child tree nodes still match.
                                    tvMenuTwo = tnAncestors.Clone
                                    tvMenuTwo.Tag = xmlItem
                                    tnAncestors.Remove()
                                    '--------insert before previos
                                    tvMenuParent.Nodes.Insert(indexNew - 1, tvMenuTwo)
                                    '--------
                                    Exit For
                                End If
                            End If
                        Next
                        ' The message is only an explanation; by this point the move has already
                        ' been made in both the XML and the tree.
                        If iReplaceNext Then
                            MsgBox("Menu do not display tag in 2 cases:" + vbNewLine + _
                                    "1) if tag contain attribute: replace='next'" + vbNewLine + _
                                    "2) if tag ID contain: '_AccessoryHook' (exmpl.: Entertainment_AccessoryHook1_Id)" + vbNewLine + vbNewLine + _
                                    "Currently - this item move, but not display in current Menu View" + vbNewLine + _
                                    "You will see moving in Tree View on the left pannel", MsgBoxStyle.Information, "MenuEditor")
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected element one place down, past the next "element" sibling, with the same
    ''' hidden-element rules as the up move. If the item is the last element, xmlItemNext stays
    ''' Nothing and nothing changes.
    ''' </summary>
    Private Sub btM3_Down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btM3_Down.Click
        If lvItems.SelectedItems.Count > 0 Then
            Dim lvItem As ListViewItem = lvItems.SelectedItems(0)
            If Not IsNothing(lvItem.Tag) Then
                Dim xmlItem As XmlNode = lvItem.Tag
                Dim xmlItemParent As XmlNode = xmlItem.ParentNode
                If Not IsNothing(xmlItemParent) Then
                    Dim xmlItemNext As XmlNode = Nothing
                    Dim flgCanNext As Boolean = False
                    ' flgCanNext is set only after the element check, so the loop takes the first
                    ' element after the item. For elements A, B and C with B selected, it takes C.
                    For Each xmlItemChild As XmlNode In xmlItemParent.ChildNodes
                        If xmlItemChild.Name.ToLower.Equals("element") Then
                            If flgCanNext Then
                                xmlItemNext = xmlItemChild
                                Exit For
                            End If
                            If xmlItemChild Is xmlItem Then flgCanNext = True
                        End If
                    Next
                    If Not IsNothing(xmlItemNext) Then
                        '----------- check if is replace next
                        Dim iReplaceNext As Boolean = False
                        If Not IsNothing(xmlItemNext.Attributes("replace")) Then
                            If xmlItemNext.Attributes("replace").Value.ToLower.Equals("next") Then iReplaceNext = True
                        End If
                        ' Same id rule as in the up move. The next element must have an id
                        ' attribute, and a hook string found at position 0 is ignored.
                        If xmlItemNext.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND1) > 0 AndAlso xmlItemNext.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND2) > 0 Then
                            iReplaceNext = True
                        End If
                        '-------------
                        RemoveHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                        RemoveHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                        RemoveHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved
                        xmlItemParent.RemoveChild(xmlItem)
                        ' The node goes directly after the next element, so any non-element
                        ' nodes between the two stay in front of it.
                        xmlItemParent.InsertAfter(xmlItem, xmlItemNext)
                        ' When the next element is visible, the list position grows by one:
                        ' selected at 1 gives FillMenuListData(node, 2). When the next element is
                        ' hidden, 1 is kept.
                        Dim indexInsert As Object = lvItems.SelectedIndices(0)
                        '--------replace next 
                        If Not iReplaceNext Then
                            FillMenuListData(tvMenu.SelectedNode, indexInsert + 1)
                        Else
                            FillMenuListData(tvMenu.SelectedNode, indexInsert)
                        End If
                        '-------------
                        ReloadInnerXml()
                        WriteSpecialTrace("Long Operaion: Clone, Delete Old, Insert New", System.Drawing.Color.DarkRed)
                        AddHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                        AddHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                        AddHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

                        For Each tnAncestors As TreeNode In tvMenu.SelectedNode.Nodes
                            Dim xmlAncestorsChild As XmlNode = tnAncestors.Tag
                            If Not IsNothing(xmlAncestorsChild) Then
                                If xmlAncestorsChild Is xmlItem Then
                                    ' For nodes [X, B, C, D] with B at 1, removal gives [X, C, D],
                                    ' and inserting at 1 + 1 = 2 gives [X, C, B, D], so B lands
                                    ' after C.
                                    Dim indexNew As Integer = tnAncestors.Index
                                    Dim tvMenuTwo As TreeNode
                                    ' The subtree is copied with the node, and Tag is reassigned
                                    ' so the clone keeps pointing at the moved XML node.
                                    tvMenuTwo = tnAncestors.Clone
                                    tvMenuTwo.Tag = xmlItem
                                    tnAncestors.Remove()
                                    '--------insert after next
                                    tvMenu.SelectedNode.Nodes.Insert(indexNew + 1, tvMenuTwo)
                                    '--------
                                    Exit For
                                End If
                            End If
                        Next
                        If iReplaceNext Then
                            MsgBox("Menu do not display tag in 2 cases:" + vbNewLine + _
                                    "1) if tag contain attribute: replace='next'" + vbNewLine + _
                                    "2) if tag ID contain: '_AccessoryHook' (exmpl.: Entertainment_AccessoryHook1_Id)" + vbNewLine + vbNewLine + _
                                    "Currntly - this item move, but not display in current Menu View" + vbNewLine + _
                                    "You will see moving in Tree View on the left pannel", MsgBoxStyle.Information, "MenuEditor")
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a new element under the XML node held in the selected tab's Tag and gives it a tree
    ''' node under tvMenu.SelectedNode. The XML append comes first so the list refresh and the tree
    ''' text can read the new node and its id.
    ''' </summary>
    Private Sub btnM3_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM3_Add.Click
        'This method add item
        If Not IsNothing(tabViever.SelectedTab.Tag) Then
            Dim xmlItem As XmlNode = tabViever.SelectedTab.Tag
            ' The "ItemID_" prefix and the three flags go to CreateElement. The new node must come
            ' back with an id attribute, because its value becomes the tree node text below.
            Dim xmlNewChild As XmlNode = CreateElement(xmlItem, "ItemID_", True, False, False)
            xmlItem.AppendChild(xmlNewChild)
            ' The count is read before the refresh, so it equals the position the appended item
            ' takes at the end of the list.
            FillMenuListData(tvMenu.SelectedNode, lvItems.Items.Count)
            Dim tvNewNode As TreeNode = New TreeNode(xmlNewChild.Attributes("id").Value)
            tvNewNode.Tag = xmlNewChild
            ' Image 4 is used for both the normal and the selected state of the new tree node.
            tvNewNode.ImageIndex = 4
            tvNewNode.SelectedImageIndex = 4
            tvMenu.SelectedNode.Nodes.Add(tvNewNode)
            ReloadInnerXml()
            MsgBox("Item Added." + vbNewLine + "Please change and fill needed attributes", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Removes, for each list item, the XML node and the tree node that share a Tag. A list item
    ''' whose XML node has no tree node under the selected one is left in the document. The list is
    ''' rebuilt from position 0 at the end.
    ''' </summary>
    Private Sub btnM3_DelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM3_DelAll.Click
        If Not IsNothing(tabViever.SelectedTab.Tag) Then
            If MsgBox("Do you realy delete all items and subitems?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The list items are only read inside this loop, while tree nodes and XML nodes
                ' are removed. The inner loop exits right after its removal, so the changed tree
                ' collection is not enumerated further.
                For Each lvItem As ListViewItem In lvItems.Items
                    If Not IsNothing(lvItem.Tag) Then
                        Dim xmlChildItem As XmlNode = lvItem.Tag
                        For Each tvNode As TreeNode In tvMenu.SelectedNode.Nodes
                            Dim xmlChildTvNode As XmlNode = tvNode.Tag
                            If xmlChildTvNode Is xmlChildItem Then
                                tvNode.Remove()
                                xmlChildItem.ParentNode.RemoveChild(xmlChildItem)
                                Exit For
                            End If
                        Next
                    End If
                Next
                FillMenuListData(tvMenu.SelectedNode, 0)
                ReloadInnerXml()
            End If
        End If
    End Sub

    Private Sub lnkSE_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSE.LinkClicked
        ' Relies on UseShellExecute, which is True by default in .NET Framework, to open the
        ' address in the default browser. Off Windows the address is handed to xdg-open by name.
        Dim psi As New ProcessStartInfo("http://www.sony-ericsson.ru/forums2/index.php?showforum=82")
        ' On Unix the address kept in the first FileName becomes the argument to xdg-open.
        If Environment.OSVersion.Platform = PlatformID.Unix Then psi = New ProcessStartInfo("xdg-open", psi.FileName)
        Dim proc As New Process
        proc.StartInfo = psi
        proc.Start()
    End Sub
    ''' <summary>
    ''' Deletes the selected tree node together with its XML node and all descendants, then selects
    ''' the parent. A root tree node (no Parent) or an XML node without a ParentNode is never
    ''' deleted.
    ''' </summary>
    Private Sub DelCurMenu()
        If Not IsNothing(tvMenu.SelectedNode) Then
            ' The parent is captured before Remove, because the removed node is detached from the
            ' tree and can no longer lead back to it.
            Dim tvParent As TreeNode = tvMenu.SelectedNode.Parent
            If Not IsNothing(tvParent) Then
                If Not IsNothing(tvMenu.SelectedNode.Tag) Then
                    Dim xmlAnc As XmlNode = tvMenu.SelectedNode.Tag
                    If Not IsNothing(xmlAnc.ParentNode) Then
                        If MsgBox("Do you realy delete this Item and all subitems?", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            xmlAnc.ParentNode.RemoveChild(xmlAnc)
                            tvMenu.SelectedNode.Remove()
                            tvMenu.SelectedNode = tvParent
                            tvMenu.Focus()
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The three menu pages each have their own button, and all of them share DelCurMenu.
    ''' </summary>
    Private Sub btnM1_DelCurMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM1_DelCurMenu.Click
        DelCurMenu()
    End Sub

    Private Sub btnM2_DelCurMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM2_DelCurMenu.Click
        DelCurMenu()
    End Sub

    Private Sub btnM3_DelCurMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM3_DelCurMenu.Click
        DelCurMenu()
    End Sub

    ''' <summary>
    ''' Clearing m_bFillManual while handling makes nested SelectedIndexChanged calls return at
    ''' once. The flag is set back at the end on every path. A prompt appears only when the combo
    ''' text differs from the layout attribute, ignoring case. The menu must already have a layout
    ''' attribute, because there is no fallback here.
    ''' </summary>
    Private Sub cmbMenu1_Layout_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMenu1_Layout.SelectedIndexChanged
        If m_bFillManual Then
            m_bFillManual = False
            If Not IsNothing(cmbMenu1_Layout.Tag) Then
                Dim xmlMenu As XmlNode = cmbMenu1_Layout.Tag
                If Not xmlMenu.Attributes("layout").Value.ToLower.Equals(cmbMenu1_Layout.Text.ToLower) Then
                    If MsgBox("Warning!" + vbNewLine + "Changing Layout will change current menu." + vbNewLine + "Do you realy change layout?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        xmlMenu.Attributes("layout").Value = cmbMenu1_Layout.Text
                        ' After a confirmed change the page is redrawn through FillMenu3x4Data
                        ' from the selected tree node.
                        FillMenu3x4Data(tvMenu.SelectedNode)
                        ReloadInnerXml()
                    Else
                        ' Restoring the old text fires SelectedIndexChanged. Detaching the handler
                        ' blocks that on top of the cleared m_bFillManual.
                        RemoveHandler cmbMenu1_Layout.SelectedIndexChanged, AddressOf cmbMenu1_Layout_SelectedIndexChanged
                        cmbMenu1_Layout.Text = xmlMenu.Attributes("layout").Value
                        AddHandler cmbMenu1_Layout.SelectedIndexChanged, AddressOf cmbMenu1_Layout_SelectedIndexChanged
                    End If
                End If
            End If
            m_bFillManual = True
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the first layout combo, except that a missing layout attribute is created first
    ''' and the list is rebuilt from position 0.
    ''' </summary>
    Private Sub cmbMenu3_Layout_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMenu3_Layout.SelectedIndexChanged
        If m_bFillManual Then
            m_bFillManual = False
            If Not IsNothing(cmbMenu3_Layout.Tag) Then
                Dim xmlMenu As XmlNode = cmbMenu3_Layout.Tag
                Try
                    ' When the attribute is absent, Attributes("layout") yields Nothing and
                    ' reading Value throws. The Catch then appends "SingleRow", so the comparison
                    ' below always finds an attribute. If the combo also shows SingleRow (any
                    ' case), no prompt appears.
                    Dim strSymbolic As String = xmlMenu.Attributes("layout").Value
                Catch ex As Exception
                    '----if not exist need add
                    Dim xmlaLoc As XmlAttribute = xmld.CreateAttribute("layout")
                    xmlaLoc.Value = "SingleRow"
                    xmlMenu.Attributes.Append(xmlaLoc)
                End Try
                If Not xmlMenu.Attributes("layout").Value.ToLower.Equals(cmbMenu3_Layout.Text.ToLower) Then
                    If MsgBox("Warning!" + vbNewLine + "Changing Layout will change current menu." + vbNewLine + "Do you realy change layout?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        xmlMenu.Attributes("layout").Value = cmbMenu3_Layout.Text
                        FillMenuListData(tvMenu.SelectedNode, 0)
                        ReloadInnerXml()
                    Else
                        RemoveHandler cmbMenu3_Layout.SelectedIndexChanged, AddressOf cmbMenu3_Layout_SelectedIndexChanged
                        cmbMenu3_Layout.Text = xmlMenu.Attributes("layout").Value
                        AddHandler cmbMenu3_Layout.SelectedIndexChanged, AddressOf cmbMenu3_Layout_SelectedIndexChanged
                    End If
                End If
            End If
            m_bFillManual = True
        End If
    End Sub

    ''' <summary>
    ''' Validates an edited element ID and writes it to the XML node and its tree node. The sender
    ''' is typed Object, so Tag and Text are resolved late-bound at run time. Any rejected input
    ''' restores the old id into the control while m_bFillManual is False, so that assignment does
    ''' not run this method again.
    ''' </summary>
    Private Sub MainElementIDChange(ByVal sender As Object)
        If m_bFillManual Then
            Dim oSender As Object = sender
            If Not IsNothing(oSender.Tag) Then
                Dim xmlItem As XmlNode = oSender.Tag
                ' This check is exact and case-sensitive, while the duplicate check below ignores
                ' case and skips the item itself, so a change in letter case alone is allowed.
                If xmlItem.Attributes("id").Value.Equals(oSender.Text) Then Exit Sub
                Dim xmlItemParent As XmlNode = xmlItem.ParentNode
                If Not IsNothing(xmlItemParent) Then
                    Dim sText As String = oSender.Text
                    ' Only the trimmed text is validated and stored. An id "Games" typed as "Games
                    ' " passes the exact check above, trims back to "Games", is skipped as itself
                    ' in the duplicate loop, and is written unchanged.
                    sText = sText.Trim
                    '---empty
                    If IsNothing(sText) OrElse sText.Trim.Length = 0 Then
                        m_bFillManual = False
                        oSender.Text = xmlItem.Attributes("id").Value
                        m_bFillManual = True
                        MsgBox("Error!" & vbNewLine & "ID can not be empty" & vbNewLine & "Please input ID", MsgBoxStyle.Critical)
                        oSender.Focus()
                        Exit Sub
                    End If
                    '---not allow _accessoryhook
                    If sText.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND1) >= 0 Then
                        m_bFillManual = False
                        oSender.Text = xmlItem.Attributes("id").Value
                        m_bFillManual = True
                        MsgBox("Error!" & vbNewLine & "ID can not contain reseved string as '_accessoryhook'" & vbNewLine & "Please input ID", MsgBoxStyle.Critical)
                        oSender.Focus()
                        Exit Sub
                    End If
                    '---orverwrite
                    For Each xmlAnc As XmlNode In xmlItemParent.ChildNodes
                        If xmlAnc.Name.ToLower.Equals("element") OrElse _
                            xmlAnc.Name.ToLower.Equals("menu") Then
                            If xmlAnc IsNot xmlItem AndAlso xmlAnc.Attributes("id").Value.ToLower.Equals(sText.ToLower) Then
                                m_bFillManual = False
                                oSender.Text = xmlItem.Attributes("id").Value
                                m_bFillManual = True
                                MsgBox("Error!" & vbNewLine & "ID :" & xmlAnc.Attributes("id").Value & " already exist" & vbNewLine & "Please input enather ID", MsgBoxStyle.Critical)
                                oSender.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                    '------
                    Dim tvItem As TreeNode = tvMenu.SelectedNode
                    ' The id is written only where a tree node for the item is found, either the
                    ' selected node itself or one of its direct children. With no match, the XML
                    ' keeps the old id even though the input passed validation.
                    If Not IsNothing(tvItem) Then
                        Dim xmlTreeView As XmlNode = tvItem.Tag
                        If xmlTreeView Is xmlItem Then
                            xmlItem.Attributes("id").Value = sText
                            tvItem.Text = sText
                        Else
                            For Each tn As TreeNode In tvItem.Nodes
                                If Not IsNothing(tn.Tag) Then
                                    Dim xn As XmlNode = tn.Tag
                                    If xn Is xmlItem Then
                                        xn.Attributes("id").Value = sText
                                        tn.Text = sText
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The ID control raises SelectedIndexChanged, and the control itself is forwarded as the
    ''' sender whose Tag and Text are read.
    ''' </summary>
    Private Sub tbEL_Id_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEL_Id.SelectedIndexChanged
        MainElementIDChange(sender)
    End Sub

End Class
