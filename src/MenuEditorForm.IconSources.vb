' Keeps icon and link-type settings in step between the editor's controls and the XML nodes they
' edit. Each editing control holds its target XmlNode in Tag, while a browse button holds its
' TextBox, and the many event handlers forward to shared routines that switch an icon's source,
' write an id or file name, browse for a file in dirPath_, or rebuild a link's attributes. The
' shared flag m_bFillManual gates every write: routines write only while it is True, and turn it
' off while they change controls themselves. Each node change ends in ReloadInnerXml, and some
' Menu2 and Menu3 handlers then refill their tab or item list.
Imports System.IO
Imports System.Xml

Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

#Region "Event Link (Icon). Change Internal."
    ''' <summary>
    ''' Resets one icon slot when its Internal check box changes. The icon node held in chkBox.Tag
    ''' loses its children, and its source attribute becomes "internal" when checked and "file" when
    ''' unchecked. Only the matching editor is enabled: the combo for internal, the text box and
    ''' browse button for file. The five parameters arrive as Object and are cast below, so each
    ''' must really be the control type it is cast to, or the cast throws.
    ''' </summary>
    Private Sub ChangeIconInternal(ByVal chkBox As Object, _
                                   ByVal cmbBox As Object, _
                                   ByVal txtBox As Object, _
                                   ByVal btnBr As Object, _
                                   ByVal btnSHOW As Object)

        Dim chb As CheckBox = chkBox
        Dim cmb As ComboBox = cmbBox
        Dim txt As TextBox = txtBox
        Dim bwr As Button = btnBr
        Dim bshow As Button = btnSHOW

        ' Nothing happens while the form is being filled (m_bFillManual False) or when the check
        ' box has no node, so setting Checked from code during a fill does not wipe the node. The
        ' flag is saved and dropped for the duration, because clearing the combo and text box
        ' below would otherwise raise their handlers and write the empty values back through
        ' SetIconSourceId or SetIconFile.
        If Not (IsNothing(chb.Tag)) AndAlso m_bFillManual Then
            Dim bOldFillValue = m_bFillManual
            m_bFillManual = False

            Dim xmlnodeIcon As XmlNode = chb.Tag
            cmb.Text = Nothing
            txt.Text = Nothing
            bshow.Image = Nothing
            ' The preview is marked as empty with no image and a red background, the same marking
            ' SetIconFile uses when it has no file name.
            bshow.BackColor = Color.Red

            ' Setting InnerXml to an empty string removes every child of the icon node, so the old
            ' id or file name does not survive the switch of source.
            xmlnodeIcon.InnerXml = ""

            ' The node must already have a source attribute: Attributes returns Nothing for a
            ' missing name, and the Value assignment would then throw.
            If Not (chb.Checked) Then
                xmlnodeIcon.Attributes("source").Value = "file"
                txt.Enabled = True
                cmb.Enabled = False
                bwr.Enabled = True

            Else
                xmlnodeIcon.Attributes("source").Value = "internal"
                txt.Enabled = False
                cmb.Enabled = True
                bwr.Enabled = False

            End If
            ' ReloadInnerXml runs after the node edit and before the flag is restored, the same
            ' order the other writers in this file use.
            ReloadInnerXml()
            m_bFillManual = bOldFillValue
        End If

    End Sub
#End Region

#Region "Element. Icon tab. Event Link (Icon). Check Box Internal."

    ''' <summary>
    ''' Each Element icon slot (selected, unselected, shortcut, left, right) wires its check box to
    ''' ChangeIconInternal with its own combo, text box, browse button and preview button, and does
    ''' nothing further.
    ''' </summary>
    Private Sub cbEL_IcSelected_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEL_IcSelected_Internal.CheckedChanged

        ChangeIconInternal(cbEL_IcSelected_Internal, _
                           cmbEL_IcSel_SourceId, _
                           tbEL_IcSel_File, _
                           btnEL_Sel_Browse, _
                           pbSelected)

    End Sub

    Private Sub cbEL_IcUnSelected_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEL_IcUnSelected_Internal.CheckedChanged

        ChangeIconInternal(cbEL_IcUnSelected_Internal, _
                           cmbEL_IcUnSel_SourceId, _
                           tbEL_IcUnSel_File, _
                           btnEL_UnSel_Browse, _
                           pbUnSelected)

    End Sub

    Private Sub cbEL_IcUnShortcut_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEL_IcUnShortcut_Internal.CheckedChanged

        ChangeIconInternal(cbEL_IcUnShortcut_Internal, _
                           cmbEL_IcShortcut_SourceId, _
                           tbEL_IcShortcut_File, _
                           btnEL_Shortcut_Browse, _
                           pbShortcut)

    End Sub

    Private Sub cbEL_IcLeft_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEL_IcLeft_Internal.CheckedChanged

        ChangeIconInternal(cbEL_IcLeft_Internal, _
                           cmbEL_IcLeft_SourceId, _
                           tbEL_IcLeft_File, _
                           btnEL_Left_Browse, _
                           pbLeft)
    End Sub


    Private Sub cbEL_IcRight_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEL_IcRight_Internal.CheckedChanged

        ChangeIconInternal(cbEL_IcRight_Internal, _
                           cmbEL_IcRight_SourceId, _
                           tbEL_IcRight_File, _
                           btnEL_Right_Browse, _
                           pbRight)
    End Sub
#End Region

