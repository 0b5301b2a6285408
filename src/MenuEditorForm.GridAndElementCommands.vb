' Adds, inserts, moves, deletes and flags menu items by editing the XmlDocument xmld directly,
' then keeps the TreeView tvMenu and the twelve grid buttons mb1 to mb12 in step with it. Each
' grid button and each tree node holds its XmlNode in Tag, and the commands find the tree node to
' patch by comparing that Tag with the element they changed. Moves, inner-XML replacement and
' element construction detach xmld's NodeChanged, NodeInserted and NodeRemoved handlers around the
' XML edit and then fix the tree by hand. Inserts, appends, deletes and attribute edits run with
' the handlers attached. Most commands finish by calling ReloadInnerXml.
Imports System
Imports System.Xml
Imports System.IO
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.Drawing


Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the element behind the selected grid button one place down, past the next sibling
    ''' named "element", in both the document and the tree, then decides how focus is restored.
    ''' </summary>
    Private Sub btM1_Down_Click(sender As Object, e As EventArgs) Handles btM1_Down.Click
        If Not IsNothing(selectedButton_) Then
            Dim btn_set As Button = selectedButton_
            If Not IsNothing(btn_set.Tag) Then
                Dim xml_setEl As XmlNode = btn_set.Tag
                Dim xmlParent As XmlNode = xml_setEl.ParentNode

                If Not IsNothing(xmlParent) Then
                    ' The scan skips children that are not "element" nodes, such as text or
                    ' comments, so the move always lands after the next real item. If the selected
                    ' element is the last one, xnfound stays Nothing and nothing changes.
                    Dim bSearch_ As Boolean = False
                    Dim xnfound As XmlNode = Nothing
                    For Each xn As XmlNode In xmlParent.ChildNodes
                        If xn.Name.ToLower.Equals("element") Then
                            If bSearch_ Then
                                xnfound = xn
                                Exit For
                            End If
                            If xn Is xml_setEl Then
                                bSearch_ = True
                            End If
                        End If
                    Next
                    If Not IsNothing(xnfound) Then
                        ' badd_ marks that the element being passed over is one of the two kinds
                        ' the message below describes: it has replace="next", or its lowercased id
                        ' contains both hook strings after the first character. IndexOf > 0 means
                        ' a match at position 0 does not count.
                        Dim badd_ As Boolean = False
                        If Not IsNothing(xnfound.Attributes("replace")) Then
                            If xnfound.Attributes("replace").Value.ToLower.Equals("next") Then
                                badd_ = True
                            End If
                        End If
                        If xnfound.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND1) > 0 AndAlso
                            xnfound.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND2) > 0 Then
                            badd_ = True
                        End If
                        ' The button reference is kept before the grid is refilled, so focus can
                        ' be restored to the same grid position afterwards.
                        Dim savedButton As Object = selectedButton_
                        ' The document change handlers are detached while the element is
                        ' removed and reinserted, and the tree is then adjusted by
                        ' hand below. Every path that detaches them must reattach them.
                        RemoveHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                        RemoveHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                        RemoveHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

                        ' The element node itself is moved, so everything below it stays in
                        ' the document.
                        xmlParent.RemoveChild(xml_setEl)
                        ' Removing and reinserting the node keeps the same XmlNode instance, so
                        ' every Tag that points to it stays valid.
                        xmlParent.InsertAfter(xml_setEl, xnfound)

                        ' The grid is rebuilt from the selected tree node while the handlers are
                        ' still detached, and the handlers are reattached only after the trace.
                        FillMenu3x4Data(tvMenu.SelectedNode)
                        ReloadInnerXml()
                        WriteSpecialTrace("Long Operaion: Clone, Delete Old, Insert New", Color.DarkRed)

                        AddHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                        AddHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                        AddHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

                        ' The tree is patched by hand because the handlers were off during the
                        ' move. The matching tree node is found by the identity of its Tag.
                        For Each oTreeNode As Windows.Forms.TreeNode In tvMenu.SelectedNode.Nodes
                            Dim tvNodeVeElement As XmlNode = oTreeNode.Tag
                            If Not IsNothing(tvNodeVeElement) AndAlso (tvNodeVeElement Is xml_setEl) Then
                                Dim nIndex As Integer = oTreeNode.Index
                                Dim tvNewParent As Windows.Forms.TreeNode = oTreeNode.Clone
                                tvNewParent.Tag = xml_setEl
                                oTreeNode.Remove()
                                ' The index is read before the removal. For example, if the node
                                ' sat at index 2, removing it moves the following node to 2, and
                                ' inserting at 3 places the moved node just after that neighbour,
                                ' matching the XML order.
                                tvMenu.SelectedNode.Nodes.Insert(nIndex + 1, tvNewParent)
                                Exit For
                            End If
                        Next

                        ' In the normal case focus follows the moved item. Otherwise the user is
                        ' told the move shows only in the tree, and the same button is clicked
                        ' again to redraw the grid.
                        If Not badd_ Then
                            SetM1FocusAfterMove(savedButton, False)
                        Else
                            MsgBox("Menu do not display tag in 2 cases:" + vbCrLf +
                                   "1) if tag contain attribute: replace='next'" + vbCrLf +
                                   "2) if tag ID contain: '_AccessoryHook' (exmpl.: Entertainment_AccessoryHook1_Id)" + vbCrLf + vbCrLf +
                                   "Currntly - this item move, but not display in current Menu View" + vbCrLf +
                                   "You will see moving in Tree View on the left pannel",
                                   MsgBoxStyle.Information,
                                   "MenuEditor")
                            mb_Click(savedButton, Nothing)
                        End If
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Replaces the whole content of the selected tree node's element with the text box contents,
    ''' after a confirmation, then rebuilds that node's subtree from the new XML.
    ''' </summary>
    Private Sub btnSaveInnerXml_Click(sender As Object, e As EventArgs) Handles btnSaveInnerXml.Click
        If Not IsNothing(tvMenu.SelectedNode) Then
            If Not IsNothing(tvMenu.SelectedNode.Tag) Then
                If MsgBox("Do you realy set Inner Xml for selected item?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim xmlel As Xml.XmlNode = tvMenu.SelectedNode.Tag
                    ' The text is parsed apart from the document first, so a text that is not
                    ' well formed changes nothing and stays in the box to be corrected.
                    Try
                        ' The trial fragment belongs to a separate throwaway XmlDocument, so
                        ' parsing it raises no events on xmld.
                        Dim xmlCheck As Xml.XmlDocumentFragment = New Xml.XmlDocument().CreateDocumentFragment()
                        xmlCheck.InnerXml = tbInnerXml.Text
                    Catch ex As Xml.XmlException
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "MenuEditor")
                        Exit Sub
                    End Try
                    RemoveHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                    RemoveHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                    RemoveHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved
                    trSelBeforeNode = Nothing
                    ' The child tree nodes are cleared before InnerXml is replaced and are rebuilt
                    ' from the new content afterwards.
                    tvMenu.SelectedNode.Nodes.Clear()
                    xmlel.InnerXml = tbInnerXml.Text
                    AddChildNodes(tvMenu.SelectedNode)
                    ' Runs after AddChildNodes and before the handlers come back, so the detail
                    ' panel reads the rebuilt subtree and the refill is not reported as a change.
                    fillDataFromSelectedTVNode(tvMenu.SelectedNode)
                    AddHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                    AddHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                    AddHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved
                    WriteSpecialTrace("Warning!!! Operaion: insert Inner XML to node. Be carefully", Color.Red)
                Else
                    ' When the user answers No, ReloadInnerXml is called and the element is left
                    ' untouched.
                    ReloadInnerXml()
                End If

            End If
        End If
    End Sub

