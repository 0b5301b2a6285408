' Shows one menu node of the XML document as a row of tabs, one per child element, and binds the
' editing controls below the tabs to whichever tab is selected. FillMenuTabData rebuilds the tabs
' and their icon images from the menu node, then calls GetDataFromTab. GetDataFromTab resets every
' control through ClearM2 and then loads the selected element's name label and its selected and
' unselected icons. Controls carry the XmlNode they edit in their Tag, so a control's node can be
' read back from the control itself. m_bFillManual is saved, held False while controls are filled,
' and restored, and external icon paths are resolved against dirPath_.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Xml

Partial Public Class MenuEditorForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Rebuilds the tab strip for the menu node stored in Node.Tag and selects the tab at
	''' nSelIndex. An index at or below zero, or past the last tab, falls back to the first tab.
	''' </summary>
	Private Sub FillMenuTabData(ByVal Node As TreeNode, Optional ByVal nSelIndex As Int32 = 0)
		' Every editing control starts disabled and empty; only the buttons that apply to the
		' whole menu are re-enabled below.
		ClearM2()
		btnM2_DelCurMenu.Enabled = True

		' The caller's flag value is kept so it can be put back at the end, even when this is
		' called while another fill is running.
		Dim bOldFillValue As Boolean = m_bFillManual
		m_bFillManual = False
		cmbMenu2_Layout.Enabled = False
		' The menu node travels in the tree node's Tag; its "id" attribute is read unguarded, so a
		' menu without an id fails here.
		Dim xn2tmpNode As XmlNode = Node.Tag
		'Устанавливаем References
		tabViever.TabPages(2).Tag = xn2tmpNode
		'Дефолтные значения
		Dim strMenuLayout As String = Nothing
		' The layout box is emptied first so that a menu lacking the layout attribute does not
		' show the previous menu's layout; the Try below leaves it empty in that case.
		cmbMenu2_Layout.Text = strMenuLayout
		tbMenu2_ID.Text = Nothing
		tbMenu2_ID.Tag = xn2tmpNode
		tbMenu2_ID.Text = xn2tmpNode.Attributes("id").Value
		'Устанавливаем данные из аттрибутов
		strMenuLayout = ""
		Try
			strMenuLayout = xn2tmpNode.Attributes(STR_MENU_ATTR_LAYOUT).Value
			cmbMenu2_Layout.Text = strMenuLayout
		Catch e As Exception
		End Try

		'ChildTabs
		RemoveHandler tcMenu.SelectedIndexChanged, AddressOf tcMenu_SelectedIndexChanged
		' The handler is detached so that clearing and re-adding tabs does not run GetDataFromTab
		' on a half-built strip; it is called once explicitly at the end instead.
		tcMenu.TabPages.Clear()
		' The shared ImageList is emptied so icon keys from the previously shown menu cannot be
		' matched by a new tab with the same id.
		tcMenu.ImageList.Images.Clear()
		btnMN2_Back.Enabled = True


		pbMenu2_FS.Image = Nothing
		pbMenu2_FUS.Image = Nothing
		' A default Color equals Color.Empty, which puts the picture boxes back on their normal
		' background after an earlier red error marker.
		Dim initColor As New Color
		pbMenu2_FS.BackColor = initColor
		pbMenu2_FUS.BackColor = initColor

		btnM2_Insert.Enabled = False
		btnM2_Del.Enabled = False
		btnM2_DelChilds.Enabled = False
		btM2_UP.Enabled = False
		btM2_Down.Enabled = False
		btnM2_Add.Enabled = True
		btnM2_DelAll.Enabled = False


		'Заполнение 
		For Each xn As XmlNode In xn2tmpNode.ChildNodes
			'Element
			If xn.Name.ToLower.Equals(STR_ELEMENT) Then
				' The element id is both the tab key and its caption, and the tab's Tag holds the
				' element node for later lookups by GetDataFromTab.
				tcMenu.TabPages.Add(xn.Attributes("id").Value, xn.Attributes("id").Value)
				tcMenu.TabPages(xn.Attributes("id").Value).Tag = xn
				btnM2_DelAll.Enabled = True
				For Each xSubn As XmlNode In xn.ChildNodes
					' Delete-children is offered only when the element has nested element or menu
					' children.
					If xSubn.Name.ToLower.Equals(STR_ELEMENT) _
					OrElse xSubn.Name.ToLower.Equals(STR_MENU) Then
						btnM2_DelChilds.Enabled = True
					End If

					'Icons
					If xSubn.Name.ToLower.Equals(STR_ELEMENT_NODE_ICON) Then
						'Selected
						If xSubn.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("selected") = True Then
							' Any failure here, such as a missing source attribute or an
							' unreadable file, leaves the tab without this icon instead of
							' stopping the fill.
							Try
								Dim strIcSourceType As String = xSubn.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
								' Internal icons are not loaded as images, so the tab gets no
								' picture for them.
								If strIcSourceType.ToLower.Equals("internal") = True Then
								Else
									' The icon text is a path relative to dirPath_, with forward
									' slashes turned into backslashes. With dirPath_ "C:\m" and
									' the text "ic/a.png", this gives "C:\m\ic\a.png". InnerText
									' turns a stored "&amp;" back into "&".
									Dim strFullPath As String = dirPath_ & IO.Path.DirectorySeparatorChar & xSubn.InnerText.Replace("/", IO.Path.DirectorySeparatorChar)
									Dim Img As Image = Image.FromFile(strFullPath)
									If IsNothing(Img) = False Then
										' Selected icons are stored under "-1s_-" plus the element
										' id and unselected ones under "-0u_-" plus the id.
										' GetDataFromTab later swaps a tab between these two keys
										' by id alone.
										tcMenu.ImageList.Images.Add("-1s_-" & xn.Attributes("id").Value, Img)
										tcMenu.TabPages(xn.Attributes("id").Value).ImageIndex = tcMenu.ImageList.Images.IndexOfKey("-1s_-" & xn.Attributes("id").Value)
									End If
								End If
							Catch excp As Exception
							End Try
						End If
						'UnSelected
						If xSubn.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("unselected") = True Then
							Try
								Dim strIcSourceType As String = xSubn.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
								If strIcSourceType.ToLower.Equals("internal") = True Then
								Else
									' Same path rule as the selected icon above, rooted at
									' dirPath_.
									Dim strFullPath As String = dirPath_ & IO.Path.DirectorySeparatorChar & xSubn.InnerText.Replace("/", IO.Path.DirectorySeparatorChar)
									Dim Img As Image = Image.FromFile(strFullPath)
									If IsNothing(Img) = False Then
										tcMenu.ImageList.Images.Add("-0u_-" & xn.Attributes("id").Value, Img)
										tcMenu.TabPages(xn.Attributes("id").Value).ImageIndex = tcMenu.ImageList.Images.IndexOfKey("-0u_-" & xn.Attributes("id").Value)
									End If
								End If
							Catch excp As Exception
							End Try
						End If
					End If
				Next
			End If
		Next xn
		' With nSelIndex 2 and three tabs, tab 2 is chosen. With nSelIndex 5 and three tabs, or
		' with -1, tab 0 is chosen.
		If tcMenu.TabPages.Count > 0 Then
			If nSelIndex <= 0 Then
				tcMenu.SelectedIndex = 0
			Else
				If nSelIndex <= tcMenu.TabCount - 1 Then
					tcMenu.SelectedIndex = nSelIndex
				Else
					tcMenu.SelectedIndex = 0
				End If
			End If
			' Needed because the SelectedIndexChanged handler is still detached, so setting
			' SelectedIndex above did not load the element controls.
			GetDataFromTab()
		End If
		AddHandler tcMenu.SelectedIndexChanged, AddressOf tcMenu_SelectedIndexChanged
		' Restoring after re-attaching keeps the order symmetric with the start of the method.
		m_bFillManual = bOldFillValue
	End Sub
	''' <summary>
	''' Puts every element-level control in its empty, disabled state, including the menu-level
	''' buttons, so callers re-enable only what applies.
	''' </summary>
	Private Sub ClearM2()
		Dim bOldFillValue As Boolean = m_bFillManual
		m_bFillManual = False
		'Menu
		tbMenu2_ElementId.Text = Nothing
		' Tags are cleared along with text so no control keeps pointing at a node from the
		' previous selection.
		tbMenu2_ElementId.Tag = Nothing
		tbMenu2_ElementId.Enabled = False
		btnMenu2_GoToElement.Enabled = False
		btnMN2_Enter.Enabled = False
		btnMN2_Back.Enabled = False
		'LbNAme
		cmbMN2_LbName_TextID.Tag = Nothing
		cmbMN2_LbName_TextID.Text = Nothing
		cmbMN2_LbName_TextID.Enabled = False

		cbMN2_LbName_InternalText.Tag = Nothing
		cbMN2_LbName_InternalText.Checked = False
		cbMN2_LbName_InternalText.Enabled = False

		tbMN2_LbName_Text.Tag = Nothing
		tbMN2_LbName_Text.Enabled = False
		tbMN2_LbName_Text.Text = Nothing
		'Sel
		cbMN2_IcSelected_Internal.Tag = Nothing
		cbMN2_IcSelected_Internal.Checked = False
		cbMN2_IcSelected_Internal.Enabled = False

		cmbMN2_IcSel_SourceId.Tag = Nothing
		cmbMN2_IcSel_SourceId.Enabled = False
		cmbMN2_IcSel_SourceId.Text = Nothing

		tbMN2_IcSel_File.Tag = Nothing
		tbMN2_IcSel_File.Enabled = False
		tbMN2_IcSel_File.Text = Nothing

		' The Browse buttons keep a reference to their file text box rather than to a node, so
		' they stay bound to the right box after a reset.
		btnMN2_Sel_Browse.Tag = tbMN2_IcSel_File
		btnMN2_Sel_Browse.Enabled = False

		'UnSel
		cbMN2_IcUnSelected_Internal.Tag = Nothing
		cbMN2_IcUnSelected_Internal.Checked = False
		cbMN2_IcUnSelected_Internal.Enabled = False

		cmbMN2_IcUnSel_SourceId.Tag = Nothing
		cmbMN2_IcUnSel_SourceId.Enabled = False
		cmbMN2_IcUnSel_SourceId.Text = Nothing

		tbMN2_IcUnSel_File.Tag = Nothing
		tbMN2_IcUnSel_File.Enabled = False
		tbMN2_IcUnSel_File.Text = Nothing

		btnMN2_UnSel_Browse.Tag = tbMN2_IcUnSel_File
		btnMN2_UnSel_Browse.Enabled = False

		btnMenu2_GoToElement.Tag = Nothing
		btnMN2_Enter.Tag = Nothing

		btnADD_M2_IC_SEL.Enabled = False
		btnADD_M2_IC_UNSEL.Enabled = False
		btnADD_M2_LAB_NAME.Enabled = False

		btnDEL_M2_IC_SEL.Enabled = False
		btnDEL_M2_IC_UNSEL.Enabled = False
		btnDEL_M2_LAB_NAME.Enabled = False

		pbMenu2_FS.Image = Nothing
		pbMenu2_FUS.Image = Nothing
		Dim initColor As New Color
		pbMenu2_FS.BackColor = initColor
		pbMenu2_FUS.BackColor = initColor

		btnM2_Insert.Enabled = False
		btnM2_Del.Enabled = False
		btnM2_DelChilds.Enabled = False
		btM2_UP.Enabled = False
		btM2_Down.Enabled = False
		btnM2_Add.Enabled = False
		btnM2_DelAll.Enabled = False
		' Even delete-current-menu is disabled here; FillMenuTabData and GetDataFromTab turn it
		' back on after calling this.
		btnM2_DelCurMenu.Enabled = False
		m_bFillManual = bOldFillValue
	End Sub
	''' <summary>
	''' Loads the controls for the tab selected in tcMenu and sets which buttons apply. Each found
	''' label or icon enables its edit and delete controls and disables its add button, so an
	''' element cannot get a second one through these buttons.
	''' </summary>
	Private Sub GetDataFromTab()
		Dim initColor As New Color
		Dim bOldFillValue As Boolean = m_bFillManual
		m_bFillManual = False
		' ClearM2 keeps its own copy of the flag; calling it after the flag is cleared means it
		' restores False, not the caller's value.
		ClearM2()

		'Дефолтные значения
		Dim strMenuLayout As String = ""
		' A missing Tag or layout attribute is swallowed and leaves the layout box as ClearM2 left
		' it.
		Try
			If IsNothing(tabViever.SelectedTab.Tag) = False Then
				Dim xn2tmpNode As XmlNode = tabViever.SelectedTab.Tag
				strMenuLayout = xn2tmpNode.Attributes(STR_MENU_ATTR_LAYOUT).Value
				cmbMenu2_Layout.Text = strMenuLayout
			End If
		Catch e As Exception
		End Try

		btnM2_DelCurMenu.Enabled = True
		btnM2_Add.Enabled = True
		If tcMenu.TabPages.Count > 0 Then
			btnM2_DelAll.Enabled = True
			If tcMenu.SelectedIndex >= 0 Then

				' Every tab is first switched to its unselected icon. IndexOfKey gives -1 for a
				' missing key, and an ImageIndex of -1 shows no image. With tabs "a" and "b" and
				' "b" selected, "a" shows "-0u_-a" and "b" then gets "-1s_-b" below.
				For Each tpm As TabPage In tcMenu.TabPages
					If IsNothing(tpm.Tag) = False Then
						Dim xnTemp As XmlNode = tpm.Tag
						tpm.ImageIndex = tcMenu.ImageList.Images.IndexOfKey("-0u_-" & xnTemp.Attributes("id").Value)
					End If
				Next


				If IsNothing(tcMenu.SelectedTab.Tag) = False Then
					' With a single tab it is both first and last, so Up and Down both stay
					' disabled.
					If tcMenu.SelectedIndex = 0 Then
						btM2_UP.Enabled = False
					Else
						btM2_UP.Enabled = True
					End If
					If tcMenu.SelectedIndex = tcMenu.TabCount - 1 Then
						btM2_Down.Enabled = False
					Else
						btM2_Down.Enabled = True
					End If

					btnM2_Insert.Enabled = True
					btnM2_Del.Enabled = True
					' The add buttons start enabled and carry the element node; the child loop
					' disables each one when that child already exists.
					btnADD_M2_IC_SEL.Enabled = True
					btnADD_M2_IC_SEL.Tag = tcMenu.SelectedTab.Tag

					btnADD_M2_IC_UNSEL.Enabled = True
					btnADD_M2_IC_UNSEL.Tag = tcMenu.SelectedTab.Tag

					btnADD_M2_LAB_NAME.Enabled = True
					btnADD_M2_LAB_NAME.Tag = tcMenu.SelectedTab.Tag

					btnDEL_M2_IC_SEL.Enabled = False
					btnDEL_M2_IC_UNSEL.Enabled = False
					btnDEL_M2_LAB_NAME.Enabled = False

					Dim xnTemp As XmlNode = tcMenu.SelectedTab.Tag
					Try
						' Replaces the unselected image set above with the selected one for the
						' current tab.
						tcMenu.SelectedTab.ImageIndex = tcMenu.ImageList.Images.IndexOfKey("-1s_-" & xnTemp.Attributes("id").Value)
					Catch excp As Exception
					End Try
					'tbMenu2_ElementId
					tbMenu2_ElementId.Enabled = True
					tbMenu2_ElementId.Text = xnTemp.Attributes("id").Value
					tbMenu2_ElementId.Tag = xnTemp
					btnMenu2_GoToElement.Enabled = True
					btnMN2_Enter.Enabled = True
					btnMN2_Back.Enabled = True

					btnMenu2_GoToElement.Tag = tcMenu.SelectedTab.Tag
					btnMN2_Enter.Tag = tcMenu.SelectedTab.Tag

					' Later children of the same kind overwrite earlier ones, so when an element
					' has two name labels, the last one is shown.
					For Each xSubn As XmlNode In xnTemp.ChildNodes
						If xSubn.Name.ToLower.Equals(STR_ELEMENT) OrElse xSubn.Name.ToLower.Equals(STR_MENU) Then
							btnM2_DelChilds.Enabled = True
						End If

						'Label
						If xSubn.Name.ToLower.Equals(STR_ELEMENT_NODE_LABEL) _
							AndAlso xSubn.Attributes(STR_ELEMENT_NODE_LABEL_ATTR_TYPE).Value.Equals("name") = True Then
							btnDEL_M2_LAB_NAME.Enabled = True
							btnDEL_M2_LAB_NAME.Tag = xSubn
							btnADD_M2_LAB_NAME.Enabled = False
							'Name Source
							cbMN2_LbName_InternalText.Enabled = True
							cbMN2_LbName_InternalText.Tag = xSubn

							cmbMN2_LbName_TextID.Tag = xSubn
							tbMN2_LbName_Text.Tag = xSubn

							' A label with the text-id attribute is shown in internal-text mode.
							' When the attribute is absent, reading Value throws and the catch
							' switches to free-text mode instead.
							Try
								Dim strLbTextId As String = xSubn.Attributes(STR_ELEMENT_NODE_LABEL_ATTR_TEXTID).Value
								cmbMN2_LbName_TextID.Text = strLbTextId
								cbMN2_LbName_InternalText.Checked = True
								cmbMN2_LbName_TextID.Enabled = True

								tbMN2_LbName_Text.Enabled = False
								tbMN2_LbName_Text.Text = Nothing
							Catch excp As Exception
								cmbMN2_LbName_TextID.Text = Nothing
								cbMN2_LbName_InternalText.Checked = False
								cmbMN2_LbName_TextID.Enabled = False

								tbMN2_LbName_Text.Enabled = True
								' The free text comes from the label's "text" child; with several,
								' the last one wins.
								For Each Lbm As XmlNode In xSubn.ChildNodes
									If Lbm.Name.ToLower.Equals("text") Then
										tbMN2_LbName_Text.Text = Lbm.InnerText
									End If
								Next
							End Try
						End If


						'Icons
						If xSubn.Name.ToLower.Equals(STR_ELEMENT_NODE_ICON) Then
							'Selected
							If xSubn.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("selected") = True Then
								btnDEL_M2_IC_SEL.Enabled = True
								btnDEL_M2_IC_SEL.Tag = xSubn
								btnADD_M2_IC_SEL.Enabled = False


								cbMN2_IcSelected_Internal.Enabled = True
								cbMN2_IcSelected_Internal.Tag = xSubn
								cmbMN2_IcSel_SourceId.Tag = xSubn
								tbMN2_IcSel_File.Tag = xSubn
								btnMN2_Sel_Browse.Tag = tbMN2_IcSel_File
								' An icon lacking the source attribute throws on the first line
								' and ends in the catch below, with all its inputs disabled.
								Try
									Dim strIcSourceType As String = xSubn.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
									' For internal icons the node text is a source id; an empty or
									' whitespace-only id is marked by a red background.
									If strIcSourceType.ToLower.Equals("internal") = True Then
										btnMN2_Sel_Browse.Enabled = False
										cbMN2_IcSelected_Internal.Checked = True
										cmbMN2_IcSel_SourceId.Enabled = True
										cmbMN2_IcSel_SourceId.Text = xSubn.InnerText
										If IsNothing(cmbMN2_IcSel_SourceId.Text) = True OrElse _
										cmbMN2_IcSel_SourceId.Text.Trim.Length = 0 Then
											pbMenu2_FS.BackColor = Color.Red
										Else
											pbMenu2_FS.BackColor = initColor
										End If

										tbMN2_IcSel_File.Enabled = False
										tbMN2_IcSel_File.Text = Nothing

									Else
										btnMN2_Sel_Browse.Enabled = True
										cbMN2_IcSelected_Internal.Checked = False
										cmbMN2_IcSel_SourceId.Enabled = False
										cmbMN2_IcSel_SourceId.Text = Nothing
										tbMN2_IcSel_File.Enabled = True
										tbMN2_IcSel_File.Text = xSubn.InnerText
										' Same path rule as the tab icons, built from the text
										' just placed in the file box.
										Dim strFullPath As String = dirPath_ & IO.Path.DirectorySeparatorChar & tbMN2_IcSel_File.Text.Replace("/", IO.Path.DirectorySeparatorChar)

										Try
											pbMenu2_FS.BackColor = initColor
											pbMenu2_FS.Image = Image.FromFile(strFullPath)
										Catch exceptol As Exception
											' A red background marks a file that cannot be loaded;
											' the path stays in the box for editing.
											pbMenu2_FS.BackColor = Color.Red
										End Try
									End If

								Catch exc As Exception
									cbMN2_IcSelected_Internal.Checked = False
									cmbMN2_IcSel_SourceId.Enabled = False
									cmbMN2_IcSel_SourceId.Text = Nothing
									tbMN2_IcSel_File.Enabled = False
									tbMN2_IcSel_File.Text = Nothing
									btnMN2_Sel_Browse.Enabled = False
								End Try

							End If

							'UnSelected
							If xSubn.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("unselected") = True Then
								btnDEL_M2_IC_UNSEL.Enabled = True
								btnDEL_M2_IC_UNSEL.Tag = xSubn
								btnADD_M2_IC_UNSEL.Enabled = False


								cbMN2_IcUnSelected_Internal.Enabled = True
								cbMN2_IcUnSelected_Internal.Tag = xSubn
								cmbMN2_IcUnSel_SourceId.Tag = xSubn
								tbMN2_IcUnSel_File.Tag = xSubn
								btnMN2_UnSel_Browse.Tag = tbMN2_IcUnSel_File


								Try
									Dim strIcSourceType As String = xSubn.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
									If strIcSourceType.ToLower.Equals("internal") = True Then
										btnMN2_UnSel_Browse.Enabled = False
										cbMN2_IcUnSelected_Internal.Checked = True
										cmbMN2_IcUnSel_SourceId.Enabled = True
										cmbMN2_IcUnSel_SourceId.Text = xSubn.InnerText
										If IsNothing(cmbMN2_IcUnSel_SourceId.Text) = True OrElse _
										cmbMN2_IcUnSel_SourceId.Text.Trim.Length = 0 Then
											pbMenu2_FUS.BackColor = Color.Red
										Else
											pbMenu2_FUS.BackColor = initColor
										End If

										tbMN2_IcUnSel_File.Enabled = False
										tbMN2_IcUnSel_File.Text = Nothing

									Else
										btnMN2_UnSel_Browse.Enabled = True
										cbMN2_IcUnSelected_Internal.Checked = False
										cmbMN2_IcUnSel_SourceId.Enabled = False
										cmbMN2_IcUnSel_SourceId.Text = Nothing
										tbMN2_IcUnSel_File.Enabled = True
										tbMN2_IcUnSel_File.Text = xSubn.InnerText
										Dim strFullPath As String = dirPath_ & IO.Path.DirectorySeparatorChar & tbMN2_IcUnSel_File.Text.Replace("/", IO.Path.DirectorySeparatorChar)

										Try
											pbMenu2_FUS.BackColor = initColor
											pbMenu2_FUS.Image = Image.FromFile(strFullPath)
										Catch exceptol As Exception
											' As for the selected icon, a load failure is shown in
											' red while the path stays editable.
											pbMenu2_FUS.BackColor = Color.Red
										End Try
									End If

								Catch exc2 As Exception
									cbMN2_IcUnSelected_Internal.Checked = False
									cmbMN2_IcUnSel_SourceId.Enabled = False
									cmbMN2_IcUnSel_SourceId.Text = Nothing
									tbMN2_IcUnSel_File.Enabled = False
									tbMN2_IcUnSel_File.Text = Nothing
									btnMN2_UnSel_Browse.Enabled = False
								End Try
							End If

						End If

					Next xSubn

				End If
			End If
		End If
		' Restores the caller's flag after all controls are filled.
		m_bFillManual = bOldFillValue


	End Sub

	''' <summary>
	''' Enter opens the selected element, Backspace goes back up a level, and Delete runs the
	''' delete-element handler directly with no event arguments.
	''' </summary>
	Private Sub tcMenu_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tcMenu.KeyDown
		If e.KeyCode = Keys.Enter Then
			If tcMenu.TabCount > 0 Then
				If Not IsNothing(tcMenu.SelectedTab) Then
					' btnMN2_Enter is passed because GetDataFromTab stored the selected element's
					' node in its Tag.
					GotoNext(btnMN2_Enter)
				End If
			End If
		End If
		If e.KeyCode = Keys.Back Then
			GoBack()
		End If
		If e.KeyCode = Keys.Delete Then
			btnM2_Del_Click(btnM2_Del, Nothing)
		End If
	End Sub
	''' <summary>
	''' Double-clicking a tab opens its element, in the same way as pressing Enter.
	''' </summary>
	Private Sub tcMenu_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tcMenu.MouseDoubleClick
		If tcMenu.TabCount > 0 Then
			If Not IsNothing(tcMenu.SelectedTab) Then
				GotoNext(btnMN2_Enter)
			End If
		End If
	End Sub

	''' <summary>
	''' Each user tab change reloads the element controls; FillMenuTabData detaches this handler
	''' while it rebuilds the tabs.
	''' </summary>
	Private Sub tcMenu_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcMenu.SelectedIndexChanged
		GetDataFromTab()
	End Sub

End Class