#Region "Menu1 and Menu2. Icon tab. Event Link (Icon). Check Box Internal."

    Private Sub cbMN1_IcSelected_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN1_IcSelected_Internal.CheckedChanged
        ChangeIconInternal(cbMN1_IcSelected_Internal, _
                           cmbMN1_IcSel_SourceId, _
                           tbMN1_IcSel_File, _
                           btnMN1_Sel_Browse, _
                           pbMenu1_FS)
        ' ChangeIconInternal has just emptied the source. The linked menu button selectedButton_
        ' therefore gets the same "initial error" AccessibleDescription that mode 1 of
        ' SetIconSourceId and SetIconFile sets for a blank value.
        If m_bFillManual Then
            ' m_bFillManual is tested after ChangeIconInternal has restored it, so this marking
            ' follows only a user change. It is skipped when selectedButton_ is Nothing, that is,
            ' when no menu button is current.
            If Not (IsNothing(selectedButton_)) Then
                Dim bttn_ As Button = selectedButton_
                bttn_.AccessibleDescription = "initial error"
            End If
        End If

    End Sub

    Private Sub cbMN1_IcUnSelected_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN1_IcUnSelected_Internal.CheckedChanged
        ChangeIconInternal(cbMN1_IcUnSelected_Internal, _
                           cmbMN1_IcUnSel_SourceId, _
                           tbMN1_IcUnSel_File, _
                           btnMN1_UnSel_Browse, _
                           pbMenu1_FUS)
        ' This is the unselected counterpart and uses the mode 0 markers: AccessibleName "initial
        ' error", no image and a red background.
        If m_bFillManual Then
            If Not (IsNothing(selectedButton_)) Then
                Dim bttn_ As Button = selectedButton_
                bttn_.AccessibleName = "initial error"
                bttn_.Image = Nothing
                bttn_.BackColor = Color.Red
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Menu1 shortcut slot gets only the shared reset, without marking selectedButton_.
    ''' </summary>
    Private Sub cbMN1_IcShortcut_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN1_IcShortcut_Internal.CheckedChanged
        ChangeIconInternal(cbMN1_IcShortcut_Internal, _
                           cmbMN1_IcShortcut_SourceId, _
                           tbMN1_IcShortcut_File, _
                           btnMN1_Shortcut_Browse, _
                           pbMenu1_Shortcut)

    End Sub

    ''' <summary>
    ''' The Menu2 slots rebuild the whole tab after the reset, so the shown data reflects the
    ''' changed node.
    ''' </summary>
    Private Sub cbMN2_IcSelected_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN2_IcSelected_Internal.CheckedChanged
        ChangeIconInternal(cbMN2_IcSelected_Internal, _
                           cmbMN2_IcSel_SourceId, _
                           tbMN2_IcSel_File, _
                           btnMN2_Sel_Browse, _
                           pbMenu2_FS)

        ' The flag is checked after ChangeIconInternal restored it, so only a user change triggers
        ' the rebuild. The current tab index is saved, and the flag is dropped while
        ' FillMenuTabData refills the controls so their change events do not write back. The saved
        ' tab is then selected again, so the user stays on the tab being edited.
        If m_bFillManual Then
            If Not (IsNothing(tvMenu.SelectedNode)) Then
                Dim nTab As Integer = tcMenu.SelectedIndex
                m_bFillManual = False
                FillMenuTabData(tvMenu.SelectedNode, nTab)
                tcMenu.SelectedIndex = nTab
                m_bFillManual = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the same rebuild as the Menu2 selected slot, for the unselected icon.
    ''' </summary>
    Private Sub cbMN2_IcUnSelected_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN2_IcUnSelected_Internal.CheckedChanged
        ChangeIconInternal(cbMN2_IcUnSelected_Internal, _
                           cmbMN2_IcUnSel_SourceId, _
                           tbMN2_IcUnSel_File, _
                           btnMN2_UnSel_Browse, _
                           pbMenu2_FUS)
        If m_bFillManual Then
            If Not (IsNothing(tvMenu.SelectedNode)) Then
                Dim nTab As Integer = tcMenu.SelectedIndex
                m_bFillManual = False
                FillMenuTabData(tvMenu.SelectedNode, nTab)
                tcMenu.SelectedIndex = nTab
                m_bFillManual = True
            End If
        End If
    End Sub

#End Region

