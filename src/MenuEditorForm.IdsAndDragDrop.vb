' Handles the menu editor form's ID edits, tree drag-and-drop, right-click context menus and
' submenu creation, keeping each tree node's Tag pointed at its XmlNode so that the tree and the
' XML document change together. Editing an ID in any ID box calls MainElementIDChange. Some boxes
' then refill the tab page or list data while m_bFillManual is false, so their own
' SelectedIndexChanged handlers ignore that refill. A drag starts in ItemDrag, DragOver decides
' for each cursor position whether a move is allowed, and DragDrop moves both the TreeNode and its
' XmlNode with the document's change handlers detached. Right-clicks on the buttons, the tab
' control or the list view go through ShowBtnContextMenu, which stores the target XmlNode on the
' layout menu items; clicking one of those items adds a new menu child to both trees.
#Region "Imports"

Imports System
Imports System.Diagnostics
Imports System.Xml
Imports System.Windows.Forms

#End Region

Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    'EL_Id
    Private Sub tbEL_Id_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbEL_Id.Validating
        ' Every ID box in this file routes its change through MainElementIDChange with itself as
        ' sender, so that method can tell which box was edited.
        MainElementIDChange(sender)
    End Sub

    'Mouse + Kbd + Tab
    Private Sub tbMenu1_ID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMenu1_ID.Validating
        MainElementIDChange(sender)
    End Sub
    Private Sub tbMenu2_ID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMenu2_ID.Validating
        MainElementIDChange(sender)
    End Sub
    Private Sub tbMenu3_ID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMenu3_ID.Validating
        MainElementIDChange(sender)
    End Sub

    'Mouse + Kbd + NoTab
    Private Sub tbMenu1_ElementId_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMenu1_ElementId.SelectedIndexChanged
        MainElementIDChange(sender)
    End Sub
    Private Sub tbMenu1_ElementId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMenu1_ElementId.Validating
        MainElementIDChange(sender)
    End Sub

    'Mouse + NoKbd + NoTab
    Private Sub tbMenu2_ElementId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMenu2_ElementId.Validating
        MainElementIDChange(sender)
        ' A non-null Tag on the combo after the ID change triggers a refill of the current tab
        ' page from the selected tree node, using the tab control's selected index.
        If Not IsNothing(tbMenu2_ElementId.Tag) Then
            ' The flag stays false while FillMenuTabData runs, so the SelectedIndexChanged
            ' handlers that test it ignore selection changes made by the refill.
            Me.m_bFillManual = False
            Dim indx As Integer = Me.tcMenu.SelectedIndex
            FillMenuTabData(tvMenu.SelectedNode, indx)
            Me.m_bFillManual = True
        End If
    End Sub
    Private Sub tbMenu2_ElementId_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMenu2_ElementId.SelectedIndexChanged
        ' Only user-driven changes are handled; while a refill has cleared the flag, this handler
        ' does nothing and cannot re-enter itself.
        If Me.m_bFillManual Then

            MainElementIDChange(sender)

            If Not IsNothing(tbMenu2_ElementId.Tag) Then

                Me.m_bFillManual = False
                Dim indx As Integer = Me.tcMenu.SelectedIndex
                FillMenuTabData(tvMenu.SelectedNode, indx)
                Me.m_bFillManual = True

                ' Focus goes back to the combo after the refill so the user can keep choosing from
                ' it.
                tbMenu2_ElementId.Focus()
            End If

        End If
    End Sub

    'Mouse + NoKbd + NoTab
    Private Sub tbMenu3_ElementId_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMenu3_ElementId.SelectedIndexChanged
        If Me.m_bFillManual Then

            MainElementIDChange(sender)

            If Not IsNothing(tbMenu3_ElementId.Tag) Then

                Me.m_bFillManual = False
                ' The refill uses the first selected list view item, so at least one item must be
                ' selected here; otherwise SelectedIndices(0) has no entry to return.
                Dim IndexSelected As Integer = Me.lvItems.SelectedIndices(0)
                FillMenuListData(tvMenu.SelectedNode, IndexSelected)
                Me.m_bFillManual = True

                tbMenu3_ElementId.Focus()
            End If

        End If
    End Sub
    Private Sub tbMenu3_ElementId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMenu3_ElementId.Validating
        MainElementIDChange(sender)
        If Not IsNothing(tbMenu3_ElementId.Tag) Then
            Me.m_bFillManual = False
            ' Same refill as in the SelectedIndexChanged handler, again reading the first selected
            ' list item, but it is not gated by m_bFillManual because validation comes from
            ' leaving the box.
            Dim IndexSelected As Integer = Me.lvItems.SelectedIndices(0)
            FillMenuListData(tvMenu.SelectedNode, IndexSelected)
            Me.m_bFillManual = True
        End If
    End Sub