#Region "menu Add/Delete"
    ''' <summary>
    ''' Maps the selected grid button to its zero-based position and passes it to SetDefaultPosXml;
    ''' for example, mb5 gives 4. Nothing happens unless a button is selected and the current tab
    ''' has a Tag. A button that is not one of mb1 to mb12 matches no branch.
    ''' </summary>
    Private Sub btnM1_SetDefault_Click(sender As Object, e As EventArgs) Handles btnM1_SetDefault.Click
        If Not IsNothing(selectedButton_) Then
            If Not IsNothing(tabViever.SelectedTab.Tag) Then
                If selectedButton_ Is mb1 Then
                    SetDefaultPosXml(0)
                End If
                If selectedButton_ Is mb2 Then
                    SetDefaultPosXml(1)
                End If
                If selectedButton_ Is mb3 Then
                    SetDefaultPosXml(2)
                End If
                If selectedButton_ Is mb4 Then
                    SetDefaultPosXml(3)
                End If
                If selectedButton_ Is mb5 Then
                    SetDefaultPosXml(4)
                End If
                If selectedButton_ Is mb6 Then
                    SetDefaultPosXml(5)
                End If
                If selectedButton_ Is mb7 Then
                    SetDefaultPosXml(6)
                End If
                If selectedButton_ Is mb8 Then
                    SetDefaultPosXml(7)
                End If
                If selectedButton_ Is mb9 Then
                    SetDefaultPosXml(8)
                End If
                If selectedButton_ Is mb10 Then
                    SetDefaultPosXml(9)
                End If
                If selectedButton_ Is mb11 Then
                    SetDefaultPosXml(10)
                End If
                If selectedButton_ Is mb12 Then
                    SetDefaultPosXml(11)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates a new item just before the element of the selected grid button, adds its tree node
    ''' at the matching position, and keeps the previous button selected.
    ''' </summary>
    Private Sub btnM1_Insert_Click(sender As Object, e As EventArgs) Handles btnM1_Insert.Click
        If Not IsNothing(tabViever.SelectedTab.Tag) Then
            If Not IsNothing(selectedButton_) Then
                Dim btn_set As Button = selectedButton_
                If Not IsNothing(btn_set.Tag) Then
                    Dim savedButton As Object = selectedButton_
                    Dim xmlins As XmlNode
                    Dim xml_setEl As XmlNode = btn_set.Tag
                    Dim xmlParent As XmlNode = xml_setEl.ParentNode
                    ' CreateElement builds the element unattached and reattaches the handlers
                    ' before it returns, so this InsertBefore runs with the document handlers
                    ' active.
                    xmlins = CreateElement(xmlParent, "ButtonID_")
                    xmlParent.InsertBefore(xmlins, xml_setEl)

                    FillMenu3x4Data(tvMenu.SelectedNode)

                    For Each oTreeNode As Windows.Forms.TreeNode In tvMenu.SelectedNode.Nodes
                        Dim tvNodeVeElement As XmlNode = oTreeNode.Tag
                        If Not IsNothing(tvNodeVeElement) AndAlso (tvNodeVeElement Is xml_setEl) Then
                            Dim newtv_element As New Windows.Forms.TreeNode(xmlins.Attributes("id").Value)
                            newtv_element.Tag = xmlins
                            newtv_element.ImageIndex = 4
                            newtv_element.SelectedImageIndex = 4
                            ' Inserting at the old node's own index pushes that node down by one,
                            ' so the new tree node precedes it, as the new element does in the
                            ' XML. Image index 4 is the one used elsewhere for plain items.
                            tvMenu.SelectedNode.Nodes.Insert(oTreeNode.Index, newtv_element)
                            Exit For
                        End If
                    Next
                    ' Clicking the saved button redraws the grid, which now holds one more item,
                    ' and restores the previous selection.
                    mb_Click(savedButton, Nothing) ' MB redraw and restore previous
                    ReloadInnerXml()
                    MsgBox("Item Inserted." + vbCrLf + "Please change and fill needed attributes", MsgBoxStyle.Information)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a new, unattached "element" node owned by xmld and gives it an id unique among
    ''' xmlParent's element children; the caller must insert it. With bSpecial it gets only a link
    ''' child of type "internal" and the id exactly as given. Otherwise it gets a name label and,
    ''' unless bEmpty, icon children: two for a grid item (selected and unselected) or one "left"
    ''' icon when bListItem is set.
    ''' </summary>
    Private Function CreateElement(ByVal xmlParent As XmlNode, Optional sLeftAdd As String = "ButtonID_",
                                   Optional bListItem As Boolean = False, Optional bEmpty As Boolean = False,
                                   Optional bSpecial As Boolean = False) As XmlNode
        ' Handlers are detached while the node is built, because xmld raises change events for
        ' nodes it owns even before they are placed in the tree.
        RemoveHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
        RemoveHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
        RemoveHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved
        Dim Ret As XmlNode = xmld.CreateElement("element")
        Dim at_id As XmlAttribute = xmld.CreateAttribute("id")
        at_id.Value = sLeftAdd

        If Not bSpecial Then
            ' Looks for the lowest free number from 1 to 100. For example, with siblings
            ' ButtonID_1 and ButtonID_3 the new id is ButtonID_2; with ButtonID_1 and ButtonID_2
            ' it is ButtonID_3.
            Dim nList_ = 1
            Do
                Dim bfind_ As Boolean = False
                For Each xn As XmlNode In xmlParent.ChildNodes
                    If xn.Name.ToLower.Equals("element") Then
                        ' Every sibling named "element" is expected to carry an id attribute. The
                        ' id match is case-sensitive, while the element-name test is not.
                        If xn.Attributes("id").Value.Equals(at_id.Value + CStr(nList_)) Then
                            bfind_ = True
                        End If
                    End If
                Next
                If Not bfind_ Then
                    at_id.Value = sLeftAdd + CStr(nList_)
                    Exit Do
                End If
                nList_ += 1
                ' If all of 1 to 100 are taken, the loop ends without a number and the id stays as
                ' the bare prefix.
                If nList_ > 100 Then
                    Exit Do
                End If
            Loop
        Else
            Dim xmllink As XmlNode = xmld.CreateElement("link")
            Dim at_type As XmlAttribute = xmld.CreateAttribute("type")
            at_type.Value = "internal"
            xmllink.Attributes.Append(at_type)
            Ret.AppendChild(xmllink)
        End If


        If Not bSpecial Then
            Dim plabel As XmlNode = xmld.CreateElement("label")
            Dim at_type As XmlAttribute = xmld.CreateAttribute("type")
            at_type.Value = "name"
            plabel.Attributes.Append(at_type)
            Dim ptext As XmlNode = xmld.CreateElement("text")
            ptext.InnerXml = "- Name -"
            plabel.AppendChild(ptext)
            Ret.AppendChild(plabel)
        Else
            ' A special element is always built without icons, whatever the caller passed in
            ' bEmpty.
            bEmpty = True
        End If

        ' The id attribute is appended here, after the loop, so its final value is set before it
        ' joins the element.
        Ret.Attributes.Append(at_id)
        If Not bEmpty Then
            If Not bListItem Then
                Dim xmlIcon_sel As XmlNode = xmld.CreateElement("icon")
                Dim at_pos As XmlAttribute = xmld.CreateAttribute("pos")
                at_pos.Value = "selected"
                xmlIcon_sel.Attributes.Append(at_pos)
                Dim at_source As XmlAttribute = xmld.CreateAttribute("source")
                at_source.Value = "file"
                xmlIcon_sel.Attributes.Append(at_source)
                Dim xmlIcon_nSel As XmlNode = xmld.CreateElement("icon")
                Dim at_pos_ns As XmlAttribute = xmld.CreateAttribute("pos")
                at_pos_ns.Value = "unselected"
                xmlIcon_nSel.Attributes.Append(at_pos_ns)
                Dim at_source_ns As XmlAttribute = xmld.CreateAttribute("source")
                at_source_ns.Value = "file"
                xmlIcon_nSel.Attributes.Append(at_source_ns)
                Ret.AppendChild(xmlIcon_sel)
                Ret.AppendChild(xmlIcon_nSel)
            Else
                Dim xmlIcon As XmlNode = xmld.CreateElement("icon")
                Dim at_pos As XmlAttribute = xmld.CreateAttribute("pos")
                at_pos.Value = "left"
                xmlIcon.Attributes.Append(at_pos)
                Dim at_source As XmlAttribute = xmld.CreateAttribute("source")
                at_source.Value = "file"
                xmlIcon.Attributes.Append(at_source)
                Ret.AppendChild(xmlIcon)
            End If
        End If

        ' Handlers are reattached before the node is returned, so the caller's insertion is
        ' reported to them.
        AddHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
        AddHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
        AddHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved
        WriteSpecialTrace("Action Special: Create Element", Color.Blue)
        Return Ret
    End Function

    ''' <summary>
    ''' Appends a new numbered item at the end of the element list that the current tab's Tag points
    ''' to, adds its tree node under the selected tree node, and selects it in the grid.
    ''' </summary>
    Private Sub btnM1_Add_Click(sender As Object, e As EventArgs) Handles btnM1_Add.Click
        If Not IsNothing(tabViever.SelectedTab.Tag) Then

            Dim xmlParent As XmlNode = tabViever.SelectedTab.Tag
            Dim xmlins As XmlNode = CreateElement(xmlParent)
            ' AppendChild runs with the handlers attached, because CreateElement has already
            ' restored them.
            xmlParent.AppendChild(xmlins)

            FillMenu3x4Data(tvMenu.SelectedNode)

            Dim newtv_element As New Windows.Forms.TreeNode(xmlins.Attributes("id").Value)
            newtv_element.Tag = xmlins
            newtv_element.ImageIndex = 4
            newtv_element.SelectedImageIndex = 4
            tvMenu.SelectedNode.Nodes.Add(newtv_element)
            ReloadInnerXml()

            ' After the refill, nbtnCounter_ is matched against 1 to 12 to pick the grid button to
            ' click. If it holds any other value, no button is clicked.
            If nbtnCounter_ = 1 Then mb_Click(mb1, Nothing)
            If nbtnCounter_ = 2 Then mb_Click(mb2, Nothing)
            If nbtnCounter_ = 3 Then mb_Click(mb3, Nothing)
            If nbtnCounter_ = 4 Then mb_Click(mb4, Nothing)
            If nbtnCounter_ = 5 Then mb_Click(mb5, Nothing)
            If nbtnCounter_ = 6 Then mb_Click(mb6, Nothing)
            If nbtnCounter_ = 7 Then mb_Click(mb7, Nothing)
            If nbtnCounter_ = 8 Then mb_Click(mb8, Nothing)
            If nbtnCounter_ = 9 Then mb_Click(mb9, Nothing)
            If nbtnCounter_ = 10 Then mb_Click(mb10, Nothing)
            If nbtnCounter_ = 11 Then mb_Click(mb11, Nothing)
            If nbtnCounter_ = 12 Then mb_Click(mb12, Nothing)

            MsgBox("Item Added." + vbCrLf + "Please change and fill needed attributes", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Removes the replace attribute from the element held in this button's Tag, swaps which
    ''' replace controls are enabled, and resets the tree icon to the hook or plain image.
    ''' </summary>
    Private Sub btnDEL_EL_Replace_Click(sender As Object, e As EventArgs) Handles btnDEL_EL_Replace.Click
        Dim xmlEl As XmlNode = btnDEL_EL_Replace.Tag
        If Not IsNothing(xmlEl) Then
            Dim xmlrexml As XmlAttribute = xmlEl.Attributes("replace")
            If Not IsNothing(xmlrexml) Then
                xmlEl.Attributes.Remove(xmlrexml)
                ReloadInnerXml()
                btnAdd_EL_Replace.Enabled = True
                btnDEL_EL_Replace.Enabled = False
                cbEL_Replace.Enabled = False
                cbEL_Replace.Text = Nothing
                If Not IsNothing(tvMenu.SelectedNode) Then
                    ' The same hook test as the move command: both hook strings must appear past
                    ' the first character of the lowercased id for image 6 to be used; otherwise
                    ' plain image 4 is used.
                    If xmlEl.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND1) > 0 AndAlso
                        xmlEl.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND2) > 0 Then
                        tvMenu.SelectedNode.ImageIndex = 6
                        tvMenu.SelectedNode.SelectedImageIndex = 6
                    Else
                        tvMenu.SelectedNode.ImageIndex = 4
                        tvMenu.SelectedNode.SelectedImageIndex = 4
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds replace="next" to the element held in this button's Tag and marks its tree node with
    ''' image 5. Disabling the add button right after keeps a second replace attribute from being
    ''' added through this control.
    ''' </summary>
    Private Sub btnAdd_EL_Replace_Click(sender As Object, e As EventArgs) Handles btnAdd_EL_Replace.Click
        Dim xmlEl As XmlNode = btnAdd_EL_Replace.Tag
        If Not IsNothing(xmlEl) Then
            Dim xmlNewAtr As XmlAttribute = xmld.CreateAttribute("replace")
            xmlNewAtr.Value = "next"
            xmlEl.Attributes.Append(xmlNewAtr)
            cbEL_Replace.Text = "next"
            ReloadInnerXml()
            btnAdd_EL_Replace.Enabled = False
            btnDEL_EL_Replace.Enabled = True
            cbEL_Replace.Enabled = True
            If Not IsNothing(tvMenu.SelectedNode) Then
                tvMenu.SelectedNode.ImageIndex = 5
                tvMenu.SelectedNode.SelectedImageIndex = 5
            End If

        End If
    End Sub


    ''' <summary>
    ''' Removes one grid button's element from the document and its tree node from the selected tree
    ''' node's children. The parameter is untyped, so Tag is read late-bound.
    ''' </summary>
    Private Sub DelBtn(ByVal btn)
        If Not IsNothing(btn.Tag) Then
            Dim xmlEl As XmlNode = btn.Tag
            For Each tv_node As Windows.Forms.TreeNode In tvMenu.SelectedNode.Nodes
                Dim xtreend As XmlNode = tv_node.Tag
                If xtreend Is xmlEl Then
                    tv_node.Remove()
                    Exit For
                End If
            Next
            ' The whole element is removed, so any submenu below it goes with it. This runs with
            ' the handlers attached.
            xmlEl.ParentNode.RemoveChild(xmlEl)
            ' Clearing Tag makes a repeated call on the same button do nothing.
            btn.Tag = Nothing

        End If
    End Sub
    ''' <summary>
    ''' After one confirmation, deletes the elements bound to the twelve grid buttons. Buttons
    ''' without a Tag are skipped, and elements not bound to any button stay in the document.
    ''' </summary>
    Private Sub btnM1_DelAll_Click(sender As Object, e As EventArgs) Handles btnM1_DelAll.Click
        If Not IsNothing(tabViever.SelectedTab.Tag) Then
            If MsgBoxResult.Yes = MsgBox("Do you realy delete all items and subitems?", vbQuestion + vbYesNo) Then
                DelBtn(mb1)
                DelBtn(mb2)
                DelBtn(mb3)
                DelBtn(mb4)
                DelBtn(mb5)
                DelBtn(mb6)
                DelBtn(mb7)
                DelBtn(mb8)
                DelBtn(mb9)
                DelBtn(mb10)
                DelBtn(mb11)
                DelBtn(mb12)

                ' The grid is rebuilt afterwards because every button's Tag has just been cleared.
                FillMenu3x4Data(tvMenu.SelectedNode)
                ReloadInnerXml()
            End If
        End If
    End Sub

#End Region

#Region "Move Do Up Down Del"
    ''' <summary>
    ''' Moves the selected tree node's element one place up, before the previous sibling named
    ''' "element". A tree node must be selected.
    ''' </summary>
    Private Sub btnEl_UP_Click(sender As Object, e As EventArgs) Handles btnEl_UP.Click
        Dim xmlPrevElement As XmlNode = Nothing
        Dim xmlSel As XmlNode = tvMenu.SelectedNode.Tag
        If Not IsNothing(xmlSel) Then
            Dim xmlParent As XmlNode = xmlSel.ParentNode
            ' xmlPrevElement ends as the last element seen before the selected one. If the
            ' selected element is the first, it stays Nothing and nothing moves.
            For Each xn As XmlNode In xmlParent.ChildNodes
                If xn.Name.ToLower.Equals("element") Then
                    If xn Is xmlSel Then
                        Exit For
                    End If
                    xmlPrevElement = xn
                End If
            Next
            If Not IsNothing(xmlPrevElement) Then

                RemoveHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                RemoveHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                RemoveHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

                xmlParent.RemoveChild(xmlSel)
                xmlParent.InsertBefore(xmlSel, xmlPrevElement)

                ReloadInnerXml()
                WriteSpecialTrace("Long Operaion: Clone, Delete Old, Insert New", Color.DarkRed)

                AddHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                AddHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                AddHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

                Dim tvparent As Windows.Forms.TreeNode = tvMenu.SelectedNode.Parent
                For Each oTreeNode As Windows.Forms.TreeNode In tvparent.Nodes
                    Dim tvNodeVeElement As XmlNode = oTreeNode.Tag
                    If Not IsNothing(tvNodeVeElement) AndAlso (tvNodeVeElement Is xmlSel) Then
                        Dim nIndex As Integer = oTreeNode.Index
                        Dim tvNewParent As Windows.Forms.TreeNode = oTreeNode.Clone
                        tvNewParent.Tag = xmlSel
                        ' Selection is cleared before the old node is removed and set to the clone
                        ' afterwards, so the moved item stays selected.
                        tvMenu.SelectedNode = Nothing
                        oTreeNode.Remove()
                        ' The index is read before the removal. For example, a node at index 3 is
                        ' removed and its clone is inserted at 2, ahead of the node that was
                        ' there.
                        tvparent.Nodes.Insert(nIndex - 1, tvNewParent)
                        tvMenu.SelectedNode = tvNewParent
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the up move. xmlPrevElement here holds the next sibling element, and the selected
    ''' element is reinserted after it; nothing moves when the selected element is the last.
    ''' </summary>
    Private Sub btnEl_Down_Click(sender As Object, e As EventArgs) Handles btnEl_Down.Click
        Dim xmlPrevElement As XmlNode = Nothing
        Dim xmlSel As XmlNode = tvMenu.SelectedNode.Tag
        If Not IsNothing(xmlSel) Then
            Dim xmlParent As XmlNode = xmlSel.ParentNode
            Dim bsearch As Boolean = False
            For Each xn As XmlNode In xmlParent.ChildNodes
                If xn.Name.ToLower.Equals("element") Then
                    If bsearch Then
                        xmlPrevElement = xn
                        Exit For
                    End If
                    If xn Is xmlSel Then
                        bsearch = True

                    End If
                End If
            Next
            If Not IsNothing(xmlPrevElement) Then

                RemoveHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                RemoveHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                RemoveHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

                xmlParent.RemoveChild(xmlSel)
                xmlParent.InsertAfter(xmlSel, xmlPrevElement)

                ReloadInnerXml()
                WriteSpecialTrace("Long Operaion: Clone, Delete Old, Insert New", Color.DarkRed)

                AddHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                AddHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                AddHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

                Dim tvparent As Windows.Forms.TreeNode = tvMenu.SelectedNode.Parent
                For Each oTreeNode As Windows.Forms.TreeNode In tvparent.Nodes
                    Dim tvNodeVeElement As XmlNode = oTreeNode.Tag
                    If Not IsNothing(tvNodeVeElement) AndAlso (tvNodeVeElement Is xmlSel) Then
                        Dim nIndex As Integer = oTreeNode.Index
                        Dim tvNewParent As Windows.Forms.TreeNode = oTreeNode.Clone
                        tvNewParent.Tag = xmlSel
                        tvMenu.SelectedNode = Nothing
                        oTreeNode.Remove()
                        ' For example, a node at index 1 is removed, the former index 2 moves to
                        ' 1, and the clone is inserted at 2, just after it.
                        tvparent.Nodes.Insert(nIndex + 1, tvNewParent)
                        tvMenu.SelectedNode = tvNewParent
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected tree node's element after a confirmation, then moves the selection to a
    ''' neighbour or to the parent.
    ''' </summary>
    Private Sub btnEl_Del_Click(sender As Object, e As EventArgs) Handles btnEl_Del.Click
        If Not IsNothing(tvMenu.SelectedNode) Then
            If Not IsNothing(tvMenu.SelectedNode.Tag) Then
                Dim xmlSel As XmlNode = tvMenu.SelectedNode.Tag
                If MsgBoxResult.Yes = MsgBox("Do you realy whant delete this item?", vbQuestion + vbYesNo + vbDefaultButton1, "MenuEditor") Then
                    Dim bbreak_ As Boolean = False
                    ' Only the first child named "menu" (trimmed, any case) triggers the second
                    ' warning. Answering No there cancels the whole delete.
                    If xmlSel.HasChildNodes Then
                        For Each xnodeChaild As XmlNode In xmlSel.ChildNodes
                            If xnodeChaild.Name.Trim.ToLower.Equals("menu") Then
                                If MsgBoxResult.Yes = MsgBox("Element contain child items (Sub Menu). All subitems will be deleted." + vbCrLf +
                                                     "Do you rely whant delete item?", vbQuestion + vbYesNo + vbCritical, "MenuEditor") Then
                                    bbreak_ = False
                                    Exit For
                                Else
                                    bbreak_ = True
                                    Exit For
                                End If
                            End If
                        Next
                    End If

                    If Not bbreak_ Then
                        ' The XML node is removed while the handlers are attached, before the tree
                        ' node goes.
                        xmlSel.ParentNode.RemoveChild(xmlSel)
                        Dim tvnParent As Windows.Forms.TreeNode = tvMenu.SelectedNode.Parent
                        Dim nIndex = tvMenu.SelectedNode.Index
                        Dim tvisRemove As Windows.Forms.TreeNode
                        tvisRemove = tvMenu.SelectedNode
                        ' The tree node's parent and index are read before the node is removed.
                        ' Selection is cleared before the removal and chosen again below.
                        tvMenu.SelectedNode = Nothing
                        tvisRemove.Remove()

                        Dim tn As Windows.Forms.TreeNode = Nothing
                        ' The node that took the deleted one's index is preferred. For example,
                        ' deleting index 1 of 3 selects the former index 2. Deleting the last of 3
                        ' makes Item(2) throw, so the code falls back below.
                        Try
                            tn = tvnParent.Nodes.Item(nIndex)
                        Catch ex As Exception
                            tn = Nothing
                        End Try

                        If Not IsNothing(tn) Then
                            tvMenu.SelectedNode = tn
                            FillElementData(tvMenu.SelectedNode)
                        Else
                            ' The fallback picks the node at nIndex - 1, which is the new last
                            ' sibling. With no siblings left, the parent is selected and
                            ' FillElementData is not called.
                            If tvnParent.Nodes.Count > 0 Then
                                tvMenu.SelectedNode = tvnParent.Nodes.Item(nIndex - 1)
                                FillElementData(tvMenu.SelectedNode)
                            Else
                                tvMenu.SelectedNode = tvnParent
                            End If
                        End If

                        ReloadInnerXml()
                    End If
                End If
            End If
        End If
    End Sub
#End Region
End Class