#Region "Menu3. Icon tab. Event Link (Icon). Check Box Internal."

    ''' <summary>
    ''' The Menu3 left and right slots refill the item list after the reset.
    ''' </summary>
    Private Sub cbMN3_IcLeft_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN3_IcLeft_Internal.CheckedChanged
        ChangeIconInternal(cbMN3_IcLeft_Internal, _
                           cmbMN3_IcLeft_SourceId, _
                           tbMN3_IcLeft_File, _
                           btnMN3_Left_Browse, _
                           pbMN3Left)
        If m_bFillManual Then
            If Not (IsNothing(tvMenu.SelectedNode)) Then
                ' The rebuild runs only when a list item is selected. Its index is saved, the list
                ' is refilled with the flag off, and the same index is selected and focused again
                ' so the edited item stays current. SelectedItems.Item(0) is read after the Add,
                ' so the saved index must still exist in the refilled list.
                If (lvItems.SelectedIndices.Count > 0) Then
                    Dim nSelectedIndex As Integer = lvItems.SelectedIndices.Item(0)
                    m_bFillManual = False
                    FillMenuListData(tvMenu.SelectedNode, 0)
                    lvItems.SelectedIndices.Clear()
                    lvItems.SelectedIndices.Add(nSelectedIndex)
                    lvItems.FocusedItem = lvItems.SelectedItems.Item(0)
                    m_bFillManual = True
                End If
            End If
        End If
    End Sub

    Private Sub cbMN3_IcRight_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN3_IcRight_Internal.CheckedChanged

        ChangeIconInternal(cbMN3_IcRight_Internal, _
                           cmbMN3_IcRight_SourceId, _
                           tbMN3_IcRight_File, _
                           btnMN3_Right_Browse, _
                           pbMN3Right)
        If m_bFillManual Then
            If Not (IsNothing(tvMenu.SelectedNode)) Then
                If (lvItems.SelectedIndices.Count > 0) Then
                    Dim nSelectedIndex As Integer = lvItems.SelectedIndices.Item(0)
                    m_bFillManual = False
                    FillMenuListData(tvMenu.SelectedNode, 0)
                    lvItems.SelectedIndices.Clear()
                    lvItems.SelectedIndices.Add(nSelectedIndex)
                    lvItems.FocusedItem = lvItems.SelectedItems.Item(0)
                    m_bFillManual = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Like the Menu1 shortcut, the Menu3 shortcut slot gets only the shared reset.
    ''' </summary>
    Private Sub cbMN3_IcShortcut_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN3_IcShortcut_Internal.CheckedChanged

        ChangeIconInternal(cbMN3_IcShortcut_Internal, _
                           cmbMN3_IcShortcut_SourceId, _
                           tbMN3_IcShortcut_File, _
                           btnMN3_Shortcut_Browse, _
                           pbMN3Shortcut)

    End Sub

#End Region

#Region "Icon Source Id. Change Icon."
    ''' <summary>
    ''' Writes the combo text into the id node held in its Tag and colours the preview.
    ''' nAdditionalM1 picks extra marking of the current menu button selectedButton_: -1 none,
    ''' 0 BackColor and AccessibleName, 1 AccessibleDescription.
    ''' </summary>
    Private Sub SetIconSourceId(ByVal cbmSourceId As Object, _
                                ByVal btnSHOW As Object, _
                                Optional ByVal nAdditionalM1 As Integer = -1)

        Dim cmbSourceId As ComboBox = cbmSourceId
        Dim bSHOW As Button = btnSHOW

        ' Writes happen only during user editing, and only when the combo has a node in Tag.
        If m_bFillManual Then
            If Not (IsNothing(cmbSourceId.Tag)) Then
                Dim xmlnodeSourceId As XmlNode = cmbSourceId.Tag
                ' Equal text means nothing changed, so the node, the preview, the menu button and
                ' ReloadInnerXml are all left alone. This keeps the paired SelectedIndexChanged
                ' and Validating calls cheap, because whichever runs second finds the value
                ' already stored. For example, picking an id from the list writes it on
                ' SelectedIndexChanged; leaving the combo then raises Validating, which compares
                ' equal and does nothing.
                If Not (xmlnodeSourceId.InnerText = cmbSourceId.Text) Then
                    ' InnerText stores the id as plain text, so "<" or "&" are escaped.
                    xmlnodeSourceId.InnerText = cmbSourceId.Text
                    ' The test reads the InnerXml of the node just written, so it is true only
                    ' when the combo text has non-blank content; a blank or whitespace-only id
                    ' turns the preview red. The uninitialised Color declared on the next line is
                    ' Color.Empty, which returns the button to its default background.
                    If Not (IsNothing(xmlnodeSourceId.InnerXml)) AndAlso (xmlnodeSourceId.InnerXml.Trim.Length > 0) Then
                        Dim bshow_forecolor As Color
                        bSHOW.BackColor = bshow_forecolor
                    Else
                        bSHOW.BackColor = Color.Red
                    End If

                    ' Before its markers are touched, the menu button must be current and must
                    ' carry a node in Tag. That Tag node is only checked for Nothing here and is
                    ' not otherwise used.
                    If (nAdditionalM1 <> -1) Then
                        If Not (IsNothing(selectedButton_)) Then
                            Dim bttn_ As Button = selectedButton_
                            Dim xmlnode_ As XmlNode = bttn_.Tag
                            If Not (IsNothing(xmlnode_)) Then
                                If Not (IsNothing(xmlnodeSourceId.InnerXml)) AndAlso (xmlnodeSourceId.InnerXml.Trim.Length > 0) Then
                                    ' A non-blank id clears the error marker of the chosen mode,
                                    ' and in mode 0 it also restores the DarkGray background.
                                    If (nAdditionalM1 = 0) Then
                                        bttn_.BackColor = Color.DarkGray ' Do not delete!
                                        bttn_.AccessibleName = Nothing
                                    End If
                                    If (nAdditionalM1 = 1) Then
                                        bttn_.AccessibleDescription = Nothing
                                    End If
                                Else
                                    ' A blank id sets the "initial error" marker of the chosen
                                    ' mode, and mode 0 also turns the button red.
                                    If (nAdditionalM1 = 0) Then
                                        bttn_.BackColor = Color.Red ' Do not delete!
                                        bttn_.AccessibleName = "initial error"
                                    End If
                                    If (nAdditionalM1 = 1) Then
                                        bttn_.AccessibleDescription = "initial error"
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' ReloadInnerXml runs only after an actual change, once the preview and button
                    ' marking are done.
                    ReloadInnerXml()
                End If
            End If
        End If

    End Sub
#End Region

#Region "Element. Icon tab. Event Link (Icon). ComboBox Source ID."
    ''' <summary>
    ''' Each Source ID combo writes on both SelectedIndexChanged, for picks from the list, and
    ''' Validating, for text typed into the combo. The Element slots pass no mode, so
    ''' selectedButton_ is never marked from these handlers.
    ''' </summary>
    Private Sub cmbEL_IcSel_SourceId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEL_IcSel_SourceId.SelectedIndexChanged
        SetIconSourceId(cmbEL_IcSel_SourceId, pbSelected)
    End Sub

    Private Sub cmbEL_IcSel_SourceId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbEL_IcSel_SourceId.Validating
        SetIconSourceId(cmbEL_IcSel_SourceId, pbSelected)
    End Sub

    Private Sub cmbEL_IcUnSel_SourceId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEL_IcUnSel_SourceId.SelectedIndexChanged
        SetIconSourceId(cmbEL_IcUnSel_SourceId, pbUnSelected)
    End Sub

    Private Sub cmbEL_IcUnSel_SourceId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbEL_IcUnSel_SourceId.Validating
        SetIconSourceId(cmbEL_IcUnSel_SourceId, pbUnSelected)
    End Sub

    Private Sub cmbEL_IcShortcut_SourceId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEL_IcShortcut_SourceId.SelectedIndexChanged
        SetIconSourceId(cmbEL_IcShortcut_SourceId, pbShortcut)
    End Sub

    Private Sub cmbEL_IcShortcut_SourceId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbEL_IcShortcut_SourceId.Validating
        SetIconSourceId(cmbEL_IcShortcut_SourceId, pbShortcut)
    End Sub

    Private Sub cmbEL_IcLeft_SourceId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEL_IcLeft_SourceId.SelectedIndexChanged
        SetIconSourceId(cmbEL_IcLeft_SourceId, pbLeft)
    End Sub
    Private Sub cmbEL_IcLeft_SourceId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbEL_IcLeft_SourceId.Validating
        SetIconSourceId(cmbEL_IcLeft_SourceId, pbLeft)
    End Sub

    Private Sub cmbEL_IcRight_SourceId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEL_IcRight_SourceId.SelectedIndexChanged
        SetIconSourceId(cmbEL_IcRight_SourceId, pbRight)
    End Sub

    Private Sub cmbEL_IcRight_SourceId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbEL_IcRight_SourceId.Validating
        SetIconSourceId(cmbEL_IcRight_SourceId, pbRight)
    End Sub
