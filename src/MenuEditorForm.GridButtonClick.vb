' Handles a click on any of the twelve menu slot buttons mb1 to mb12 and fills the edit panel from
' the XML element kept in the clicked button's Tag. A second click on the same button within half
' a second goes to GotoNext, and if that returns True nothing else is redrawn. Otherwise the
' clicked button is highlighted and every detail field is cleared. The element's child nodes are
' then walked to fill the label, link and icon fields, and each child node is stored in its
' controls' Tags so the edit, add and delete buttons know which node they act on. The shared form
' state used here is selectedButton_, lastClickTime_, nbtnCounter_, dirPath_ and m_bFillManual,
' which is held False during the fill and restored on both exits.
Imports System.Runtime.InteropServices

Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form


#Region "Menu 1 Show control button"
    ''' <summary>
    ''' Runs for all twelve slot buttons, so sender is always one of them and the assignment of
    ''' sender to a Button below holds.
    ''' </summary>
    Private Sub mb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mb1.Click, mb2.Click, mb3.Click, mb4.Click, mb5.Click, mb6.Click, mb7.Click, mb8.Click, mb9.Click, mb10.Click, mb11.Click, mb12.Click

        ' Never assigned, so every reset below writes the default Color value and not a chosen
        ' colour.
        Dim lb_Color As Color
        Dim bOldFillValue As Boolean
        Dim lb_btn As Button

        ' Saved so it can be restored on both the early exit after GotoNext and the normal end;
        ' while the controls are filled it is False, so any code that checks it during the text
        ' and check changes below sees False.
        bOldFillValue = m_bFillManual
        ' disable fill manual
        m_bFillManual = False

        ' All add and delete buttons start disabled; only a filled slot turns the add buttons back
        ' on, and only a matching child node turns a delete button on.
        btnADD_M1_IC_SEL.Enabled = False
        btnADD_M1_IC_UNSEL.Enabled = False
        btnADD_M1_IC_Shortcut.Enabled = False
        btnADD_M1_LAB_NAME.Enabled = False
        btnADD_M1_LINK.Enabled = False

        btnDEL_M1_IC_SEL.Enabled = False
        btnDEL_M1_IC_UNSEL.Enabled = False
        btnDEL_M1_IC_Shortcut.Enabled = False
        btnDEL_M1_LAB_NAME.Enabled = False
        btnDEL_M1_LINK.Enabled = False

        If Not IsNothing(selectedButton_) Then
            ' Ticks are 100 ns each, so 5,000,000 ticks is 0.5 s. A first click on a button never
            ' reaches this test, because selectedButton_ must already be the sender.
            If selectedButton_ Is sender Then
                If Not IsNothing(lastClickTime_) Then
                    ' double click: the same button again within half a second
                    If DateTime.Now.Ticks - lastClickTime_.Ticks < 5000000 Then
                        Dim bEntered As Boolean
                        ' If GotoNext returns False the handler falls through and redraws this
                        ' button as for a single click. lastClickTime_ is refreshed either way, so
                        ' a third quick click counts as another double click.
                        bEntered = GotoNext(sender)
                        lastClickTime_ = DateTime.Now
                        selectedButton_ = sender
                        If bEntered Then
                            m_bFillManual = bOldFillValue
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If

        ' selectedButton_ must be set before the Up/Down checks below, because they compare
        ' against it.
        selectedButton_ = sender
        ' this is button
        lb_btn = sender

        ' Set all button color
        If mb1.BackColor <> Color.Red Then mb1.BackColor = lb_Color
        ' Red backgrounds are kept on every slot, the clicked one included, so a red mark survives
        ' selection; every other slot is reset, and the clicked one then turns DarkGray.
        If mb2.BackColor <> Color.Red Then mb2.BackColor = lb_Color
        If mb3.BackColor <> Color.Red Then mb3.BackColor = lb_Color
        If mb4.BackColor <> Color.Red Then mb4.BackColor = lb_Color
        If mb5.BackColor <> Color.Red Then mb5.BackColor = lb_Color
        If mb6.BackColor <> Color.Red Then mb6.BackColor = lb_Color
        If mb7.BackColor <> Color.Red Then mb7.BackColor = lb_Color
        If mb8.BackColor <> Color.Red Then mb8.BackColor = lb_Color
        If mb9.BackColor <> Color.Red Then mb9.BackColor = lb_Color
        If mb10.BackColor <> Color.Red Then mb10.BackColor = lb_Color
        If mb11.BackColor <> Color.Red Then mb11.BackColor = lb_Color
        If mb12.BackColor <> Color.Red Then mb12.BackColor = lb_Color

        ' set end pusle color button
        If lb_btn.BackColor <> Color.Red Then lb_btn.BackColor = Color.DarkGray

        ' set edit menu
        ' --- set select icon
        ' first delete old values
        pbMenu1_FS.Image = Nothing
        pbMenu1_FUS.Image = Nothing
        pbMenu1_Shortcut.Image = Nothing
        pbMenu1_FS.BackColor = lb_Color
        pbMenu1_FUS.BackColor = lb_Color
        pbMenu1_Shortcut.BackColor = lb_Color

        ' Pictures and element fields are cleared first so that a slot whose element lacks a field
        ' shows nothing left over from the previously selected slot.
        tbMenu1_ElementId.Tag = Nothing
        tbMenu1_ElementId.Text = Nothing
        tbMenu1_ElementId.Enabled = False

        cmbMenu1_Replace.Text = Nothing
        cmbMenu1_Replace.Enabled = False

        btnM1_DelChilds.Enabled = False
        btnM1_Del.Enabled = False
        btM1_UP.Enabled = False
        btM1_Down.Enabled = False

        btnM1_SetDefault.Enabled = False
        btnM1_Insert.Enabled = False
        ' A filled slot carries its XML element in Tag. An empty slot, with Tag Nothing, takes the
        ' Else branch, which disables and clears the whole panel.
        If Not IsNothing(lb_btn.Tag) Then
            btnM1_SetDefault.Enabled = True
            btnM1_Insert.Enabled = True
            btnM1_Del.Enabled = True
            'set UP Button
            If selectedButton_ Is mb1 Then
                btM1_UP.Enabled = False
            Else
                btM1_UP.Enabled = True
            End If
            'set down button
            If selectedButton_ Is mb12 Then
                btM1_Down.Enabled = False
            Else
                btM1_Down.Enabled = True
            End If
            ' nbtnCounter_ is treated as the number of filled slots. With none, moving and
            ' deleting are off. For N from 1 to 12, Down is off when the selected slot is mbN, the
            ' last filled one. Example: with nbtnCounter_ = 3, mb3 cannot move down but mb2 can.
            If nbtnCounter_ <= 0 Then
                btM1_Down.Enabled = False
                btM1_UP.Enabled = False
                btnM1_Del.Enabled = False
            End If
            If nbtnCounter_ = 1 Then
                If selectedButton_ Is mb1 Then btM1_Down.Enabled = False
            End If
            If nbtnCounter_ = 2 Then
                If selectedButton_ Is mb2 Then btM1_Down.Enabled = False
            End If
            If nbtnCounter_ = 3 Then
                If selectedButton_ Is mb3 Then btM1_Down.Enabled = False
            End If
            If nbtnCounter_ = 4 Then
                If selectedButton_ Is mb4 Then btM1_Down.Enabled = False
            End If
            If nbtnCounter_ = 5 Then
                If selectedButton_ Is mb5 Then btM1_Down.Enabled = False
            End If
            If nbtnCounter_ = 6 Then
                If selectedButton_ Is mb6 Then btM1_Down.Enabled = False
            End If
            If nbtnCounter_ = 7 Then
                If selectedButton_ Is mb7 Then btM1_Down.Enabled = False
            End If
            If nbtnCounter_ = 8 Then
                If selectedButton_ Is mb8 Then btM1_Down.Enabled = False
            End If
            If nbtnCounter_ = 9 Then
                If selectedButton_ Is mb9 Then btM1_Down.Enabled = False
            End If
            If nbtnCounter_ = 10 Then
                If selectedButton_ Is mb10 Then btM1_Down.Enabled = False
            End If
            If nbtnCounter_ = 11 Then
                If selectedButton_ Is mb11 Then btM1_Down.Enabled = False
            End If
            If nbtnCounter_ = 12 Then
                ' Insert is disabled when the count equals the twelve slots.
                btnM1_Insert.Enabled = False
                If selectedButton_ Is mb12 Then btM1_Down.Enabled = False
            End If
            ' UPDATE new param
            btnMenu1_GoToElement.Tag = lb_btn.Tag
            btnMN1_Enter.Tag = lb_btn.Tag
            btnMN1_Enter.Enabled = True
            ' menu panel
            Dim lb_MainElementNode As Xml.XmlNode
            ' Tag must hold an XmlNode; this conversion from Object fails for any other object.
            lb_MainElementNode = lb_btn.Tag
            '===========================
            tbMenu1_ElementId.Text = lb_MainElementNode.Attributes("id").Value
            tbMenu1_ElementId.Tag = lb_MainElementNode
            tbMenu1_ElementId.Enabled = True
            ' The replace attribute is optional. When it is missing the exception is swallowed,
            ' and the combo stays empty and disabled from the reset above.
            Try
                cmbMenu1_Replace.Text = lb_MainElementNode.Attributes("replace").Value
                cmbMenu1_Replace.Enabled = True
            Catch ex As Exception
            End Try
            '==========================
            btnMenu1_GoToElement.Enabled = True
            '=========================
            btnMN1_Sel_Browse.Enabled = True
            btnMN1_UnSel_Browse.Enabled = True
            ' Refresh all names
            tbMN1_LbName_Text.Tag = Nothing
            tbMN1_LbName_Text.Text = Nothing
            tbMN1_LbName_Text.Enabled = False
            cmbMN1_LbName_TextID.Tag = Nothing
            cmbMN1_LbName_TextID.Text = Nothing
            cmbMN1_LbName_TextID.Enabled = False
            cbMN1_LbName_InternalText.Tag = Nothing
            cbMN1_LbName_InternalText.Checked = False
            cbMN1_LbName_InternalText.Enabled = False

            cbMN1_IcUnSelected_Internal.Tag = Nothing
            cbMN1_IcUnSelected_Internal.Enabled = False
            cbMN1_IcUnSelected_Internal.Checked = False

            tbMN1_IcUnSel_File.Tag = Nothing
            tbMN1_IcUnSel_File.Text = Nothing
            tbMN1_IcUnSel_File.Enabled = False

            cmbMN1_IcUnSel_SourceId.Tag = Nothing
            cmbMN1_IcUnSel_SourceId.Enabled = False
            cmbMN1_IcUnSel_SourceId.Text = Nothing

            ' Each browse button's Tag holds the text box it fills, not an XML node.
            btnMN1_UnSel_Browse.Tag = tbMN1_IcUnSel_File
            btnMN1_UnSel_Browse.Enabled = False

            cbMN1_IcShortcut_Internal.Tag = Nothing
            cbMN1_IcShortcut_Internal.Enabled = False
            cbMN1_IcShortcut_Internal.Checked = False

            tbMN1_IcShortcut_File.Tag = Nothing
            tbMN1_IcShortcut_File.Text = Nothing
            tbMN1_IcShortcut_File.Enabled = False

            cmbMN1_IcShortcut_SourceId.Tag = Nothing
            cmbMN1_IcShortcut_SourceId.Enabled = False
            cmbMN1_IcShortcut_SourceId.Text = Nothing
            btnMN1_Shortcut_Browse.Tag = tbMN1_IcShortcut_File
            btnMN1_Shortcut_Browse.Enabled = False

            cbMN1_IcSelected_Internal.Tag = Nothing
            cbMN1_IcSelected_Internal.Enabled = False
            cbMN1_IcSelected_Internal.Checked = False

            cmbMN1_IcSel_SourceId.Tag = Nothing
            cmbMN1_IcSel_SourceId.Enabled = False
            cmbMN1_IcSel_SourceId.Text = Nothing

            tbMN1_IcSel_File.Tag = Nothing
            tbMN1_IcSel_File.Enabled = False
            tbMN1_IcSel_File.Text = Nothing
            btnMN1_Sel_Browse.Tag = tbMN1_IcSel_File
            btnMN1_Sel_Browse.Enabled = False

            cbMN1_LinkType.Tag = Nothing
            cbMN1_LinkType.Text = Nothing
            cbMN1_LinkType.Enabled = False
            tbMN1JavaSuiteName.Tag = Nothing
            tbMN1JavaSuiteName.Text = Nothing
            tbMN1JavaSuiteName.Enabled = False
            tbMN1JavaSuiteVendor.Tag = Nothing
            tbMN1JavaSuiteVendor.Text = Nothing
            tbMN1JavaSuiteVendor.Enabled = False
            tbMN1JavaSuitePoint.Tag = Nothing
            tbMN1JavaSuitePoint.Text = Nothing
            tbMN1JavaSuitePoint.Enabled = False


            ' Every add button starts enabled with the slot element as its Tag. The loop below
            ' disables an add button and enables the matching delete button once a child of that
            ' kind is found, so from here each kind of child can only be added when none exists.
            btnADD_M1_IC_SEL.Enabled = True
            btnADD_M1_IC_SEL.Tag = lb_btn.Tag
            btnADD_M1_IC_UNSEL.Enabled = True
            btnADD_M1_IC_UNSEL.Tag = lb_btn.Tag
            btnADD_M1_IC_Shortcut.Enabled = True
            btnADD_M1_IC_Shortcut.Tag = lb_btn.Tag
            btnADD_M1_LAB_NAME.Enabled = True
            btnADD_M1_LAB_NAME.Tag = lb_btn.Tag
            btnADD_M1_LINK.Enabled = True
            btnADD_M1_LINK.Tag = lb_btn.Tag

            btnDEL_M1_IC_SEL.Enabled = False
            btnDEL_M1_IC_UNSEL.Enabled = False
            btnDEL_M1_IC_Shortcut.Enabled = False
            btnDEL_M1_LAB_NAME.Enabled = False
            btnDEL_M1_LINK.Enabled = False

            ' The link type box stays disabled unless a link child is found below.
            cbMN1_LinkType.Enabled = False

            Dim lb_MenuEle As Xml.XmlNode
            ' Children are matched by lowercased name, and a child named by STR_MENU enables
            ' deleting sub-items. If two children of the same kind exist, the later one overwrites
            ' the controls and Tags, so delete then acts on the last one.
            For Each lb_MenuEle In lb_MainElementNode.ChildNodes
                'Check Link
                If lb_MenuEle.Name.ToLower.Equals(STR_MENU) Then btnM1_DelChilds.Enabled = True
                If lb_MenuEle.Name.ToLower.Equals(STR_ELEMENT_NODE_LINK) Then
                    btnDEL_M1_LINK.Enabled = True
                    btnDEL_M1_LINK.Tag = lb_MenuEle
                    btnADD_M1_LINK.Enabled = False
                    cbMN1_LinkType.Enabled = True
                    ' The link's type attribute is read outside any Try, so it must be present.
                    ' Its value is compared lowercased, and a type other than internal or java
                    ' leaves the type box empty and the three Java fields disabled from the reset.
                    cbMN1_LinkType.Tag = lb_MenuEle
                    tbMN1JavaSuiteName.Tag = lb_MenuEle
                    tbMN1JavaSuiteVendor.Tag = lb_MenuEle
                    tbMN1JavaSuitePoint.Tag = lb_MenuEle
                    ' set Java Element
                    If lb_MenuEle.Attributes(STR_ELEMENT_NODE_LINK_ATTR_TYPE).Value.ToLower.Equals("internal") Then
                        cbMN1_LinkType.Text = "internal"
                        ' set java node
                        tbMN1JavaSuiteName.Enabled = False
                        tbMN1JavaSuiteVendor.Enabled = False
                        tbMN1JavaSuitePoint.Enabled = False
                        tbMN1JavaSuiteName.Text = Nothing
                        tbMN1JavaSuiteVendor.Text = Nothing
                        tbMN1JavaSuitePoint.Text = Nothing
                    End If
                    If lb_MenuEle.Attributes(STR_ELEMENT_NODE_LINK_ATTR_TYPE).Value.ToLower.Equals("java") Then
                        cbMN1_LinkType.Text = "java"
                        ' set java node
                        tbMN1JavaSuiteName.Enabled = True
                        tbMN1JavaSuiteVendor.Enabled = True
                        tbMN1JavaSuitePoint.Enabled = True
                        tbMN1JavaSuiteName.Text = Nothing
                        tbMN1JavaSuiteVendor.Text = Nothing
                        tbMN1JavaSuitePoint.Text = Nothing
                        ' set Name
                        Try
                            ' Name, vendor and point are read by attribute position 1, 2 and 3,
                            ' not by name, so they depend on the attribute order in the XML. A
                            ' missing position throws, and the box is left empty.
                            tbMN1JavaSuiteName.Text = lb_MenuEle.Attributes(1).Value
                        Catch ex As Exception
                            tbMN1JavaSuiteName.Text = Nothing
                        End Try
                        Try
                            tbMN1JavaSuiteVendor.Text = lb_MenuEle.Attributes(2).Value
                        Catch ex As Exception
                            tbMN1JavaSuiteVendor.Text = Nothing
                        End Try
                        Try
                            tbMN1JavaSuitePoint.Text = lb_MenuEle.Attributes(3).Value
                        Catch ex As Exception
                            tbMN1JavaSuitePoint.Text = Nothing
                        End Try
                    End If

                End If
                If lb_MenuEle.Name.ToLower.Equals(STR_ELEMENT_NODE_LABEL) Then
                    ' Unlike the other type checks, the label type is compared without
                    ' lowercasing, so only an exact "name" matches.
                    If lb_MenuEle.Attributes(STR_ELEMENT_NODE_LABEL_ATTR_TYPE).Value.Equals("name") Then
                        btnDEL_M1_LAB_NAME.Enabled = True
                        btnDEL_M1_LAB_NAME.Tag = lb_MenuEle
                        btnADD_M1_LAB_NAME.Enabled = False
                        cbMN1_LbName_InternalText.Enabled = True
                        cbMN1_LbName_InternalText.Tag = lb_MenuEle
                        cmbMN1_LbName_TextID.Tag = lb_MenuEle
                        tbMN1_LbName_Text.Tag = lb_MenuEle
                        ' set name
                        ' Check if this text from resource file
                        Dim lb_Textid As String
                        Try
                            ' A textid attribute marks a resource-backed label: the id goes to the
                            ' combo and the free text box is disabled. When textid is missing,
                            ' reading Value throws and the catch switches to free-text mode.
                            lb_Textid = lb_MenuEle.Attributes(STR_ELEMENT_NODE_LABEL_ATTR_TEXTID).Value
                            cmbMN1_LbName_TextID.Text = lb_Textid
                            ' set internal
                            cbMN1_LbName_InternalText.Checked = True
                            cmbMN1_LbName_TextID.Enabled = True
                            tbMN1_LbName_Text.Enabled = False
                            tbMN1_LbName_Text.Text = Nothing

                        Catch ex As Exception
                            cmbMN1_LbName_TextID.Text = Nothing
                            cbMN1_LbName_InternalText.Checked = False
                            cmbMN1_LbName_TextID.Enabled = False
                            tbMN1_LbName_Text.Enabled = True
                            'Check If This is One Text Node
                            Dim lb_menuChild As Xml.XmlNode
                            ' The last child named text, in any letter case, fills the box; with
                            ' no such child the box stays empty but enabled.
                            For Each lb_menuChild In lb_MenuEle.ChildNodes
                                If lb_menuChild.Name.ToLower.Equals("text") Then
                                    ' InnerText gives the plain text, with entities such as "&amp;"
                                    ' shown as "&".
                                    tbMN1_LbName_Text.Text = lb_menuChild.InnerText
                                End If
                            Next
                        End Try
                    End If
                End If
                ' The icon's position attribute picks which of the shortcut, unselected and
                ' selected groups is filled. It is read outside any Try, so a missing one throws
                ' out of the handler.
                If lb_MenuEle.Name.ToLower.Equals(STR_ELEMENT_NODE_ICON) Then

                    ' find Shortcut Icon
                    If lb_MenuEle.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("shortcut") Then
                        btnDEL_M1_IC_Shortcut.Enabled = True
                        btnDEL_M1_IC_Shortcut.Tag = lb_MenuEle
                        btnADD_M1_IC_Shortcut.Enabled = False
                        cbMN1_IcShortcut_Internal.Enabled = True
                        cbMN1_IcShortcut_Internal.Tag = lb_MenuEle
                        cmbMN1_IcShortcut_SourceId.Tag = lb_MenuEle
                        tbMN1_IcShortcut_File.Tag = lb_MenuEle
                        btnMN1_Shortcut_Browse.Tag = tbMN1_IcShortcut_File
                        ' The source attribute decides the mode: internal puts the element's inner
                        ' text in the source id combo, and anything else treats the inner text as
                        ' a file path relative to dirPath_. A missing source throws, and the catch
                        ' disables the whole shortcut group.
                        Try
                            Dim lb_type As String
                            lb_type = lb_MenuEle.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
                            If lb_type.ToLower.Equals("internal") Then
                                btnMN1_Shortcut_Browse.Enabled = False
                                cbMN1_IcShortcut_Internal.Checked = True
                                cmbMN1_IcShortcut_SourceId.Enabled = True
                                cmbMN1_IcShortcut_SourceId.Text = lb_MenuEle.InnerText
                                If Not IsNothing(cmbMN1_IcShortcut_SourceId.Text) AndAlso cmbMN1_IcShortcut_SourceId.Text.Trim.Length > 0 Then
                                End If
                                tbMN1_IcShortcut_File.Enabled = False
                                tbMN1_IcShortcut_File.Text = Nothing
                            Else
                                btnMN1_Shortcut_Browse.Enabled = True
                                cbMN1_IcShortcut_Internal.Checked = False
                                cmbMN1_IcShortcut_SourceId.Enabled = False
                                cmbMN1_IcShortcut_SourceId.Text = Nothing
                                tbMN1_IcShortcut_File.Enabled = True
                                tbMN1_IcShortcut_File.Text = lb_MenuEle.InnerText
                                Dim lb_path As String
                                ' Forward slashes become the platform separator before joining.
                                ' Example: dirPath_ "res" and text "icons/a.png" give
                                ' "res\icons\a.png" on Windows.
                                lb_path = dirPath_ + IO.Path.DirectorySeparatorChar + tbMN1_IcShortcut_File.Text.Replace("/", IO.Path.DirectorySeparatorChar)
                                Try
                                    ' The shortcut icon is previewed from this file, and a load
                                    ' failure turns the picture red.
                                    pbMenu1_Shortcut.Image = System.Drawing.Image.FromFile(lb_path)
                                Catch ex As Exception
                                    pbMenu1_Shortcut.BackColor = Color.Red
                                End Try
                            End If
                        Catch ex As Exception
                            cbMN1_IcShortcut_Internal.Checked = False
                            cmbMN1_IcShortcut_SourceId.Enabled = False
                            cmbMN1_IcShortcut_SourceId.Text = Nothing
                            tbMN1_IcShortcut_File.Enabled = False
                            tbMN1_IcShortcut_File.Text = Nothing
                            btnMN1_Shortcut_Browse.Enabled = False
                        End Try
                    End If

                    If lb_MenuEle.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("unselected") Then
                        btnDEL_M1_IC_UNSEL.Enabled = True
                        btnDEL_M1_IC_UNSEL.Tag = lb_MenuEle
                        btnADD_M1_IC_UNSEL.Enabled = False
                        cbMN1_IcUnSelected_Internal.Enabled = True
                        cbMN1_IcUnSelected_Internal.Tag = lb_MenuEle
                        cmbMN1_IcUnSel_SourceId.Tag = lb_MenuEle
                        tbMN1_IcUnSel_File.Tag = lb_MenuEle


                        btnMN1_UnSel_Browse.Tag = tbMN1_IcUnSel_File
                        ' Same modes and failure handling as the shortcut icon. The pbMenu1_FUS
                        ' and pbMenu1_FS pictures are loaded further down from the button's
                        ' accessibility strings, not from the path built here.
                        Try
                            Dim lb_type As String
                            lb_type = lb_MenuEle.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
                            If lb_type.ToLower.Equals("internal") Then
                                btnMN1_UnSel_Browse.Enabled = False
                                cbMN1_IcUnSelected_Internal.Checked = True
                                cmbMN1_IcUnSel_SourceId.Enabled = True
                                cmbMN1_IcUnSel_SourceId.Text = lb_MenuEle.InnerText
                                If Not IsNothing(cmbMN1_IcUnSel_SourceId.Text) AndAlso cmbMN1_IcUnSel_SourceId.Text.Trim.Length > 0 Then
                                End If
                                tbMN1_IcUnSel_File.Enabled = False
                                tbMN1_IcUnSel_File.Text = Nothing
                            Else
                                btnMN1_UnSel_Browse.Enabled = True
                                cbMN1_IcUnSelected_Internal.Checked = False
                                cmbMN1_IcUnSel_SourceId.Enabled = False
                                cmbMN1_IcUnSel_SourceId.Text = Nothing
                                tbMN1_IcUnSel_File.Enabled = True
                                tbMN1_IcUnSel_File.Text = lb_MenuEle.InnerText
                                Dim lb_path As String
                                lb_path = dirPath_ + IO.Path.DirectorySeparatorChar + tbMN1_IcUnSel_File.Text.Replace("/", IO.Path.DirectorySeparatorChar)
                            End If
                        Catch ex As Exception
                            cbMN1_IcUnSelected_Internal.Checked = False
                            cmbMN1_IcUnSel_SourceId.Enabled = False
                            cmbMN1_IcUnSel_SourceId.Text = Nothing
                            tbMN1_IcUnSel_File.Enabled = False
                            tbMN1_IcUnSel_File.Text = Nothing
                            btnMN1_UnSel_Browse.Enabled = False
                        End Try
                    End If
                    If lb_MenuEle.Attributes(STR_ELEMENT_NODE_ICON_ATTR_POS).Value.ToLower.Equals("selected") Then
                        btnDEL_M1_IC_SEL.Enabled = True
                        btnDEL_M1_IC_SEL.Tag = lb_MenuEle
                        btnADD_M1_IC_SEL.Enabled = False
                        cbMN1_IcSelected_Internal.Enabled = True
                        cbMN1_IcSelected_Internal.Tag = lb_MenuEle
                        cmbMN1_IcSel_SourceId.Tag = lb_MenuEle
                        tbMN1_IcSel_File.Tag = lb_MenuEle
                        btnMN1_Sel_Browse.Tag = tbMN1_IcSel_File
                        ' Same modes and failure handling as the shortcut and unselected icons.
                        Try
                            Dim lb_type As String
                            lb_type = lb_MenuEle.Attributes(STR_ELEMENT_NODE_ICON_ATTR_SOURCE).Value
                            If lb_type.ToLower.Equals("internal") Then
                                btnMN1_Sel_Browse.Enabled = False
                                cbMN1_IcSelected_Internal.Checked = True
                                cmbMN1_IcSel_SourceId.Enabled = True
                                cmbMN1_IcSel_SourceId.Text = lb_MenuEle.InnerText
                                tbMN1_IcSel_File.Enabled = False
                                tbMN1_IcSel_File.Text = Nothing
                            Else
                                btnMN1_Sel_Browse.Enabled = True
                                cbMN1_IcSelected_Internal.Checked = False
                                cmbMN1_IcSel_SourceId.Enabled = False
                                cmbMN1_IcSel_SourceId.Text = Nothing
                                tbMN1_IcSel_File.Enabled = True
                                tbMN1_IcSel_File.Text = lb_MenuEle.InnerText

                                Dim lb_path As String
                                lb_path = dirPath_ + IO.Path.DirectorySeparatorChar + tbMN1_IcSel_File.Text.Replace("/", IO.Path.DirectorySeparatorChar)

                            End If
                        Catch ex As Exception
                            cbMN1_IcSelected_Internal.Checked = False
                            cmbMN1_IcSel_SourceId.Enabled = False
                            cmbMN1_IcSel_SourceId.Text = Nothing
                            tbMN1_IcSel_File.Enabled = False
                            tbMN1_IcSel_File.Text = Nothing
                            btnMN1_Sel_Browse.Enabled = False
                        End Try
                    End If
                End If
            Next
            '' =====IMAGE LOAD=====
            If Not IsNothing(tabViever.TabPages(1).Tag) Then
                ' Pictures load only when the second tab page carries a Tag. Their paths come from
                ' the clicked button's AccessibleName and AccessibleDescription, not from the XML.
                Dim lb_rootElementNode As Xml.XmlNode
                lb_rootElementNode = tabViever.TabPages(1).Tag
                Try

                    ' AccessibleName is skipped when blank. AccessibleDescription is skipped only when
                    ' Nothing, so an empty string reaches FromFile, which fails and turns the
                    ' picture red.
                    If Not IsNothing(lb_btn.AccessibleName) AndAlso lb_btn.AccessibleName.Trim.Length > 0 Then
                        Try
                            pbMenu1_FUS.BackColor = lb_Color
                            ' Image.FromFile keeps the file open for as long as the image lives. A
                            ' failure leaves the picture empty and red.
                            pbMenu1_FUS.Image = System.Drawing.Image.FromFile(lb_btn.AccessibleName)
                        Catch ex As Exception
                            pbMenu1_FUS.BackColor = Color.Red
                        End Try
                    End If
                    If Not IsNothing(lb_btn.AccessibleDescription) Then
                        Try
                            pbMenu1_FS.BackColor = lb_Color
                            pbMenu1_FS.Image = System.Drawing.Image.FromFile(lb_btn.AccessibleDescription)
                        Catch ex As Exception
                            pbMenu1_FS.BackColor = Color.Red
                        End Try
                    End If
                Catch ex As Exception

                End Try
            End If
        Else
            ' Clear button
            btnM1_DelChilds.Enabled = False
            ' Empty slot: every edit control is disabled and cleared, and the add and delete
            ' buttons stay off from the top of the handler.
            btnM1_Del.Enabled = False
            btM1_UP.Enabled = False
            btM1_Down.Enabled = False
            btnM1_SetDefault.Enabled = False
            btnM1_Insert.Enabled = False
            btnMN1_Enter.Enabled = False
            btnMenu1_GoToElement.Enabled = False
            btnMN1_Sel_Browse.Enabled = False
            btnMN1_UnSel_Browse.Enabled = False
            btnMN1_Shortcut_Browse.Enabled = False
            ' Refresh all names
            tbMN1_LbName_Text.Tag = Nothing
            tbMN1_LbName_Text.Text = Nothing
            tbMN1_LbName_Text.Enabled = False
            cmbMN1_LbName_TextID.Tag = Nothing
            cmbMN1_LbName_TextID.Text = Nothing
            cmbMN1_LbName_TextID.Enabled = False
            cbMN1_LbName_InternalText.Tag = Nothing
            cbMN1_LbName_InternalText.Checked = False
            cbMN1_LbName_InternalText.Enabled = False

            cbMN1_IcUnSelected_Internal.Tag = Nothing
            cbMN1_IcUnSelected_Internal.Enabled = False
            cbMN1_IcUnSelected_Internal.Checked = False

            tbMN1_IcUnSel_File.Tag = Nothing
            tbMN1_IcUnSel_File.Text = Nothing
            tbMN1_IcUnSel_File.Enabled = False

            cmbMN1_IcUnSel_SourceId.Tag = Nothing
            cmbMN1_IcUnSel_SourceId.Enabled = False
            cmbMN1_IcUnSel_SourceId.Text = Nothing

            cbMN1_IcShortcut_Internal.Tag = Nothing
            cbMN1_IcShortcut_Internal.Enabled = False
            cbMN1_IcShortcut_Internal.Checked = False

            tbMN1_IcShortcut_File.Tag = Nothing
            tbMN1_IcShortcut_File.Text = Nothing
            tbMN1_IcShortcut_File.Enabled = False

            cmbMN1_IcShortcut_SourceId.Tag = Nothing
            cmbMN1_IcShortcut_SourceId.Enabled = False
            cmbMN1_IcShortcut_SourceId.Text = Nothing

            cbMN1_IcSelected_Internal.Tag = Nothing
            cbMN1_IcSelected_Internal.Enabled = False
            cbMN1_IcSelected_Internal.Checked = False

            cmbMN1_IcSel_SourceId.Tag = Nothing
            cmbMN1_IcSel_SourceId.Enabled = False
            cmbMN1_IcSel_SourceId.Text = Nothing

            tbMN1_IcSel_File.Tag = Nothing
            tbMN1_IcSel_File.Enabled = False
            tbMN1_IcSel_File.Text = Nothing


            cbMN1_LinkType.Tag = Nothing
            cbMN1_LinkType.Text = Nothing
            cbMN1_LinkType.Enabled = False
            tbMN1JavaSuiteName.Tag = Nothing
            tbMN1JavaSuiteName.Text = Nothing
            tbMN1JavaSuiteName.Enabled = False
            tbMN1JavaSuiteVendor.Tag = Nothing
            tbMN1JavaSuiteVendor.Text = Nothing
            tbMN1JavaSuiteVendor.Enabled = False
            tbMN1JavaSuitePoint.Tag = Nothing
            tbMN1JavaSuitePoint.Text = Nothing
            tbMN1JavaSuitePoint.Enabled = False
        End If


        ' Set here on every path except the successful GotoNext exit, which sets it itself, so the
        ' next click on the same button measures its half-second window from this click.
        lastClickTime_ = DateTime.Now
        ' enable fill manual
        m_bFillManual = bOldFillValue
    End Sub

#End Region

End Class
