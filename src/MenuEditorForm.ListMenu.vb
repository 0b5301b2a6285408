' Drives the list-menu editing panel: each time the selection in lvItems changes, every MN3/M3
' editor control is first reset to an empty, disabled state by ClearM3, then the XmlNode kept in
' the selected item's Tag is read and the controls are re-enabled and filled for each link, icon
' and label child it has. Every control that shows part of the node receives the matching XmlNode
' (or child node) in its Tag, so the panel's state is tied to the document rather than copied out
' of it. Both methods save m_bFillManual, hold it False while they set control values, and put the
' saved value back at the end. ClearM3 has to run before the filling, because the fill code mostly
' switches things on and relies on the reset for everything the node lacks.
Imports System.Xml
Imports System.IO

Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

#Region "Menu(List)"

    ''' <summary>
    ''' Resets the whole panel: clears text, checks and images, disables every editor and button,
    ''' and drops node references held in Tags, so nothing from the previously selected item can
    ''' linger.
    ''' </summary>
    Private Sub ClearM3()
        ' The caller's flag value is kept here and restored at the end, so a call made while the
        ' flag is already False leaves it False rather than forcing it True.
        Dim b As Boolean = m_bFillManual
        m_bFillManual = False

        ' Tag is cleared together with Text and Enabled so the box no longer refers to any XML
        ' node.
        tbMenu3_ElementId.Enabled = False
        tbMenu3_ElementId.Tag = Nothing
        tbMenu3_ElementId.Text = Nothing
        btnMN3_Enter.Enabled = False
        btnMenu3_GoToElement.Enabled = False
        btnMN3_Enter.Tag = Nothing
        btnMenu3_GoToElement.Tag = Nothing

        ' BackColor is reset as well as Image, because a red background is used to flag a missing
        ' icon and would otherwise stay visible.
        pbMN3Left.Image = Nothing
        pbMN3Right.Image = Nothing
        pbMN3Left.BackColor = Nothing
        pbMN3Right.BackColor = Nothing
        pbMN3Shortcut.Image = Nothing
        pbMN3Shortcut.BackColor = Nothing

        cmbMN3_LbName_TextID.Tag = Nothing
        cmbMN3_LbName_TextID.Text = Nothing
        cmbMN3_LbName_TextID.Enabled = False
        cbMN3_LbName_InternalText.Tag = Nothing
        cbMN3_LbName_InternalText.Checked = False
        cbMN3_LbName_InternalText.Enabled = False
        tbMN3_LbName_Text.Tag = Nothing
        tbMN3_LbName_Text.Enabled = False
        tbMN3_LbName_Text.Text = Nothing

        cmbMN3_LbHelp_TextID.Tag = Nothing
        cmbMN3_LbHelp_TextID.Text = Nothing
        cmbMN3_LbHelp_TextID.Enabled = False
        cbMN3_LbHelpText_InternalText.Tag = Nothing
        cbMN3_LbHelpText_InternalText.Checked = False
        cbMN3_LbHelpText_InternalText.Enabled = False
        tbMN3_LbHelp_Text.Tag = Nothing
        tbMN3_LbHelp_Text.Enabled = False
        tbMN3_LbHelp_Text.Text = Nothing

        cmbMN3_LbUnav_TextID.Tag = Nothing
        cmbMN3_LbUnav_TextID.Text = Nothing
        cmbMN3_LbUnav_TextID.Enabled = False
        cbMN3_LbUnav_InternalText.Tag = Nothing
        cbMN3_LbUnav_InternalText.Checked = False
        cbMN3_LbUnav_InternalText.Enabled = False
        tbMN3_LbUnav_Text.Tag = Nothing
        tbMN3_LbUnav_Text.Enabled = False
        tbMN3_LbUnav_Text.Text = Nothing

        cbMN3_IcLeft_Internal.Tag = Nothing
        cbMN3_IcLeft_Internal.Enabled = False
        cbMN3_IcLeft_Internal.Checked = False
        cmbMN3_IcLeft_SourceId.Tag = Nothing
        cmbMN3_IcLeft_SourceId.Enabled = False
        cmbMN3_IcLeft_SourceId.Text = Nothing
        tbMN3_IcLeft_File.Tag = Nothing
        tbMN3_IcLeft_File.Enabled = False
        tbMN3_IcLeft_File.Text = Nothing
        ' Unlike the other Tags, each browse button's Tag is set to its file text box rather than
        ' Nothing, so the button stays paired with its target box even while it is disabled.
        btnMN3_Left_Browse.Tag = tbMN3_IcLeft_File
        btnMN3_Left_Browse.Enabled = False

        cbMN3_IcRight_Internal.Tag = Nothing
        cbMN3_IcRight_Internal.Enabled = False
        cbMN3_IcRight_Internal.Checked = False

        cmbMN3_IcRight_SourceId.Tag = Nothing
        cmbMN3_IcRight_SourceId.Enabled = False
        cmbMN3_IcRight_SourceId.Text = Nothing

        tbMN3_IcRight_File.Tag = Nothing
        tbMN3_IcRight_File.Enabled = False
        tbMN3_IcRight_File.Text = Nothing

        btnMN3_Right_Browse.Tag = tbMN3_IcRight_File
        btnMN3_Right_Browse.Enabled = False

        cbMN3_IcShortcut_Internal.Tag = Nothing
        cbMN3_IcShortcut_Internal.Enabled = False
        cbMN3_IcShortcut_Internal.Checked = False
        cmbMN3_IcShortcut_SourceId.Tag = Nothing
        cmbMN3_IcShortcut_SourceId.Enabled = False
        cmbMN3_IcShortcut_SourceId.Text = Nothing
        tbMN3_IcShortcut_File.Tag = Nothing
        tbMN3_IcShortcut_File.Enabled = False
        tbMN3_IcShortcut_File.Text = Nothing
        btnMN3_Shortcut_Browse.Tag = tbMN3_IcShortcut_File
        btnMN3_Shortcut_Browse.Enabled = False

        cbMN3_LinkType.Tag = Nothing
        cbMN3_LinkType.Enabled = False
        cbMN3_LinkType.Text = Nothing

        tbMN3JavaSuiteName.Tag = Nothing
        tbMN3JavaSuiteName.Enabled = False
        tbMN3JavaSuiteVendor.Tag = Nothing
        tbMN3JavaSuiteVendor.Enabled = False
        tbMN3JavaSuitePoint.Tag = Nothing
        tbMN3JavaSuitePoint.Enabled = False
        tbMN3JavaSuiteName.Text = Nothing
        tbMN3JavaSuiteVendor.Text = Nothing
        tbMN3JavaSuitePoint.Text = Nothing

        ' Add buttons start disabled here; the selection handler turns them on only when an item
        ' with a node is selected.
        btnADD_M3_IC_LEFT.Enabled = False
        btnADD_M3_IC_RIGHT.Enabled = False
        btnADD_M3_IC_Shortcut.Enabled = False

        btnADD_M3_LAB_HLPT.Enabled = False
        btnADD_M3_LAB_NAME.Enabled = False
        btnADD_M3_LAB_UNAV.Enabled = False

        btnADD_M3_LINK.Enabled = False

        btnDEL_M3_IC_LEFT.Enabled = False
        btnDEL_M3_IC_RIGHT.Enabled = False
        btnDEL_M3_IC_Shortcut.Enabled = False

        btnDEL_M3_LAB_HLPT.Enabled = False
        btnDEL_M3_LAB_NAME.Enabled = False
        btnDEL_M3_LAB_UNAV.Enabled = False

        btnDEL_M3_LINK.Enabled = False

        ' The list-level buttons are disabled too; the selection handler decides again which of
        ' them apply.
        btnM3_DelAll.Enabled = False

        btM3_UP.Enabled = False
        btM3_Down.Enabled = False

        btnM3_DelChilds.Enabled = False
        btnM3_Del.Enabled = False
        btnM3_Insert.Enabled = False

        ' Delete-current-menu and the layout combo are disabled here, but the selection handler
        ' re-enables both every time it runs, whether or not an item is selected.
        btnM3_DelCurMenu.Enabled = False
        cmbMenu3_Layout.Enabled = False
        cmbMenu3_Layout.Tag = Nothing

        ' Restores whatever value the flag had on entry.
        m_bFillManual = b
    End Sub

    ''' <summary>
    ''' Rebuilds the panel for the newly selected list item: list buttons first, then the per-node
    ''' editors filled from the item's XmlNode and its direct children.
    ''' </summary>
    Private Sub lvItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvItems.SelectedIndexChanged
        ' Clearing first means every editor starts disabled and empty; the code below only has to
        ' enable and fill what the selected node actually contains.
        ClearM3()
        btnM3_DelCurMenu.Enabled = True

        cmbMenu3_Layout.Enabled = True
        ' The layout combo is tied to the currently shown tab through the tab's own Tag.
        cmbMenu3_Layout.Tag = tabViever.SelectedTab.Tag

        ' Only the first selected index counts. With three items: index 2 (last) gives Up on and
        ' Down off, index 0 gives Up off and Down on, and index 1 gives both on.
        If lvItems.SelectedIndices.Count > 0 Then
            btnM3_Del.Enabled = True

            If lvItems.SelectedIndices(0) = lvItems.Items.Count - 1 Then
                btM3_UP.Enabled = True
                btM3_Down.Enabled = False
            Else
                btM3_Down.Enabled = True
            End If

            ' This second check can override the first one; for the first item it forces Up off
            ' and Down on.
            If lvItems.SelectedIndices(0) = 0 Then
                btM3_UP.Enabled = False
                btM3_Down.Enabled = True
            Else
                btM3_UP.Enabled = True
            End If
        Else
            btM3_UP.Enabled = False
            btM3_Down.Enabled = False
        End If

        ' With one item, index 0 is both first and last, and the two checks above would end with
        ' Up off and Down on; this resets both to off. With no selection it repeats what the else
        ' branch already set.
        If lvItems.Items.Count = 1 Then
            btM3_UP.Enabled = False
            btM3_Down.Enabled = False
        End If

        ' The flag is held False for all of the filling below. ClearM3 has already put it back, so
        ' it is saved again here.
        Dim bOldFillValue As Boolean = m_bFillManual
        m_bFillManual = False


        ' Insert and Delete-all are enabled for any selected item, even one whose Tag holds no
        ' node.
        If lvItems.SelectedItems.Count > 0 Then
            btnM3_Insert.Enabled = True
            btnM3_DelAll.Enabled = True
            ' The item's Tag is expected to hold its XmlNode; when it is Nothing the editors stay
            ' as ClearM3 left them.
            Dim node As XmlNode = lvItems.SelectedItems(0).Tag
            If Not IsNothing(node) Then
                Dim b As Boolean = False
                ' Delete-children is offered only when a direct child named menu or element
                ' exists, compared case-insensitively; the loop stops at the first match.
                For Each child As XmlNode In node.ChildNodes
                    If child.Name.ToLower.Equals("menu") _
                    OrElse child.Name.ToLower.Equals("element") Then
                        b = True
                        Exit For
                    End If
                Next

                If b Then
                    btnM3_DelChilds.Enabled = True
                Else
                    btnM3_DelChilds.Enabled = False
                End If

                tbMenu3_ElementId.Enabled = True
                ' The selected node must carry an id attribute; GetNamedItem returns Nothing when
                ' it is missing and reading Value would then raise an exception.
                tbMenu3_ElementId.Text = node.Attributes.GetNamedItem("id").Value
                tbMenu3_ElementId.Tag = node
                btnMN3_Enter.Enabled = True
                btnMN3_Enter.Tag = node
                btnMenu3_GoToElement.Enabled = True
                btnMenu3_GoToElement.Tag = node


                ' Every Add button is enabled with the parent node in its Tag; the child loop
                ' below disables each one again when that part already exists, so Add stays
                ' available only for parts the node lacks.
                btnADD_M3_IC_LEFT.Enabled = True
                btnADD_M3_IC_LEFT.Tag = node

                btnADD_M3_IC_RIGHT.Enabled = True
                btnADD_M3_IC_RIGHT.Tag = node

                btnADD_M3_IC_Shortcut.Enabled = True
                btnADD_M3_IC_Shortcut.Tag = node


                btnADD_M3_LAB_HLPT.Enabled = True
                btnADD_M3_LAB_HLPT.Tag = node

                btnADD_M3_LAB_NAME.Enabled = True
                btnADD_M3_LAB_NAME.Tag = node

                btnADD_M3_LAB_UNAV.Enabled = True
                btnADD_M3_LAB_UNAV.Tag = node

                btnADD_M3_LINK.Enabled = True
                btnADD_M3_LINK.Tag = node


                ' Delete buttons and the link-type combo stay off unless the loop finds the
                ' matching child, which then enables them and stores that child in their Tag.
                btnDEL_M3_IC_LEFT.Enabled = False
                btnDEL_M3_IC_RIGHT.Enabled = False
                btnDEL_M3_IC_Shortcut.Enabled = False

                btnDEL_M3_LAB_HLPT.Enabled = False
                btnDEL_M3_LAB_NAME.Enabled = False
                btnDEL_M3_LAB_UNAV.Enabled = False

                btnDEL_M3_LINK.Enabled = False

                cbMN3_LinkType.Enabled = False

                ' One pass over the direct children, each checked against the link, icon and label
                ' names in turn. If two children of the same kind exist, the later one overwrites
                ' the controls, so the last one is what the panel shows.
                For Each child As XmlNode In node.ChildNodes
                    ' The child name is lowercased before the comparison, so it matches only if
                    ' STR_ELEMENT_NODE_LINK is itself lowercase.
                    If child.Name.ToLower.Equals(STR_ELEMENT_NODE_LINK) Then 'Link
                        btnADD_M3_LINK.Enabled = False

                        btnDEL_M3_LINK.Enabled = True
                        btnDEL_M3_LINK.Tag = child

                        cbMN3_LinkType.Enabled = True
                        ' The combo and all three Java boxes hold the link child, whichever link
                        ' type is shown.
                        cbMN3_LinkType.Tag = child

                        tbMN3JavaSuiteName.Tag = child
                        tbMN3JavaSuiteVendor.Tag = child
                        tbMN3JavaSuitePoint.Tag = child

                        ' The link child must have the type attribute, since the indexer returns
                        ' Nothing for a missing name. A type other than internal or java leaves
                        ' the combo enabled but blank and the Java boxes disabled.
                        If child.Attributes(STR_ELEMENT_NODE_LINK_ATTR_TYPE).Value.ToLower.Equals("internal") Then
                            cbMN3_LinkType.Text = "internal"

                            tbMN3JavaSuiteName.Enabled = False
                            tbMN3JavaSuiteVendor.Enabled = False
                            tbMN3JavaSuitePoint.Enabled = False

                            tbMN3JavaSuiteName.Text = Nothing
                            tbMN3JavaSuiteVendor.Text = Nothing
                            tbMN3JavaSuitePoint.Text = Nothing
                        End If

                        ' Java links show three extra fields; the boxes are blanked first, so any
                        ' value that fails to load stays empty.
                        If child.Attributes(STR_ELEMENT_NODE_LINK_ATTR_TYPE).Value.ToLower.Equals("java") Then
                            cbMN3_LinkType.Text = "java"

                            tbMN3JavaSuiteName.Enabled = True
                            tbMN3JavaSuiteVendor.Enabled = True
                            tbMN3JavaSuitePoint.Enabled = True

                            tbMN3JavaSuiteName.Text = Nothing
                            tbMN3JavaSuiteVendor.Text = Nothing
                            tbMN3JavaSuitePoint.Text = Nothing

                            Try
                                ' Attributes are read by position 1, 2 and 3, not by name, so
                                ' their order in the XML decides which box gets which value. For
                                ' example, a link with only a type and one more attribute fills
                                ' the name box and leaves vendor and point empty, because reading
                                ' a missing index fails and the Catch blanks that box.
                                tbMN3JavaSuiteName.Text = child.Attributes(1).Value
                            Catch ex As Exception
                                tbMN3JavaSuiteName.Text = Nothing
                            End Try
                            Try
                                tbMN3JavaSuiteVendor.Text = child.Attributes(2).Value
                            Catch ex As Exception
                                tbMN3JavaSuiteVendor.Text = Nothing
                            End Try
                            Try
                                tbMN3JavaSuitePoint.Text = child.Attributes(3).Value
                            Catch ex As Exception
                                tbMN3JavaSuitePoint.Text = Nothing
                            End Try
                        End If
                    End If


                    ' The icon's position attribute, lowercased, selects which of the three icon
                    ' panels (left, right or shortcut) the child fills.
                    If child.Name.ToLower.Equals(STR_ELEMENT_NODE_ICON) Then 'Icon
                        If child.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("left") Then
                            ' An icon already exists in this position, so Add is replaced by
                            ' Delete for it.
                            btnADD_M3_IC_LEFT.Enabled = False

                            btnDEL_M3_IC_LEFT.Enabled = True
                            btnDEL_M3_IC_LEFT.Tag = child

                            cbMN3_IcLeft_Internal.Enabled = True
                            cbMN3_IcLeft_Internal.Tag = child

                            cmbMN3_IcLeft_SourceId.Tag = child

                            tbMN3_IcLeft_File.Tag = child
                            ' The browse button is paired with its file box again, matching what
                            ' ClearM3 set.
                            btnMN3_Left_Browse.Tag = tbMN3_IcLeft_File

                            Try
                                ' If the source attribute is missing, reading Value on Nothing
                                ' fails and the Catch leaves the source and file editors empty and
                                ' disabled, while Delete and the Internal checkbox stay enabled.
                                Dim value As String = child.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
                                ' An internal source means the icon's inner text is a source id
                                ' shown in the combo; no image is loaded in this mode.
                                If value.ToLower.Equals("internal") Then
                                    btnMN3_Left_Browse.Enabled = False
                                    cbMN3_IcLeft_Internal.Checked = True
                                    cmbMN3_IcLeft_SourceId.Enabled = True
                                    cmbMN3_IcLeft_SourceId.Text = child.InnerText
                                    ' An empty or whitespace-only id turns the picture box red to
                                    ' mark that the icon has no source.
                                    If IsNothing(cmbMN3_IcLeft_SourceId.Text) _
                                    OrElse cmbMN3_IcLeft_SourceId.Text.Trim.Length = 0 Then
                                        pbMN3Left.BackColor = Drawing.Color.Red
                                    Else
                                        pbMN3Left.BackColor = Nothing
                                    End If

                                    tbMN3_IcLeft_File.Enabled = False
                                    tbMN3_IcLeft_File.Text = Nothing
                                Else
                                    btnMN3_Left_Browse.Enabled = True
                                    cbMN3_IcLeft_Internal.Checked = False
                                    cmbMN3_IcLeft_SourceId.Enabled = False
                                    cmbMN3_IcLeft_SourceId.Text = Nothing

                                    tbMN3_IcLeft_File.Enabled = True
                                    tbMN3_IcLeft_File.Text = child.InnerText
                                    Dim path As String
                                    ' Forward slashes become the platform separator. For example,
                                    ' dirPath_ "C:\menu" and text "icons/left.png" on Windows give
                                    ' "C:\menu\icons\left.png".
                                    path = dirPath_ + IO.Path.DirectorySeparatorChar + tbMN3_IcLeft_File.Text.Replace("/", IO.Path.DirectorySeparatorChar)
                                    Try
                                        pbMN3Left.BackColor = Nothing
                                        ' If the file is missing or is not a readable image,
                                        ' FromFile raises an exception and the box is turned red
                                        ' instead of showing a picture.
                                        pbMN3Left.Image = Drawing.Image.FromFile(path)
                                    Catch ex As Exception
                                        pbMN3Left.BackColor = Drawing.Color.Red
                                    End Try
                                End If
                            Catch ex As Exception
                                cbMN3_IcLeft_Internal.Checked = False
                                cmbMN3_IcLeft_SourceId.Enabled = False
                                cmbMN3_IcLeft_SourceId.Text = Nothing
                                tbMN3_IcLeft_File.Enabled = False
                                tbMN3_IcLeft_File.Text = Nothing
                                btnMN3_Left_Browse.Enabled = False
                            End Try
                        End If

                        ' The same logic as the left icon, applied to the right-position icon and
                        ' its controls.
                        If child.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("right") Then
                            btnADD_M3_IC_RIGHT.Enabled = False

                            btnDEL_M3_IC_RIGHT.Enabled = True
                            btnDEL_M3_IC_RIGHT.Tag = child

                            cbMN3_IcRight_Internal.Enabled = True
                            cbMN3_IcRight_Internal.Tag = child

                            cmbMN3_IcRight_SourceId.Tag = child

                            tbMN3_IcRight_File.Tag = child
                            btnMN3_Right_Browse.Tag = tbMN3_IcRight_File

                            Try
                                Dim value As String = child.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
                                If value.ToLower.Equals("internal") Then
                                    btnMN3_Right_Browse.Enabled = False
                                    cbMN3_IcRight_Internal.Checked = True
                                    cmbMN3_IcRight_SourceId.Enabled = True
                                    cmbMN3_IcRight_SourceId.Text = child.InnerText
                                    If IsNothing(cmbMN3_IcRight_SourceId.Text) _
                                    OrElse cmbMN3_IcRight_SourceId.Text.Trim.Length = 0 Then
                                        pbMN3Right.BackColor = Drawing.Color.Red
                                    Else
                                        pbMN3Right.BackColor = Nothing
                                    End If

                                    tbMN3_IcRight_File.Enabled = False
                                    tbMN3_IcRight_File.Text = Nothing
                                Else
                                    btnMN3_Right_Browse.Enabled = True
                                    cbMN3_IcRight_Internal.Checked = False
                                    cmbMN3_IcRight_SourceId.Enabled = False
                                    cmbMN3_IcRight_SourceId.Text = Nothing

                                    tbMN3_IcRight_File.Enabled = True
                                    tbMN3_IcRight_File.Text = child.InnerText
                                    Dim path As String
                                    path = dirPath_ + IO.Path.DirectorySeparatorChar + tbMN3_IcRight_File.Text.Replace("/", IO.Path.DirectorySeparatorChar)
                                    Try
                                        pbMN3Right.BackColor = Nothing
                                        pbMN3Right.Image = Drawing.Image.FromFile(path)
                                    Catch ex As Exception
                                        pbMN3Right.BackColor = Drawing.Color.Red
                                    End Try
                                End If
                            Catch ex As Exception
                                cbMN3_IcRight_Internal.Checked = False
                                cmbMN3_IcRight_SourceId.Enabled = False
                                cmbMN3_IcRight_SourceId.Text = Nothing
                                tbMN3_IcRight_File.Enabled = False
                                tbMN3_IcRight_File.Text = Nothing
                                btnMN3_Right_Browse.Enabled = False
                            End Try
                        End If

                        ' The same logic as the left icon, applied to the shortcut icon and its
                        ' controls.
                        If child.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("shortcut") Then
                            btnADD_M3_IC_Shortcut.Enabled = False

                            btnDEL_M3_IC_Shortcut.Enabled = True
                            btnDEL_M3_IC_Shortcut.Tag = child

                            cbMN3_IcShortcut_Internal.Enabled = True
                            cbMN3_IcShortcut_Internal.Tag = child

                            cmbMN3_IcShortcut_SourceId.Tag = child

                            tbMN3_IcShortcut_File.Tag = child
                            btnMN3_Shortcut_Browse.Tag = tbMN3_IcShortcut_File

                            Try
                                Dim value As String = child.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
                                If value.ToLower.Equals("internal") Then
                                    btnMN3_Shortcut_Browse.Enabled = False
                                    cbMN3_IcShortcut_Internal.Checked = True
                                    cmbMN3_IcShortcut_SourceId.Enabled = True
                                    cmbMN3_IcShortcut_SourceId.Text = child.InnerText
                                    If IsNothing(cmbMN3_IcShortcut_SourceId.Text) _
                                    OrElse cmbMN3_IcShortcut_SourceId.Text.Trim.Length = 0 Then
                                        pbMN3Shortcut.BackColor = Drawing.Color.Red
                                    Else
                                        pbMN3Shortcut.BackColor = Nothing
                                    End If

                                    tbMN3_IcShortcut_File.Enabled = False
                                    tbMN3_IcShortcut_File.Text = Nothing
                                Else
                                    btnMN3_Shortcut_Browse.Enabled = True
                                    cbMN3_IcShortcut_Internal.Checked = False
                                    cmbMN3_IcShortcut_SourceId.Enabled = False
                                    cmbMN3_IcShortcut_SourceId.Text = Nothing

                                    tbMN3_IcShortcut_File.Enabled = True
                                    tbMN3_IcShortcut_File.Text = child.InnerText
                                    Dim path As String
                                    path = dirPath_ + IO.Path.DirectorySeparatorChar + tbMN3_IcShortcut_File.Text.Replace("/", IO.Path.DirectorySeparatorChar)
                                    Try
                                        pbMN3Shortcut.BackColor = Nothing
                                        pbMN3Shortcut.Image = Drawing.Image.FromFile(path)
                                    Catch ex As Exception
                                        pbMN3Shortcut.BackColor = Drawing.Color.Red
                                    End Try
                                End If
                            Catch ex As Exception
                                cbMN3_IcShortcut_Internal.Checked = False
                                cmbMN3_IcShortcut_SourceId.Enabled = False
                                cmbMN3_IcShortcut_SourceId.Text = Nothing
                                tbMN3_IcShortcut_File.Enabled = False
                                tbMN3_IcShortcut_File.Text = Nothing
                                btnMN3_Shortcut_Browse.Enabled = False
                            End Try
                        End If
                    End If


                    ' Unlike the link and icon checks, the label type is compared without
                    ' lowercasing, so the attribute must be exactly "name", "helptext" or
                    ' "unavailable".
                    If child.Name.ToLower.Equals(STR_ELEMENT_NODE_LABEL) Then 'Label
                        If child.Attributes(STR_ELEMENT_NODE_LABEL_ATTR_TYPE).Value.Equals("name") Then
                            btnADD_M3_LAB_NAME.Enabled = False

                            btnDEL_M3_LAB_NAME.Enabled = True
                            btnDEL_M3_LAB_NAME.Tag = child

                            cbMN3_LbName_InternalText.Enabled = True
                            cbMN3_LbName_InternalText.Tag = child

                            cmbMN3_LbName_TextID.Tag = child

                            tbMN3_LbName_Text.Tag = child

                            ' The presence of the textid attribute picks the mode. If it is there,
                            ' the label refers to a text id: the checkbox is checked and only the
                            ' id combo is editable.
                            Try
                                Dim textId As String
                                textId = child.Attributes(STR_ELEMENT_NODE_LABEL_ATTR_TEXTID).Value
                                cmbMN3_LbName_TextID.Text = textId
                                cbMN3_LbName_InternalText.Checked = True

                                cmbMN3_LbName_TextID.Enabled = True
                                tbMN3_LbName_Text.Enabled = False
                                tbMN3_LbName_Text.Text = Nothing

                            Catch extId As Exception
                                cmbMN3_LbName_TextID.Text = Nothing
                                cbMN3_LbName_InternalText.Checked = False

                                cmbMN3_LbName_TextID.Enabled = False
                                tbMN3_LbName_Text.Enabled = True

                                ' Among the text children the last one found wins; with none, the
                                ' box stays empty as ClearM3 left it.
                                For Each par As XmlNode In child.ChildNodes
                                    If par.Name.ToLower.Equals("text") Then
                                        tbMN3_LbName_Text.Text = par.InnerText
                                    End If
                                Next

                            End Try
                        End If

                        ' The help-text label follows the same textid or free-text rule as the
                        ' name label.
                        If child.Attributes(STR_ELEMENT_NODE_LABEL_ATTR_TYPE).Value.Equals("helptext") Then
                            btnADD_M3_LAB_HLPT.Enabled = False

                            btnDEL_M3_LAB_HLPT.Enabled = True
                            btnDEL_M3_LAB_HLPT.Tag = child

                            cbMN3_LbHelpText_InternalText.Enabled = True
                            cbMN3_LbHelpText_InternalText.Tag = child

                            cmbMN3_LbHelp_TextID.Tag = child

                            tbMN3_LbHelp_Text.Tag = child

                            Try
                                Dim textId As String
                                textId = child.Attributes(STR_ELEMENT_NODE_LABEL_ATTR_TEXTID).Value
                                cmbMN3_LbHelp_TextID.Text = textId
                                cbMN3_LbHelpText_InternalText.Checked = True

                                cmbMN3_LbHelp_TextID.Enabled = True
                                tbMN3_LbHelp_Text.Enabled = False
                                tbMN3_LbHelp_Text.Text = Nothing

                            Catch extId As Exception
                                cmbMN3_LbHelp_TextID.Text = Nothing
                                cbMN3_LbHelpText_InternalText.Checked = False

                                cmbMN3_LbHelp_TextID.Enabled = False
                                tbMN3_LbHelp_Text.Enabled = True

                                For Each par As XmlNode In child.ChildNodes
                                    If par.Name.ToLower.Equals("text") Then
                                        tbMN3_LbHelp_Text.Text = par.InnerText
                                    End If
                                Next

                            End Try
                        End If


                        ' The unavailable label follows the same textid or free-text rule as the
                        ' name label.
                        If child.Attributes(STR_ELEMENT_NODE_LABEL_ATTR_TYPE).Value.Equals("unavailable") Then
                            btnADD_M3_LAB_UNAV.Enabled = False

                            btnDEL_M3_LAB_UNAV.Enabled = True
                            btnDEL_M3_LAB_UNAV.Tag = child

                            cbMN3_LbUnav_InternalText.Enabled = True
                            cbMN3_LbUnav_InternalText.Tag = child

                            cmbMN3_LbUnav_TextID.Tag = child

                            tbMN3_LbUnav_Text.Tag = child

                            Try
                                Dim textId As String
                                textId = child.Attributes(STR_ELEMENT_NODE_LABEL_ATTR_TEXTID).Value
                                cmbMN3_LbUnav_TextID.Text = textId
                                cbMN3_LbUnav_InternalText.Checked = True

                                cmbMN3_LbUnav_TextID.Enabled = True
                                tbMN3_LbUnav_Text.Enabled = False
                                tbMN3_LbUnav_Text.Text = Nothing

                            Catch extId As Exception
                                cmbMN3_LbUnav_TextID.Text = Nothing
                                cbMN3_LbUnav_InternalText.Checked = False

                                cmbMN3_LbUnav_TextID.Enabled = False
                                tbMN3_LbUnav_Text.Enabled = True

                                For Each par As XmlNode In child.ChildNodes
                                    If par.Name.ToLower.Equals("text") Then
                                        tbMN3_LbUnav_Text.Text = par.InnerText
                                    End If
                                Next

                            End Try
                        End If
                    End If


                Next

            End If
        End If

        ' Focus goes back to the list after the panel has been rebuilt, so the arrow keys keep
        ' moving through the items.
        lvItems.Focus()
        ' The flag gets back the value it had before the filling began.
        m_bFillManual = bOldFillValue
    End Sub

#End Region

End Class