#End Region

#Region "Menu1 and Menu2. Icon tab. Event Link (Icon). ComboBox Source ID."
    Private Sub cmbMN1_IcSel_SourceId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMN1_IcSel_SourceId.SelectedIndexChanged
        ' The Menu1 selected slot uses mode 1 (AccessibleDescription) and the unselected slot uses
        ' mode 0 (AccessibleName and background), matching what the Menu1 check-box handlers set
        ' on reset.
        SetIconSourceId(cmbMN1_IcSel_SourceId, pbMenu1_FS, 1)
    End Sub

    Private Sub cmbMN1_IcSel_SourceId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMN1_IcSel_SourceId.Validating
        SetIconSourceId(cmbMN1_IcSel_SourceId, pbMenu1_FS, 1)
    End Sub

    Private Sub cmbMN1_IcUnSel_SourceId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMN1_IcUnSel_SourceId.SelectedIndexChanged
        SetIconSourceId(cmbMN1_IcUnSel_SourceId, pbMenu1_FUS, 0)
    End Sub

    Private Sub cmbMN1_IcUnSel_SourceId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMN1_IcUnSel_SourceId.Validating
        SetIconSourceId(cmbMN1_IcUnSel_SourceId, pbMenu1_FUS, 0)
    End Sub

    ''' <summary>
    ''' The Menu1 shortcut combo and all Menu2 and Menu3 combos pass no mode, so they only write the
    ''' node and colour their preview.
    ''' </summary>
    Private Sub cmbMN1_IcShortcut_SourceId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMN1_IcShortcut_SourceId.SelectedIndexChanged
        SetIconSourceId(cmbMN1_IcShortcut_SourceId, pbMenu1_Shortcut)
    End Sub

    Private Sub cmbMN1_IcShortcut_SourceId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMN1_IcShortcut_SourceId.Validating
        SetIconSourceId(cmbMN1_IcShortcut_SourceId, pbMenu1_Shortcut)
    End Sub


    ''' <summary>
    ''' The Menu2 combos write the node and preview but, unlike the Menu2 check-box and file
    ''' handlers, do not refill the tab afterwards.
    ''' </summary>
    Private Sub cmbMN2_IcSel_SourceId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMN2_IcSel_SourceId.SelectedIndexChanged
        SetIconSourceId(cmbMN2_IcSel_SourceId, pbMenu2_FS)
    End Sub

    Private Sub cmbMN2_IcSel_SourceId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMN2_IcSel_SourceId.Validating
        SetIconSourceId(cmbMN2_IcSel_SourceId, pbMenu2_FS)
    End Sub


    Private Sub cmbMN2_IcUnSel_SourceId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMN2_IcUnSel_SourceId.SelectedIndexChanged
        SetIconSourceId(cmbMN2_IcUnSel_SourceId, pbMenu2_FUS)
    End Sub

    Private Sub cmbMN2_IcUnSel_SourceId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMN2_IcUnSel_SourceId.Validating
        SetIconSourceId(cmbMN2_IcUnSel_SourceId, pbMenu2_FUS)
    End Sub
#End Region

