' Loads one menu node from the XML tree into the 3x4 grid editor page, and resets that page and
' the element panel. FillMenu3x4Data first calls ClearM1 for a blank page. It then reads the
' menu's id and layout and walks the node's children. Accelerator and highlight children switch
' their add buttons to delete buttons and fill their text boxes. Up to twelve visible element
' children go to buttons mb1 to mb12 in document order, and InitialButtons reads each element's
' icon children into spare properties of its button. The reset methods hold m_bFillManual at False
' while they run and put the caller's value back before returning; nbtnCounter_, slayout_ and
' selectedButton_ are shared with the rest of the form.
Imports System
Imports System.Xml


Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form


#Region "Menu(3x4)"

#Region "Clear Control data"


    ''' <summary>
    ''' Returns the whole 3x4 page to its empty, disabled state: every input is emptied, and each
    ''' grid button loses its style, colour, image and stored data. It also sets selectedButton_ to
    ''' Nothing and nbtnCounter_ to 0, so no button stays selected and the element count restarts.
    ''' </summary>
    Private Sub ClearM1()
        selectedButton_ = Nothing
        Me.nbtnCounter_ = 0
        ' The flag is held False while the controls are reset, and the saved value is written back
        ' at the end, so a caller's setting survives this call.
        Dim bOldFillValue As Boolean = m_bFillManual

        m_bFillManual = False
        Me.btnM1_DelChilds.Enabled = False
        Me.btnM1_DelAll.Enabled = False
        Me.btnM1_Del.Enabled = False
        Me.btM1_UP.Enabled = False
        Me.btM1_Down.Enabled = False
        Me.btnM1_SetDefault.Enabled = False
        Me.btnM1_Insert.Enabled = False
        Me.btnM1_Add.Enabled = False

        Me.slayout_ = Nothing
        Me.btnMN1_Enter.Enabled = False
        Me.btnMN1_Enter.Tag = Nothing
        Me.btnMenu1_GoToElement.Enabled = False

        Me.btnMN1_Sel_Browse.Enabled = False
        Me.btnMN1_UnSel_Browse.Enabled = False

        Me.tbMenu1_ElementId.Tag = Nothing
        Me.tbMenu1_ElementId.Text = Nothing
        Me.tbMenu1_ElementId.Enabled = False


        Me.cmbMenu1_Replace.Enabled = False
        Me.cmbMenu1_Replace.Text = Nothing

        Me.tbMN1_LbName_Text.Tag = Nothing
        Me.tbMN1_LbName_Text.Text = Nothing
        Me.tbMN1_LbName_Text.Enabled = False

        Me.cmbMN1_LbName_TextID.Tag = Nothing
        Me.cmbMN1_LbName_TextID.Text = Nothing
        Me.cmbMN1_LbName_TextID.Enabled = False

        Me.cbMN1_LbName_InternalText.Tag = Nothing
        Me.cbMN1_LbName_InternalText.Checked = False
        Me.cbMN1_LbName_InternalText.Enabled = False

        Me.cbMN1_IcUnSelected_Internal.Tag = Nothing
        Me.cbMN1_IcUnSelected_Internal.Checked = False
        Me.cbMN1_IcUnSelected_Internal.Enabled = False

        Me.tbMN1_IcUnSel_File.Tag = Nothing
        Me.tbMN1_IcUnSel_File.Text = Nothing
        Me.tbMN1_IcUnSel_File.Enabled = False

        Me.cmbMN1_IcUnSel_SourceId.Tag = Nothing
        Me.cmbMN1_IcUnSel_SourceId.Enabled = False
        Me.cmbMN1_IcUnSel_SourceId.Text = Nothing
        ' Unlike the other controls, each browse button keeps a reference to the text box it fills
        ' in its Tag, so clearing re-links it instead of setting it to Nothing.
        Me.btnMN1_UnSel_Browse.Tag = Me.tbMN1_IcUnSel_File
        Me.btnMN1_UnSel_Browse.Enabled = False

        Me.cbMN1_IcShortcut_Internal.Tag = Nothing
        Me.cbMN1_IcShortcut_Internal.Checked = False
        Me.cbMN1_IcShortcut_Internal.Enabled = False

        Me.tbMN1_IcShortcut_File.Tag = Nothing
        Me.tbMN1_IcShortcut_File.Text = Nothing
        Me.tbMN1_IcShortcut_File.Enabled = False

        Me.cmbMN1_IcShortcut_SourceId.Tag = Nothing
        Me.cmbMN1_IcShortcut_SourceId.Enabled = False
        Me.cmbMN1_IcShortcut_SourceId.Text = Nothing
        Me.btnMN1_Shortcut_Browse.Tag = Me.tbMN1_IcShortcut_File
        Me.btnMN1_Shortcut_Browse.Enabled = False

        Me.cbMN1_IcSelected_Internal.Tag = Nothing
        Me.cbMN1_IcSelected_Internal.Checked = False
        Me.cbMN1_IcSelected_Internal.Enabled = False

        Me.cmbMN1_IcSel_SourceId.Tag = Nothing
        Me.cmbMN1_IcSel_SourceId.Enabled = False
        Me.cmbMN1_IcSel_SourceId.Text = Nothing

        Me.tbMN1_IcSel_File.Tag = Nothing
        Me.tbMN1_IcSel_File.Enabled = False
        Me.tbMN1_IcSel_File.Text = Nothing
        Me.btnMN1_Sel_Browse.Tag = Me.tbMN1_IcSel_File
        Me.btnMN1_Sel_Browse.Enabled = False



        Me.cbMN1_LinkType.Tag = Nothing
        Me.cbMN1_LinkType.Text = Nothing
        Me.cbMN1_LinkType.Enabled = False

        Me.tbMN1JavaSuiteName.Tag = Nothing
        Me.tbMN1JavaSuiteName.Text = Nothing
        Me.tbMN1JavaSuiteName.Enabled = False

        Me.tbMN1JavaSuiteVendor.Tag = Nothing
        Me.tbMN1JavaSuiteVendor.Text = Nothing
        Me.tbMN1JavaSuiteVendor.Enabled = False


        Me.tbMN1JavaSuitePoint.Tag = Nothing
        Me.tbMN1JavaSuitePoint.Text = Nothing
        Me.tbMN1JavaSuitePoint.Enabled = False

        ' The preview boxes lose both their image and any colour left from an earlier menu.
        Me.pbMenu1_FS.Image = Nothing
        Me.pbMenu1_FS.BackColor = Color.Empty

        Me.pbMenu1_FUS.Image = Nothing
        Me.pbMenu1_FUS.BackColor = Color.Empty

        ' Standard style marks a button without icons; InitialButtons switches a button to Popup
        ' as soon as it finds a selected or unselected icon child.
        Me.mb1.FlatStyle = Windows.Forms.FlatStyle.Standard
        Me.mb2.FlatStyle = Windows.Forms.FlatStyle.Standard
        Me.mb3.FlatStyle = Windows.Forms.FlatStyle.Standard
        Me.mb4.FlatStyle = Windows.Forms.FlatStyle.Standard
        Me.mb5.FlatStyle = Windows.Forms.FlatStyle.Standard
        Me.mb6.FlatStyle = Windows.Forms.FlatStyle.Standard
        Me.mb7.FlatStyle = Windows.Forms.FlatStyle.Standard
        Me.mb8.FlatStyle = Windows.Forms.FlatStyle.Standard
        Me.mb9.FlatStyle = Windows.Forms.FlatStyle.Standard
        Me.mb10.FlatStyle = Windows.Forms.FlatStyle.Standard
        Me.mb11.FlatStyle = Windows.Forms.FlatStyle.Standard
        Me.mb12.FlatStyle = Windows.Forms.FlatStyle.Standard

        ' Color.Empty removes the red error mark that InitialButtons puts on a button whose icon
        ' could not be read or loaded.
        Me.mb1.BackColor = Color.Empty
        Me.mb2.BackColor = Color.Empty
        Me.mb3.BackColor = Color.Empty
        Me.mb4.BackColor = Color.Empty
        Me.mb5.BackColor = Color.Empty
        Me.mb6.BackColor = Color.Empty
        Me.mb7.BackColor = Color.Empty
        Me.mb8.BackColor = Color.Empty
        Me.mb9.BackColor = Color.Empty
        Me.mb10.BackColor = Color.Empty
        Me.mb11.BackColor = Color.Empty
        Me.mb12.BackColor = Color.Empty

        ' The grid buttons store data in spare properties. Tag holds the element node,
        ' AccessibleDescription holds the selected icon path or error, and AccessibleName holds the
        ' unselected one. Clearing all of them keeps a shorter menu from showing items left over
        ' from the previous one.
        Me.mb1.Tag = Nothing
        Me.mb2.Tag = Nothing
        Me.mb3.Tag = Nothing
        Me.mb4.Tag = Nothing
        Me.mb5.Tag = Nothing
        Me.mb6.Tag = Nothing
        Me.mb7.Tag = Nothing
        Me.mb8.Tag = Nothing
        Me.mb9.Tag = Nothing
        Me.mb10.Tag = Nothing
        Me.mb11.Tag = Nothing
        Me.mb12.Tag = Nothing

        Me.mb1.Image = Nothing
        Me.mb2.Image = Nothing
        Me.mb3.Image = Nothing
        Me.mb4.Image = Nothing
        Me.mb5.Image = Nothing
        Me.mb6.Image = Nothing
        Me.mb7.Image = Nothing
        Me.mb8.Image = Nothing
        Me.mb9.Image = Nothing
        Me.mb10.Image = Nothing
        Me.mb11.Image = Nothing
        Me.mb12.Image = Nothing

        Me.mb1.AccessibleName = Nothing
        Me.mb2.AccessibleName = Nothing
        Me.mb3.AccessibleName = Nothing
        Me.mb4.AccessibleName = Nothing
        Me.mb5.AccessibleName = Nothing
        Me.mb6.AccessibleName = Nothing
        Me.mb7.AccessibleName = Nothing
        Me.mb8.AccessibleName = Nothing
        Me.mb9.AccessibleName = Nothing
        Me.mb10.AccessibleName = Nothing
        Me.mb11.AccessibleName = Nothing
        Me.mb12.AccessibleName = Nothing

        Me.mb1.AccessibleDescription = Nothing
        Me.mb2.AccessibleDescription = Nothing
        Me.mb3.AccessibleDescription = Nothing
        Me.mb4.AccessibleDescription = Nothing
        Me.mb5.AccessibleDescription = Nothing
        Me.mb6.AccessibleDescription = Nothing
        Me.mb7.AccessibleDescription = Nothing
        Me.mb8.AccessibleDescription = Nothing
        Me.mb9.AccessibleDescription = Nothing
        Me.mb10.AccessibleDescription = Nothing
        Me.mb11.AccessibleDescription = Nothing
        Me.mb12.AccessibleDescription = Nothing


        ' The layout box is disabled here, and FillMenu3x4Data enables it again right after its
        ' call to this method.
        Me.tbMenu1_Accelerator.Enabled = False
        Me.tbMenu1_Accelerator.Text = Nothing
        Me.tbMenu1_Hilight.Enabled = False
        Me.tbMenu1_Hilight.Text = Nothing
        Me.cmbMenu1_Layout.Text = Nothing
        Me.cmbMenu1_Layout.Tag = Nothing
        Me.cmbMenu1_Layout.Enabled = False

        ' FillMenu3x4Data also re-enables the delete-current-menu button after this reset.
        Me.tbMenu1_ID.Text = Nothing
        Me.btnM1_DelCurMenu.Enabled = False
        ' Restores the caller's flag value saved at the start.
        Me.m_bFillManual = bOldFillValue

    End Sub

#End Region

#Region "3x4 fill data"
    ''' <summary>
    ''' Reads the icon children of one element node and records them on the grid button btn, which
    ''' must be a Button. The CType conversion runs outside the Try, so passing anything else throws
    ''' to the caller. slayout decides whether an unselected icon file is shown on the button or
    ''' only test-loaded. Children whose lower-cased name does not equal STR_ELEMENT_NODE_ICON are
    ''' ignored, so that constant must be lower case to match anything.
    ''' </summary>
    Private Sub InitialButtons(ByVal btn As Object, ByVal xmlnodeChild As XmlNode, ByVal slayout As String)
        Dim btn_ As Button = CType(btn, Button)
        Dim xmlnodeTmp As XmlNode
        ' _bgcolor is never assigned, so it holds the default Color value, which is Color.Empty.
        ' Assigning it clears any red mark from an earlier pass.
        Dim _bgcolor As Color
        Try
            For Each xmlnodeTmp In xmlnodeChild.ChildNodes
                If xmlnodeTmp.Name.ToLower.Equals(STR_ELEMENT_NODE_ICON) Then
                    ' The Try covers one icon child. A missing pos or source attribute makes
                    ' .Value throw, the empty Catch drops that icon, and the loop moves on to the
                    ' next child.
                    Try
                        ' Position and source values are lower-cased before comparison, so
                        ' "Selected" and "INTERNAL" also match.
                        If (xmlnodeTmp.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("selected")) Then
                            btn_.FlatStyle = Windows.Forms.FlatStyle.Popup
                            If (xmlnodeTmp.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value.ToLower.Equals("internal")) Then
                                btn_.AccessibleDescription = Nothing
                                ' An internal icon counts as present only if its inner XML is
                                ' non-blank after trimming. For the selected icon, an empty one
                                ' sets only the description text and leaves the background as it
                                ' is.
                                If (Not IsNothing(xmlnodeTmp.InnerXml) AndAlso xmlnodeTmp.InnerXml.Trim.Length > 0) Then
                                    btn_.BackColor = _bgcolor
                                Else
                                    btn_.AccessibleDescription = ("initial error")
                                End If
                            Else
                                Dim sfilename As String = ""
                                ' The path is relative to dirPath_, with forward slashes turned
                                ' into the platform's separator. On Windows, for example, dirPath_ "C:\menus" and
                                ' "icons/ok.png" give "C:\menus\icons\ok.png". InnerText turns
                                ' an escaped character such as "&amp;" back into "&" in the path.
                                sfilename = dirPath_ + IO.Path.DirectorySeparatorChar + xmlnodeTmp.InnerText.Replace("/", IO.Path.DirectorySeparatorChar)
                                ' The selected icon's file path is only recorded; the file is not
                                ' opened here.
                                btn_.AccessibleDescription = sfilename
                            End If
                        End If
                        ' This is a separate If rather than ElseIf, so both position checks run
                        ' for every icon child. A pos value other than these two changes nothing.
                        If (xmlnodeTmp.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("unselected")) Then
                            btn_.FlatStyle = Windows.Forms.FlatStyle.Popup
                            If (xmlnodeTmp.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value.ToLower.Equals("internal")) Then
                                btn_.AccessibleName = Nothing
                                If (Not IsNothing(xmlnodeTmp.InnerXml) AndAlso xmlnodeTmp.InnerXml.Trim.Length > 0) Then
                                    btn_.BackColor = _bgcolor
                                Else
                                    ' The unselected-icon result is kept in AccessibleName in the same
                                    ' way, and an empty internal icon also marks the button red.
                                    btn_.AccessibleName = "initial error"
                                    btn_.BackColor = Color.Red
                                End If

                            Else

                                Dim sfilename As String = ""
                                sfilename = dirPath_ + IO.Path.DirectorySeparatorChar + xmlnodeTmp.InnerText.Replace("/", IO.Path.DirectorySeparatorChar)
                                btn_.AccessibleName = sfilename
                                ' For the desktopfs layout, the unselected file is opened only to
                                ' prove it loads and is disposed at once. This releases the file
                                ' that Image.FromFile holds, and the button shows no picture.
                                ' Other layouts put the loaded image on the button.
                                If (slayout.Trim.ToLower.Equals(STR_MENU_ATTR_LAYOUT_DESKTOPFS)) Then
                                    Try
                                        ' The background is reset before the load, so a good file
                                        ' leaves the button uncoloured and a failing one turns it
                                        ' red.
                                        btn_.BackColor = _bgcolor
                                        Image.FromFile(sfilename).Dispose()
                                    Catch ex As Exception
                                        btn_.BackColor = Color.Red
                                    End Try
                                Else
                                    Try
                                        btn_.BackColor = _bgcolor
                                        btn_.Image = Image.FromFile(sfilename)
                                    Catch ex As Exception
                                        btn_.BackColor = Color.Red
                                    End Try
                                End If
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End If
            Next
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Shows the menu XmlNode held in Node.Tag on the 3x4 page. The node must have an "id"
    ''' attribute, because that read sits outside any Try. For example, a menu with an accelerator,
    ''' a highlight of "3" and five plain elements fills mb1 to mb5 and sets nbtnCounter_ to 5. It
    ''' leaves Add and DelAll enabled and ends with SetDefaultButton(3, 5).
    ''' </summary>
    Private Sub FillMenu3x4Data(ByVal Node As TreeNode)
        ClearM1()
        Me.cmbMenu1_Layout.Enabled = True
        Me.btnM1_DelCurMenu.Enabled = True
        Dim xmlnode As XmlNode
        Dim xmlnodeTmp As XmlNode
        xmlnode = Node.Tag
        ' The menu node is also kept in the Tag of the second tab page and of the accelerator and
        ' highlight add buttons, so it can be reached from those controls.
        Me.tabViever.TabPages(1).Tag = xmlnode
        Dim ncounter As Integer = 0
        Dim nHighlight As Integer = 0

        ' Both add buttons start enabled, and the child loop below switches each one to its delete
        ' button when the matching child exists.
        Me.btnADD_M1_ACCELER.Enabled = True
        Me.btnADD_M1_ACCELER.Tag = xmlnode
        Me.btnADD_M1_HIGHL.Enabled = True
        Me.btnADD_M1_HIGHL.Tag = xmlnode

        ' Icon, label and link add/delete buttons are kept disabled at menu level on this page.
        Me.btnADD_M1_IC_SEL.Enabled = False
        Me.btnADD_M1_IC_UNSEL.Enabled = False
        Me.btnADD_M1_IC_Shortcut.Enabled = False

        Me.btnADD_M1_LAB_NAME.Enabled = False
        Me.btnADD_M1_LINK.Enabled = False


        Me.btnDEL_M1_ACCELER.Enabled = False
        Me.btnDEL_M1_HIGHL.Enabled = False

        Me.btnDEL_M1_IC_SEL.Enabled = False
        Me.btnDEL_M1_IC_UNSEL.Enabled = False
        Me.btnDEL_M1_IC_Shortcut.Enabled = False

        Me.btnDEL_M1_LAB_NAME.Enabled = False
        Me.btnDEL_M1_LINK.Enabled = False

        Me.tbMenu1_ID.Text = xmlnode.Attributes("id").Value
        Me.tbMenu1_ID.Tag = xmlnode
        Dim slayout As String = ""

        ' A missing layout attribute throws inside this Try and is swallowed. slayout then stays
        ' "", the layout box stays empty, and no button is treated as desktopfs.
        Try
            slayout = xmlnode.Attributes(STR_MENU_ATTR_LAYOUT).Value
            Me.cmbMenu1_Layout.Text = slayout
            Me.cmbMenu1_Layout.Tag = xmlnode
            If slayout.Trim.ToLower.Equals(STR_MENU_ATTR_LAYOUT_DESKTOPFS) Then

            Else

            End If

        Catch ex As Exception
        End Try
        Me.slayout_ = slayout
        ' These defaults fit a menu with no visible elements; the element branch below updates
        ' them as it counts.
        Me.lbWarningElMore12.Visible = False
        Me.btnM1_Add.Enabled = True
        For Each xmlnodeTmp In xmlnode.ChildNodes
            ' Child names are compared lower-cased. If a menu has two accelerator or two highlight
            ' children, the later one wins in the text box and Tags.
            If xmlnodeTmp.Name.ToLower.Equals("accelerator") Then
                Me.btnADD_M1_ACCELER.Enabled = False
                Me.btnDEL_M1_ACCELER.Enabled = True
                Me.btnDEL_M1_ACCELER.Tag = xmlnodeTmp

                Me.tbMenu1_Accelerator.Enabled = True
                Me.tbMenu1_Accelerator.Tag = xmlnodeTmp
                Me.tbMenu1_Accelerator.Text = xmlnodeTmp.InnerText

            End If
            If xmlnodeTmp.Name.ToLower.Equals("highlight") Then
                Me.btnADD_M1_HIGHL.Enabled = False
                Me.btnDEL_M1_HIGHL.Enabled = True
                Me.btnDEL_M1_HIGHL.Tag = xmlnodeTmp

                Me.tbMenu1_Hilight.Enabled = True
                Me.tbMenu1_Hilight.Tag = xmlnodeTmp
                ' The highlight text comes from InnerXml, while the accelerator above uses
                ' InnerText, so markup inside the highlight node would appear as written.
                Me.tbMenu1_Hilight.Text = xmlnodeTmp.InnerXml
                Try
                    ' CInt turns "3" into 3 and rounds "3.7" to 4. Non-numeric text such as "abc"
                    ' throws, and the highlight falls back to 0.
                    nHighlight = CInt(Me.tbMenu1_Hilight.Text)
                Catch ex As Exception
                    nHighlight = 0
                End Try
            End If
            ' bEl True means the element is skipped and gets no grid button. A missing replace
            ' attribute throws and is caught, so bEl stays False. The match against "next" is
            ' exact and case-sensitive.
            If xmlnodeTmp.Name.ToLower.Equals(STR_ELEMENT) Then
                Dim bEl As Boolean = False
                Try
                    Dim sreplace As String = xmlnodeTmp.Attributes("replace").Value
                    If (sreplace.Equals("next")) Then
                        bEl = True
                    End If
                Catch ex As Exception
                End Try
                If bEl = False Then
                    ' IndexOf > 0 ignores a match at the very start of the id, so both strings
                    ' must appear after its first character. An element with no id attribute
                    ' throws out of this method, because this check is not wrapped in a Try.
                    If (xmlnodeTmp.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND1) > 0 AndAlso xmlnodeTmp.Attributes("id").Value.ToLower.IndexOf(STR_ACCESSORY_HOOK_FIND2) > 0) Then
                        bEl = True
                    End If
                End If
                If bEl = False Then

                    ' Only shown elements are counted. Add is enabled while fewer than twelve are
                    ' placed, so at 11 it stays on and at 12 it turns off.
                    ncounter = ncounter + 1
                    Me.nbtnCounter_ = ncounter
                    If ncounter >= 12 Then
                        Me.btnM1_Add.Enabled = False
                    Else
                        Me.btnM1_Add.Enabled = True
                    End If
                    If ncounter > 0 Then
                        Me.btnM1_DelAll.Enabled = True
                    End If

                    ' The thirteenth shown element brings up the warning and ends the loop. Any
                    ' later child, including an accelerator or highlight placed after it, is not
                    ' read.
                    If ncounter > 12 Then
                        Me.lbWarningElMore12.Visible = True
                        Exit For
                    End If
                    ' The nth shown element goes to button mbn. Its Tag is set before
                    ' InitialButtons runs, so the node stays reachable even when reading its icons
                    ' fails.
                    If ncounter = 1 Then
                        Me.mb1.Tag = xmlnodeTmp
                        InitialButtons(Me.mb1, xmlnodeTmp, slayout)
                    End If
                    If ncounter = 2 Then
                        Me.mb2.Tag = xmlnodeTmp
                        InitialButtons(Me.mb2, xmlnodeTmp, slayout)
                    End If
                    If ncounter = 3 Then
                        Me.mb3.Tag = xmlnodeTmp
                        InitialButtons(Me.mb3, xmlnodeTmp, slayout)
                    End If
                    If ncounter = 4 Then
                        Me.mb4.Tag = xmlnodeTmp
                        InitialButtons(Me.mb4, xmlnodeTmp, slayout)
                    End If
                    If ncounter = 5 Then
                        Me.mb5.Tag = xmlnodeTmp
                        InitialButtons(Me.mb5, xmlnodeTmp, slayout)
                    End If
                    If ncounter = 6 Then
                        Me.mb6.Tag = xmlnodeTmp
                        InitialButtons(Me.mb6, xmlnodeTmp, slayout)
                    End If
                    If ncounter = 7 Then
                        Me.mb7.Tag = xmlnodeTmp
                        InitialButtons(Me.mb7, xmlnodeTmp, slayout)
                    End If
                    If ncounter = 8 Then
                        Me.mb8.Tag = xmlnodeTmp
                        InitialButtons(Me.mb8, xmlnodeTmp, slayout)
                    End If
                    If ncounter = 9 Then
                        Me.mb9.Tag = xmlnodeTmp
                        InitialButtons(Me.mb9, xmlnodeTmp, slayout)
                    End If
                    If ncounter = 10 Then
                        Me.mb10.Tag = xmlnodeTmp
                        InitialButtons(Me.mb10, xmlnodeTmp, slayout)
                    End If
                    If ncounter = 11 Then
                        Me.mb11.Tag = xmlnodeTmp
                        InitialButtons(Me.mb11, xmlnodeTmp, slayout)
                    End If
                    If ncounter = 12 Then
                        Me.mb12.Tag = xmlnodeTmp
                        InitialButtons(Me.mb12, xmlnodeTmp, slayout)
                    End If

                End If
            End If
        Next
        ' nHighlight is 0 when there is no highlight child or when its text is not numeric.
        Me.SetDefaultButton(nHighlight, Me.nbtnCounter_)
    End Sub

