' Adds and removes label, icon and link child elements in the XML menu document held in xmld, and
' keeps a group of form controls in step with each change. Each group of controls shares one XML
' node through the Tag property. The Add button's Tag holds the parent element. After an add, the
' Delete button and the editing controls all hold the new child node. CreateIconNode places each
' icon in a fixed order among its siblings, and every add or delete ends with ReloadInnerXml. Some
' icon handlers then refill the menu tab or list with m_bFillManual set to False, restoring the
' user's selection afterwards.
Imports System.Xml

Partial Public Class MenuEditorForm
  Inherits System.Windows.Forms.Form

#Region " CreateIconNode "
  ''' <summary>
  ''' Builds an icon element whose pos attribute is the given type and whose source attribute is
  ''' "file", inserts it into xNode and returns it. Icons are kept in the order selected,
  ''' unselected, shortcut, left, right after the label: each type goes after the nearest earlier
  ''' type that already exists, and otherwise after the label or, with no label, at the front.
  ''' Example: with children label, icon(selected), link, adding "shortcut" finds no unselected icon
  ''' and goes after the selected one, giving label, icon(selected), icon(shortcut), link.
  ''' </summary>
  Private Function CreateIconNode(ByVal xNode As XmlNode, ByVal type As String) As XmlNode
    ' The element is created from xmld, the document being edited, so it can be inserted into
    ' xNode, which belongs to that same document.
    Dim icNode As XmlElement = xmld.CreateElement("icon")
    ''---pos
    Dim pos As XmlAttribute = xmld.CreateAttribute("pos")
    pos.Value = type
    icNode.Attributes.Append(pos)
    ''---source
    Dim src As XmlAttribute = xmld.CreateAttribute("source")
    src.Value = "file"
    icNode.Attributes.Append(src)

    ''---------------------find 'name' label node
    Dim labeled As XmlNode = Nothing
    ' The loop does not stop at the first match, so with several label children labeled ends up as
    ' the last one, and icons are anchored after it.
    For Each nod As XmlNode In xNode.ChildNodes
      If nod.Name.ToLower.Equals("label") Then
        labeled = nod
      End If
    Next
    If Not IsNothing(labeled) Then
      ' The type comparisons ignore case, but the pos attribute keeps the value exactly as passed
      ' in. A type matching none of the five values leaves icNode created but not attached to
      ' xNode, though it is still returned.
      If type.ToLower.Equals("selected") Then
        xNode.InsertAfter(icNode, labeled)
      End If
      If type.ToLower.Equals("unselected") Then
        Dim isSel As Boolean = False
        For Each nod As XmlNode In xNode.ChildNodes
          If nod.Name.ToLower.Equals("icon") Then
            ' Every icon child already in xNode must carry a pos attribute; reading Value from a
            ' missing one throws a NullReferenceException here and in each similar search below.
            If nod.Attributes("pos").Value.ToLower.Equals("selected") Then
              isSel = True
              ' Exit For keeps the placement at the first selected icon. InsertAfter moves a node
              ' that is already in the tree, so a later selected icon would otherwise pull icNode
              ' after itself.
              xNode.InsertAfter(icNode, nod)
              Exit For
            End If
          End If
        Next
        If isSel = False Then
          xNode.InsertAfter(icNode, labeled)
        End If
      End If
      ' Shortcut tries unselected first, then selected, then the label, so it lands after the
      ' later-ranked of the two earlier icon kinds that is present.
      If type.ToLower.Equals("shortcut") Then
        Dim isUnsel As Boolean = False
        For Each nod As XmlNode In xNode.ChildNodes
          If nod.Name.ToLower.Equals("icon") Then
            If nod.Attributes("pos").Value.ToLower.Equals("unselected") Then
              isUnsel = True
              xNode.InsertAfter(icNode, nod)
              Exit For
            End If
          End If
        Next
        If isUnsel = False Then
          Dim isSel As Boolean = False
          For Each nod As XmlNode In xNode.ChildNodes
            If nod.Name.ToLower.Equals("icon") Then
              If nod.Attributes("pos").Value.ToLower.Equals("selected") Then
                isSel = True
                xNode.InsertAfter(icNode, nod)
                Exit For
              End If
            End If
          Next
          If isSel = False Then
            xNode.InsertAfter(icNode, labeled)
          End If
        End If
      End If
      ''--for menu3
      If type.ToLower.Equals("left") Then
        Dim is_Shortc As Boolean = False
        For Each nod As XmlNode In xNode.ChildNodes
          If nod.Name.ToLower.Equals("icon") Then
            If nod.Attributes("pos").Value.ToLower.Equals("shortcut") Then
              is_Shortc = True
              xNode.InsertAfter(icNode, nod)
              Exit For
            End If
          End If
        Next
        If is_Shortc = False Then
          Dim isUnSel As Boolean = False
          For Each nod As XmlNode In xNode.ChildNodes
            If nod.Name.ToLower.Equals("icon") Then
              If nod.Attributes("pos").Value.ToLower.Equals("unselected") Then
                isUnSel = True
                xNode.InsertAfter(icNode, nod)
                Exit For
              End If
            End If
          Next
          If isUnSel = False Then
            Dim isSel As Boolean = False
            For Each nod As XmlNode In xNode.ChildNodes
              If nod.Name.ToLower.Equals("icon") Then
                If nod.Attributes("pos").Value.ToLower.Equals("selected") Then
                  isSel = True
                  xNode.InsertAfter(icNode, nod)
                  Exit For
                End If
              End If
            Next
            If isSel = False Then
              xNode.InsertAfter(icNode, labeled)
            End If
          End If
        End If
      End If
      ''----------------------------------------------------
      If type.ToLower.Equals("right") Then
        ''---find last 'icon' node
        Dim lastIc As XmlNode = Nothing
        ' Right is placed after the last icon child of any pos, so it ends up after every icon
        ' present, whatever order they are in.
        For Each nod As XmlNode In xNode.ChildNodes
          If nod.Name.ToLower.Equals("icon") Then
            lastIc = nod
          End If
        Next
        If Not IsNothing(lastIc) Then      '-------------------para icon
          xNode.InsertAfter(icNode, lastIc)
        Else                               '-------------------para name de label
          ' With no icon at all, right sits directly after the label.
          xNode.InsertAfter(icNode, labeled)
        End If
      End If
    Else  ''------------------------------------------------- when not have 'label'
      ' Without a label, the front of xNode takes the label's place as the fallback anchor. If
      ' xNode has no children, FirstChild is Nothing and InsertBefore then appends, so icNode
      ' becomes the only child.
      If type.ToLower.Equals("selected") Then
        xNode.InsertBefore(icNode, xNode.FirstChild)
      End If
      ' The branches without a label repeat the same search chains as above; only the last
      ' fallback differs, inserting at the front instead of after the label.
      If type.ToLower.Equals("unselected") Then
        Dim isSel As Boolean = False
        For Each nod As XmlNode In xNode.ChildNodes
          If nod.Name.ToLower.Equals("icon") Then
            If nod.Attributes("pos").Value.ToLower.Equals("selected") Then
              isSel = True
              xNode.InsertAfter(icNode, nod)
              Exit For
            End If
          End If
        Next
        If isSel = False Then
          xNode.InsertBefore(icNode, xNode.FirstChild)
        End If
      End If
      If type.ToLower.Equals("shortcut") Then
        Dim isUnsel As Boolean = False
        For Each nod As XmlNode In xNode.ChildNodes
          If nod.Name.ToLower.Equals("icon") Then
            If nod.Attributes("pos").Value.ToLower.Equals("unselected") Then
              isUnsel = True
              xNode.InsertAfter(icNode, nod)
              Exit For
            End If
          End If
        Next
        If isUnsel = False Then
          Dim isSel As Boolean = False
          For Each nod As XmlNode In xNode.ChildNodes
            If nod.Name.ToLower.Equals("icon") Then
              If nod.Attributes("pos").Value.ToLower.Equals("selected") Then
                isSel = True
                xNode.InsertAfter(icNode, nod)
                Exit For
              End If
            End If
          Next
          If isSel = False Then
            xNode.InsertBefore(icNode, xNode.FirstChild)
          End If
        End If
      End If
      ''--for menu3
      If type.ToLower.Equals("left") Then
        Dim is_Shortc As Boolean = False
        For Each nod As XmlNode In xNode.ChildNodes
          If nod.Name.ToLower.Equals("icon") Then
            If nod.Attributes("pos").Value.ToLower.Equals("shortcut") Then
              is_Shortc = True
              xNode.InsertAfter(icNode, nod)
              Exit For
            End If
          End If
        Next
        If is_Shortc = False Then
          Dim isUnSel As Boolean = False
          For Each nod As XmlNode In xNode.ChildNodes
            If nod.Name.ToLower.Equals("icon") Then
              If nod.Attributes("pos").Value.ToLower.Equals("unselected") Then
                isUnSel = True
                xNode.InsertAfter(icNode, nod)
                Exit For
              End If
            End If
          Next
          If isUnSel = False Then
            Dim isSel As Boolean = False
            For Each nod As XmlNode In xNode.ChildNodes
              If nod.Name.ToLower.Equals("icon") Then
                If nod.Attributes("pos").Value.ToLower.Equals("selected") Then
                  isSel = True
                  xNode.InsertAfter(icNode, nod)
                  Exit For
                End If
              End If
            Next
            If isSel = False Then
              xNode.InsertBefore(icNode, xNode.FirstChild)
            End If
          End If
        End If
      End If
      ''----------------------------------------------------
      If type.ToLower.Equals("right") Then
        ''---find last 'icon' node
        Dim lastIc As XmlNode = Nothing
        ' Same last-icon search as in the branch with a label; with no icon, the node goes to the
        ' front.
        For Each nod As XmlNode In xNode.ChildNodes
          If nod.Name.ToLower.Equals("icon") Then
            lastIc = nod
          End If
        Next
        If Not IsNothing(lastIc) Then      '-------------------para icon
          xNode.InsertAfter(icNode, lastIc)
        Else                               '-------------------para name de label
          xNode.InsertBefore(icNode, xNode.FirstChild)
        End If
      End If
    End If
    ' AddIcon stores the returned node in the Tag properties of the delete button and the editing
    ' controls, so later edits and DeleteIcon act on this exact element.
    Return icNode
  End Function
