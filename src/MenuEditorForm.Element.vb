' Loads one menu "element" XML node into the editor's element tab: its id, the optional replace
' attribute, a link child, five icon positions and three label kinds. Each control's Tag is set to
' the XML node it edits, so the control's handlers can find where to write. Add and delete buttons
' are paired, so a child that exists can be deleted and a missing one can be added. The up and
' down buttons follow the element's place among its sibling elements. Icon file paths are resolved
' against dirPath_, and m_bFillManual is held False for the whole fill.
Imports System.Xml

Partial Public Class MenuEditorForm
	Inherits System.Windows.Forms.Form

#Region "FillElementData"
	''' <summary>
	''' Node.Tag must hold an XmlNode with an "id" attribute. GetNamedItem returns Nothing for a
	''' missing attribute, and reading Value then raises an exception that this method does not
	''' catch.
	''' </summary>
	Private Sub FillElementData(ByVal Node As TreeNode)
		' Filling sets the Internal check boxes, whose handlers write to the XML while
		' m_bFillManual is True, so it is cleared here and restored at the end.
		Dim bOldFillValue As Boolean = m_bFillManual
		m_bFillManual = False
		' The Tag is converted to XmlNode implicitly, so a Tag of any other type fails here.
		Dim _node As XmlNode = Node.Tag
		' The first tab page carries the same node that the individual controls below receive.
		tabViever.TabPages.Item(0).Tag = _node
		'0
		tbEL_Id.Text = Nothing
		tbEL_Id.Tag = _node
		tbEL_Id.Enabled = True
		tbEL_Id.Text = _node.Attributes.GetNamedItem("id").Value
		'1
		cbEL_Replace.Text = Nothing
		cbEL_Replace.Enabled = False
		' The replace attribute is optional. When it is missing, GetNamedItem returns Nothing and
		' reading Value throws, so the Catch puts the controls in the "absent" state: add enabled,
		' delete disabled. Both buttons are tagged before the read, so they point at the element
		' in either state.
		Try
			btnAdd_EL_Replace.Tag = _node
			btnDEL_EL_Replace.Tag = _node
			cbEL_Replace.Text = _node.Attributes.GetNamedItem("replace").Value
			cbEL_Replace.Enabled = True
			btnAdd_EL_Replace.Enabled = False
			btnDEL_EL_Replace.Enabled = True
		Catch ex As Exception
			cbEL_Replace.Text = Nothing
			cbEL_Replace.Enabled = False
			btnAdd_EL_Replace.Enabled = True
			btnDEL_EL_Replace.Enabled = False
		End Try
		'2
		btnADD_EL_IC_LEFT.Enabled = True
		btnADD_EL_IC_LEFT.Tag = _node
		btnADD_EL_IC_RIGHT.Enabled = True
		btnADD_EL_IC_RIGHT.Tag = _node
		btnADD_EL_IC_SEL.Enabled = True
		btnADD_EL_IC_SEL.Tag = _node
		btnADD_EL_IC_SHORTC.Enabled = True
		btnADD_EL_IC_SHORTC.Tag = _node
		btnADD_EL_IC_UNSEL.Enabled = True
		btnADD_EL_IC_UNSEL.Tag = _node
		'3
		btnADD_EL_LAB_HLPT.Enabled = True
		btnADD_EL_LAB_HLPT.Tag = _node
		btnADD_EL_LAB_NAME.Enabled = True
		btnADD_EL_LAB_NAME.Tag = _node
		btnADD_EL_LAB_UNAV.Enabled = True
		btnADD_EL_LAB_UNAV.Tag = _node
		btnADD_EL_LNK.Enabled = True
		btnADD_EL_LNK.Tag = _node
		'4
		ClearEl()
		'5
		btnEl_Del.Enabled = True
		If Not IsNothing(_node.ParentNode) Then
			Dim ParentNode_FirstElement As XmlNode = Nothing
			Dim ParentNode_LastElement As XmlNode = Nothing
			' Only siblings named "element" (any case) count. Other children of the same parent,
			' such as labels, neither block a move nor count as neighbours. Example: with parent
			' children element A, label L, element B, selecting A disables Up and enables Down,
			' and selecting B does the reverse.
			For Each _xnode As XmlNode In _node.ParentNode.ChildNodes()
				If _xnode.Name.ToLower().Equals("element") Then
					If IsNothing(ParentNode_FirstElement) Then
						ParentNode_FirstElement = _xnode
					End If
					ParentNode_LastElement = _xnode
				End If
			Next
			' If the parent has no child named "element", the up and down buttons are left in
			' whatever state they already had.
			If Not IsNothing(ParentNode_FirstElement) Then
				If ParentNode_FirstElement Is _node Then
					btnEl_UP.Enabled = False
				Else
					btnEl_UP.Enabled = True
				End If
			End If
			If Not IsNothing(ParentNode_LastElement) Then
				If ParentNode_LastElement Is _node Then
					btnEl_Down.Enabled = False
				Else
					btnEl_Down.Enabled = True
				End If
			End If
		Else
			' A node without a parent cannot be moved or deleted.
			btnEl_UP.Enabled = False
			btnEl_Down.Enabled = False
			btnEl_Del.Enabled = False
		End If
		' Each child of the element is matched by its lower-cased name against the constants
		' below, and the matching panel is filled from that child.
		For Each obj As XmlNode In _node.ChildNodes()
			If obj.Name.ToLower().Equals(STR_MENU) Then
				' This button is only ever enabled here, never disabled.
				btnEl_DelChilds.Enabled = True
			End If
			If obj.Name.ToLower().Equals(STR_ELEMENT_NODE_LINK) Then
				btnADD_EL_LNK.Enabled = False
				btnDEL_EL_LNK.Enabled = True
				btnDEL_EL_LNK.Tag = obj
				cbEL_LinkType.Enabled = True
				cbEL_LinkType.Tag = obj
				tbJavaSuiteName.Tag = obj
				tbJavaSuiteVendor.Tag = obj
				tbJavaSuitePoint.Tag = obj
				' The link type is compared case-insensitively. A value other than "internal" or
				' "java" leaves the combo box text and the java fields as they were. A missing
				' type attribute throws without being caught.
				If obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_LINK_ATTR_TYPE).Value.ToLower().Equals("internal") Then
					cbEL_LinkType.Text = "internal"
					tbJavaSuiteName.Enabled = False
					tbJavaSuiteVendor.Enabled = False
					tbJavaSuitePoint.Enabled = False
					tbJavaSuiteName.Text = Nothing
					tbJavaSuiteVendor.Text = Nothing
					tbJavaSuitePoint.Text = Nothing
				End If
				If obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_LINK_ATTR_TYPE).Value.ToLower().Equals("java") Then
					cbEL_LinkType.Text = "java"
					tbJavaSuiteName.Enabled = True
					tbJavaSuiteVendor.Enabled = True
					tbJavaSuitePoint.Enabled = True
					tbJavaSuiteName.Text = Nothing
					tbJavaSuiteVendor.Text = Nothing
					tbJavaSuitePoint.Text = Nothing
					Try
						' The java fields are read by attribute position, not by name. Index 0 is
						' skipped, and indexes 1, 2 and 3 fill name, vendor and point, so the
						' attribute order in the file decides which box gets which value. When an
						' index is absent, Item returns Nothing, the read throws, and that box
						' stays empty. Example: a link with only type, name and vendor attributes
						' shows an empty point.
						tbJavaSuiteName.Text = obj.Attributes.Item(1).Value
					Catch ex As Exception
						tbJavaSuiteName.Text = Nothing
					End Try
					Try
						tbJavaSuiteVendor.Text = obj.Attributes.Item(2).Value
					Catch ex As Exception
						tbJavaSuiteVendor.Text = Nothing
					End Try
					Try
						tbJavaSuitePoint.Text = obj.Attributes.Item(3).Value
					Catch ex As Exception
						tbJavaSuitePoint.Text = Nothing
					End Try
				End If
			End If
			If obj.Name.ToLower().Equals(STR_ELEMENT_NODE_ICON) Then
				' Each icon child fills exactly one of five panels, chosen by its position
				' attribute compared case-insensitively. The selected, unselected, shortcut, left
				' and right blocks all follow this same pattern.
				If obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower().Equals("selected") Then
					btnADD_EL_IC_SEL.Enabled = False
					btnDEL_EL_IC_SEL.Enabled = True
					btnDEL_EL_IC_SEL.Tag = obj
					cbEL_IcSelected_Internal.Enabled = True
					cbEL_IcSelected_Internal.Tag = obj
					cmbEL_IcSel_SourceId.Tag = obj
					tbEL_IcSel_File.Tag = obj
					' The browse button is tagged with the text box rather than the XML node, so a
					' chosen path goes into that box.
					btnEL_Sel_Browse.Tag = tbEL_IcSel_File
					Try
						' The source attribute decides what the icon's text means. "internal"
						' means the text is a resource id shown in the combo box. Any other value
						' means it is a file path relative to dirPath_. A missing source attribute
						' throws and lands in the outer Catch, which disables the inputs but
						' leaves the Internal check box enabled.
						Dim _value As String = obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
						If _value.ToLower().Equals("internal") Then
							cbEL_IcSelected_Internal.Checked = True
							cmbEL_IcSel_SourceId.Enabled = True
							' InnerText gives the plain text, so a stored "&amp;" is shown as "&".
							cmbEL_IcSel_SourceId.Text = obj.InnerText
							tbEL_IcSel_File.Enabled = False
							tbEL_IcSel_File.Text = Nothing
							btnEL_Sel_Browse.Enabled = False
						Else
							btnEL_Sel_Browse.Enabled = True
							cbEL_IcSelected_Internal.Checked = False
							cmbEL_IcSel_SourceId.Enabled = False
							cmbEL_IcSel_SourceId.Text = Nothing
							tbEL_IcSel_File.Enabled = True
							tbEL_IcSel_File.Text = obj.InnerText
							' Forward slashes in the stored path become the platform separator.
							' Example: dirPath_ "menu" with text "icons/sel.png" gives
							' "menu\icons\sel.png" on Windows.
							Dim _file As String = dirPath_ + IO.Path.DirectorySeparatorChar + tbEL_IcSel_File.Text.Replace("/", IO.Path.DirectorySeparatorChar)
							Try
								' Setting BackColor to Nothing resets it to the default, which
								' clears a red marker left by an earlier element. Red marks a file
								' that could not be loaded as an image, and the previous image is
								' kept in that case.
								pbSelected.BackColor = Nothing
								pbSelected.Image = Image.FromFile(_file)
							Catch ex As Exception
								pbSelected.BackColor = System.Drawing.Color.Red
							End Try
						End If
					Catch ex As Exception
						cbEL_IcSelected_Internal.Checked = False
						cmbEL_IcSel_SourceId.Enabled = False
						cmbEL_IcSel_SourceId.Text = Nothing
						tbEL_IcSel_File.Enabled = False
						tbEL_IcSel_File.Text = Nothing
						btnEL_Sel_Browse.Enabled = False
					End Try
				End If
			End If
			If obj.Name.ToLower().Equals(STR_ELEMENT_NODE_ICON) Then
				' Same handling as the selected icon, for the "unselected" position and its own
				' panel and picture box.
				If obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower().Equals("unselected") Then
					btnADD_EL_IC_UNSEL.Enabled = False
					btnDEL_EL_IC_UNSEL.Enabled = True
					btnDEL_EL_IC_UNSEL.Tag = obj
					cbEL_IcUnSelected_Internal.Enabled = True
					cbEL_IcUnSelected_Internal.Tag = obj
					cmbEL_IcUnSel_SourceId.Tag = obj
					tbEL_IcUnSel_File.Tag = obj
					btnEL_UnSel_Browse.Tag = tbEL_IcUnSel_File
					Try
						Dim _value As String = obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
						If _value.ToLower().Equals("internal") Then
							cbEL_IcUnSelected_Internal.Checked = True
							cmbEL_IcUnSel_SourceId.Enabled = True
							cmbEL_IcUnSel_SourceId.Text = obj.InnerText
							tbEL_IcUnSel_File.Enabled = False
							tbEL_IcUnSel_File.Text = Nothing
							btnEL_UnSel_Browse.Enabled = False
						Else
							cbEL_IcUnSelected_Internal.Checked = False
							cmbEL_IcUnSel_SourceId.Enabled = False
							cmbEL_IcUnSel_SourceId.Text = Nothing
							tbEL_IcUnSel_File.Enabled = True
							tbEL_IcUnSel_File.Text = obj.InnerText
							Dim _file As String = dirPath_ + IO.Path.DirectorySeparatorChar + tbEL_IcUnSel_File.Text.Replace("/", IO.Path.DirectorySeparatorChar)
							btnEL_UnSel_Browse.Enabled = True
							Try
								pbUnSelected.BackColor = Nothing
								pbUnSelected.Image = Image.FromFile(_file)
							Catch ex As Exception
								pbUnSelected.BackColor = System.Drawing.Color.Red
							End Try
						End If
					Catch ex As Exception
						cbEL_IcUnSelected_Internal.Checked = False
						cmbEL_IcUnSel_SourceId.Enabled = False
						cmbEL_IcUnSel_SourceId.Text = Nothing
						tbEL_IcUnSel_File.Enabled = False
						tbEL_IcUnSel_File.Text = Nothing
						btnEL_UnSel_Browse.Enabled = False
					End Try
				End If
			End If
			If obj.Name.ToLower().Equals(STR_ELEMENT_NODE_ICON) Then
				' Same handling for the "shortcut" position.
				If obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower().Equals("shortcut") Then
					btnADD_EL_IC_SHORTC.Enabled = False
					btnDEL_EL_IC_SHORTC.Enabled = True
					btnDEL_EL_IC_SHORTC.Tag = obj
					cbEL_IcUnShortcut_Internal.Enabled = True
					cbEL_IcUnShortcut_Internal.Tag = obj
					cmbEL_IcShortcut_SourceId.Tag = obj
					tbEL_IcShortcut_File.Tag = obj
					btnEL_Shortcut_Browse.Tag = tbEL_IcShortcut_File
					Try
						Dim _value As String = obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
						If _value.ToLower().Equals("internal") Then
							cbEL_IcUnShortcut_Internal.Checked = True
							cmbEL_IcShortcut_SourceId.Enabled = True
							cmbEL_IcShortcut_SourceId.Text = obj.InnerText
							tbEL_IcShortcut_File.Enabled = False
							tbEL_IcShortcut_File.Text = Nothing
							btnEL_Shortcut_Browse.Enabled = False
						Else
							btnEL_Shortcut_Browse.Enabled = True
							cbEL_IcUnShortcut_Internal.Checked = False
							cmbEL_IcShortcut_SourceId.Enabled = False
							cmbEL_IcShortcut_SourceId.Text = Nothing
							tbEL_IcShortcut_File.Enabled = True
							tbEL_IcShortcut_File.Text = obj.InnerText
							Dim _file As String = dirPath_ + IO.Path.DirectorySeparatorChar + tbEL_IcShortcut_File.Text.Replace("/", IO.Path.DirectorySeparatorChar)
							Try
								pbShortcut.BackColor = Nothing
								pbShortcut.Image = Image.FromFile(_file)
							Catch ex As Exception
								pbShortcut.BackColor = System.Drawing.Color.Red
							End Try
						End If
					Catch ex As Exception
						cbEL_IcUnShortcut_Internal.Checked = False
						cmbEL_IcShortcut_SourceId.Enabled = False
						cmbEL_IcShortcut_SourceId.Text = Nothing
						tbEL_IcShortcut_File.Enabled = False
						tbEL_IcShortcut_File.Text = Nothing
						btnEL_Shortcut_Browse.Enabled = False
					End Try
				End If
			End If
			If obj.Name.ToLower().Equals(STR_ELEMENT_NODE_ICON) Then
				' Same handling for the "left" position.
				If obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower().Equals("left") Then
					btnADD_EL_IC_LEFT.Enabled = False
					btnDEL_EL_IC_LEFT.Enabled = True
					btnDEL_EL_IC_LEFT.Tag = obj
					cbEL_IcLeft_Internal.Enabled = True
					cbEL_IcLeft_Internal.Tag = obj
					cmbEL_IcLeft_SourceId.Tag = obj
					tbEL_IcLeft_File.Tag = obj
					btnEL_Left_Browse.Tag = tbEL_IcLeft_File
					Try
						Dim _value As String = obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
						If _value.ToLower().Equals("internal") Then
							cbEL_IcLeft_Internal.Checked = True
							cmbEL_IcLeft_SourceId.Enabled = True
							cmbEL_IcLeft_SourceId.Text = obj.InnerText
							tbEL_IcLeft_File.Enabled = False
							tbEL_IcLeft_File.Text = Nothing
							btnEL_Left_Browse.Enabled = False
						Else
							btnEL_Left_Browse.Enabled = True
							cbEL_IcLeft_Internal.Checked = False
							cmbEL_IcLeft_SourceId.Enabled = False
							cmbEL_IcLeft_SourceId.Text = Nothing
							tbEL_IcLeft_File.Enabled = True
							tbEL_IcLeft_File.Text = obj.InnerText
							Dim _file As String = dirPath_ + IO.Path.DirectorySeparatorChar + tbEL_IcLeft_File.Text.Replace("/", IO.Path.DirectorySeparatorChar)
							Try
								pbLeft.BackColor = Nothing
								pbLeft.Image = Image.FromFile(_file)
							Catch ex As Exception
								pbLeft.BackColor = System.Drawing.Color.Red
							End Try
						End If
					Catch ex As Exception
						cbEL_IcLeft_Internal.Checked = False
						cmbEL_IcLeft_SourceId.Enabled = False
						cmbEL_IcLeft_SourceId.Text = Nothing
						tbEL_IcLeft_File.Enabled = False
						tbEL_IcLeft_File.Text = Nothing
						btnEL_Left_Browse.Enabled = False
					End Try
				End If
			End If
			If obj.Name.ToLower().Equals(STR_ELEMENT_NODE_ICON) Then
				' Same handling for the "right" position.
				If obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower().Equals("right") Then
					btnADD_EL_IC_RIGHT.Enabled = False
					btnDEL_EL_IC_RIGHT.Enabled = True
					btnDEL_EL_IC_RIGHT.Tag = obj
					cbEL_IcRight_Internal.Enabled = True
					cbEL_IcRight_Internal.Tag = obj
					cmbEL_IcRight_SourceId.Tag = obj
					tbEL_IcRight_File.Tag = obj
					btnEL_Right_Browse.Tag = tbEL_IcRight_File
					Try
						Dim _value As String = obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
						If _value.ToLower().Equals("internal") Then
							cbEL_IcRight_Internal.Checked = True
							cmbEL_IcRight_SourceId.Enabled = True
							cmbEL_IcRight_SourceId.Text = obj.InnerText
							tbEL_IcRight_File.Enabled = False
							tbEL_IcRight_File.Text = Nothing
							btnEL_Right_Browse.Enabled = False
						Else
							btnEL_Right_Browse.Enabled = True
							cbEL_IcRight_Internal.Checked = False
							cmbEL_IcRight_SourceId.Enabled = False
							cmbEL_IcRight_SourceId.Text = Nothing
							tbEL_IcRight_File.Enabled = True
							tbEL_IcRight_File.Text = obj.InnerText
							Dim _file As String = dirPath_ + IO.Path.DirectorySeparatorChar + tbEL_IcRight_File.Text.Replace("/", IO.Path.DirectorySeparatorChar)
							Try
								pbRight.BackColor = Nothing
								pbRight.Image = Image.FromFile(_file)
							Catch ex As Exception
								pbRight.BackColor = System.Drawing.Color.Red
							End Try
						End If
					Catch ex As Exception
						cbEL_IcRight_Internal.Checked = False
						cmbEL_IcRight_SourceId.Enabled = False
						cmbEL_IcRight_SourceId.Text = Nothing
						tbEL_IcRight_File.Enabled = False
						tbEL_IcRight_File.Text = Nothing
						btnEL_Right_Browse.Enabled = False
					End Try
				End If
			End If
			If obj.Name.ToLower.Equals(STR_ELEMENT_NODE_LABEL) Then
				' Unlike link and icon values, label types are compared case-sensitively, so only
				' exactly "name", "helptext" or "unavailable" are recognised.
				If obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_LABEL_ATTR_TYPE).Value.Equals("name") Then
					btnADD_EL_LAB_NAME.Enabled = False
					btnDEL_EL_LAB_NAME.Enabled = True
					btnDEL_EL_LAB_NAME.Tag = obj
					cbEL_LbName_InternalText.Enabled = True
					cbEL_LbName_InternalText.Tag = obj
					cmbEL_LbName_TextID.Tag = obj
					tbEL_LbName_Text.Tag = obj
					Try
						' When the textid attribute is present, the label refers to internal text
						' by id. When it is absent, the read throws and the Catch switches the
						' panel to free text taken from the child "text" elements. If there are
						' several "text" children, the last one wins.
						Dim _textId As String = obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_LABEL_ATTR_TEXTID).Value
						cmbEL_LbName_TextID.Text = _textId
						cbEL_LbName_InternalText.Checked = True
						cmbEL_LbName_TextID.Enabled = True
						tbEL_LbName_Text.Enabled = False
						tbEL_LbName_Text.Text = Nothing
					Catch ex As Exception
						cmbEL_LbName_TextID.Text = Nothing
						cbEL_LbName_InternalText.Checked = False
						cmbEL_LbName_TextID.Enabled = False
						tbEL_LbName_Text.Enabled = True
						For Each ch_node As XmlNode In obj.ChildNodes()
							If ch_node.Name.ToLower.Equals("text") Then
								tbEL_LbName_Text.Text = ch_node.InnerText
							End If
						Next
					End Try
				End If
				' The help text label uses the same textid-or-free-text rule.
				If obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_LABEL_ATTR_TYPE).Value.Equals("helptext") Then
					btnADD_EL_LAB_HLPT.Enabled = False
					btnDEL_EL_LAB_HLPT.Enabled = True
					btnDEL_EL_LAB_HLPT.Tag = obj
					cbEL_LbHelpText_InternalText.Enabled = True
					cbEL_LbHelpText_InternalText.Tag = obj
					cmbEL_LbHelp_TextID.Tag = obj
					tbEL_LbHelp_Text.Tag = obj
					Try
						Dim _textId As String = obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_LABEL_ATTR_TEXTID).Value
						cmbEL_LbHelp_TextID.Text = _textId
						cbEL_LbHelpText_InternalText.Checked = True
						cmbEL_LbHelp_TextID.Enabled = True
						tbEL_LbHelp_Text.Enabled = False
						tbEL_LbHelp_Text.Text = Nothing
					Catch ex As Exception
						cmbEL_LbHelp_TextID.Text = Nothing
						cbEL_LbHelpText_InternalText.Checked = False
						cmbEL_LbHelp_TextID.Enabled = False
						tbEL_LbHelp_Text.Enabled = True
						For Each ch_node As XmlNode In obj.ChildNodes()
							If ch_node.Name.ToLower.Equals("text") Then
								tbEL_LbHelp_Text.Text = ch_node.InnerText
							End If
						Next
					End Try
				End If
				' The unavailable label uses the same textid-or-free-text rule.
				If obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_LABEL_ATTR_TYPE).Value.Equals("unavailable") Then
					btnADD_EL_LAB_UNAV.Enabled = False
					btnDEL_EL_LAB_UNAV.Enabled = True
					btnDEL_EL_LAB_UNAV.Tag = obj
					cbEL_LbUnav_InternalText.Enabled = True
					cbEL_LbUnav_InternalText.Tag = obj
					cmbEL_LbUnav_TextID.Tag = obj
					tbEL_LbUnav_Text.Tag = obj
					Try
						Dim _textId As String = obj.Attributes.GetNamedItem(STR_ELEMENT_NODE_LABEL_ATTR_TEXTID).Value
						cmbEL_LbUnav_TextID.Text = _textId
						cbEL_LbUnav_InternalText.Checked = True
						cmbEL_LbUnav_TextID.Enabled = True
						tbEL_LbUnav_Text.Enabled = False
						tbEL_LbUnav_Text.Text = Nothing
					Catch ex As Exception
						cmbEL_LbUnav_TextID.Text = Nothing
						cbEL_LbUnav_InternalText.Checked = False
						cmbEL_LbUnav_TextID.Enabled = False
						tbEL_LbUnav_Text.Enabled = True
						For Each ch_node As XmlNode In obj.ChildNodes()
							If ch_node.Name.ToLower.Equals("text") Then
								tbEL_LbUnav_Text.Text = ch_node.InnerText
							End If
						Next
					End Try
				End If
			End If
		Next
		If Not IsNothing(_node) Then
			Dim _id As String = _node.Attributes.GetNamedItem("id").Value
			' IndexOf returns 0 for a match at the very start, so each substring must appear after
			' the first character to count. Example: an id that begins with
			' STR_ACCESSORY_HOOK_FIND1 does not qualify on that half. "And" evaluates both
			' searches even when the first one fails.
			If _id.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND1) > 0 And _id.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND2) > 0 Then
				If Not IsNothing(tabViever.SelectedTab()) Then
					' The inputs are disabled only while some tab is selected, and this happens
					' after everything above was enabled, so it overrides that filling.
					DisableEl()
				End If
			End If
		End If
		' Restoring the saved value, rather than setting True, keeps the outer caller's mode
		' intact when this method runs inside another fill.
		m_bFillManual = bOldFillValue
	End Sub
#End Region

End Class
