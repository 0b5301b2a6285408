' Button handlers that edit an XML menu document and keep the views built from it in step: the
' tree view tvMenu, the tab control tcMenu and the list view lvItems. Each of these carries its
' XmlNode in Tag. A handler finds its target node through one of those Tags and changes the
' document. It then patches the matching tree node, found by comparing Tags by reference, and
' rebuilds the tab or list view with FillMenuTabData or FillMenuListData, passing the index to
' select. Each handler calls ReloadInnerXml after its edits. The up and down moves detach the
' document's change handlers for the length of the edit.
Imports System.Xml
Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on the node held by selectedButton_.Tag, not on the tree selection. It removes every
    ''' child named "element" or "menu" and keeps all other children, such as "link". It then
    ''' reports whether a "link" child is present.
    ''' </summary>
    Private Sub btnM1_DelChilds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM1_DelChilds.Click

        If Not IsNothing(selectedButton_) Then

            ' This handler reads its target from selectedButton_, which must hold a Button whose Tag
            ' is an XmlNode, not from the sender.
            Dim BTN_ As Button = CType(selectedButton_, Button)

            If Not IsNothing(BTN_.Tag) Then

                If MsgBox("Do you realy whant remove all child items?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MenuEditor") = MsgBoxResult.Yes Then
                    ' The button stays disabled after a confirmed run; nothing in this handler
                    ' enables it again.
                    btnM1_DelChilds.Enabled = False
                    Dim xmln As XmlNode = CType(BTN_.Tag, XmlNode), sStat As String

                    'Clear all except link.

                    Dim IsLink As Boolean = False

                    If xmln.HasChildNodes Then

                        ' ToList copies the children first because ChildNodes is a live list, and
                        ' removing from it while enumerating it would disturb the loop.
                        For Each xml1 As XmlNode In xmln.ChildNodes.Cast(Of XmlNode)().ToList()

                            ' Names are lowercased before comparing, so "Link" and "LINK" also
                            ' match. "link" children are never removed, so the flag set during
                            ' this pass still holds after the removals.
                            If xml1.Name.ToLower.Equals("link") Then
                                IsLink = True
                            End If

                            If xml1.Name.ToLower.Equals("element") OrElse xml1.Name.ToLower.Equals("menu") Then
                                xmln.RemoveChild(xml1)
                            End If

                        Next

                    End If

                    'Clear Tree View Data
                    If Not IsNothing(tvMenu.SelectedNode) AndAlso Not IsNothing(tvMenu.SelectedNode.Tag) Then

                        ' Looks among the selected tree node's children for the one whose Tag is
                        ' the same XmlNode instance and clears its subtree. If no child matches,
                        ' the tree is left as it was while the document has already changed.
                        For Each tn_ As TreeNode In tvMenu.SelectedNode.Nodes

                            If Not IsNothing(tn_.Tag) Then

                                Dim xmln1 As XmlNode = CType(tn_.Tag, XmlNode)

                                If xmln1 Is xmln Then
                                    tn_.Nodes.Clear()
                                    Exit For
                                End If

                            End If
                        Next

                    End If

                    ' Runs only after both the document and the tree have been updated.
                    ReloadInnerXml()

                    If IsLink Then
                        sStat = "Currently: Link - Exist"
                    Else
                        sStat = "Currently: Link - Not Exist"
                    End If


                    MsgBox("All child removed" & vbNewLine & vbNewLine & _
                           "Pay attention at node: Link" & vbNewLine & _
                           "If Element has not subitems, Link mast exist" & vbNewLine & vbNewLine & _
                           sStat, MsgBoxStyle.Information)


                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same child removal as the selectedButton_ handler, but the target is the node in the
    ''' selected tree node's Tag. The selected tree node's own children are then cleared directly.
    ''' </summary>
    Private Sub btnEl_DelChilds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEl_DelChilds.Click

        If Not IsNothing(tvMenu.SelectedNode) AndAlso _
           Not IsNothing(tvMenu.SelectedNode.Tag) Then

            If MsgBox("Do you realy whant remove all child items?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MenuEditor") = MsgBoxResult.Yes Then
                btnEl_DelChilds.Enabled = False
                Dim xmln As XmlNode = CType(tvMenu.SelectedNode.Tag, XmlNode), sStat As String

                'Clear all except link.

                Dim IsLink As Boolean = False

                If xmln.HasChildNodes Then

                    ' The same snapshot via ToList as above lets the children be removed during
                    ' the loop.
                    For Each xml1 As XmlNode In xmln.ChildNodes.Cast(Of XmlNode)().ToList()

                        If xml1.Name.ToLower.Equals("link") Then
                            IsLink = True
                        End If

                        If xml1.Name.ToLower.Equals("element") OrElse xml1.Name.ToLower.Equals("menu") Then
                            xmln.RemoveChild(xml1)
                        End If

                    Next

                End If

                'Clear Tree View Data
                tvMenu.SelectedNode.Nodes.Clear()

                ReloadInnerXml()

                If IsLink Then
                    sStat = "Currently: Link - Exist"
                Else
                    sStat = "Currently: Link - Not Exist"
                End If


                MsgBox("All child removed" & vbNewLine & vbNewLine & _
                       "Pay attention at node: Link" & vbNewLine & _
                       "If Element has not subitems, Link mast exist" & vbNewLine & vbNewLine & _
                       sStat, MsgBoxStyle.Information)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts a new node directly before the selected tab's node, under the same parent, so the
    ''' new node takes the selected position among the siblings. Needs a Tag on tabViever's selected
    ''' tab and a selected tab in tcMenu.
    ''' </summary>
    Private Sub btnM2_Insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM2_Insert.Click

        If Not IsNothing(tabViever.SelectedTab.Tag) AndAlso _
           Not IsNothing(tcMenu.SelectedTab) Then

            Dim TPG As TabPage = tcMenu.SelectedTab

            If Not IsNothing(TPG.Tag) Then

                Dim xmln As XmlNode, _
                    xmls As XmlNode = CType(TPG.Tag, XmlNode)

                Dim xmlp As XmlNode = xmls.ParentNode

                ' The new node is built against the parent that it is then inserted into; its "id"
                ' attribute is read below for the tree label.
                Dim xmlnTab As XmlNode = CreateElement(xmlp, "TabID_", False, False, False)
                xmlp.InsertBefore(xmlnTab, xmls)

                ' The unchanged selected index is passed: after the insert, that position belongs
                ' to the new node.
                Dim Tab_Data_Ind As Integer = tcMenu.SelectedIndex
                FillMenuTabData(tvMenu.SelectedNode, Tab_Data_Ind)
                ' The new tree node goes in at the index of the old node's tree node, which shifts
                ' the old one down. For example, the old node at index 2 moves to 3 and the new
                ' node takes 2.
                For Each tn_ As TreeNode In tvMenu.SelectedNode.Nodes
                    xmln = CType(tn_.Tag, XmlNode)

                    If Not IsNothing(xmln) AndAlso xmln Is xmls Then

                        Dim tvn_ As New TreeNode(xmlnTab.Attributes("id").Value)
                        tvn_.Tag = xmlnTab
                        tvn_.ImageIndex = 4
                        tvn_.SelectedImageIndex = 4

                        tvMenu.SelectedNode.Nodes.Insert(tn_.Index, tvn_)

                        Exit For

                    End If
                Next

                ReloadInnerXml()

                MsgBox("Item Inserted." & vbNewLine & "Please change and fill needed attributes", MsgBoxStyle.Information)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected tab's node from the document, together with its tree node and tab page,
    ''' after confirmation. Nothing is asked or deleted unless a child of the selected tree node
    ''' carries the same XmlNode.
    ''' </summary>
    Private Sub btnM2_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM2_Del.Click

        If Not IsNothing(tcMenu.SelectedTab) Then

            Dim TPG As TabPage = tcMenu.SelectedTab

            If Not IsNothing(TPG.Tag) Then

                Dim xmlMenu As XmlNode = CType(TPG.Tag, XmlNode), xmlPrt As XmlNode = xmlMenu.ParentNode

                For Each tn_ As TreeNode In tvMenu.SelectedNode.Nodes

                    If Not IsNothing(tn_.Tag) Then

                        Dim xml_ As XmlNode = CType(tn_.Tag, XmlNode)

                        If xml_ Is xmlMenu Then

                            If MsgBox("Do you realy whant delete this item?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MenuEditor") = MsgBoxResult.Yes Then

                                'check if element contain sub items
                                Dim bKeepSubMenu As Boolean = False

                                ' Only the first "menu" child triggers the extra prompt.
                                ' bKeepSubMenu = True means the user declined, and then nothing
                                ' is deleted.
                                If xmlMenu.HasChildNodes Then
                                    ' Only direct children are checked, and only the name "menu",
                                    ' trimmed and lowercased, starts the second prompt.
                                    For Each xm_ As XmlNode In xmlMenu.ChildNodes

                                        If xm_.Name.Trim.ToLower.Equals("menu") Then
                                            If MsgBox("Element contain child items (Sub Menu). All subitems will be deleted." & vbNewLine & "Do you rely whant delete item?", _
                                            MsgBoxStyle.Question + MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "MenuEditor") = MsgBoxResult.Yes Then
                                                bKeepSubMenu = False
                                            Else
                                                bKeepSubMenu = True
                                            End If
                                            Exit For
                                        End If
                                    Next

                                End If

                                If Not bKeepSubMenu Then

                                    ' The tree node is removed while its parent's Nodes are being
                                    ' enumerated. The Exit Sub below leaves before the loop would
                                    ' advance over the changed collection.
                                    tn_.Remove()
                                    xmlPrt.RemoveChild(xmlMenu)

                                    ' Removes the tab and then reselects a neighbour. With 5 tabs,
                                    ' deleting index 4 leaves 4 tabs, so 4 > 3 selects index 3.
                                    ' Deleting index 1 selects index 1, which is now the former
                                    ' third tab.
                                    Dim Tab_Ind As Integer = tcMenu.SelectedIndex
                                    tcMenu.TabPages.RemoveAt(Tab_Ind)

                                    If tcMenu.TabCount > 0 Then
                                        If Tab_Ind <= tcMenu.TabCount - 1 AndAlso tcMenu.TabCount > 0 Then
                                            tcMenu.SelectedIndex = Tab_Ind
                                        End If
                                        If Tab_Ind > tcMenu.TabCount - 1 Then
                                            tcMenu.SelectedIndex = tcMenu.TabCount - 1
                                        End If
                                    End If
                                    ' The re-select need not raise SelectedIndexChanged (Mono keeps the
                                    ' index), so the panel is filled from the selected tab, or cleared.
                                    GetDataFromTab()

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
    ''' Same child removal as above, for the selected tab's node, with no check or report on "link"
    ''' children.
    ''' </summary>
    Private Sub btnM2_DelChilds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM2_DelChilds.Click
        If Not IsNothing(tcMenu.SelectedTab) Then

            Dim TPG As TabPage = tcMenu.SelectedTab

            If Not IsNothing(TPG.Tag) Then

                If MsgBox("Do you realy whant remove all child items?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MenuEditor") = MsgBoxResult.Yes Then
                    ' As in the other child-removal handlers, the button is disabled once the user
                    ' confirms and is not enabled again here.
                    btnM2_DelChilds.Enabled = False
                    Dim xmln As XmlNode = CType(TPG.Tag, XmlNode)

                    'Clear all except link.

                    If xmln.HasChildNodes Then

                        ' ToList snapshots the live ChildNodes, so the removals cannot disturb the
                        ' loop.
                        For Each xml1 As XmlNode In xmln.ChildNodes.Cast(Of XmlNode)().ToList()

                            If xml1.Name.ToLower.Equals("element") OrElse xml1.Name.ToLower.Equals("menu") Then
                                xmln.RemoveChild(xml1)
                            End If

                        Next

                    End If

                    'Clear Tree View Data
                    If Not IsNothing(tvMenu.SelectedNode) AndAlso Not IsNothing(tvMenu.SelectedNode.Tag) Then

                        For Each tn_ As TreeNode In tvMenu.SelectedNode.Nodes

                            If Not IsNothing(tn_.Tag) Then

                                Dim xmln1 As XmlNode = CType(tn_.Tag, XmlNode)

                                If xmln1 Is xmln Then
                                    tn_.Nodes.Clear()
                                    Exit For
                                End If

                            End If
                        Next

                    End If

                    ReloadInnerXml()

                    MsgBox("All child removed", MsgBoxStyle.Information)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected tab's node up one place among its sibling "element" nodes; siblings with
    ''' other names are skipped. If the node is the first element, nothing happens.
    ''' </summary>
    Private Sub btM2_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btM2_UP.Click

        If Not IsNothing(tcMenu.SelectedTab) Then

            Dim TPG As TabPage = tcMenu.SelectedTab

            If Not IsNothing(TPG.Tag) Then

                Dim xml_pC As XmlNode = CType(TPG.Tag, XmlNode), xml_pP As XmlNode = xml_pC.ParentNode

                If Not IsNothing(xml_pP) Then

                    Dim xml_Target As XmlNode = Nothing
                    ' xml_Target ends as the last "element" seen before the current node. For
                    ' children A(element), link, B(element, current), the target is A and B is
                    ' placed before it.
                    For Each xml_ As XmlNode In xml_pP.ChildNodes

                        If xml_.Name.ToLower.Equals("element") Then
                            If xml_ Is xml_pC Then Exit For
                            xml_Target = xml_
                        End If

                    Next

                    If Not IsNothing(xml_Target) Then



                        ' bMoveOne marks a target that, as the message below states, the menu view
                        ' does not show. Moving past such a target does not change the tab
                        ' position, so the index is kept instead of decremented.
                        Dim bMoveOne As Boolean = False

                        If Not IsNothing(xml_Target.Attributes("replace")) Then
                            If xml_Target.Attributes("replace").Value.ToLower.Equals("next") Then
                                bMoveOne = True
                            End If
                        End If

                        ' Both substrings must occur in the lowercased id at a position greater
                        ' than 0; a match at index 0 does not count.
                        If xml_Target.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND1) > 0 AndAlso _
                           xml_Target.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND2) > 0 Then
                            bMoveOne = True
                        End If

                        ' Document events are detached for the whole remove and insert
                        ' sequence, so none of the three xmld handlers runs for these edits.
                        ' They are reattached only after ReloadInnerXml.
                        RemoveHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                        RemoveHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                        RemoveHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

                        ' The node itself is moved, so the tags below it stay in the document.
                        xml_pP.RemoveChild(xml_pC)
                        xml_pP.InsertBefore(xml_pC, xml_Target)

                        Dim nSelIndex As Integer = tcMenu.SelectedIndex

                        If Not bMoveOne Then
                            ' Normal case: tab 3 moves up and tab 2 is selected.
                            FillMenuTabData(tvMenu.SelectedNode, nSelIndex - 1)
                        Else
                            FillMenuTabData(tvMenu.SelectedNode, nSelIndex)
                        End If

                        ReloadInnerXml()
                        WriteSpecialTrace("Long Operaion: Clone, Delete Old, Insert New", Drawing.Color.DarkRed)

                        AddHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                        AddHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                        AddHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

                        'Update TVW Menu
                        With tvMenu.SelectedNode

                            Dim xml_tmp As XmlNode 'For ID
                            Dim tvn_R As TreeNode
                            Dim nOldIndex As Integer
                            ' The tree is moved by one position whatever bMoveOne is. That is why
                            ' the message refers the user to the tree view.
                            For Each tv_ As TreeNode In .Nodes

                                xml_tmp = CType(tv_.Tag, XmlNode)

                                If Not IsNothing(xml_tmp) AndAlso xml_tmp Is xml_pC Then

                                    nOldIndex = tv_.Index
                                    ' Clone copies the tree node and its subtree; Tag is set
                                    ' explicitly to the moved XmlNode.
                                    tvn_R = CType(tv_.Clone, TreeNode)
                                    tvn_R.Tag = xml_pC
                                    tv_.Remove()
                                    ' After the old node at nOldIndex is removed, inserting
                                    ' at nOldIndex - 1 puts the copy before its former
                                    ' neighbour. For example, a node at index 3 is removed
                                    ' and reinserted at 2.
                                    .Nodes.Insert(nOldIndex - 1, tvn_R)
                                    Exit For

                                End If

                            Next


                            ' Shown only when the moved item was placed before a node that the
                            ' menu view does not show.
                            If bMoveOne Then

                                MsgBox("Menu do not display tag in 2 cases:" & vbNewLine & _
                                       "1) if tag contain attribute: replace='next'" & vbNewLine & _
                                       "2) if tag ID contain: '_AccessoryHook' (exmpl.: Entertainment_AccessoryHook1_Id)" & vbNewLine & vbNewLine & _
                                       "Currently - this item move, but not display in current Menu View" & vbNewLine & _
                                       "You will see moving in Tree View on the left pannel", MsgBoxStyle.Information, "MenuEditor")

                            End If

                        End With


                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the up move: the node is placed after the next "element" sibling. If it is already
    ''' the last element, nothing happens.
    ''' </summary>
    Private Sub btM2_Down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btM2_Down.Click

        If Not IsNothing(tcMenu.SelectedTab) Then

            Dim TPG As TabPage = tcMenu.SelectedTab

            If Not IsNothing(TPG.Tag) Then

                Dim xml_pC As XmlNode = CType(TPG.Tag, XmlNode), _
                    xml_pP As XmlNode = xml_pC.ParentNode

                If Not IsNothing(xml_pP) Then

                    Dim xml_Target As XmlNode = Nothing, IsCurrVal As Boolean = False
                    ' IsCurrVal turns on once the current node is passed, so the next "element"
                    ' after it becomes the target. For children B(current), link, C(element), the
                    ' target is C.
                    For Each xml_ As XmlNode In xml_pP.ChildNodes

                        If xml_.Name.ToLower.Equals("element") Then
                            If IsCurrVal Then
                                xml_Target = xml_
                                Exit For
                            Else
                                If xml_ Is xml_pC Then IsCurrVal = True
                            End If
                        End If

                    Next

                    If Not IsNothing(xml_Target) Then



                        Dim bMoveOne As Boolean = False

                        If Not IsNothing(xml_Target.Attributes("replace")) Then
                            If xml_Target.Attributes("replace").Value.ToLower.Equals("next") Then

                                bMoveOne = True

                            End If
                        End If

                        ' The same hidden-target test as in the up move; a match at index 0 again
                        ' does not count.
                        If xml_Target.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND1) > 0 AndAlso _
                           xml_Target.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND2) > 0 Then
                            bMoveOne = True
                        End If

                        ' The document handlers are detached for the remove and insert, just as in
                        ' the up move, and reattached after ReloadInnerXml.
                        RemoveHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                        RemoveHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                        RemoveHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

                        xml_pP.RemoveChild(xml_pC)
                        ' InsertAfter is used because the target follows the moved node.
                        xml_pP.InsertAfter(xml_pC, xml_Target)

                        Dim nSelIndex As Integer = tcMenu.SelectedIndex

                        If Not bMoveOne Then
                            ' Normal case: tab 2 moves down and tab 3 is selected; for a hidden
                            ' target the index stays.
                            FillMenuTabData(tvMenu.SelectedNode, nSelIndex + 1)
                        Else
                            FillMenuTabData(tvMenu.SelectedNode, nSelIndex)
                        End If

                        ReloadInnerXml()
                        WriteSpecialTrace("Long Operaion: Clone, Delete Old, Insert New", Drawing.Color.DarkRed)

                        AddHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                        AddHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                        AddHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

                        'Update TVW Menu
                        Dim xml_tmp As XmlNode 'For ID
                        Dim tvn_R As TreeNode
                        Dim nOldIndex As Integer

                        ' The tree node is moved one place down whatever bMoveOne is.
                        For Each tv_ As TreeNode In tvMenu.SelectedNode.Nodes

                            xml_tmp = CType(tv_.Tag, XmlNode)

                            If Not IsNothing(xml_tmp) AndAlso xml_tmp Is xml_pC Then

                                nOldIndex = tv_.Index
                                tvn_R = CType(tv_.Clone, TreeNode)
                                tvn_R.Tag = xml_pC
                                tv_.Remove()
                                ' After removal the following nodes shift down by one, so nOldIndex
                                ' + 1 lands after the former next node. For example, index 3
                                ' goes to 4, behind the node that slid from 4 to 3.
                                tvMenu.SelectedNode.Nodes.Insert(nOldIndex + 1, tvn_R)
                                Exit For

                            End If

                        Next

                        If bMoveOne Then

                            MsgBox("Menu do not display tag in 2 cases:" & vbNewLine & _
                                   "1) if tag contain attribute: replace='next'" & vbNewLine & _
                                   "2) if tag ID contain: '_AccessoryHook' (exmpl.: Entertainment_AccessoryHook1_Id)" & vbNewLine & vbNewLine & _
                                   "Currntly - this item move, but not display in current Menu View" & vbNewLine & _
                                   "You will see moving in Tree View on the left pannel", MsgBoxStyle.Information, "MenuEditor")

                        End If


                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Appends a new node as the last child of the node in tabViever's selected tab Tag, and adds
    ''' its tree node at the end of the selected tree node.
    ''' </summary>
    Private Sub btnM2_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM2_Add.Click

        If Not IsNothing(tabViever.SelectedTab.Tag) Then

            Dim xml_pt As XmlNode = CType(tabViever.SelectedTab.Tag, XmlNode), _
                xml_ As XmlNode = CreateElement(xml_pt, "TabID_", False, False, False)

            xml_pt.AppendChild(xml_)
            ' TabCount is read before the rebuild, so it equals the index the new last tab will
            ' have. With 3 tabs, index 3 selects the fourth.
            FillMenuTabData(tvMenu.SelectedNode, tcMenu.TabCount)

            Dim tvn_ As TreeNode = New TreeNode(xml_.Attributes("id").Value)
            tvn_.Tag = xml_
            tvn_.ImageIndex = 4
            tvn_.SelectedImageIndex = 4
            tvMenu.SelectedNode.Nodes.Add(tvn_)
            ReloadInnerXml()
            MsgBox("Item Added." & vbNewLine & "Please change and fill needed attributes", MsgBoxStyle.Information)

        End If

    End Sub

    ''' <summary>
    ''' For each tab page, removes its node from the document together with the tree node that
    ''' carries the same XmlNode. Children with no matching tab and tree node stay in place.
    ''' </summary>
    Private Sub btnM2_DelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM2_DelAll.Click

        If Not IsNothing(tabViever.SelectedTab.Tag) Then

            If MsgBox("Do you realy delete all items and subitems?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Nothing) = _
              MsgBoxResult.Yes Then

                For Each tp_ As TabPage In tcMenu.TabPages

                    If Not IsNothing(tp_.Tag) Then

                        Dim xml_ As XmlNode = CType(tp_.Tag, XmlNode)

                        ' Removing a tree node inside this loop is followed at once by Exit For,
                        ' so the changed collection is not enumerated further.
                        For Each tv_ As TreeNode In tvMenu.SelectedNode.Nodes

                            Dim xm_ As XmlNode = CType(tv_.Tag, XmlNode)

                            If xm_ Is xml_ Then
                                tv_.Remove()
                                xml_.ParentNode.RemoveChild(xml_)
                                Exit For
                            End If

                        Next

                    End If

                Next

                ' Rebuilds the tab view and passes 0 as the index once the removals are done.
                FillMenuTabData(tvMenu.SelectedNode, 0)
                ReloadInnerXml()

            End If
        End If
    End Sub

    ''' <summary>
    ''' List-view counterpart of the tab insert: a new node goes directly before the node of the
    ''' first selected list item, under the same parent.
    ''' </summary>
    Private Sub btnM3_Insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM3_Insert.Click

        If Not IsNothing(tabViever.SelectedTab.Tag) AndAlso _
           lvItems.SelectedItems.Count > 0 Then

            Dim LVI As ListViewItem = lvItems.SelectedItems(0)
            If Not IsNothing(LVI.Tag) Then


                Dim xmln As XmlNode, _
                    xmlx As XmlNode = CType(LVI.Tag, XmlNode)

                Dim xmlp As XmlNode = xmlx.ParentNode

                ' Built against the parent it is inserted into, like the tab insert, but with the
                ' "ItemID_" prefix and the first flag set to True.
                Dim xmlnLnk As XmlNode = CreateElement(xmlp, "ItemID_", True, False, False)
                xmlp.InsertBefore(xmlnLnk, xmlx)

                Dim ItmIndex As Integer = lvItems.SelectedIndices(0)
                ' The selected list index now belongs to the new node, since it took the old
                ' node's position.
                FillMenuListData(tvMenu.SelectedNode, ItmIndex)
                For Each tn_ As TreeNode In tvMenu.SelectedNode.Nodes

                    xmln = CType(tn_.Tag, XmlNode)
                    If Not IsNothing(xmln) AndAlso xmln Is xmlx Then

                        Dim tvn_ As New TreeNode(xmlnLnk.Attributes("id").Value)
                        tvn_.Tag = xmlnLnk
                        tvn_.ImageIndex = 4
                        tvn_.SelectedImageIndex = 4

                        ' The new tree node is inserted at the old node's index, which pushes the
                        ' old node one place down.
                        tvMenu.SelectedNode.Nodes.Insert(tn_.Index, tvn_)

                        Exit For

                    End If

                Next

                ReloadInnerXml()

                MsgBox("Item Inserted." & vbNewLine & "Please change and fill needed attributes", MsgBoxStyle.Information)

            End If

        End If

    End Sub
End Class