#End Region  'CreateIconNode

#Region " CreateLinkNode "
  ''' <summary>
  ''' Builds a link element with type "java" and three javasuite attributes that are created without
  ''' any value being assigned, then inserts it into xNode and returns it.
  ''' </summary>
  Private Function CreateLinkNode(ByVal xNode As XmlNode) As XmlNode
    Dim linkNod As XmlElement = xmld.CreateElement("link")
    Dim ty As XmlAttribute = xmld.CreateAttribute("type")
    ty.Value = "java"
    linkNod.Attributes.Append(ty)
    Dim jsn As XmlAttribute = xmld.CreateAttribute("javasuitename")
    linkNod.Attributes.Append(jsn)
    Dim jsv As XmlAttribute = xmld.CreateAttribute("javasuitevendor")
    linkNod.Attributes.Append(jsv)
    Dim jsp As XmlAttribute = xmld.CreateAttribute("javasuitepoint")
    linkNod.Attributes.Append(jsp)

    ''-------------find last 'icon' node or last 'label' node
    Dim lastLabelOrIcon As XmlNode = Nothing
    Dim strn As String
    ' Labels and icons are treated alike, so the link goes after whichever of them comes last
    ' among the children. For example, with children label, icon(selected), icon(right), it goes
    ' after icon(right).
    For Each nod As XmlNode In xNode.ChildNodes
      strn = nod.Name.ToLower
      If strn.Equals("label") OrElse strn.Equals("icon") Then
        lastLabelOrIcon = nod
      End If
    Next
    If Not IsNothing(lastLabelOrIcon) Then
      xNode.InsertAfter(linkNod, lastLabelOrIcon)
    Else
      ' With neither a label nor an icon, the link goes first; on an empty xNode, InsertBefore
      ' with a Nothing reference appends it.
      xNode.InsertBefore(linkNod, xNode.FirstChild)
    End If
    Return linkNod
  End Function