#Region "Menu3. Icon tab. Event Link (Icon). ComboBox Source ID."
    Private Sub cmbMN3_IcLeft_SourceId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMN3_IcLeft_SourceId.SelectedIndexChanged
        SetIconSourceId(cmbMN3_IcLeft_SourceId, pbMN3Left)
    End Sub
    Private Sub cmbMN3_IcLeft_SourceId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMN3_IcLeft_SourceId.Validating
        SetIconSourceId(cmbMN3_IcLeft_SourceId, pbMN3Left)
    End Sub


    Private Sub cmbMN3_IcRight_SourceId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMN3_IcRight_SourceId.SelectedIndexChanged
        SetIconSourceId(cmbMN3_IcRight_SourceId, pbMN3Right)
    End Sub

    Private Sub cmbMN3_IcRight_SourceId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMN3_IcRight_SourceId.Validating
        SetIconSourceId(cmbMN3_IcRight_SourceId, pbMN3Right)
    End Sub


    Private Sub cmbMN3_IcShortcut_SourceId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMN3_IcShortcut_SourceId.SelectedIndexChanged
        SetIconSourceId(cmbMN3_IcShortcut_SourceId, pbMN3Shortcut)
    End Sub

    Private Sub cmbMN3_IcShortcut_SourceId_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMN3_IcShortcut_SourceId.Validating
        SetIconSourceId(cmbMN3_IcShortcut_SourceId, pbMN3Shortcut)
    End Sub

#End Region