#End Region

#Region "Clear data for element"

    ''' <summary>
    ''' Disables every add and delete button and every input of the element panel, but leaves values
    ''' and Tags untouched. Unlike ClearEl, it also disables the add buttons, btnAdd_EL_Replace and
    ''' tbEL_Id. ClearEl instead also covers the up, down and delete element buttons, so the two are
    ''' not interchangeable.
    ''' </summary>
    Private Sub DisableEl()

        Me.btnDEL_EL_IC_LEFT.Enabled = False
        Me.btnDEL_EL_IC_RIGHT.Enabled = False
        Me.btnDEL_EL_IC_SEL.Enabled = False
        Me.btnDEL_EL_IC_SHORTC.Enabled = False
        Me.btnDEL_EL_IC_UNSEL.Enabled = False

        Me.btnDEL_EL_LAB_HLPT.Enabled = False
        Me.btnDEL_EL_LAB_NAME.Enabled = False
        Me.btnAdd_EL_Replace.Enabled = False
        Me.tbEL_Id.Enabled = False

        Me.btnDEL_EL_LAB_UNAV.Enabled = False

        Me.btnDEL_EL_LNK.Enabled = False


        Me.btnADD_EL_IC_LEFT.Enabled = False
        Me.btnADD_EL_IC_RIGHT.Enabled = False
        Me.btnADD_EL_IC_SEL.Enabled = False
        Me.btnADD_EL_IC_SHORTC.Enabled = False
        Me.btnADD_EL_IC_UNSEL.Enabled = False

        Me.btnADD_EL_LAB_HLPT.Enabled = False
        Me.btnADD_EL_LAB_NAME.Enabled = False
        Me.btnADD_EL_LAB_UNAV.Enabled = False
        Me.btnADD_EL_LNK.Enabled = False

        Me.cbEL_LbName_InternalText.Enabled = False
        Me.tbEL_LbName_Text.Enabled = False
        Me.cmbEL_LbName_TextID.Enabled = False

        Me.cbEL_LbUnav_InternalText.Enabled = False
        Me.cmbEL_LbUnav_TextID.Enabled = False
        Me.tbEL_LbUnav_Text.Enabled = False

        Me.cbEL_LbHelpText_InternalText.Enabled = False
        Me.cmbEL_LbHelp_TextID.Enabled = False
        Me.tbEL_LbHelp_Text.Enabled = False

        Me.cbEL_IcSelected_Internal.Enabled = False
        Me.cmbEL_IcSel_SourceId.Enabled = False
        Me.tbEL_IcSel_File.Enabled = False
        Me.btnEL_Sel_Browse.Enabled = False

        Me.cbEL_IcUnSelected_Internal.Enabled = False
        Me.cmbEL_IcUnSel_SourceId.Enabled = False
        Me.tbEL_IcUnSel_File.Enabled = False
        Me.btnEL_UnSel_Browse.Enabled = False

        Me.cbEL_IcUnShortcut_Internal.Enabled = False
        Me.cmbEL_IcShortcut_SourceId.Enabled = False
        Me.tbEL_IcShortcut_File.Enabled = False
        Me.btnEL_Shortcut_Browse.Enabled = False

        Me.cbEL_IcLeft_Internal.Enabled = False
        Me.cmbEL_IcLeft_SourceId.Enabled = False
        Me.tbEL_IcLeft_File.Enabled = False
        Me.btnEL_Left_Browse.Enabled = False

        Me.cbEL_IcRight_Internal.Enabled = False
        Me.cmbEL_IcRight_SourceId.Enabled = False
        Me.tbEL_IcRight_File.Enabled = False
        Me.btnEL_Right_Browse.Enabled = False

        Me.cbEL_LinkType.Enabled = False

        Me.tbJavaSuiteName.Enabled = False
        Me.tbJavaSuiteVendor.Enabled = False
        Me.tbJavaSuitePoint.Enabled = False

    End Sub
    ''' <summary>
    ''' Empties and disables the element panel and removes images and colour marks from its five
    ''' icon previews. It uses the same save, force-False and restore handling of m_bFillManual as
    ''' ClearM1.
    ''' </summary>
    Private Sub ClearEl()

        Dim bOldFillValue As Boolean = m_bFillManual

        m_bFillManual = False
        Me.btnEl_UP.Enabled = False
        Me.btnEl_Down.Enabled = False
        Me.btnEl_Del.Enabled = False
        Me.btnEl_DelChilds.Enabled = False


        Me.btnDEL_EL_IC_LEFT.Enabled = False
        Me.btnDEL_EL_IC_RIGHT.Enabled = False
        Me.btnDEL_EL_IC_SEL.Enabled = False
        Me.btnDEL_EL_IC_SHORTC.Enabled = False
        Me.btnDEL_EL_IC_UNSEL.Enabled = False

        Me.btnDEL_EL_LAB_HLPT.Enabled = False
        Me.btnDEL_EL_LAB_NAME.Enabled = False
        Me.btnDEL_EL_LAB_NAME.Tag = Nothing
        Me.btnDEL_EL_LAB_UNAV.Enabled = False

        Me.btnDEL_EL_LNK.Enabled = False

        Me.cbEL_LbName_InternalText.Tag = Nothing
        Me.cbEL_LbName_InternalText.Enabled = False
        Me.cbEL_LbName_InternalText.Checked = False

        Me.tbEL_LbName_Text.Tag = Nothing
        Me.tbEL_LbName_Text.Enabled = False
        Me.tbEL_LbName_Text.Text = Nothing

        Me.cmbEL_LbName_TextID.Tag = Nothing
        Me.cmbEL_LbName_TextID.Enabled = False
        Me.cmbEL_LbName_TextID.Text = Nothing

        Me.cbEL_LbUnav_InternalText.Tag = Nothing
        Me.cbEL_LbUnav_InternalText.Enabled = False
        Me.cbEL_LbUnav_InternalText.Checked = False

        Me.cmbEL_LbUnav_TextID.Tag = Nothing
        Me.cmbEL_LbUnav_TextID.Enabled = False
        Me.cmbEL_LbUnav_TextID.Text = Nothing


        Me.tbEL_LbUnav_Text.Tag = Nothing
        Me.tbEL_LbUnav_Text.Enabled = False
        Me.tbEL_LbUnav_Text.Text = Nothing

        Me.cbEL_LbHelpText_InternalText.Tag = Nothing
        Me.cbEL_LbHelpText_InternalText.Enabled = False
        Me.cbEL_LbHelpText_InternalText.Checked = False

        Me.cmbEL_LbHelp_TextID.Tag = Nothing
        Me.cmbEL_LbHelp_TextID.Enabled = False
        Me.cmbEL_LbHelp_TextID.Text = Nothing

        Me.tbEL_LbHelp_Text.Tag = Nothing
        Me.tbEL_LbHelp_Text.Enabled = False
        Me.tbEL_LbHelp_Text.Text = Nothing

        Me.cbEL_IcSelected_Internal.Tag = Nothing
        Me.cbEL_IcSelected_Internal.Enabled = False
        Me.cbEL_IcSelected_Internal.Checked = False

        Me.cmbEL_IcSel_SourceId.Tag = Nothing
        Me.cmbEL_IcSel_SourceId.Enabled = False
        Me.cmbEL_IcSel_SourceId.Text = Nothing

        Me.tbEL_IcSel_File.Tag = Nothing
        Me.tbEL_IcSel_File.Enabled = False
        Me.tbEL_IcSel_File.Text = Nothing
        ' As on the menu page, each browse button is re-linked to its file text box rather than
        ' cleared.
        Me.btnEL_Sel_Browse.Tag = Me.tbEL_IcSel_File

        Me.btnEL_Sel_Browse.Enabled = False
        ' Each preview's background is reset alongside its icon inputs, and the images themselves
        ' are removed at the end.
        Me.pbSelected.BackColor = Color.Empty

        Me.cbEL_IcUnSelected_Internal.Tag = Nothing
        Me.cbEL_IcUnSelected_Internal.Enabled = False
        Me.cbEL_IcUnSelected_Internal.Checked = False

        Me.cmbEL_IcUnSel_SourceId.Tag = Nothing
        Me.cmbEL_IcUnSel_SourceId.Enabled = False
        Me.cmbEL_IcUnSel_SourceId.Text = Nothing

        Me.tbEL_IcUnSel_File.Tag = Nothing
        Me.tbEL_IcUnSel_File.Enabled = False
        Me.tbEL_IcUnSel_File.Text = Nothing
        Me.btnEL_UnSel_Browse.Tag = Me.tbEL_IcUnSel_File
        Me.btnEL_UnSel_Browse.Enabled = False
        Me.pbUnSelected.BackColor = Color.Empty

        Me.cbEL_IcUnShortcut_Internal.Tag = Nothing
        Me.cbEL_IcUnShortcut_Internal.Enabled = False
        Me.cbEL_IcUnShortcut_Internal.Checked = False

        Me.cmbEL_IcShortcut_SourceId.Tag = Nothing
        Me.cmbEL_IcShortcut_SourceId.Enabled = False
        Me.cmbEL_IcShortcut_SourceId.Text = Nothing

        Me.tbEL_IcShortcut_File.Tag = Nothing
        Me.tbEL_IcShortcut_File.Enabled = False
        Me.tbEL_IcShortcut_File.Text = Nothing
        Me.pbShortcut.BackColor = Color.Empty
        Me.btnEL_Shortcut_Browse.Tag = Me.tbEL_IcShortcut_File
        Me.btnEL_Shortcut_Browse.Enabled = False


        Me.cbEL_IcLeft_Internal.Tag = Nothing
        Me.cbEL_IcLeft_Internal.Enabled = False
        Me.cbEL_IcLeft_Internal.Checked = False

        Me.cmbEL_IcLeft_SourceId.Tag = Nothing
        Me.cmbEL_IcLeft_SourceId.Enabled = False
        Me.cmbEL_IcLeft_SourceId.Text = Nothing

        Me.tbEL_IcLeft_File.Tag = Nothing
        Me.tbEL_IcLeft_File.Enabled = False
        Me.tbEL_IcLeft_File.Text = Nothing
        Me.btnEL_Left_Browse.Tag = Me.tbEL_IcLeft_File
        Me.btnEL_Left_Browse.Enabled = False

        Me.pbLeft.BackColor = Color.Empty


        Me.cbEL_IcRight_Internal.Tag = Nothing
        Me.cbEL_IcRight_Internal.Enabled = False
        Me.cbEL_IcRight_Internal.Checked = False

        Me.cmbEL_IcRight_SourceId.Tag = Nothing
        Me.cmbEL_IcRight_SourceId.Enabled = False
        Me.cmbEL_IcRight_SourceId.Text = Nothing

        Me.tbEL_IcRight_File.Tag = Nothing
        Me.tbEL_IcRight_File.Enabled = False
        Me.tbEL_IcRight_File.Text = Nothing
        Me.btnEL_Right_Browse.Tag = Me.tbEL_IcRight_File
        Me.btnEL_Right_Browse.Enabled = False

        Me.pbRight.BackColor = Color.Empty

        Me.cbEL_LinkType.Tag = Nothing
        Me.cbEL_LinkType.Text = Nothing
        Me.cbEL_LinkType.Enabled = False


        Me.tbJavaSuiteName.Tag = Nothing
        Me.tbJavaSuiteName.Text = Nothing
        Me.tbJavaSuiteVendor.Tag = Nothing
        Me.tbJavaSuiteVendor.Text = Nothing
        Me.tbJavaSuitePoint.Tag = Nothing
        Me.tbJavaSuitePoint.Text = Nothing


        Me.tbJavaSuiteName.Enabled = False
        Me.tbJavaSuiteVendor.Enabled = False
        Me.tbJavaSuitePoint.Enabled = False

        Me.pbLeft.Image = Nothing
        Me.pbRight.Image = Nothing
        Me.pbShortcut.Image = Nothing
        Me.pbSelected.Image = Nothing
        Me.pbUnSelected.Image = Nothing
        ' Restores the caller's flag value saved at the start.
        Me.m_bFillManual = bOldFillValue
    End Sub

#End Region

#End Region

End Class