#Region "DragDrop for TreeView"

    ''' <summary>
    ''' On entry, the handler accepts whatever effect the drag source allows; DragOver then narrows
    ''' the effect for each position.
    ''' </summary>
    Private Sub tvMenu_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvMenu.DragEnter

        Dim node As System.Windows.Forms.TreeNode = e.Data.GetData(GetType(TreeNode))
        Dim p As New Point(e.X, e.Y)
        Dim p2 As Point = tvMenu.PointToClient(p)
        Dim nodeUnder As TreeNode = tvMenu.GetNodeAt(p2)
        e.Effect = e.AllowedEffect

    End Sub

    Private Sub tvMenu_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvMenu.DragLeave

    End Sub

    ''' <summary>
    ''' Runs repeatedly during a drag: it selects and expands the node under the cursor, moves the
    ''' drag image, and then applies the rules below in order, refusing the drop at the first one
    ''' that fails.
    ''' </summary>
    Private Sub tvMenu_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvMenu.DragOver

        Dim p As New System.Drawing.Point(e.X, e.Y)
        Dim p2 As Point = tvMenu.PointToClient(p)
        Dim nodeUnder As TreeNode = tvMenu.GetNodeAt(p2)

        Dim nodeDragged As TreeNode = e.Data.GetData(GetType(System.Windows.Forms.TreeNode))

        ' Selecting and expanding the hovered node lets the user open collapsed branches and reach
        ' nested targets while dragging.
        tvMenu.SelectedNode = nodeUnder
        If nodeUnder IsNot Nothing Then nodeUnder.Expand()

        ' The drag image is repositioned on every DragOver call, in screen coordinates, before any
        ' rule can return early.
        DragHelper.ImageList_DragMove(e.X, e.Y)
        DragHelper.ImageList_DragShowNolock(True)

        'No node under the cursor
        If nodeUnder Is Nothing Then
            e.Effect = DragDropEffects.None
            Return
        End If

        'Disable Self Drop
        If nodeDragged Is nodeUnder Then
            e.Effect = DragDropEffects.None
            Return
        End If

        'Disable loops (drop parent to child)
        If ContainsNode(nodeDragged, nodeUnder) Then
            e.Effect = DragDropEffects.None
            Return
        End If

        'Disable drop on Parent
        If nodeDragged.Parent Is nodeUnder Then
            e.Effect = DragDropEffects.None
            Return
        End If

        'Disable drop element into title
        If CType(nodeDragged.Tag, XmlNode).Name.ToLower.Equals("element") AndAlso CType(nodeUnder.Tag, XmlNode).Name.ToLower.Equals("menu") Then
            e.Effect = DragDropEffects.None
            Return
        End If

        'Disable drop Menu to Menu
        If CType(nodeDragged.Tag, XmlNode).Name.ToLower.Equals("menu") AndAlso CType(nodeUnder.Tag, XmlNode).Name.ToLower.Equals("menu") Then
            e.Effect = DragDropEffects.None
            Return
        End If

        'Disable menu into menu

        Dim bNodeUnderContainMenu As Boolean = False
        ' The hovered node's XML must carry an id attribute; the value is searched for both
        ' accessory-hook substrings.
        Dim xNode As XmlNode = nodeUnder.Tag
        Dim sCheckID As String = xNode.Attributes("id").Value
        Dim FIND1 As String = STR_ACCESSORY_HOOK_FIND1
        Dim FIND2 As String = STR_ACCESSORY_HOOK_FIND2

        ' A match counts only when IndexOf is greater than zero, so a substring found at the very
        ' first character does not mark the node. When both substrings are found, the node is
        ' treated as already holding a menu even without children.
        If sCheckID.ToLower.IndexOf(FIND1) > 0 AndAlso sCheckID.ToLower.IndexOf(FIND2) > 0 Then
            bNodeUnderContainMenu = True 'Special 
        Else
            ' Otherwise, the node counts as holding a menu if any direct child is a menu or an
            ' element; other child types, such as link, do not count.
            For Each xNodeChild As XmlNode In xNode.ChildNodes
                If xNodeChild.Name.ToLower.Equals("menu") OrElse xNodeChild.Name.ToLower.Equals("element") Then
                    bNodeUnderContainMenu = True
                    Exit For
                End If
            Next
        End If

        ' A dragged menu may only land on a node that holds nothing yet. Dragged elements skip
        ' this rule.
        If CType(nodeDragged.Tag, XmlNode).Name.ToLower.Equals("menu") AndAlso bNodeUnderContainMenu Then
            e.Effect = DragDropEffects.None
            Return
        End If

        'Disable drop into same menu with same Name of elementID


        Dim bDropInToEqualMenuItemOnTheSameLevel As Boolean = False

        ' The duplicate-id check and the final Move effect apply only when both the target and the
        ' dragged node have tree parents.
        If Not IsNothing(nodeUnder.Parent) AndAlso Not IsNothing(nodeDragged.Parent) Then

            'Exclude drop into different "leveled" menus
            If (nodeUnder.Parent Is nodeDragged.Parent) Then
                'Do not block same level drag&drop
            Else

                ' When the parents differ, the dragged id is compared, lowercased and trimmed,
                ' with the ids of the target's menu and element siblings. For example, dragging
                ' "News " next to a sibling whose id is "news" is refused.
                Dim xNodeParent As XmlNode = nodeUnder.Parent.Tag
                Dim xNodeDragged As XmlNode = nodeDragged.Tag
                Dim sName As String = xNodeDragged.Attributes("id").Value
                sName = sName.ToLower.Trim
                For Each xChildNode As XmlNode In xNodeParent.ChildNodes
                    If xChildNode.Name.ToLower.Equals("menu") OrElse xChildNode.Name.ToLower.Equals("element") Then
                        Dim sCheckName As String = xChildNode.Attributes("id").Value
                        sCheckName = sCheckName.ToLower.Trim
                        If sName.Equals(sCheckName) Then
                            bDropInToEqualMenuItemOnTheSameLevel = True
                            Exit For
                        End If
                    End If
                Next

            End If


            ' Move is the only effect DragDrop acts on, so this is the single place in DragOver
            ' that permits a real move.
            If bDropInToEqualMenuItemOnTheSameLevel Then
                e.Effect = DragDropEffects.None
                Return
            Else
                e.Effect = DragDropEffects.Move
            End If
        End If

    End Sub


    ''' <summary>
    ''' Walks up from node2 one parent at a time and returns True if node1 is a proper ancestor. For
    ''' the chain A&gt;B&gt;C, ContainsNode(A, C) tests B, then recurses with B and finds A. A root
    ''' node2 gives False, and node2 equal to node1 is not itself a match.
    ''' </summary>
    Private Function ContainsNode(ByVal node1 As TreeNode, ByVal node2 As TreeNode) As Boolean

        'Check the parent node of the second node. 
        If (node2.Parent Is Nothing) Then Return False

        'If the parent node is the same as the first node then 
        'we have a match. 
        If (node2.Parent.Equals(node1)) Then Return True

        'Otherwise, recursively check up the tree. 
        Return ContainsNode(node1, node2.Parent)

    End Function

    ''' <summary>
    ''' Applies the move DragOver allowed, changing the TreeNode and the XmlNode in the same way so
    ''' they stay in step.
    ''' </summary>
    Private Sub tvMenu_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvMenu.DragDrop

        Dim dropPoint As New System.Drawing.Point(e.X, e.Y)
        Dim targetPoint As Point = tvMenu.PointToClient(dropPoint)
        Dim nodeTarget As TreeNode = tvMenu.GetNodeAt(targetPoint)

        Dim nodeDragged As TreeNode = e.Data.GetData(GetType(System.Windows.Forms.TreeNode))

        ' The self-drop and ancestor guards are repeated at drop time before anything is moved.
        If nodeDragged.Equals(nodeTarget) OrElse ContainsNode(nodeDragged, nodeTarget) Then
            Exit Sub
        End If

        If (e.Effect = DragDropEffects.Move) Then

            ' Both the target and the dragged node need tree parents whose Tags hold the parent
            ' XmlNodes; DragOver only grants Move in that case.
            Dim xnodeDragged As System.Xml.XmlNode = nodeDragged.Tag
            Dim xnodeTarget As System.Xml.XmlNode = nodeTarget.Tag
            Dim xnodeTargetParent As System.Xml.XmlNode = nodeTarget.Parent.Tag
            Dim xnodeDraggedParent As System.Xml.XmlNode = nodeDragged.Parent.Tag


            'Do Remove handlers
            RemoveHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
            ' With all three handlers detached, the document's change handlers do not run for the
            ' removes and inserts below; they are attached again only after ReloadInnerXml.
            RemoveHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
            RemoveHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved


            ' An element becomes a sibling of the target, taking the target's position, while a
            ' menu (the else branch) becomes the target's last child.
            If (CType(nodeDragged.Tag, XmlNode).Name.ToLower.Equals("element")) Then

                ' Both indices are read before Remove, because removing the dragged node shifts
                ' the positions of later siblings in the same parent.
                Dim indexDest As Integer = nodeTarget.Index
                Dim indexSrc As Integer = nodeDragged.Index

                nodeDragged.Remove()
                nodeTarget.Parent.Nodes.Insert(indexDest, nodeDragged)

                ' The XML node itself is moved, so the tags below it stay in the document.
                xnodeDraggedParent.RemoveChild(xnodeDragged)

                'Insert VS InsertAfter
                If indexSrc < indexDest Then
                    ' Same parent and moving down, for example from 1 to 3: after the removal the
                    ' target sits at 2 and the tree insert at 3 lands after it, so the XML uses
                    ' InsertAfter to match.
                    If (xnodeDraggedParent Is xnodeTargetParent) Then
                        xnodeTargetParent.InsertAfter(xnodeDragged, xnodeTarget)
                    Else
                        ' With different parents, the indices belong to different lists and the
                        ' target does not shift, so the tree insert at its index lands before it,
                        ' matching InsertBefore.
                        xnodeTargetParent.InsertBefore(xnodeDragged, xnodeTarget)
                    End If
                Else
                    ' Moving up, for example from 3 to 1, the tree insert at 1 puts the dragged
                    ' node before the target, so the XML does the same.
                    xnodeTargetParent.InsertBefore(xnodeDragged, xnodeTarget)
                End If

                nodeDragged.Tag = xnodeDragged 'IMPORTANT

            Else

                ' The menu is appended as the target's last child in both the tree and the XML.
                nodeDragged.Remove()
                nodeTarget.Nodes.Add(nodeDragged)

                xnodeDraggedParent.RemoveChild(xnodeDragged)
                xnodeTarget.AppendChild(xnodeDragged)
                nodeDragged.Tag = xnodeDragged 'IMPORTANT

                'Warning about Link
                For Each xNodeChild As XmlNode In xnodeTarget.ChildNodes
                    If xNodeChild.Name.ToLower.Equals("link") Then
                        MsgBox("Warning!" & vbNewLine & vbNewLine & "Node '" & xnodeTarget.Attributes("id").Value & "' now has Link" & vbNewLine & "Please remove it, because now item contain Menu", MsgBoxStyle.Exclamation, "MenuEditor")
                        Exit For
                    End If
                Next

            End If

            ' The moved node is selected before the reload so the editor shows it afterwards.
            tvMenu.SelectedNode = nodeDragged
            ReloadInnerXml()
            WriteSpecialTrace("Long Operaion: Clone, Delete Old, Insert New", Color.DarkRed)

            'Restore Handlers
            AddHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
            AddHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
            AddHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

        ElseIf (e.Effect = DragDropEffects.Copy) Then
        End If

        ' The target is expanded for every effect so the moved node stays visible.
        nodeTarget.Expand()

    End Sub

    ''' <summary>
    ''' Builds a one-image drag bitmap from the node's icon and text, then starts a Move drag with
    ''' the tree node as the payload.
    ''' </summary>
    Private Sub tvMenu_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles tvMenu.ItemDrag

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' The width is the label width plus the tree indent, capped at 255. For example, 300 +
            ' 19 = 319 is cut to 255, and the height equals the node's bounds height.
            Dim iWidth As Integer = e.Item.Bounds.Size.Width + tvMenu.Indent
            If iWidth > 255 Then iWidth = 255
            imageListDrag.Images.Clear()
            imageListDrag.ImageSize = New Size(iWidth, e.Item.Bounds.Height)

            Dim bmp As New Bitmap(iWidth, e.Item.Bounds.Height)
            Dim gr As Graphics = Graphics.FromImage(bmp)
            ' The icon is drawn at the left edge and the text starts one indent to the right, so
            ' the node's ImageIndex must be valid in tvMenu.ImageList.
            gr.DrawImage(tvMenu.ImageList.Images(e.Item.ImageIndex), 0, 0)
            gr.DrawString(e.Item.Text, tvMenu.Font, Brushes.Black, tvMenu.Indent, 1)
            gr.Dispose()
            imageListDrag.Images.Add(bmp)

            ' The image list handle is passed with image index 0 and offsets of -15 and -25.
            DragHelper.ImageList_BeginDrag(imageListDrag.Handle, 0, -15, -25)
            ' DoDragDrop blocks until the drop or cancel completes, so ImageList_EndDrag runs only
            ' after the drag is over.
            DoDragDrop(e.Item, DragDropEffects.Move)
            DragHelper.ImageList_EndDrag()

        End If

    End Sub

