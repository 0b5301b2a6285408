' Keeps an XML menu document and the form's controls in step for icons, links, the accelerator and
' highlight entries, and label text. Each control's Tag holds the XmlNode it edits. Add buttons
' hold the parent node, while delete buttons and editor controls hold the child element created or
' loaded for them, so edits are written straight into xmld. Every change to the document is
' followed by a call to ReloadInnerXml. The shared flag m_bFillManual is True while the user edits
' and False while the form refills its controls from the XML, and the handlers that write to the
' document do nothing while it is False.
#Region "Imports"

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Xml
#End Region

Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each icon delete handler passes one slot's controls to DeleteIcon in the same order: delete
    ''' button, add button, internal check box, source id combo, file text box, browse button and
    ''' preview picture box.
    ''' </summary>
    Private Sub btnDEL_EL_IC_SEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_EL_IC_SEL.Click
        DeleteIcon(btnDEL_EL_IC_SEL, btnADD_EL_IC_SEL, cbEL_IcSelected_Internal, cmbEL_IcSel_SourceId, tbEL_IcSel_File, btnEL_Sel_Browse, pbSelected)
    End Sub

    Private Sub btnDEL_EL_IC_UNSEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_EL_IC_UNSEL.Click
        DeleteIcon(btnDEL_EL_IC_UNSEL, btnADD_EL_IC_UNSEL, cbEL_IcUnSelected_Internal, cmbEL_IcUnSel_SourceId, tbEL_IcUnSel_File, btnEL_UnSel_Browse, pbUnSelected)
    End Sub

    Private Sub btnDEL_EL_IC_SHORTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_EL_IC_SHORTC.Click
        DeleteIcon(btnDEL_EL_IC_SHORTC, btnADD_EL_IC_SHORTC, cbEL_IcUnShortcut_Internal, cmbEL_IcShortcut_SourceId, tbEL_IcShortcut_File, btnEL_Shortcut_Browse, pbShortcut)
    End Sub

    Private Sub btnDEL_EL_IC_LEFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_EL_IC_LEFT.Click
        DeleteIcon(btnDEL_EL_IC_LEFT, btnADD_EL_IC_LEFT, cbEL_IcLeft_Internal, cmbEL_IcLeft_SourceId, tbEL_IcLeft_File, btnEL_Left_Browse, pbLeft)
    End Sub

    Private Sub btnDEL_EL_IC_RIGHT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_EL_IC_RIGHT.Click
        DeleteIcon(btnDEL_EL_IC_RIGHT, btnADD_EL_IC_RIGHT, cbEL_IcRight_Internal, cmbEL_IcRight_SourceId, tbEL_IcRight_File, btnEL_Right_Browse, pbRight)
    End Sub

    Private Sub btnDEL_M1_IC_SEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M1_IC_SEL.Click
        DeleteIcon(btnDEL_M1_IC_SEL, btnADD_M1_IC_SEL, cbMN1_IcSelected_Internal, cmbMN1_IcSel_SourceId, tbMN1_IcSel_File, btnMN1_Sel_Browse, pbMenu1_FS)

        ' When selectedButton_ is set it must hold a Button; any other type makes CType throw
        ' InvalidCastException.
        If Not IsNothing(selectedButton_) Then
            Dim nbtn As Button = CType(selectedButton_, Button)
            ' Only AccessibleDescription is cleared for the selected icon; the unselected-icon
            ' handler below clears AccessibleName, the red colour and the image instead.
            nbtn.AccessibleDescription = Nothing
        End If
    End Sub

    Private Sub btnDEL_M1_IC_UNSEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M1_IC_UNSEL.Click
        DeleteIcon(btnDEL_M1_IC_UNSEL, btnADD_M1_IC_UNSEL, cbMN1_IcUnSelected_Internal, cmbMN1_IcUnSel_SourceId, tbMN1_IcUnSel_File, btnMN1_UnSel_Browse, pbMenu1_FUS)

        If Not IsNothing(selectedButton_) Then
            Dim nbtn As Button = CType(selectedButton_, Button)
            nbtn.AccessibleName = Nothing
            ' The back colour is changed only when it is Red at this moment; any other colour the
            ' button has is kept as it is.
            If (nbtn.BackColor = Color.Red) Then
                nbtn.BackColor = Color.DarkGray
            End If
            nbtn.Image = Nothing
        End If
    End Sub

    Private Sub btnDEL_M1_IC_Shortcut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M1_IC_Shortcut.Click
        DeleteIcon(btnDEL_M1_IC_Shortcut, btnADD_M1_IC_Shortcut, cbMN1_IcShortcut_Internal, cmbMN1_IcShortcut_SourceId, tbMN1_IcShortcut_File, btnMN1_Shortcut_Browse, pbMenu1_Shortcut)
    End Sub

    Private Sub btnDEL_M2_IC_SEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M2_IC_SEL.Click
        DeleteIcon(btnDEL_M2_IC_SEL, btnADD_M2_IC_SEL, cbMN2_IcSelected_Internal, cmbMN2_IcSel_SourceId, tbMN2_IcSel_File, btnMN2_Sel_Browse, pbMenu2_FS)
        ' After the icon is gone, the tab is rebuilt from the XML. m_bFillManual is set False
        ' first, so the text and text-id handlers that fire while controls are filled do not write
        ' back to the document.
        If Not IsNothing(tvMenu.SelectedNode) Then
            ' The tab index is saved here and restored after FillMenuTabData, so the user stays on
            ' the tab they were editing.
            Dim i As Integer = tcMenu.SelectedIndex
            m_bFillManual = False
            FillMenuTabData(tvMenu.SelectedNode, 0)
            tcMenu.SelectedIndex = i
            ' The flag is set to True outright rather than restored, so it is True after this
            ' handler even if it was False before.
            m_bFillManual = True
        End If
    End Sub

    Private Sub btnDEL_M2_IC_UNSEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M2_IC_UNSEL.Click
        ' Same refill as the selected-icon handler above, for the unselected icon of this menu
        ' level.
        DeleteIcon(btnDEL_M2_IC_UNSEL, btnADD_M2_IC_UNSEL, cbMN2_IcUnSelected_Internal, cmbMN2_IcUnSel_SourceId, tbMN2_IcUnSel_File, btnMN2_UnSel_Browse, pbMenu2_FUS)
        If Not IsNothing(tvMenu.SelectedNode) Then
            Dim i As Integer = tcMenu.SelectedIndex
            m_bFillManual = False
            FillMenuTabData(tvMenu.SelectedNode, 0)
            tcMenu.SelectedIndex = i
            m_bFillManual = True
        End If
    End Sub

    Private Sub btnDEL_M3_IC_LEFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M3_IC_LEFT.Click
        DeleteIcon(btnDEL_M3_IC_LEFT, btnADD_M3_IC_LEFT, cbMN3_IcLeft_Internal, cmbMN3_IcLeft_SourceId, tbMN3_IcLeft_File, btnMN3_Left_Browse, pbMN3Left)
        ' The list is refilled only when both a menu node and a list row are selected. The row's
        ' index is kept so the same position can be selected again afterwards: if row 2 was
        ' selected, row 2 is selected after the refill.
        If Not IsNothing(tvMenu.SelectedNode) AndAlso lvItems.SelectedIndices.Count > 0 Then
            Dim i As Integer = lvItems.SelectedIndices.Item(0)
            m_bFillManual = False
            FillMenuListData(tvMenu.SelectedNode, 0)
            lvItems.SelectedIndices.Clear()
            lvItems.SelectedIndices.Add(i)
            ' FocusedItem is taken from the new selection so that keyboard focus follows the
            ' reselected row.
            lvItems.FocusedItem = lvItems.SelectedItems(0)
            m_bFillManual = True
        End If
    End Sub

    Private Sub btnDEL_M3_IC_RIGHT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M3_IC_RIGHT.Click
        ' Same refill-and-reselect sequence as the left-icon handler, for the right icon.
        DeleteIcon(btnDEL_M3_IC_RIGHT, btnADD_M3_IC_RIGHT, cbMN3_IcRight_Internal, cmbMN3_IcRight_SourceId, tbMN3_IcRight_File, btnMN3_Right_Browse, pbMN3Right)
        If Not IsNothing(tvMenu.SelectedNode) AndAlso lvItems.SelectedIndices.Count > 0 Then
            Dim i As Integer = lvItems.SelectedIndices.Item(0)
            m_bFillManual = False
            FillMenuListData(tvMenu.SelectedNode, 0)
            lvItems.SelectedIndices.Clear()
            lvItems.SelectedIndices.Add(i)
            lvItems.FocusedItem = lvItems.SelectedItems(0)
            m_bFillManual = True
        End If
    End Sub

    Private Sub btnDEL_M3_IC_Shortcut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M3_IC_Shortcut.Click
        DeleteIcon(btnDEL_M3_IC_Shortcut, btnADD_M3_IC_Shortcut, cbMN3_IcShortcut_Internal, cmbMN3_IcShortcut_SourceId, tbMN3_IcShortcut_File, btnMN3_Shortcut_Browse, pbMN3Shortcut)
    End Sub

    ''' <summary>
    ''' Removes the link element held in the delete button's Tag and returns the link controls to
    ''' their empty state. The controls arrive as Object and are cast, so a control of another type
    ''' throws InvalidCastException. If the Tag is Nothing or the element has no parent, for example
    ''' because it is already detached, nothing on the form changes.
    ''' </summary>
    Private Sub DeleteLink(ByVal btnDel As Object, ByVal btnAdd As Object, ByVal cmbType As Object, ByVal txtSuiteName As Object, ByVal txtSuiteVendor As Object, ByVal txtSuitePoint As Object)
        Dim nBtnDel As Button = CType(btnDel, Button)
        Dim nBtnAdd As Button = CType(btnAdd, Button)
        Dim ncmbType As ComboBox = CType(cmbType, ComboBox)
        Dim nTxtName As TextBox = CType(txtSuiteName, TextBox)
        Dim nTxtVendor As TextBox = CType(txtSuiteVendor, TextBox)
        Dim nTxtPoint As TextBox = CType(txtSuitePoint, TextBox)
        If (Not IsNothing(nBtnDel.Tag)) Then
            Dim nLink As XmlNode = CType(nBtnDel.Tag, XmlNode)
            If (Not IsNothing(nLink.ParentNode)) Then
                nLink.ParentNode.RemoveChild(nLink)
                nBtnDel.Enabled = False
                ' All five Tags are cleared so that later edits in these controls no longer reach
                ' the removed element.
                nBtnDel.Tag = Nothing
                ncmbType.Tag = Nothing
                nTxtName.Tag = Nothing
                nTxtVendor.Tag = Nothing
                nTxtPoint.Tag = Nothing
                ' Re-enabling add and disabling the editors puts the controls back in the state
                ' that AddLink starts from.
                nBtnAdd.Enabled = True
                ncmbType.Text = Nothing
                ncmbType.Enabled = False

                nTxtName.Text = Nothing
                nTxtName.Enabled = False
                nTxtVendor.Text = Nothing
                nTxtVendor.Enabled = False
                nTxtPoint.Text = Nothing
                nTxtPoint.Enabled = False
                ReloadInnerXml()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a link under the node held in the add button's Tag. It then wires the new element to
    ''' the delete button and the four editors, which all share that one node in their Tags from
    ''' then on.
    ''' </summary>
    Private Sub AddLink(ByVal btnDel As Object, ByVal btnAdd As Object, ByVal cmbType As Object, ByVal txtSuiteName As Object, ByVal txtSuiteVendor As Object, ByVal txtSuitePoint As Object)
        Dim nBtnDel As Button = CType(btnDel, Button)
        Dim nBtnAdd As Button = CType(btnAdd, Button)
        Dim ncmbType As ComboBox = CType(cmbType, ComboBox)
        Dim nTxtName As TextBox = CType(txtSuiteName, TextBox)
        Dim nTxtVendor As TextBox = CType(txtSuiteVendor, TextBox)
        Dim nTxtPoint As TextBox = CType(txtSuitePoint, TextBox)
        If (Not IsNothing(nBtnAdd.Tag)) Then
            Dim nLayout As XmlNode = CType(nBtnAdd.Tag, XmlNode)
            Dim res As Boolean = False
            ' Only a direct child named exactly menu counts. The name test is case-sensitive, and
            ' deeper descendants are not checked.
            For Each nnd As XmlNode In nLayout.ChildNodes
                If nnd.Name = "menu" Then
                    res = True
                    Exit For
                End If
            Next
            Dim bAdd As Boolean = True
            If (res = True) Then
                ' Any answer other than Yes cancels the add, leaving the document and the controls
                ' unchanged.
                Select Case MsgBox("Current Element Contain SubMenu" + vbCrLf + "Do you realy whant add Link?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "MenuEditor")
                    Case MsgBoxResult.Yes
                        bAdd = True
                    Case Else
                        bAdd = False
                End Select
            End If
            If (bAdd = True) Then

                Dim node As XmlNode = CType(nBtnAdd.Tag, XmlNode)
                nBtnDel.Enabled = True
                ' CreateLinkNode builds the element under node. Its return value becomes the
                ' single node that every link control edits and that DeleteLink later removes.
                nBtnDel.Tag = CreateLinkNode(node)
                ncmbType.Tag = nBtnDel.Tag
                nTxtName.Tag = nBtnDel.Tag
                nTxtVendor.Tag = nBtnDel.Tag
                nTxtPoint.Tag = nBtnDel.Tag
                nBtnAdd.Enabled = False
                ' Text is cleared first and then set to java, so a new link starts with type java
                ' whatever the combo showed before.
                ncmbType.Text = Nothing
                ncmbType.Enabled = True
                ncmbType.Text = "java"
                nTxtName.Text = Nothing
                nTxtName.Enabled = True
                nTxtVendor.Text = Nothing
                nTxtVendor.Enabled = True
                nTxtPoint.Text = Nothing
                nTxtPoint.Enabled = True
                ReloadInnerXml()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The three add handlers and the three delete handlers map one pane's link controls (EL, M1,
    ''' M3) onto AddLink or DeleteLink, passing arguments in the same order.
    ''' </summary>
    Private Sub btnADD_EL_LNK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_EL_LNK.Click
        AddLink(btnDEL_EL_LNK, btnADD_EL_LNK, cbEL_LinkType, tbJavaSuiteName, tbJavaSuiteVendor, tbJavaSuitePoint)
    End Sub

    Private Sub btnADD_M1_LINK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M1_LINK.Click
        AddLink(btnDEL_M1_LINK, btnADD_M1_LINK, cbMN1_LinkType, tbMN1JavaSuiteName, tbMN1JavaSuiteVendor, tbMN1JavaSuitePoint)
    End Sub

    Private Sub btnADD_M3_LINK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M3_LINK.Click
        AddLink(btnDEL_M3_LINK, btnADD_M3_LINK, cbMN3_LinkType, tbMN3JavaSuiteName, tbMN3JavaSuiteVendor, tbMN3JavaSuitePoint)
    End Sub


    Private Sub btnDEL_EL_LNK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_EL_LNK.Click
        DeleteLink(btnDEL_EL_LNK, btnADD_EL_LNK, cbEL_LinkType, tbJavaSuiteName, tbJavaSuiteVendor, tbJavaSuitePoint)
    End Sub

    Private Sub btnDEL_M1_LINK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M1_LINK.Click
        DeleteLink(btnDEL_M1_LINK, btnADD_M1_LINK, cbMN1_LinkType, tbMN1JavaSuiteName, tbMN1JavaSuiteVendor, tbMN1JavaSuitePoint)
    End Sub

    Private Sub btnDEL_M3_LINK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M3_LINK.Click
        DeleteLink(btnDEL_M3_LINK, btnADD_M3_LINK, cbMN3_LinkType, tbMN3JavaSuiteName, tbMN3JavaSuiteVendor, tbMN3JavaSuitePoint)
    End Sub

#Region "accelerator and highlight menu list"
    ''' <summary>
    ''' Inserts an accelerator element with the text MapToKeypad as the first child of the node in
    ''' the add button's Tag. On a node with no children, FirstChild is Nothing and InsertBefore
    ''' appends. The new element replaces whatever the delete button and text box held in their
    ''' Tags, and the add button stays disabled until delete re-enables it.
    ''' </summary>
    Private Sub btnADD_M1_ACCELER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M1_ACCELER.Click
        If Not IsNothing(btnADD_M1_ACCELER.Tag) Then
            Dim node As XmlNode = CType(btnADD_M1_ACCELER.Tag, XmlNode)
            Dim res As XmlElement = xmld.CreateElement("accelerator")
            res.InnerXml = "MapToKeypad"
            node.InsertBefore(res, node.FirstChild)
            btnDEL_M1_ACCELER.Tag = res
            btnDEL_M1_ACCELER.Enabled = True
            btnADD_M1_ACCELER.Enabled = False
            tbMenu1_Accelerator.Enabled = True
            tbMenu1_Accelerator.Tag = res
            tbMenu1_Accelerator.Text = "MapToKeypad"
            ReloadInnerXml()
        End If
    End Sub

    ''' <summary>
    ''' Sets the highlight position to nPos, creating the highlight element when none exists and
    ''' updating it otherwise, then passes nPos to SetDefaultButton. Whether an element exists is
    ''' judged from btnADD_M1_HIGHL.Enabled, which the add and delete handlers keep False while an
    ''' element exists and True after it is removed.
    ''' </summary>
    Private Sub SetDefaultPosXml(ByVal nPos As Integer)
        If (btnADD_M1_HIGHL.Enabled = True) Then
            If Not IsNothing(btnADD_M1_HIGHL.Tag) Then
                Dim node As XmlNode = CType(btnADD_M1_HIGHL.Tag, XmlNode)
                Dim res As XmlElement = xmld.CreateElement("highlight")
                ' nPos is converted to its decimal string, so nPos 3 yields
                ' <highlight>3</highlight>.
                res.InnerXml = nPos
                ' After the accelerator when there is one; InsertAfter with Nothing puts it first.
                node.InsertAfter(res, node.Item("accelerator"))
                btnDEL_M1_HIGHL.Tag = res
                btnDEL_M1_HIGHL.Enabled = True
                btnADD_M1_HIGHL.Enabled = False
                tbMenu1_Hilight.Enabled = True
                tbMenu1_Hilight.Text = nPos
                tbMenu1_Hilight.Tag = res
            End If
        Else
            ' Update path: the text box Tag holds the existing highlight element, and its content
            ' is replaced with the new number.
            If Not IsNothing(tbMenu1_Hilight.Tag) Then
                Dim node As XmlNode = CType(tbMenu1_Hilight.Tag, XmlNode)
                node.InnerXml = nPos
                tbMenu1_Hilight.Text = nPos
            End If
        End If
        ReloadInnerXml()
        ' Runs in both branches after the XML has changed, handing SetDefaultButton the new
        ' position together with nbtnCounter_.
        SetDefaultButton(nPos, nbtnCounter_)
    End Sub

    ''' <summary>
    ''' Adds a highlight element whose default position comes from nbtnCounter_: 5 or more gives 4;
    ''' otherwise the position is the counter minus one, with a floor of 0. For example, 7 gives 4,
    ''' 3 gives 2, and 0 gives -1, which is raised to 0.
    ''' </summary>
    Private Sub btnADD_M1_HIGHL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD_M1_HIGHL.Click
        If Not IsNothing(btnADD_M1_HIGHL.Tag) Then
            Dim node As XmlNode = CType(btnADD_M1_HIGHL.Tag, XmlNode)
            Dim res As XmlElement = xmld.CreateElement("highlight")
            Dim npos As Integer = 0
            If (nbtnCounter_ >= 5) Then
                npos = 4
            Else
                npos = nbtnCounter_ - 1
                If (npos < 0) Then
                    npos = 0
                End If
            End If
            res.InnerXml = npos
            Dim nAccel As XmlNode = Nothing
            ' This search compares names ignoring case, while SetDefaultPosXml uses node.Item,
            ' which matches only the exact lowercase name.
            For Each nnd As XmlNode In node.ChildNodes
                If nnd.Name.ToLower.Equals("accelerator") Then
                    nAccel = nnd
                    Exit For
                End If
            Next
            If Not IsNothing(nAccel) Then
                node.InsertAfter(res, nAccel)
            Else
                ' With no accelerator, the highlight becomes the first child, so in this path it
                ' lands either right after the accelerator or at the front.
                node.InsertBefore(res, node.FirstChild)
            End If
            btnDEL_M1_HIGHL.Tag = res
            btnDEL_M1_HIGHL.Enabled = True
            btnADD_M1_HIGHL.Enabled = False
            tbMenu1_Hilight.Enabled = True
            tbMenu1_Hilight.Text = npos
            tbMenu1_Hilight.Tag = res
            ReloadInnerXml()
            SetDefaultButton(npos, nbtnCounter_)
        End If
    End Sub

    ''' <summary>
    ''' Removes the accelerator element and returns the controls to the no-accelerator state. The
    ''' delete button and text box keep their Tags pointing at the detached element until the next
    ''' add overwrites them; meanwhile the text box stays disabled.
    ''' </summary>
    Private Sub btnDEL_M1_ACCELER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M1_ACCELER.Click
        If Not IsNothing(btnDEL_M1_ACCELER.Tag) Then
            Dim node As XmlNode = CType(btnDEL_M1_ACCELER.Tag, XmlNode)
            ' An element that is already detached has no ParentNode, so in that case nothing is
            ' removed and the controls stay as they are.
            If Not IsNothing(node.ParentNode) Then
                node.ParentNode.RemoveChild(node)
                btnDEL_M1_ACCELER.Enabled = False
                btnADD_M1_ACCELER.Enabled = True
                tbMenu1_Accelerator.Text = Nothing
                tbMenu1_Accelerator.Enabled = False
                ReloadInnerXml()
            End If
        End If
    End Sub

    ''' <summary>
    ''' After the highlight is removed, SetDefaultButton receives position 0. That is the same value
    ''' btnADD_M1_HIGHL_Click computes when nbtnCounter_ is 0 or 1.
    ''' </summary>
    Private Sub btnDEL_M1_HIGHL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL_M1_HIGHL.Click
        If Not IsNothing(btnDEL_M1_HIGHL.Tag) Then
            Dim node As XmlNode = CType(btnDEL_M1_HIGHL.Tag, XmlNode)
            If Not IsNothing(node.ParentNode) Then
                node.ParentNode.RemoveChild(node)
                btnDEL_M1_HIGHL.Enabled = False
                btnADD_M1_HIGHL.Enabled = True
                tbMenu1_Hilight.Text = Nothing
                tbMenu1_Hilight.Enabled = False
                ReloadInnerXml()
                SetDefaultButton(0, nbtnCounter_)
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Switches a label between an id reference and inline text, following the check box. The id
    ''' reference is the textid attribute, edited in the combo; inline text is a text child element,
    ''' edited in the text box. The check box's Tag holds the label element, and when it is Nothing
    ''' only the flag is touched. The switch runs only while m_bFillManual is True, so refilling the
    ''' form leaves the XML alone.
    ''' </summary>
    Private Sub InternalTextChanged(ByVal chBox As Object, ByVal cmbBox As Object, ByVal txtBox As Object)
        Dim nChBox As CheckBox = CType(chBox, CheckBox)
        Dim ncmbBox As ComboBox = CType(cmbBox, ComboBox)
        Dim ntxtBox As TextBox = CType(txtBox, TextBox)
        If m_bFillManual = True Then
            Dim bOldFillValue As Boolean = m_bFillManual
            ' The flag is dropped to False during the switch, so change events raised by clearing
            ' the combo and text box reach setLabelTextId and setLabelText with the flag False and
            ' write nothing. It is put back afterwards.
            m_bFillManual = False
            If Not IsNothing(nChBox.Tag) Then
                Dim nnode As XmlNode = CType(nChBox.Tag, XmlNode)
                ncmbBox.Text = Nothing
                ntxtBox.Text = Nothing
                If (nChBox.Checked = True) Then
                    ' Only the first child named text is removed; any other children of the label
                    ' stay.
                    If (nnode.ChildNodes.Count > 0) Then
                        Dim ncLink As XmlNode = nnode.Item("text")
                        If Not IsNothing(ncLink) Then
                            nnode.RemoveChild(ncLink)
                        End If
                    End If
                    ' Attributes.Append replaces any textid attribute of the same name, so the id
                    ' starts empty until the combo supplies one.
                    nnode.Attributes.Append(xmld.CreateAttribute("textid"))
                    ncmbBox.Enabled = True
                    ntxtBox.Enabled = False
                Else
                    ' Unchecked: the id attribute is removed and an empty text element is appended
                    ' after the label's other children, ready for the text box to fill.
                    nnode.Attributes.Remove(nnode.Attributes("textid"))
                    'Add new node 
                    nnode.AppendChild(xmld.CreateElement("text"))
                    ncmbBox.Enabled = False
                    ntxtBox.Enabled = True
                End If
                ReloadInnerXml()
            End If
            m_bFillManual = bOldFillValue
        End If
    End Sub

    ''' <summary>
    ''' Each check-box handler passes its label's check box, text-id combo and text box to
    ''' InternalTextChanged, in that order.
    ''' </summary>
    Private Sub cbEL_LbName_InternalText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEL_LbName_InternalText.CheckedChanged
        InternalTextChanged(cbEL_LbName_InternalText, cmbEL_LbName_TextID, tbEL_LbName_Text)
    End Sub

    Private Sub cbEL_LbUnav_InternalText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEL_LbUnav_InternalText.CheckedChanged
        InternalTextChanged(cbEL_LbUnav_InternalText, cmbEL_LbUnav_TextID, tbEL_LbUnav_Text)
    End Sub

    Private Sub cbEL_LbHelpText_InternalText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEL_LbHelpText_InternalText.CheckedChanged
        InternalTextChanged(cbEL_LbHelpText_InternalText, cmbEL_LbHelp_TextID, tbEL_LbHelp_Text)
    End Sub

    Private Sub cbMN1_LbName_InternalText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN1_LbName_InternalText.CheckedChanged
        InternalTextChanged(cbMN1_LbName_InternalText, cmbMN1_LbName_TextID, tbMN1_LbName_Text)
    End Sub

    Private Sub cbMN2_LbName_InternalText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN2_LbName_InternalText.CheckedChanged
        InternalTextChanged(cbMN2_LbName_InternalText, cmbMN2_LbName_TextID, tbMN2_LbName_Text)
    End Sub

    Private Sub cbMN3_LbName_InternalText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN3_LbName_InternalText.CheckedChanged
        InternalTextChanged(cbMN3_LbName_InternalText, cmbMN3_LbName_TextID, tbMN3_LbName_Text)
    End Sub

    Private Sub cbMN3_LbHelpText_InternalText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN3_LbHelpText_InternalText.CheckedChanged
        InternalTextChanged(cbMN3_LbHelpText_InternalText, cmbMN3_LbHelp_TextID, tbMN3_LbHelp_Text)
    End Sub

    Private Sub cbMN3_LbUnav_InternalText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMN3_LbUnav_InternalText.CheckedChanged
        InternalTextChanged(cbMN3_LbUnav_InternalText, cmbMN3_LbUnav_TextID, tbMN3_LbUnav_Text)
    End Sub

#Region "Text and Text ID for Menu Label "

    ''' <summary>
    ''' Copies the combo text into the textid attribute of the label element held in the combo's
    ''' Tag. Nothing is written while m_bFillManual is False, when the Tag is empty, or when the
    ''' label has no textid attribute, which is the inline-text mode. Only InternalTextChanged
    ''' creates that attribute.
    ''' </summary>
    Private Sub setLabelTextId(ByVal cmbTextId As Object)
        If m_bFillManual = True Then
            Dim ncmbTextId As ComboBox = CType(cmbTextId, ComboBox)
            If Not IsNothing(ncmbTextId.Tag) Then
                Dim nLabelNode As XmlNode = CType(ncmbTextId.Tag, XmlNode)
                Dim nLabelAttr As XmlAttribute = nLabelNode.Attributes("textid")
                If Not IsNothing(nLabelAttr) Then
                    ' Comparing first skips ReloadInnerXml when the value is unchanged. This
                    ' matters because both SelectedIndexChanged and Validating call this method
                    ' for the same edit.
                    If (Not nLabelAttr.Value = ncmbTextId.Text) Then
                        nLabelAttr.Value = ncmbTextId.Text
                        ReloadInnerXml()
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the text box into the first text child of the label element in the box's Tag, under
    ''' the same rules as setLabelTextId. No write happens while m_bFillManual is False, when there
    ''' is no Tag, or when there is no text child, which is the id mode.
    ''' </summary>
    Private Sub setLabelText(ByVal txbText As Object)
        If m_bFillManual = True Then
            Dim ntxbText As TextBox = CType(txbText, TextBox)
            If Not IsNothing(ntxbText.Tag) Then
                Dim nLabelNode As XmlNode = CType(ntxbText.Tag, XmlNode)
                If nLabelNode.HasChildNodes Then
                    Dim nLabelText As XmlNode = nLabelNode.Item("text")
                    If Not IsNothing(nLabelText) Then
                        If (Not nLabelText.InnerText = ntxbText.Text) Then
                            ' InnerText stores the entry as plain text, so "&" and "<" are
                            ' escaped in the file.
                            nLabelText.InnerText = ntxbText.Text
                            ReloadInnerXml()
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each text-id combo is wired to two events: SelectedIndexChanged covers picks from the list,
    ''' and Validating covers ids typed by hand once focus leaves the combo.
    ''' </summary>
    Private Sub cmbEL_LbName_TextID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEL_LbName_TextID.SelectedIndexChanged
        setLabelTextId(sender)
    End Sub

    Private Sub cmbEL_LbName_TextID_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbEL_LbName_TextID.Validating
        setLabelTextId(sender)

    End Sub

    Private Sub cmbEL_LbUnav_TextID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEL_LbUnav_TextID.SelectedIndexChanged
        setLabelTextId(sender)
    End Sub

    Private Sub cmbEL_LbUnav_TextID_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbEL_LbUnav_TextID.Validating
        setLabelTextId(sender)
    End Sub

    Private Sub cmbEL_LbHelp_TextID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEL_LbHelp_TextID.SelectedIndexChanged
        setLabelTextId(sender)
    End Sub

    Private Sub cmbEL_LbHelp_TextID_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbEL_LbHelp_TextID.Validating
        setLabelTextId(sender)
    End Sub

    Private Sub cmbMN1_LbName_TextID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMN1_LbName_TextID.SelectedIndexChanged
        setLabelTextId(sender)
    End Sub

    Private Sub cmbMN1_LbName_TextID_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMN1_LbName_TextID.Validating
        setLabelTextId(sender)
    End Sub

    Private Sub cmbMN2_LbName_TextID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMN2_LbName_TextID.SelectedIndexChanged
        setLabelTextId(sender)
    End Sub

    Private Sub cmbMN2_LbName_TextID_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMN2_LbName_TextID.Validating
        setLabelTextId(sender)
    End Sub

    Private Sub cmbMN3_LbName_TextID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMN3_LbName_TextID.SelectedIndexChanged
        setLabelTextId(sender)
    End Sub

    Private Sub cmbMN3_LbName_TextID_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMN3_LbName_TextID.Validating
        setLabelTextId(sender)
    End Sub

    Private Sub cmbMN3_LbHelp_TextID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMN3_LbHelp_TextID.SelectedIndexChanged
        setLabelTextId(sender)
    End Sub

    Private Sub cmbMN3_LbHelp_TextID_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMN3_LbHelp_TextID.Validating
        setLabelTextId(sender)
    End Sub

    Private Sub cmbMN3_LbUnav_TextID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMN3_LbUnav_TextID.SelectedIndexChanged
        setLabelTextId(sender)
    End Sub

    Private Sub cmbMN3_LbUnav_TextID_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbMN3_LbUnav_TextID.Validating
        setLabelTextId(sender)
    End Sub

    'Text
    Private Sub tbEL_LbName_Text_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbEL_LbName_Text.Validating
        ' Text boxes write only on Validating, so the XML is updated when focus leaves the box
        ' rather than on each keystroke.
        setLabelText(sender)
    End Sub

    Private Sub tbEL_LbUnav_Text_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbEL_LbUnav_Text.Validating
        setLabelText(sender)
    End Sub

    Private Sub tbEL_LbHelp_Text_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbEL_LbHelp_Text.Validating
        setLabelText(sender)
    End Sub

    Private Sub tbMN1_LbName_Text_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN1_LbName_Text.Validating
        setLabelText(sender)
    End Sub

    Private Sub tbMN2_LbName_Text_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN2_LbName_Text.Validating
        setLabelText(sender)
    End Sub

    Private Sub tbMN3_LbName_Text_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN3_LbName_Text.Validating
        setLabelText(sender)
    End Sub

    Private Sub tbMN3_LbHelp_Text_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN3_LbHelp_Text.Validating
        setLabelText(sender)
    End Sub

    Private Sub tbMN3_LbUnav_Text_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN3_LbUnav_Text.Validating
        setLabelText(sender)
    End Sub
#End Region

End Class