#Region "Icon File. Change Icon."
    ''' <summary>
    ''' Writes the text box value into the file node held in its Tag, loads the image into the
    ''' preview and, in modes 0 and 1, marks selectedButton_ in the same way as SetIconSourceId. It
    ''' returns True only when the text differed from the node's InnerText and was therefore
    ''' written. It returns False while filling, when the text box has no node, or when nothing
    ''' changed, and callers use this result to decide whether to refresh.
    ''' </summary>
    Private Function SetIconFile(ByVal txtFile As Object, _
                                 ByVal btnSHOW As Object, _
                                 Optional ByVal nAdditionalM1 As Integer = -1) As Boolean

        SetIconFile = False
        Dim txtbFile As TextBox = txtFile
        Dim bSHOW As Button = btnSHOW

        If m_bFillManual Then
            If Not (IsNothing(txtbFile.Tag)) Then
                Dim xmlnodeFile As XmlNode = txtbFile.Tag

                ' The stored value goes in as InnerText, so characters such as "<" or "&" in a
                ' file name are escaped rather than parsed as markup.
                If Not (xmlnodeFile.InnerText = txtbFile.Text) Then
                    SetIconFile = True
                    xmlnodeFile.InnerText = txtbFile.Text
                    ' The preview gets an image only for a non-blank name. The path is dirPath_, a
                    ' separator, and the stored name with each "/" turned into the platform
                    ' separator; for example, dirPath_ "M" and name "icons/a.png" give
                    ' "M\icons\a.png" on Windows. Any exception from the load, such as a missing
                    ' or unreadable file, leaves the preview red with no image.
                    If Not (IsNothing(xmlnodeFile.InnerXml)) AndAlso (xmlnodeFile.InnerXml.Trim.Length > 0) Then
                        Try
                            Dim sLoadFile_ As String = dirPath_ & IO.Path.DirectorySeparatorChar & xmlnodeFile.InnerText.Replace("/", IO.Path.DirectorySeparatorChar)
                            Dim bshow_forecolor As Color
                            ' On success the background is set to the uninitialised Color,
                            ' Color.Empty, which returns it to the default.
                            bSHOW.Image = Image.FromFile(sLoadFile_)
                            bSHOW.BackColor = bshow_forecolor
                        Catch ex As Exception
                            bSHOW.BackColor = Color.Red
                            bSHOW.Image = Nothing
                        End Try
                    Else
                        bSHOW.Image = Nothing
                        bSHOW.BackColor = Color.Red
                    End If

                    ' As in SetIconSourceId, menu-button marking needs a current button with a
                    ' node in Tag.
                    If (nAdditionalM1 <> -1) Then
                        If Not (IsNothing(selectedButton_)) Then
                            Dim bttn_ As Button = selectedButton_
                            Dim xmlnode_ As XmlNode = bttn_.Tag
                            If Not (IsNothing(xmlnode_)) Then
                                If Not (IsNothing(xmlnodeFile.InnerXml)) AndAlso (xmlnodeFile.InnerXml.Trim.Length > 0) Then
                                    Dim sLoadFile_ As String = dirPath_ & IO.Path.DirectorySeparatorChar & xmlnodeFile.InnerText.Replace("/", IO.Path.DirectorySeparatorChar)
                                    ' In mode 0 AccessibleName carries the full path, and the Catch
                                    ' below turns the button red when that path cannot be
                                    ' loaded.
                                    If (nAdditionalM1 = 0) Then
                                        bttn_.BackColor = Color.DarkGray ' Do not delete!
                                        bttn_.AccessibleName = sLoadFile_
                                        Try
                                            ' In the layout matching
                                            ' STR_MENU_ATTR_LAYOUT_DESKTOPFS, compared against the
                                            ' lower-cased slayout_, the image is loaded only to
                                            ' test that it opens and is disposed at once. The
                                            ' button keeps no image but still turns red on
                                            ' failure. Other layouts show the image on the button.
                                            If Not slayout_.ToLower.Equals(STR_MENU_ATTR_LAYOUT_DESKTOPFS) Then
                                                bttn_.Image = Image.FromFile(sLoadFile_)
                                            Else
                                                Image.FromFile(sLoadFile_).Dispose()
                                            End If
                                        Catch ex As Exception
                                            bttn_.BackColor = Color.Red ' Do not delete!
                                        End Try
                                    End If
                                    ' Mode 1 stores the full path in AccessibleDescription and
                                    ' does not try to load the file.
                                    If (nAdditionalM1 = 1) Then
                                        bttn_.AccessibleDescription = sLoadFile_
                                    End If
                                Else
                                    ' A blank name sets the same "initial error" markers that
                                    ' SetIconSourceId sets for a blank id.
                                    If (nAdditionalM1 = 0) Then
                                        bttn_.BackColor = Color.Red ' Do not delete!
                                        bttn_.AccessibleName = "initial error"
                                    End If
                                    If (nAdditionalM1 = 1) Then
                                        bttn_.AccessibleDescription = "initial error"
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' ReloadInnerXml runs once per real change, after both the preview and the
                    ' button marking.
                    ReloadInnerXml()
                End If
            End If
        End If

    End Function
#End Region

#Region "Element. Icon tab. Event Link (Icon). Textbox File."

    ''' <summary>
    ''' File text boxes write only on Validating, when focus leaves them, so an image is loaded once
    ''' per edit rather than on every keystroke.
    ''' </summary>
    Private Sub tbEL_IcSel_File_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbEL_IcSel_File.Validating
        SetIconFile(tbEL_IcSel_File, pbSelected)
    End Sub

    Private Sub tbEL_IcUnSel_File_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbEL_IcUnSel_File.Validating
        SetIconFile(tbEL_IcUnSel_File, pbUnSelected)
    End Sub

    Private Sub tbEL_IcShortcut_File_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbEL_IcShortcut_File.Validating
        SetIconFile(tbEL_IcShortcut_File, pbShortcut)
    End Sub

    Private Sub tbEL_IcLeft_File_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbEL_IcLeft_File.Validating
        SetIconFile(tbEL_IcLeft_File, pbLeft)
    End Sub

    Private Sub tbEL_IcRight_File_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbEL_IcRight_File.Validating
        SetIconFile(tbEL_IcRight_File, pbRight)
    End Sub
#End Region

#Region "Menu1 and Menu2. Icon tab. Event Link (Icon). Text Box FILE."

    ''' <summary>
    ''' The Menu1 modes match the combo handlers: 1 for selected, 0 for unselected, none for
    ''' shortcut.
    ''' </summary>
    Private Sub tbMN1_IcSel_File_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN1_IcSel_File.Validating
        SetIconFile(tbMN1_IcSel_File, pbMenu1_FS, 1)
    End Sub

    Private Sub tbMN1_IcUnSel_File_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN1_IcUnSel_File.Validating
        SetIconFile(tbMN1_IcUnSel_File, pbMenu1_FUS, 0)
    End Sub

    Private Sub tbMN1_IcShortcut_File_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN1_IcShortcut_File.Validating
        SetIconFile(tbMN1_IcShortcut_File, pbMenu1_Shortcut)
    End Sub

    Private Sub tbMN2_IcSel_File_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN2_IcSel_File.Validating
        ' The tab is rebuilt only when SetIconFile reports a real change, with the flag off during
        ' the refill. FillMenuTabData receives 0 here, while the saved index nTab is selected
        ' again afterwards.
        Dim res_ As Boolean = SetIconFile(tbMN2_IcSel_File, pbMenu2_FS)
        If m_bFillManual Then
            If res_ Then
                If Not (IsNothing(tvMenu.SelectedNode)) Then
                    Dim nTab As Integer = tcMenu.SelectedIndex
                    m_bFillManual = False
                    FillMenuTabData(tvMenu.SelectedNode, 0)
                    tcMenu.SelectedIndex = nTab
                    m_bFillManual = True
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' This is the same conditional rebuild as the Menu2 selected file box, for the unselected
    ''' icon.
    ''' </summary>
    Private Sub tbMN2_IcUnSel_File_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN2_IcUnSel_File.Validating
        Dim res_ As Boolean = SetIconFile(tbMN2_IcUnSel_File, pbMenu2_FUS)
        If m_bFillManual Then
            If res_ Then
                If Not (IsNothing(tvMenu.SelectedNode)) Then
                    Dim nTab As Integer = tcMenu.SelectedIndex
                    m_bFillManual = False
                    FillMenuTabData(tvMenu.SelectedNode, 0)
                    tcMenu.SelectedIndex = nTab
                    m_bFillManual = True
                End If
            End If
        End If
    End Sub
#End Region

#Region "Menu3. Icon tab. Event Link (Icon). Text Box FILE."

    ''' <summary>
    ''' As in the Menu3 check-box handlers, the item list is refilled and the selected item is
    ''' selected again. Here this happens only when SetIconFile actually wrote a new name.
    ''' </summary>
    Private Sub tbMN3_IcLeft_File_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN3_IcLeft_File.Validating
        Dim res_ As Boolean = SetIconFile(tbMN3_IcLeft_File, pbMN3Left)
        If m_bFillManual Then
            If res_ Then
                If Not (IsNothing(tvMenu.SelectedNode)) Then
                    If (lvItems.SelectedIndices.Count > 0) Then
                        Dim nSelectedIndex As Integer = lvItems.SelectedIndices.Item(0)
                        m_bFillManual = False
                        FillMenuListData(tvMenu.SelectedNode, 0)
                        lvItems.SelectedIndices.Clear()
                        lvItems.SelectedIndices.Add(nSelectedIndex)
                        lvItems.FocusedItem = lvItems.SelectedItems.Item(0)
                        m_bFillManual = True
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub tbMN3_IcRight_File_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN3_IcRight_File.Validating
        Dim res_ As Boolean = SetIconFile(tbMN3_IcRight_File, pbMN3Right)
        If m_bFillManual Then
            If res_ Then
                If Not (IsNothing(tvMenu.SelectedNode)) Then
                    If (lvItems.SelectedIndices.Count > 0) Then
                        Dim nSelectedIndex As Integer = lvItems.SelectedIndices.Item(0)
                        m_bFillManual = False
                        FillMenuListData(tvMenu.SelectedNode, 0)
                        lvItems.SelectedIndices.Clear()
                        lvItems.SelectedIndices.Add(nSelectedIndex)
                        lvItems.FocusedItem = lvItems.SelectedItems.Item(0)
                        m_bFillManual = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Menu3 shortcut file box only writes the node and preview, without refilling the list.
    ''' </summary>
    Private Sub tbMN3_IcShortcut_File_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN3_IcShortcut_File.Validating
        SetIconFile(tbMN3_IcShortcut_File, pbMN3Shortcut)
    End Sub