#End Region  'CreateLinkNode

#Region " Methods & Events para Delete/Add : LABELS "
  ''' <summary>
  ''' Removes the XML node stored in the delete button's Tag and returns the control group to its
  ''' empty state. The parameters arrive as Object and are cast with CType, so a control of the
  ''' wrong kind throws InvalidCastException before anything changes.
  ''' </summary>
  Private Sub DeleteLabel(ByVal btnDel As Object, ByVal btnAdd As Object, ByVal chBox As Object, ByVal cmbBox As Object, ByVal txtBox As Object)
    Dim btDell As Button = CType(btnDel, Button)
    Dim btAdd As Button = CType(btnAdd, Button)
    Dim chBox_ As CheckBox = CType(chBox, CheckBox)
    Dim cmbBox_ As ComboBox = CType(cmbBox, ComboBox)
    Dim txtBox_ As TextBox = CType(txtBox, TextBox)
    ' A Nothing Tag means the group has no label node, and the click does nothing.
    If Not IsNothing(btDell.Tag) Then
      Dim nodeDel As XmlNode = CType(btDell.Tag, XmlNode)
      ' A node already detached from its parent is left alone, and the controls are not reset
      ' either.
      If Not IsNothing(nodeDel.ParentNode) Then
        nodeDel.ParentNode.RemoveChild(nodeDel)
        btDell.Enabled = False
        btDell.Tag = Nothing
        chBox_.Tag = Nothing
        txtBox_.Tag = Nothing
        ' Add is re-enabled as Delete is disabled, so only one of the two is usable at a time;
        ' this is how the group shows whether the label exists.
        btAdd.Enabled = True
        chBox_.Checked = False
        chBox_.Enabled = False
        cmbBox_.Text = Nothing
        cmbBox_.Enabled = False
        txtBox_.Text = Nothing
        txtBox_.Enabled = False
        ' ReloadInnerXml runs only after the removal, so it sees the changed document.
        ReloadInnerXml()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Expects the Add button's Tag to hold the parent element. CreateLabelNode builds the new label
  ''' of the given type, and the result becomes the Tag of the delete button and of all three
  ''' editing controls, so their edits reach the same node.
  ''' </summary>
  Private Sub AddLabel(ByVal typelabel As String, ByVal btnDel As Object, ByVal btnAdd As Object, ByVal chBox As Object, ByVal cmbBox As Object, ByVal txtBox As Object)
    Dim btDell As Button = CType(btnDel, Button)
    Dim btAdd As Button = CType(btnAdd, Button)
    Dim chBox_ As CheckBox = CType(chBox, CheckBox)
    Dim cmbBox_ As ComboBox = CType(cmbBox, ComboBox)
    Dim txtBox_ As TextBox = CType(txtBox, TextBox)
    If Not IsNothing(btAdd.Tag) Then
      Dim nodeAdd As XmlNode = CType(btAdd.Tag, XmlNode)
      btDell.Enabled = True
      btDell.Tag = CreateLabelNode(nodeAdd, typelabel)
      cmbBox_.Tag = btDell.Tag
      chBox_.Tag = btDell.Tag
      txtBox_.Tag = btDell.Tag
      btAdd.Enabled = False
      ' The new label starts with the check box unchecked and the text box empty and enabled,
      ' while the combo box stays cleared and disabled.
      chBox_.Checked = False
      chBox_.Enabled = True
      txtBox_.Text = Nothing
      txtBox_.Enabled = True
      cmbBox_.Text = Nothing
      cmbBox_.Enabled = False
      ReloadInnerXml()
    End If
  End Sub

  ''' <summary>
  ''' Each delete handler passes the controls of one label group. The group's Add button is included
  ''' so it can be re-enabled once the node is gone.
  ''' </summary>
  Private Sub btnDEL_EL_LAB_NAME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_EL_LAB_NAME.Click
    DeleteLabel(btnDEL_EL_LAB_NAME, btnADD_EL_LAB_NAME, cbEL_LbName_InternalText, cmbEL_LbName_TextID, tbEL_LbName_Text)
  End Sub
  Private Sub btnDEL_EL_LAB_UNAV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_EL_LAB_UNAV.Click
    DeleteLabel(btnDEL_EL_LAB_UNAV, btnADD_EL_LAB_UNAV, cbEL_LbUnav_InternalText, cmbEL_LbUnav_TextID, tbEL_LbUnav_Text)
  End Sub
  Private Sub btnDEL_EL_LAB_HLPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_EL_LAB_HLPT.Click
    DeleteLabel(btnDEL_EL_LAB_HLPT, btnADD_EL_LAB_HLPT, cbEL_LbHelpText_InternalText, cmbEL_LbHelp_TextID, tbEL_LbHelp_Text)
  End Sub
  Private Sub btnDEL_M1_LAB_NAME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M1_LAB_NAME.Click
    DeleteLabel(btnDEL_M1_LAB_NAME, btnADD_M1_LAB_NAME, cbMN1_LbName_InternalText, cmbMN1_LbName_TextID, tbMN1_LbName_Text)
  End Sub
  Private Sub btnDEL_M2_LAB_NAME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M2_LAB_NAME.Click
    DeleteLabel(btnDEL_M2_LAB_NAME, btnADD_M2_LAB_NAME, cbMN2_LbName_InternalText, cmbMN2_LbName_TextID, tbMN2_LbName_Text)
  End Sub
  Private Sub btnDEL_M3_LAB_NAME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M3_LAB_NAME.Click
    DeleteLabel(btnDEL_M3_LAB_NAME, btnADD_M3_LAB_NAME, cbMN3_LbName_InternalText, cmbMN3_LbName_TextID, tbMN3_LbName_Text)
  End Sub
  Private Sub btnDEL_M3_LAB_HLPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M3_LAB_HLPT.Click
    DeleteLabel(btnDEL_M3_LAB_HLPT, btnADD_M3_LAB_HLPT, cbMN3_LbHelpText_InternalText, cmbMN3_LbHelp_TextID, tbMN3_LbHelp_Text)
  End Sub
  Private Sub btnDEL_M3_LAB_UNAV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M3_LAB_UNAV.Click
    DeleteLabel(btnDEL_M3_LAB_UNAV, btnADD_M3_LAB_UNAV, cbMN3_LbUnav_InternalText, cmbMN3_LbUnav_TextID, tbMN3_LbUnav_Text)
  End Sub

  ''' <summary>
  ''' Each add handler passes the label type that CreateLabelNode receives ("name", "unavailable" or
  ''' "helptext"), together with the same control set as the matching delete handler.
  ''' </summary>
  Private Sub btnADD_EL_LAB_NAME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_EL_LAB_NAME.Click
    AddLabel("name", btnDEL_EL_LAB_NAME, btnADD_EL_LAB_NAME, cbEL_LbName_InternalText, cmbEL_LbName_TextID, tbEL_LbName_Text)
  End Sub
  Private Sub btnADD_EL_LAB_UNAV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_EL_LAB_UNAV.Click
    AddLabel("unavailable", btnDEL_EL_LAB_UNAV, btnADD_EL_LAB_UNAV, cbEL_LbUnav_InternalText, cmbEL_LbUnav_TextID, tbEL_LbUnav_Text)
  End Sub
  Private Sub btnADD_EL_LAB_HLPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_EL_LAB_HLPT.Click
    AddLabel("helptext", btnDEL_EL_LAB_HLPT, btnADD_EL_LAB_HLPT, cbEL_LbHelpText_InternalText, cmbEL_LbHelp_TextID, tbEL_LbHelp_Text)
  End Sub
  Private Sub btnADD_M1_LAB_NAME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M1_LAB_NAME.Click
    AddLabel("name", btnDEL_M1_LAB_NAME, btnADD_M1_LAB_NAME, cbMN1_LbName_InternalText, cmbMN1_LbName_TextID, tbMN1_LbName_Text)
  End Sub
  Private Sub btnADD_M2_LAB_NAME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M2_LAB_NAME.Click
    AddLabel("name", btnDEL_M2_LAB_NAME, btnADD_M2_LAB_NAME, cbMN2_LbName_InternalText, cmbMN2_LbName_TextID, tbMN2_LbName_Text)
  End Sub
  Private Sub btnADD_M3_LAB_NAME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M3_LAB_NAME.Click
    AddLabel("name", btnDEL_M3_LAB_NAME, btnADD_M3_LAB_NAME, cbMN3_LbName_InternalText, cmbMN3_LbName_TextID, tbMN3_LbName_Text)
  End Sub
  Private Sub btnADD_M3_LAB_HLPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M3_LAB_HLPT.Click
    AddLabel("helptext", btnDEL_M3_LAB_HLPT, btnADD_M3_LAB_HLPT, cbMN3_LbHelpText_InternalText, cmbMN3_LbHelp_TextID, tbMN3_LbHelp_Text)
  End Sub
  Private Sub btnADD_M3_LAB_UNAV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M3_LAB_UNAV.Click
    AddLabel("unavailable", btnDEL_M3_LAB_UNAV, btnADD_M3_LAB_UNAV, cbMN3_LbUnav_InternalText, cmbMN3_LbUnav_TextID, tbMN3_LbUnav_Text)
  End Sub
#End Region

#Region " Methods & Events para Delete/Add : ICONS "
  ''' <summary>
  ''' Works like DeleteLabel, but it also clears the combo box Tag, disables the browse button and
  ''' empties the preview button's image and back color.
  ''' </summary>
  Private Sub DeleteIcon(ByVal btnDel As Object, ByVal btnAdd As Object, ByVal chBox As Object, ByVal cmbBox As Object, ByVal txtBox As Object, ByVal btnBrowse As Object, ByVal btnSHOW As Object)
    Dim btDell As Button = CType(btnDel, Button)
    Dim btAdd As Button = CType(btnAdd, Button)
    Dim chBox_ As CheckBox = CType(chBox, CheckBox)
    Dim cmbBox_ As ComboBox = CType(cmbBox, ComboBox)
    Dim txtBox_ As TextBox = CType(txtBox, TextBox)
    Dim btnBrowse_ As Button = CType(btnBrowse, Button)
    Dim btnSHOW_ As Button = CType(btnSHOW, Button)
    If Not IsNothing(btDell.Tag) Then
      Dim nodeDel As XmlNode = CType(btDell.Tag, XmlNode)
      If Not IsNothing(nodeDel.ParentNode) Then
        nodeDel.ParentNode.RemoveChild(nodeDel)
        btDell.Enabled = False
        btDell.Tag = Nothing
        chBox_.Tag = Nothing
        cmbBox_.Tag = Nothing
        txtBox_.Tag = Nothing
        btAdd.Enabled = True
        chBox_.Checked = False
        chBox_.Enabled = False
        cmbBox_.Text = Nothing
        cmbBox_.Enabled = False
        txtBox_.Text = Nothing
        txtBox_.Enabled = False
        btnBrowse_.Enabled = False
        btnSHOW_.Image = Nothing
        btnSHOW_.BackColor = Color.Empty
        ReloadInnerXml()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Mirrors AddLabel for icons. CreateIconNode inserts the icon in its ordered place under the Add
  ''' button's Tag node, and the returned element is shared through the Tag of the delete button and
  ''' the three editing controls.
  ''' </summary>
  Private Sub AddIcon(ByVal typeIcon As String, ByVal btnDel As Object, ByVal btnAdd As Object, ByVal chBox As Object, ByVal cmbBox As Object, ByVal txtBox As Object, ByVal btnBrowse As Object, ByVal btnSHOW As Object)
    Dim btDell As Button = CType(btnDel, Button)
    Dim btAdd As Button = CType(btnAdd, Button)
    Dim chBox_ As CheckBox = CType(chBox, CheckBox)
    Dim cmbBox_ As ComboBox = CType(cmbBox, ComboBox)
    Dim txtBox_ As TextBox = CType(txtBox, TextBox)
    Dim btnBrowse_ As Button = CType(btnBrowse, Button)
    Dim btnSHOW_ As Button = CType(btnSHOW, Button)
    If Not IsNothing(btAdd.Tag) Then
      Dim nodeAdd As XmlNode = CType(btAdd.Tag, XmlNode)
      btDell.Enabled = True
      btDell.Tag = CreateIconNode(nodeAdd, typeIcon)
      chBox_.Tag = btDell.Tag
      cmbBox_.Tag = btDell.Tag
      txtBox_.Tag = btDell.Tag
      btAdd.Enabled = False
      chBox_.Checked = False
      chBox_.Enabled = True
      txtBox_.Text = Nothing
      txtBox_.Enabled = True
      cmbBox_.Text = Nothing
      cmbBox_.Enabled = False
      ' The browse button is enabled only while an icon node exists. The preview button is emptied
      ' and painted red, a state that DeleteIcon later resets to Color.Empty.
      btnBrowse_.Enabled = True
      btnSHOW_.Image = Nothing
      btnSHOW_.BackColor = Color.Red
      ReloadInnerXml()
    End If
  End Sub

  ''' <summary>
  ''' Each icon add handler passes the pos value for CreateIconNode, along with one icon group's
  ''' controls, including its browse button and preview button.
  ''' </summary>
  Private Sub btnADD_EL_IC_SEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_EL_IC_SEL.Click
    AddIcon("selected", btnDEL_EL_IC_SEL, btnADD_EL_IC_SEL, cbEL_IcSelected_Internal, cmbEL_IcSel_SourceId, tbEL_IcSel_File, btnEL_Sel_Browse, pbSelected)
  End Sub
  Private Sub btnADD_EL_IC_UNSEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_EL_IC_UNSEL.Click
    AddIcon("unselected", btnDEL_EL_IC_UNSEL, btnADD_EL_IC_UNSEL, cbEL_IcUnSelected_Internal, cmbEL_IcUnSel_SourceId, tbEL_IcUnSel_File, btnEL_UnSel_Browse, pbUnSelected)
  End Sub
  Private Sub btnADD_EL_IC_SHORTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_EL_IC_SHORTC.Click
    AddIcon("shortcut", btnDEL_EL_IC_SHORTC, btnADD_EL_IC_SHORTC, cbEL_IcUnShortcut_Internal, cmbEL_IcShortcut_SourceId, tbEL_IcShortcut_File, btnEL_Shortcut_Browse, pbShortcut)
  End Sub
  Private Sub btnADD_EL_IC_LEFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_EL_IC_LEFT.Click
    AddIcon("left", btnDEL_EL_IC_LEFT, btnADD_EL_IC_LEFT, cbEL_IcLeft_Internal, cmbEL_IcLeft_SourceId, tbEL_IcLeft_File, btnEL_Left_Browse, pbLeft)
  End Sub
  Private Sub btnADD_EL_IC_RIGHT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_EL_IC_RIGHT.Click
    AddIcon("right", btnDEL_EL_IC_RIGHT, btnADD_EL_IC_RIGHT, cbEL_IcRight_Internal, cmbEL_IcRight_SourceId, tbEL_IcRight_File, btnEL_Right_Browse, pbRight)
  End Sub

  Private Sub btnADD_M1_IC_SEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M1_IC_SEL.Click
    AddIcon("selected", btnDEL_M1_IC_SEL, btnADD_M1_IC_SEL, cbMN1_IcSelected_Internal, cmbMN1_IcSel_SourceId, tbMN1_IcSel_File, btnMN1_Sel_Browse, pbMenu1_FS)
    ' After the icon is added, the currently selected button, if there is one, gets its
    ' AccessibleDescription set to "initial error". The unselected handler below sets
    ' AccessibleName instead and also paints that button red.
    If Not IsNothing(selectedButton_) Then
      Dim tmpbtn As Button = selectedButton_
      tmpbtn.AccessibleDescription = "initial error"
    End If
  End Sub
  Private Sub btnADD_M1_IC_UNSEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M1_IC_UNSEL.Click
    AddIcon("unselected", btnDEL_M1_IC_UNSEL, btnADD_M1_IC_UNSEL, cbMN1_IcUnSelected_Internal, cmbMN1_IcUnSel_SourceId, tbMN1_IcUnSel_File, btnMN1_UnSel_Browse, pbMenu1_FUS)
    If Not IsNothing(selectedButton_) Then
      Dim tmpbtn As Button = selectedButton_
      tmpbtn.AccessibleName = "initial error"
      tmpbtn.BackColor = Color.Red
    End If
  End Sub
  Private Sub btnADD_M1_IC_Shortcut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M1_IC_Shortcut.Click
    AddIcon("shortcut", btnDEL_M1_IC_Shortcut, btnADD_M1_IC_Shortcut, cbMN1_IcShortcut_Internal, cmbMN1_IcShortcut_SourceId, tbMN1_IcShortcut_File, btnMN1_Shortcut_Browse, pbMenu1_Shortcut)
  End Sub

  Private Sub btnADD_M2_IC_SEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M2_IC_SEL.Click
    AddIcon("selected", btnDEL_M2_IC_SEL, btnADD_M2_IC_SEL, cbMN2_IcSelected_Internal, cmbMN2_IcSel_SourceId, tbMN2_IcSel_File, btnMN2_Sel_Browse, pbMenu2_FS)
    ' The tab index is saved before FillMenuTabData and set back afterwards, so the user stays on
    ' the same tab. m_bFillManual is False only while the refill runs.
    If Not IsNothing(tvMenu.SelectedNode) Then
      Dim curIND As Integer = tcMenu.SelectedIndex
      m_bFillManual = False
      FillMenuTabData(tvMenu.SelectedNode, 0)
      tcMenu.SelectedIndex = curIND
      m_bFillManual = True
    End If
  End Sub
  Private Sub btnADD_M2_IC_UNSEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M2_IC_UNSEL.Click
    AddIcon("unselected", btnDEL_M2_IC_UNSEL, btnADD_M2_IC_UNSEL, cbMN2_IcUnSelected_Internal, cmbMN2_IcUnSel_SourceId, tbMN2_IcUnSel_File, btnMN2_UnSel_Browse, pbMenu2_FUS)
    If Not IsNothing(tvMenu.SelectedNode) Then
      Dim curIND As Integer = tcMenu.SelectedIndex
      m_bFillManual = False
      FillMenuTabData(tvMenu.SelectedNode, 0)
      tcMenu.SelectedIndex = curIND
      m_bFillManual = True
    End If
  End Sub

  Private Sub btnADD_M3_IC_LEFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M3_IC_LEFT.Click
    AddIcon("left", btnDEL_M3_IC_LEFT, btnADD_M3_IC_LEFT, cbMN3_IcLeft_Internal, cmbMN3_IcLeft_SourceId, tbMN3_IcLeft_File, btnMN3_Left_Browse, pbMN3Left)
    ' The refill needs both a selected tree node and a selected list item. The first selected
    ' index is saved, FillMenuListData rebuilds the list, and that index is selected and focused
    ' again; m_bFillManual is False during the refill.
    If Not IsNothing(tvMenu.SelectedNode) AndAlso lvItems.SelectedIndices.Count > 0 Then
      Dim curIND As Integer = lvItems.SelectedIndices(0)
      m_bFillManual = False
      FillMenuListData(tvMenu.SelectedNode, 0)
      lvItems.SelectedIndices.Clear()
      lvItems.SelectedIndices.Add(curIND)
      lvItems.FocusedItem = lvItems.SelectedItems(0)
      m_bFillManual = True
    End If
  End Sub
  Private Sub btnADD_M3_IC_RIGHT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M3_IC_RIGHT.Click
    AddIcon("right", btnDEL_M3_IC_RIGHT, btnADD_M3_IC_RIGHT, cbMN3_IcRight_Internal, cmbMN3_IcRight_SourceId, tbMN3_IcRight_File, btnMN3_Right_Browse, pbMN3Right)
    If Not IsNothing(tvMenu.SelectedNode) AndAlso lvItems.SelectedIndices.Count > 0 Then
      Dim curIND As Integer = lvItems.SelectedIndices(0)
      m_bFillManual = False
      FillMenuListData(tvMenu.SelectedNode, 0)
      lvItems.SelectedIndices.Clear()
      lvItems.SelectedIndices.Add(curIND)
      lvItems.FocusedItem = lvItems.SelectedItems(0)
      m_bFillManual = True
    End If
  End Sub
  ''' <summary>
  ''' Unlike the left and right handlers, the shortcut handler only adds the icon and does not
  ''' refill the list.
  ''' </summary>
  Private Sub btnADD_M3_IC_Shortcut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M3_IC_Shortcut.Click
    AddIcon("shortcut", btnDEL_M3_IC_Shortcut, btnADD_M3_IC_Shortcut, cbMN3_IcShortcut_Internal, cmbMN3_IcShortcut_SourceId, tbMN3_IcShortcut_File, btnMN3_Shortcut_Browse, pbMN3Shortcut)
  End Sub

#End Region

End Class