#End Region

    Private Sub lnkCustMenu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCustMenu.LinkClicked
        'Cust Menu
        Dim psi As New ProcessStartInfo("http://menus.example/content/content.php?content.5")
        ' On Unix, the address is handed to xdg-open as its argument so the desktop's default
        ' handler opens it.
        If Environment.OSVersion.Platform = PlatformID.Unix Then psi = New ProcessStartInfo("xdg-open", psi.FileName)
        Process.Start(psi)
    End Sub

    ''' <summary>
    ''' Stores the target XmlNode on the context menu and on every layout item, because the Click
    ''' handlers read the node back from the item's Tag.
    ''' </summary>
    Private Sub SetContextMenuTag(ByVal xmNode As XmlNode, Optional ByVal bTabMode As Boolean = False)

        cmsBtnMenu.Tag = xmNode 'ON cmsBtnMenu (BtnContexMenu)

        ' In tab mode, the five desktop layouts and TabMenu are disabled; the four row layouts
        ' keep whatever Enabled state they already had.
        Me.DesktopTopMenuGFX2ToolStripMenuItem1.Enabled = Not bTabMode
        Me.DesktopSmallToolStripMenuItem1.Enabled = Not bTabMode
        Me.DesktopMediumToolStripMenuItem1.Enabled = Not bTabMode
        Me.DesktopFullScreenToolStripMenuItem1.Enabled = Not bTabMode
        Me.DesktopLargeToolStripMenuItem1.Enabled = Not bTabMode

        Me.TabMenuToolStripMenuItem1.Enabled = Not bTabMode

        Me.DesktopTopMenuGFX2ToolStripMenuItem1.Tag = xmNode
        Me.DesktopSmallToolStripMenuItem1.Tag = xmNode
        Me.DesktopMediumToolStripMenuItem1.Tag = xmNode
        Me.DesktopFullScreenToolStripMenuItem1.Tag = xmNode
        Me.DesktopLargeToolStripMenuItem1.Tag = xmNode

        Me.TabMenuToolStripMenuItem1.Tag = xmNode
        Me.SingleRowToolStripMenuItem1.Tag = xmNode
        Me.TwoRowToolStripMenuItem1.Tag = xmNode
        Me.TwoRowLargeToolStripMenuItem1.Tag = xmNode
        Me.TwoRowHighlightToolStripMenuItem1.Tag = xmNode

    End Sub

    ''' <summary>
    ''' Works out which object was right-clicked, attaches the shared context menu to it, and tags
    ''' the menu with that object's XmlNode; objects without a Tag get their context menu removed
    ''' instead.
    ''' </summary>
    Private Sub ShowBtnContextMenu(ByVal btn As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim oBtn As Object = btn
            Dim strType As String
            ' Control kinds are recognized by exact type name, compared in lowercase, so a
            ' subclass with a different name is treated as neither button, tab control nor list
            ' view.
            Dim myType As Type = btn.GetType()
            strType = myType.Name

            Dim bButton As Boolean = False
            Dim bTabControl As Boolean = False
            Dim bListView As Boolean = False

            If strType.ToLower.Equals("button") Then
                bButton = True
            End If
            If strType.ToLower.Equals("tabcontrol") Then
                bTabControl = True
                oBtn = tcMenu.SelectedTab
            End If
            If strType.ToLower.Equals("listview") Then
                bListView = True
                oBtn = lvItems.GetItemAt(e.X, e.Y)
            End If


            ' For the tab control the object is the selected tab, and for the list view it is the
            ' item under the cursor, which may be Nothing when empty space is clicked.
            If Not IsNothing(oBtn) AndAlso Not IsNothing(oBtn.Tag) Then

                If bListView Then
                    ' The strip goes on the list view because a ListViewItem has no
                    ' ContextMenuStrip of its own.
                    lvItems.ContextMenuStrip = cmsBtnMenu
                Else
                    oBtn.ContextMenuStrip = cmsBtnMenu
                End If

                If bButton Then
                    ' A right-clicked button is also clicked first so the editor switches to it
                    ' before the menu appears.
                    mb_Click(oBtn, Nothing)
                End If
                If bTabControl Then
                    tcMenu.SelectedTab = oBtn
                End If
                If bListView Then
                    oBtn.Selected = True 'ListViewItemObj only
                End If

                Dim xmNode As XmlNode = oBtn.Tag
                SetContextMenuTag(xmNode, bTabControl)

                Dim bHasChild As Boolean = False
                ' The whole menu is disabled when the node already has a menu or element child, so
                ' a second submenu cannot be created under it.
                For Each xmChild As XmlNode In xmNode.ChildNodes
                    If xmChild.Name.ToLower.Equals("menu") OrElse xmChild.Name.ToLower.Equals("element") Then
                        bHasChild = True
                        Exit For
                    End If
                Next
                If bHasChild Then
                    cmsBtnMenu.Enabled = False
                Else
                    cmsBtnMenu.Enabled = True
                End If

                If bTabControl Then
                    ' For the tab control, the menu is shown explicitly at the click point and
                    ' then detached from the tab, so later right-clicks start fresh.
                    Me.tcMenu.SelectedTab.ContextMenuStrip.Show(Me.tcMenu, New Point(e.X, e.Y))
                    Me.tcMenu.SelectedTab.ContextMenuStrip = Nothing
                End If
            Else
                ' When no tagged object was hit, the strip is removed so no stale menu appears.
                If bListView Then
                    lvItems.ContextMenuStrip = Nothing
                ElseIf Not IsNothing(oBtn) Then
                    oBtn.ContextMenuStrip = Nothing
                End If
            End If


        End If
    End Sub
    ''' <summary>
    ''' All twelve menu buttons share this one handler.
    ''' </summary>
    Private Sub mb1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles mb1.MouseDown, mb2.MouseDown, mb3.MouseDown, mb4.MouseDown, mb5.MouseDown, mb6.MouseDown, _
     mb7.MouseDown, mb8.MouseDown, mb9.MouseDown, mb10.MouseDown, mb11.MouseDown, mb12.MouseDown
        ShowBtnContextMenu(sender, e)
    End Sub
    Private Sub tcMenu_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tcMenu.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Packs the point with Y in the high 16 bits and X in the low 16 bits. For example,
            ' X=10 and Y=20 give 20*65536+10 = 1310730.
            Dim lParam As Integer = e.Y * 65536 + e.X
            ' Two messages with the packed point are sent to the tab control before the shared
            ' handler runs, which reads the tab control's SelectedTab.
            SendMessage(tcMenu.Handle, &H201, 1, lParam)
            SendMessage(tcMenu.Handle, &H202, 1, lParam)
            ShowBtnContextMenu(sender, e)
        End If
    End Sub
    Private Sub lvItems_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvItems.MouseDown
        ShowBtnContextMenu(sender, e)
    End Sub

    ''' <summary>
    ''' Maps a layout name, compared case-insensitively, to an icon index: the desktop layouts to 1,
    ''' tabmenu to 2 and the row layouts to 3. Any other text leaves the indices unchanged.
    ''' </summary>
    Private Sub SetImageIndexDependText(ByVal tvi As TreeNode, ByVal str As String)
        If str.ToLower.Equals("desktoptopmenugfx2") Then
            tvi.ImageIndex = 1
            tvi.SelectedImageIndex = 1
        End If
        If str.ToLower.Equals("desktopfullscreen") Then
            tvi.ImageIndex = 1
            tvi.SelectedImageIndex = 1
        End If
        If str.ToLower.Equals("desktopsmall") Then
            tvi.ImageIndex = 1
            tvi.SelectedImageIndex = 1
        End If
        If str.ToLower.Equals("desktopmedium") Then
            tvi.ImageIndex = 1
            tvi.SelectedImageIndex = 1
        End If
        If str.ToLower.Equals("desktoplarge") Then
            tvi.ImageIndex = 1
            tvi.SelectedImageIndex = 1
        End If
        If str.ToLower.Equals("tabmenu") Then
            tvi.ImageIndex = 2
            tvi.SelectedImageIndex = 2
        End If

        If str.ToLower.Equals("singlerow") Then
            tvi.ImageIndex = 3
            tvi.SelectedImageIndex = 3
        End If
        If str.ToLower.Equals("tworow") Then
            tvi.ImageIndex = 3
            tvi.SelectedImageIndex = 3
        End If
        If str.ToLower.Equals("tworowlarge") Then
            tvi.ImageIndex = 3
            tvi.SelectedImageIndex = 3
        End If
        If str.ToLower.Equals("tworowhighlight") Then
            tvi.ImageIndex = 3
            tvi.SelectedImageIndex = 3
        End If
    End Sub

    ''' <summary>
    ''' Adds a new menu element, with a matching tree node, under the XmlNode chosen from the
    ''' context menu. Both are appended as the last child, and the XML id equals the tree text.
    ''' </summary>
    Private Sub CreateSubMenuForToolStripMenu(ByVal sender As Object, Optional ByVal bInTreeView As Boolean = False)

        Dim oBtnD As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim xmNode As XmlNode = oBtnD.Tag
        ' In tree mode, the target is the selected tree node's own XML, so its siblings are
        ' searched below; otherwise the target comes from the item's Tag and the selected node's
        ' children are searched.
        If bInTreeView Then
            xmNode = CType(tvMenu.SelectedNode.Tag, XmlNode)
        End If


        If Not IsNothing(xmNode) Then

            'Warning about Link
            Dim bShowLinkWarning As Boolean = False
            For Each xNodeChild As XmlNode In xmNode.ChildNodes
                If xNodeChild.Name.ToLower.Equals("link") Then
                    bShowLinkWarning = True
                    Exit For
                End If
            Next

            Dim tviParent As TreeNode = Nothing
            If bInTreeView Then
                tviParent = Me.tvMenu.SelectedNode.Parent
            Else
                tviParent = Me.tvMenu.SelectedNode
            End If

            ' Nothing is created when the search parent is Nothing, for example a top-level node
            ' in tree mode, or when no child's Tag is the same XmlNode.
            If Not IsNothing(tviParent) Then

                For Each tviComp As TreeNode In tviParent.Nodes
                    If Not IsNothing(tviComp.Tag) Then

                        Dim xNode As System.Xml.XmlNode = CType(tviComp.Tag, XmlNode)
                        ' The match is by reference, so only the exact XmlNode instance stored in
                        ' the Tag qualifies.
                        If xNode Is xmNode Then

                            'Menu + TVItem
                            Dim strText As String = "Menu_" & oBtnD.AccessibleDescription
                            Dim tviAdd As TreeNode = tviComp.Nodes.Add(strText)
                            SetImageIndexDependText(tviAdd, oBtnD.Text)

                            Dim new_menu_xml As XmlNode = xmld.CreateElement("menu")

                            Dim xmlAttrID As XmlAttribute = xmld.CreateAttribute("id")
                            xmlAttrID.Value = strText
                            Dim xmlAttrLayout As XmlAttribute = xmld.CreateAttribute("layout")
                            xmlAttrLayout.Value = oBtnD.Text

                            new_menu_xml.Attributes.Append(xmlAttrID)
                            new_menu_xml.Attributes.Append(xmlAttrLayout)
                            ' The new XmlNode is stored on the new tree node's Tag so later edits
                            ' and drags reach the same element.
                            xmNode.AppendChild(new_menu_xml)

                            tviAdd.Tag = new_menu_xml

                            If bShowLinkWarning Then
                                MsgBox("Warning!" & vbNewLine & vbNewLine & "Current Item Contain - Link" & vbNewLine & "Please delete it", MsgBoxStyle.Exclamation, "MenuEditor")
                            End If

                            tvMenu.SelectedNode = tviAdd 'Trigger reloading
                            MsgBox("SubMenu Created" & vbNewLine & vbNewLine & "Change ID if needed, and add Items for it", MsgBoxStyle.Information, "MenuEditor")
                            ReloadInnerXml()
                            Exit For
                        End If
                    End If
                Next
            End If

        End If
    End Sub


    ''' <summary>
    ''' Each layout item passes itself as sender so its Tag, Text and AccessibleDescription choose
    ''' the target and the new menu's values.
    ''' </summary>
    Private Sub DesktopTopMenuGFX2ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesktopTopMenuGFX2ToolStripMenuItem1.Click
        CreateSubMenuForToolStripMenu(sender, False)
    End Sub

    Private Sub DesktopSmallToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesktopSmallToolStripMenuItem1.Click
        CreateSubMenuForToolStripMenu(sender, False)
    End Sub

    Private Sub DesktopMediumToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesktopMediumToolStripMenuItem1.Click
        CreateSubMenuForToolStripMenu(sender, False)
    End Sub

    Private Sub DesktopFullScreenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesktopFullScreenToolStripMenuItem1.Click
        CreateSubMenuForToolStripMenu(sender, False)
    End Sub

    Private Sub DesktopLargeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesktopLargeToolStripMenuItem1.Click
        CreateSubMenuForToolStripMenu(sender, False)
    End Sub

    Private Sub TabMenuToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabMenuToolStripMenuItem1.Click
        CreateSubMenuForToolStripMenu(sender, False)
    End Sub

    Private Sub SingleRowToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleRowToolStripMenuItem1.Click
        CreateSubMenuForToolStripMenu(sender, False)
    End Sub

    Private Sub TwoRowToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwoRowToolStripMenuItem1.Click
        CreateSubMenuForToolStripMenu(sender, False)
    End Sub

    Private Sub TwoRowLargeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwoRowLargeToolStripMenuItem1.Click
        CreateSubMenuForToolStripMenu(sender, False)
    End Sub

    Private Sub TwoRowHighlightToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwoRowHighlightToolStripMenuItem1.Click
        CreateSubMenuForToolStripMenu(sender, False)
    End Sub

    ''' <summary>
    ''' A label edit is allowed only for a tagged node that has a tree parent and whose selected
    ''' node's id does not contain the first accessory-hook substring; top-level nodes are never
    ''' renamed.
    ''' </summary>
    Private Sub tvMenu_BeforeLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles tvMenu.BeforeLabelEdit

        Dim bDisableRenameTitle As Boolean = False

        If Not IsNothing(e.Node) Then
            If Not IsNothing(e.Node.Tag) Then
                If Not IsNothing(e.Node.Parent) Then
                    bDisableRenameTitle = True
                End If
            End If
        End If

        If bDisableRenameTitle Then
            If Not IsNothing(tvMenu.SelectedNode.Tag) Then
                Dim xmSelNode As XmlNode = tvMenu.SelectedNode.Tag
                Dim idtitle As String = Nothing
                ' A missing id attribute throws when Value is read, and the catch then refuses the
                ' edit.
                Try
                    idtitle = xmSelNode.Attributes("id").Value
                Catch ex As Exception
                    idtitle = Nothing
                    bDisableRenameTitle = False
                End Try
                If Not IsNothing(idtitle) Then
                    Dim FIND1 As String = STR_ACCESSORY_HOOK_FIND1
                    ' Here any match counts, including one at index 0.
                    If idtitle.ToLower.IndexOf(FIND1) >= 0 Then
                        bDisableRenameTitle = False
                    End If
                End If
            End If
        End If

        ' CancelEdit is the inverse of the flag: False lets the edit go ahead, and True blocks it.
        If bDisableRenameTitle Then
            e.CancelEdit = False
        Else
            e.CancelEdit = True
        End If

    End Sub

End Class