#End Region

#Region "Browse File"
    ''' <summary>
    ''' Lets the user pick an icon file for the text box held in the browse button's Tag, and
    ''' requires that the file sit directly in the menu folder dirPath_. The text box receives only
    ''' the bare file name, which SetIconFile later joins to dirPath_.
    ''' </summary>
    Private Sub BrowseFile(ByVal btnBrowse As Object)

        Dim bBrowse As Button = btnBrowse
        If Not (IsNothing(bBrowse.Tag)) Then
            Dim txtFile_ As TextBox = bBrowse.Tag

            ' The dialog starts from the current name and from dirPath_, and accepts only a single
            ' existing file.
            If Not (IsNothing(txtFile_.Text)) Then
                OpenFileDialog2.FileName = txtFile_.Text
            Else
                OpenFileDialog2.FileName = ""
            End If
            OpenFileDialog2.Filter = "All Files|*.*"
            OpenFileDialog2.InitialDirectory = dirPath_
            OpenFileDialog2.CheckFileExists = True
            OpenFileDialog2.CheckPathExists = True
            OpenFileDialog2.Multiselect = False

            If OpenFileDialog2.ShowDialog() = DialogResult.OK Then

                Dim sLoadFile As String = OpenFileDialog2.FileName
                Dim xiLoadFile As New FileInfo(sLoadFile)
                ' sLoadFileFile is the bare file name: the directory part and its trailing
                ' separator are removed from the full path.
                Dim sLoadFileFile As String = sLoadFile.Replace(xiLoadFile.DirectoryName & IO.Path.DirectorySeparatorChar, "")
                Dim bRes_ As Boolean = True

                ' The choice is accepted only when the path contains dirPath_ (both compared
                ' trimmed and lower-cased) and the rest after dirPath_ plus a separator contains
                ' no further separator. Example with dirPath_ "M": "M\a.png" leaves "a.png" and is
                ' accepted, "M\icons\a.png" leaves "icons\a.png" and is refused, and a file
                ' elsewhere fails the first test.
                If (sLoadFile.Trim.ToLower.IndexOf(dirPath_.Trim.ToLower)) >= 0 Then

                    Dim sClearPath As String = (sLoadFile.Trim.ToLower.Replace(dirPath_.Trim.ToLower & IO.Path.DirectorySeparatorChar, ""))
                    If (sClearPath.IndexOf(IO.Path.DirectorySeparatorChar) >= 0) Then
                        bRes_ = False
                    End If

                Else
                    bRes_ = False
                End If

                If Not (bRes_) Then
                    ' A refused file can be copied into dirPath_ under its bare name, overwriting
                    ' any file of that name there. Declining leaves the text box unchanged.
                    If (MsgBox("File:" & vbCrLf & sLoadFile & vbCrLf & vbCrLf & _
                               "Mast be in seems folder as menu.ml :" & vbCrLf & dirPath_ & "\" & vbCrLf & vbCrLf & _
                               "Do you whant copy this file?", _
                               MsgBoxStyle.YesNo Or MsgBoxStyle.Question, _
                               "MenuEditor") = MsgBoxResult.[Yes]) Then

                        System.IO.File.Copy(sLoadFile, dirPath_ & IO.Path.DirectorySeparatorChar & sLoadFileFile, True)
                        sLoadFile = sLoadFileFile
                    Else
                        sLoadFile = Nothing
                    End If
                Else
                    sLoadFile = sLoadFileFile
                End If

                ' Focus is put on the text box, its text is set, and focus moves back to the
                ' button. Leaving the text box raises its Validating event, whose handler passes
                ' the new name through SetIconFile to the node and the preview.
                If Not (IsNothing(sLoadFile)) AndAlso (sLoadFile.Length > 0) Then
                    txtFile_.Focus()
                    txtFile_.Text = sLoadFile
                    bBrowse.Focus()
                End If
            End If
        End If

    End Sub
#End Region

#Region "Element. Icon tab. Event Link (Icon). Button Browse."

    ''' <summary>
    ''' Every browse button passes itself as sender, and BrowseFile finds the matching text box
    ''' through its Tag.
    ''' </summary>
    Private Sub btnEL_Sel_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEL_Sel_Browse.Click
        BrowseFile(sender)
    End Sub

    Private Sub btnEL_UnSel_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEL_UnSel_Browse.Click
        BrowseFile(sender)
    End Sub

    Private Sub btnEL_Shortcut_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEL_Shortcut_Browse.Click
        BrowseFile(sender)
    End Sub

    Private Sub btnEL_Left_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEL_Left_Browse.Click
        BrowseFile(sender)
    End Sub

    Private Sub btnEL_Right_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEL_Right_Browse.Click
        BrowseFile(sender)
    End Sub
#End Region

#Region "Menu1 and Menu2. Icon tab. Event Link (Icon). Button Browse."

    Private Sub btnMN1_Sel_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMN1_Sel_Browse.Click
        BrowseFile(sender)
    End Sub

    Private Sub btnMN1_UnSel_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMN1_UnSel_Browse.Click
        BrowseFile(sender)
    End Sub

    Private Sub btnMN1_Shortcut_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMN1_Shortcut_Browse.Click
        BrowseFile(sender)
    End Sub

    Private Sub btnMN2_Sel_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMN2_Sel_Browse.Click
        BrowseFile(sender)
    End Sub

    Private Sub btnMN2_UnSel_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMN2_UnSel_Browse.Click
        BrowseFile(sender)
    End Sub
#End Region

#Region "Menu3. Icon tab. Event Link (Icon). Button Browse."

    Private Sub btnMN3_Left_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMN3_Left_Browse.Click
        BrowseFile(sender)
    End Sub

    Private Sub btnMN3_Right_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMN3_Right_Browse.Click
        BrowseFile(sender)
    End Sub

    Private Sub btnMN3_Shortcut_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMN3_Shortcut_Browse.Click
        BrowseFile(sender)
    End Sub
#End Region

#Region "Element. Link Type tab. Event Link Type."
    ''' <summary>
    ''' Rebuilds the link node held in the combo's Tag when the chosen link type differs from its
    ''' type attribute. All attributes are removed and type is set again. A "java" type (in any
    ''' letter case) also gets empty javasuitename, javasuitevendor and javasuitepoint attributes
    ''' and enables the three text boxes, while any other type disables them. The text boxes are
    ''' cleared with the flag off, so their own handlers do not write the empty values.
    ''' </summary>
    Private Sub SetLinkType(ByVal cmbLinkType As Object, ByVal tbName As Object, ByVal tbVendor As Object, ByVal tbPoint As Object)

        Dim cbLinkType As ComboBox = cmbLinkType
        Dim txtbName As TextBox = tbName
        Dim txtbVendor As TextBox = tbVendor
        Dim txtbPoint As TextBox = tbPoint

        If m_bFillManual Then
            If Not (IsNothing(cbLinkType.Tag)) Then

                Dim xmlnodeLink As XmlNode = cbLinkType.Tag

                If Not (IsNothing(xmlnodeLink)) Then
                    ' The node must already carry a type attribute. An unchanged type skips the
                    ' rebuild, so the paired SelectedIndexChanged and Validating calls rebuild at
                    ' most once per change.
                    If Not (xmlnodeLink.Attributes("type").Value = cbLinkType.Text) Then
                        m_bFillManual = False
                        xmlnodeLink.Attributes.RemoveAll()
                        ' New attributes are created by xmld. System.Xml lets a node take only
                        ' attributes created by its own document, so xmld must own the link node.
                        xmlnodeLink.Attributes.Append(xmld.CreateAttribute("type"))
                        xmlnodeLink.Attributes("type").Value = cbLinkType.Text

                        If (cbLinkType.Text.ToLower.Equals("java")) Then

                            xmlnodeLink.Attributes.Append(xmld.CreateAttribute("javasuitename"))
                            xmlnodeLink.Attributes.Append(xmld.CreateAttribute("javasuitevendor"))
                            xmlnodeLink.Attributes.Append(xmld.CreateAttribute("javasuitepoint"))

                            txtbName.Enabled = True
                            txtbVendor.Enabled = True
                            txtbPoint.Enabled = True
                        Else
                            txtbName.Enabled = False
                            txtbVendor.Enabled = False
                            txtbPoint.Enabled = False
                        End If

                        txtbName.Text = Nothing
                        txtbVendor.Text = Nothing
                        txtbPoint.Text = Nothing

                        ReloadInnerXml()
                        ' The method reaches this point only when the flag was True, so setting it
                        ' to True restores its previous value.
                        m_bFillManual = True
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region "Element. Link Type tab. Event Link Type. Combo."

    ''' <summary>
    ''' The Element link combo and the Menu1 link combo share SetLinkType, each with its own three
    ''' Java suite text boxes. Both events are handled so that typed text and list picks are both
    ''' written.
    ''' </summary>
    Private Sub cbEL_LinkType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEL_LinkType.SelectedIndexChanged
        SetLinkType(sender, tbJavaSuiteName, tbJavaSuiteVendor, tbJavaSuitePoint)
    End Sub

    Private Sub cbEL_LinkType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbEL_LinkType.Validating
        SetLinkType(sender, tbJavaSuiteName, tbJavaSuiteVendor, tbJavaSuitePoint)
    End Sub

    Private Sub cbMN1_LinkType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN1_LinkType.SelectedIndexChanged
        SetLinkType(sender, tbMN1JavaSuiteName, tbMN1JavaSuiteVendor, tbMN1JavaSuitePoint)
    End Sub

#End Region

End Class
