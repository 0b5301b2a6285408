' Writes edits from the menu editor's text boxes and combo boxes back into the XmlNode that each
' control holds in its Tag, and deletes or moves items in the twelve-button grid mb1 to mb12. The
' Java suite, accelerator and highlight handlers write only when m_bFillManual is True and the
' value differs from the node, and then call ReloadInnerXml. The grid buttons also hold their
' XmlNode in Tag. Delete and move-up change the XML and the tree under tvMenu.SelectedNode, refill
' the grid with FillMenu3x4Data, reload, and then select a button again through mb_Click.
' SetDefaultButton shows the highlight position through each button's FlatStyle.
Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

#Region "Menu Element"

#Region "Menu 1"

    ''' <summary>
    ''' Menu 1 passes its link type to SetLinkType only on Validating, so a new selection takes
    ''' effect once focus leaves the combo box. Menu 3 below also reacts to SelectedIndexChanged.
    ''' </summary>
    Private Sub cbMN1_LinkType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbMN1_LinkType.Validating
        SetLinkType(sender, tbMN1JavaSuiteName, tbMN1JavaSuiteVendor, tbMN1JavaSuitePoint)
    End Sub
#End Region

#Region "Menu 3"

    ''' <summary>
    ''' This runs on every new selection, and Validating runs again when focus leaves, so
    ''' SetLinkType can be called twice for one edit.
    ''' </summary>
    Private Sub cbMN3_LinkType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMN3_LinkType.SelectedIndexChanged
        SetLinkType(sender, tbMN3JavaSuiteName, tbMN3JavaSuiteVendor, tbMN3JavaSuitePoint)
    End Sub

    ''' <summary>
    ''' This covers a value that reached the combo box without a selection change, which is applied
    ''' when focus leaves.
    ''' </summary>
    Private Sub cbMN3_LinkType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbMN3_LinkType.Validating
        SetLinkType(sender, tbMN3JavaSuiteName, tbMN3JavaSuiteVendor, tbMN3JavaSuitePoint)
    End Sub
#End Region

    ''' <summary>
    ''' nCount is the position of the attribute within the node's Attributes collection. The callers
    ''' pass 1 for the name, 2 for the vendor and 3 for the point, so position 0 is never written
    ''' here. The node must have at least nCount + 1 attributes, and txb must be a TextBox.
    ''' </summary>
    Private Sub SetJavaSuite(ByVal nCount As Integer, ByVal txb As Object)
        Dim tb As System.Windows.Forms.TextBox = DirectCast(txb, System.Windows.Forms.TextBox)
        ' When m_bFillManual is False, the text box change is not written into the XML at all.
        If m_bFillManual Then
            If Not IsNothing(tb.Tag) Then
                Dim nd As System.Xml.XmlNode = DirectCast(tb.Tag, System.Xml.XmlNode)
                ' The comparison skips ReloadInnerXml when the text already matches the attribute.
                ' For example, leaving the box without an edit costs nothing.
                If nd.Attributes().Item(nCount).Value <> tb.Text Then
                    nd.Attributes().Item(nCount).Value = tb.Text
                    ReloadInnerXml()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Three sets of name, vendor and point boxes (plain, MN1 and MN3) all share SetJavaSuite. Only
    ''' the attribute position differs, and it is the same for each set, so a new set must use the
    ''' same 1, 2 and 3 mapping.
    ''' </summary>
    Private Sub tbJavaSuiteName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbJavaSuiteName.Validating
        SetJavaSuite(1, sender)
    End Sub

    Private Sub tbJavaSuiteVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbJavaSuiteVendor.Validating
        SetJavaSuite(2, sender)
    End Sub

    Private Sub tbJavaSuitePoint_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbJavaSuitePoint.Validating
        SetJavaSuite(3, sender)
    End Sub


    ''' <summary>
    ''' The Menu 1 boxes use the same attribute positions as the plain set.
    ''' </summary>
    Private Sub tbMN1JavaSuiteName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN1JavaSuiteName.Validating
        SetJavaSuite(1, sender)
    End Sub

    Private Sub tbMN1JavaSuiteVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN1JavaSuiteVendor.Validating
        SetJavaSuite(2, sender)
    End Sub

    Private Sub tbMN1JavaSuitePoint_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN1JavaSuitePoint.Validating
        SetJavaSuite(3, sender)
    End Sub


    ''' <summary>
    ''' The Menu 3 boxes use the same attribute positions as the plain set.
    ''' </summary>
    Private Sub tbMN3JavaSuiteName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN3JavaSuiteName.Validating
        SetJavaSuite(1, sender)
    End Sub

    Private Sub tbMN3JavaSuiteVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN3JavaSuiteVendor.Validating
        SetJavaSuite(2, sender)
    End Sub

    Private Sub tbMN3JavaSuitePoint_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMN3JavaSuitePoint.Validating
        SetJavaSuite(3, sender)
    End Sub

    Private Sub tbMenu1_Accelerator_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMenu1_Accelerator.SelectedIndexChanged
        If Not IsNothing(tbMenu1_Accelerator.Tag) Then
            If m_bFillManual Then
                Dim nd As System.Xml.XmlNode = DirectCast(tbMenu1_Accelerator.Tag, System.Xml.XmlNode)
                ' SelectedIndexChanged and Validating both write the same value. The comparison
                ' keeps the second call from reloading again. The text is stored as InnerText, so
                ' "<" and "&" are escaped in the file.
                If nd.InnerText <> tbMenu1_Accelerator.Text Then
                    nd.InnerText = tbMenu1_Accelerator.Text
                    ReloadInnerXml()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' SelectedIndexChanged only fires when an entry is picked from the list. This Validating copy
    ''' writes text typed straight into the box when focus leaves it.
    ''' </summary>
    Private Sub tbMenu1_Accelerator_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMenu1_Accelerator.Validating
        If Not IsNothing(tbMenu1_Accelerator.Tag) Then
            If m_bFillManual Then
                Dim nd As System.Xml.XmlNode = DirectCast(tbMenu1_Accelerator.Tag, System.Xml.XmlNode)
                If nd.InnerText <> tbMenu1_Accelerator.Text Then
                    nd.InnerText = tbMenu1_Accelerator.Text
                    ReloadInnerXml()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Restyles all twelve grid buttons from scratch. For each button, Flat becomes Popup, which
    ''' clears the old highlight. Any button whose 1-based number is above nbtnCounter then becomes
    ''' Standard. Last, the button at the 0-based nPos is set to Flat. For example, with nbtnCounter
    ''' 3 and nPos 1, mb1 and mb3 lose Flat, mb4 to mb12 become Standard, and mb2 becomes Flat.
    ''' </summary>
    Private Sub SetDefaultButton(ByVal nPos As Integer, ByVal nbtnCounter As Integer)
        ' Only a Flat button is changed to Popup. A Standard button inside the count keeps
        ' Standard.
        If mb1.FlatStyle = Windows.Forms.FlatStyle.Flat Then
            mb1.FlatStyle = Windows.Forms.FlatStyle.Popup
        End If
        ' This check comes after the Popup change, so a button beyond the count ends up Standard
        ' even if it was Flat.
        If nbtnCounter < 1 Then
            mb1.FlatStyle = Windows.Forms.FlatStyle.Standard
        End If

        If mb2.FlatStyle = Windows.Forms.FlatStyle.Flat Then
            mb2.FlatStyle = Windows.Forms.FlatStyle.Popup
        End If
        If nbtnCounter < 2 Then
            mb2.FlatStyle = Windows.Forms.FlatStyle.Standard
        End If

        If mb3.FlatStyle = Windows.Forms.FlatStyle.Flat Then
            mb3.FlatStyle = Windows.Forms.FlatStyle.Popup
        End If
        If nbtnCounter < 3 Then
            mb3.FlatStyle = Windows.Forms.FlatStyle.Standard
        End If

        If mb4.FlatStyle = Windows.Forms.FlatStyle.Flat Then
            mb4.FlatStyle = Windows.Forms.FlatStyle.Popup
        End If
        If nbtnCounter < 4 Then
            mb4.FlatStyle = Windows.Forms.FlatStyle.Standard
        End If

        If mb5.FlatStyle = Windows.Forms.FlatStyle.Flat Then
            mb5.FlatStyle = Windows.Forms.FlatStyle.Popup
        End If
        If nbtnCounter < 5 Then
            mb5.FlatStyle = Windows.Forms.FlatStyle.Standard
        End If

        If mb6.FlatStyle = Windows.Forms.FlatStyle.Flat Then
            mb6.FlatStyle = Windows.Forms.FlatStyle.Popup
        End If
        If nbtnCounter < 6 Then
            mb6.FlatStyle = Windows.Forms.FlatStyle.Standard
        End If

        If mb7.FlatStyle = Windows.Forms.FlatStyle.Flat Then
            mb7.FlatStyle = Windows.Forms.FlatStyle.Popup
        End If
        If nbtnCounter < 7 Then
            mb7.FlatStyle = Windows.Forms.FlatStyle.Standard
        End If

        If mb8.FlatStyle = Windows.Forms.FlatStyle.Flat Then
            mb8.FlatStyle = Windows.Forms.FlatStyle.Popup
        End If
        If nbtnCounter < 8 Then
            mb8.FlatStyle = Windows.Forms.FlatStyle.Standard
        End If

        If mb9.FlatStyle = Windows.Forms.FlatStyle.Flat Then
            mb9.FlatStyle = Windows.Forms.FlatStyle.Popup
        End If
        If nbtnCounter < 9 Then
            mb9.FlatStyle = Windows.Forms.FlatStyle.Standard
        End If

        If mb10.FlatStyle = Windows.Forms.FlatStyle.Flat Then
            mb10.FlatStyle = Windows.Forms.FlatStyle.Popup
        End If
        If nbtnCounter < 10 Then
            mb10.FlatStyle = Windows.Forms.FlatStyle.Standard
        End If

        If mb11.FlatStyle = Windows.Forms.FlatStyle.Flat Then
            mb11.FlatStyle = Windows.Forms.FlatStyle.Popup
        End If
        If nbtnCounter < 11 Then
            mb11.FlatStyle = Windows.Forms.FlatStyle.Standard
        End If

        If mb12.FlatStyle = Windows.Forms.FlatStyle.Flat Then
            mb12.FlatStyle = Windows.Forms.FlatStyle.Popup
        End If
        If nbtnCounter < 12 Then
            mb12.FlatStyle = Windows.Forms.FlatStyle.Standard
        End If


        ' The highlight is applied last, so it wins even beyond the count. For example, with nPos
        ' 5 and nbtnCounter 3, mb6 is first made Standard and then Flat. An nPos outside 0 to 11
        ' leaves no button Flat.
        If nPos = 0 Then mb1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        If nPos = 1 Then mb2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        If nPos = 2 Then mb3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        If nPos = 3 Then mb4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        If nPos = 4 Then mb5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        If nPos = 5 Then mb6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        If nPos = 6 Then mb7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        If nPos = 7 Then mb8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        If nPos = 8 Then mb9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        If nPos = 9 Then mb10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        If nPos = 10 Then mb11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        If nPos = 11 Then mb12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub

    ''' <summary>
    ''' Checks the typed highlight index before writing it to the node. Text that is not a number,
    ''' or that falls outside 0 to 11, is refused. An index at or above nbtnCounter_ needs a
    ''' confirmation. Wherever a write happens, the grid is restyled through SetDefaultButton.
    ''' </summary>
    Private Sub tbMenu1_Hilight_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbMenu1_Hilight.Validating
        If Not IsNothing(tbMenu1_Hilight.Tag) Then
            If m_bFillManual Then
                Dim nd As System.Xml.XmlNode = DirectCast(tbMenu1_Hilight.Tag, System.Xml.XmlNode)
                ' If the text equals the node's current InnerXml, none of the checks below run and
                ' no message appears.
                If nd.InnerXml <> tbMenu1_Hilight.Text Then
                    Dim nHilight As Integer
                    ' A failed conversion turns into -1, so text such as "abc" falls into the
                    ' out-of-range branch. The trim applies only to the parsing, and the untrimmed
                    ' text is what gets stored.
                    Try
                        nHilight = CInt(tbMenu1_Hilight.Text.Trim())
                    Catch ex As System.Exception
                        nHilight = (-1)
                    End Try
                    ' The range 0 to 11 matches the twelve buttons mb1 to mb12, which are indexed
                    ' from 0 in SetDefaultButton.
                    If nHilight >= 0 AndAlso nHilight < 12 Then
                        ' For example, with nbtnCounter_ 4, the values 0 to 3 are written at once,
                        ' while 4 to 11 trigger the confirmation below.
                        If nHilight < nbtnCounter_ Then
                            nd.InnerXml = tbMenu1_Hilight.Text
                            ReloadInnerXml()

                            SetDefaultButton(nHilight, nbtnCounter_)
                        Else
                            'Warning

                            If MsgBox("Now value greter then Buttons Count" & vbNewLine & _
                                        "Start index - 0" & vbNewLine & vbNewLine & _
                                        "Do you realy whant set this value?", _
                                        MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, _
                                        "MenuEditor") = MsgBoxResult.Yes Then
                                ' On Yes, the out-of-count value is stored. SetDefaultButton then
                                ' makes a button beyond the count Flat.
                                nd.InnerXml = tbMenu1_Hilight.Text
                                ReloadInnerXml()

                                SetDefaultButton(nHilight, nbtnCounter_)
                            Else
                                ' Cancelling the Validating event keeps focus in the text box, and
                                ' the node keeps its old value.
                                e.Cancel = True
                            End If
                        End If
                    Else
                        ' The message is followed by a cancel, so focus stays until a valid value
                        ' is entered or the text matches the node.
                        MsgBox("Hilight Position mast be:  0 - 11", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)
                        e.Cancel = True
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Deletes the grid item behind selectedButton_ from both the tree and the XML. It needs a
    ''' selected tree node with a Tag and a selected button. The tree child to remove is found by
    ''' reference equality between its Tag and the button's Tag.
    ''' </summary>
    Private Sub btnM1_Del_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnM1_Del.Click

        If Not IsNothing(tvMenu.SelectedNode) AndAlso _
           Not IsNothing(tvMenu.SelectedNode.Tag) AndAlso _
           Not IsNothing(selectedButton_) Then

            Dim btn As System.Windows.Forms.Button
            btn = CType(selectedButton_, System.Windows.Forms.Button)

            If Not IsNothing(btn.Tag) Then
                Dim nd As System.Xml.XmlNode
                nd = CType(btn.Tag, System.Xml.XmlNode)

                Dim ndPrnt As System.Xml.XmlNode
                ndPrnt = nd.ParentNode

                ' Only the direct children of the selected tree node are searched. If no child
                ' holds this XmlNode, nothing is deleted and no prompt appears.
                For Each tvd As System.Windows.Forms.TreeNode In tvMenu.SelectedNode.Nodes
                    If Not IsNothing(tvd.Tag) Then
                        Dim nd2 As System.Xml.XmlNode
                        nd2 = CType(tvd.Tag, System.Xml.XmlNode)
                        If nd2 Is nd Then
                            If MsgBox("Do you realy whant delete this item?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MenuEditor") = MsgBoxResult.Yes Then
                                Dim bRemove As Boolean
                                bRemove = False

                                ' A second prompt appears only when the node has a child element
                                ' named "menu", compared after trimming and ignoring case. The
                                ' first such child ends the scan, so there is one prompt at most.
                                If nd.HasChildNodes Then
                                    For Each ndCHld As System.Xml.XmlNode In nd.ChildNodes
                                        If ndCHld.Name.Trim().ToLower().Equals("menu") Then
                                            Dim nResp2 As MsgBoxResult
                                            nResp2 = MsgBox("Element contain child items (Sub Menu). All subitems will be deleted." & vbNewLine & _
                                                            "Do you rely whant delete item?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "MenuEditor")

                                            ' bRemove True means the deletion is abandoned. Yes
                                            ' leaves it False and goes on with the delete, while
                                            ' No stops it.
                                            If nResp2 = MsgBoxResult.Yes Then
                                                bRemove = False
                                            Else
                                                bRemove = True
                                            End If
                                            Exit For
                                        End If
                                    Next
                                End If


                                If Not bRemove Then
                                    tvd.Remove()
                                    ndPrnt.RemoveChild(nd)
                                    ' The button object is kept before the grid is refilled. After
                                    ' the refill, SetM1FocusAfterDel checks whether that same
                                    ' button still holds an item.
                                    buttonBeforeDelete_ = selectedButton_

                                    FillMenu3x4Data(tvMenu.SelectedNode)
                                    ReloadInnerXml()

                                    SetM1FocusAfterDel()
                                    ' Leaving here also stops the For Each over
                                    ' tvMenu.SelectedNode.Nodes, whose collection was just changed
                                    ' by tvd.Remove.
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a delete, selects the button that was selected before, provided the refilled grid
    ''' still gave it an item. Otherwise it selects the last button that holds an item.
    ''' </summary>
    Private Sub SetM1FocusAfterDel()
        If Not IsNothing(buttonBeforeDelete_) Then
            Dim oldbtn As System.Windows.Forms.Button
            oldbtn = CType(buttonBeforeDelete_, System.Windows.Forms.Button)
            If Not IsNothing(oldbtn.Tag) Then
                mb_Click(oldbtn, Nothing)
            Else
                ' If mb1 has no item, the grid is empty and nothing is selected.
                If IsNothing(mb1.Tag) Then
                    'Nothing to do
                Else
                    ' The scan looks for the first button without a Tag and clicks the one before
                    ' it. For example, if mb1 to mb4 hold items and mb5 does not, mb4 is clicked.
                    ' If all twelve hold items, nothing is clicked. Only the first gap counts.
                    If IsNothing(mb2.Tag) Then
                        mb_Click(mb1, Nothing)
                    ElseIf IsNothing(mb3.Tag) Then
                        mb_Click(mb2, Nothing)
                    ElseIf IsNothing(mb4.Tag) Then
                        mb_Click(mb3, Nothing)
                    ElseIf IsNothing(mb5.Tag) Then
                        mb_Click(mb4, Nothing)
                    ElseIf IsNothing(mb6.Tag) Then
                        mb_Click(mb5, Nothing)
                    ElseIf IsNothing(mb7.Tag) Then
                        mb_Click(mb6, Nothing)
                    ElseIf IsNothing(mb8.Tag) Then
                        mb_Click(mb7, Nothing)
                    ElseIf IsNothing(mb9.Tag) Then
                        mb_Click(mb8, Nothing)
                    ElseIf IsNothing(mb10.Tag) Then
                        mb_Click(mb9, Nothing)
                    ElseIf IsNothing(mb11.Tag) Then
                        mb_Click(mb10, Nothing)
                    ElseIf IsNothing(mb12.Tag) Then
                        mb_Click(mb11, Nothing)
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' After a move, selects the neighbour of objBtnOld, the one before it when bUp is True and the
    ''' one after it otherwise. Nothing happens if the old button no longer holds an item.
    ''' </summary>
    Private Sub SetM1FocusAfterMove(ByVal objBtnOld As Object, ByVal bUp As Boolean)
        If Not IsNothing(objBtnOld) Then
            Dim oldbtn As System.Windows.Forms.Button
            oldbtn = DirectCast(objBtnOld, System.Windows.Forms.Button)
            If Not IsNothing(oldbtn.Tag) Then
                If bUp Then
                    If oldbtn Is mb1 Then
                        ' There is no button before mb1, so an up move from it has no target and
                        ' only the message is shown.
                        MsgBox("ERROR internal - after move UP", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "MenuEditor")
                        Return
                    ElseIf oldbtn Is mb2 Then
                        mb_Click(mb1, Nothing)
                        Return
                    ElseIf oldbtn Is mb3 Then
                        mb_Click(mb2, Nothing)
                        Return
                    ElseIf oldbtn Is mb4 Then
                        mb_Click(mb3, Nothing)
                        Return
                    ElseIf oldbtn Is mb5 Then
                        mb_Click(mb4, Nothing)
                        Return
                    ElseIf oldbtn Is mb6 Then
                        mb_Click(mb5, Nothing)
                        Return
                    ElseIf oldbtn Is mb7 Then
                        mb_Click(mb6, Nothing)
                        Return
                    ElseIf oldbtn Is mb8 Then
                        mb_Click(mb7, Nothing)
                        Return
                    ElseIf oldbtn Is mb9 Then
                        mb_Click(mb8, Nothing)
                        Return
                    ElseIf oldbtn Is mb10 Then
                        mb_Click(mb9, Nothing)
                        Return
                    ElseIf oldbtn Is mb11 Then
                        mb_Click(mb10, Nothing)
                        Return
                    ElseIf oldbtn Is mb12 Then
                        mb_Click(mb11, Nothing)
                        Return
                    End If
                Else
                    If oldbtn Is mb1 Then
                        mb_Click(mb2, Nothing)
                        Return
                    ElseIf oldbtn Is mb2 Then
                        mb_Click(mb3, Nothing)
                        Return
                    ElseIf oldbtn Is mb3 Then
                        mb_Click(mb4, Nothing)
                        Return
                    ElseIf oldbtn Is mb4 Then
                        mb_Click(mb5, Nothing)
                        Return
                    ElseIf oldbtn Is mb5 Then
                        mb_Click(mb6, Nothing)
                        Return
                    ElseIf oldbtn Is mb6 Then
                        mb_Click(mb7, Nothing)
                        Return
                    ElseIf oldbtn Is mb7 Then
                        mb_Click(mb8, Nothing)
                        Return
                    ElseIf oldbtn Is mb8 Then
                        mb_Click(mb9, Nothing)
                        Return
                    ElseIf oldbtn Is mb9 Then
                        mb_Click(mb10, Nothing)
                        Return
                    ElseIf oldbtn Is mb10 Then
                        mb_Click(mb11, Nothing)
                        Return
                    ElseIf oldbtn Is mb11 Then
                        mb_Click(mb12, Nothing)
                        Return
                    ElseIf oldbtn Is mb12 Then
                        MsgBox("ERROR internal - after move DOWN", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "MenuEditor")
                        Return
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected grid item one place up among its parent's children named "element"
    ''' (ignoring case) in the XML. The tree node under tvMenu.SelectedNode moves one place up as
    ''' well, and then the neighbouring button is selected.
    ''' </summary>
    Private Sub btM1_UP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btM1_UP.Click
        If Not IsNothing(selectedButton_) Then
            Dim btn As System.Windows.Forms.Button
            btn = DirectCast(selectedButton_, System.Windows.Forms.Button)
            If Not IsNothing(btn.Tag) Then
                Dim nd As System.Xml.XmlNode
                nd = DirectCast(btn.Tag, System.Xml.XmlNode)

                Dim ndPrnt As System.Xml.XmlNode
                ndPrnt = nd.ParentNode

                ' A node without a parent, such as one already detached, is not moved.
                If Not IsNothing(ndPrnt) Then
                    Dim ndPrev As System.Xml.XmlNode = Nothing
                    ' Children with other names, such as comments or menu nodes, are skipped.
                    ' ndPrev ends as the closest earlier "element". For example, with A, a
                    ' comment, B and C where C is selected, ndPrev is B.
                    For Each n As System.Xml.XmlNode In ndPrnt.ChildNodes
                        If n.Name.ToLower().Equals("element") Then
                            If n Is nd Then
                                Exit For
                            Else
                                ndPrev = n
                            End If
                        End If
                    Next
                    ' When the selected item is the first element, ndPrev stays Nothing and
                    ' nothing moves.
                    If Not IsNothing(ndPrev) Then
                        Dim ndNext As System.Xml.XmlNode
                        ndNext = ndPrev
                        If Not IsNothing(ndNext) Then

                            Dim bNoDraw As Boolean
                            bNoDraw = False

                            ' bNoDraw is set when the element being passed is one that the grid
                            ' does not show, as the message below explains.
                            If Not IsNothing(ndNext.Attributes("replace")) Then
                                If ndNext.Attributes("replace").Value.ToLower().Equals("next") Then
                                    bNoDraw = True
                                End If
                            End If
                            ' A match counts only at a position above 0, and both hook substrings
                            ' must appear in the lower-cased id.
                            If ndNext.Attributes("id").Value.ToLower().IndexOf(STR_ACCESSORY_HOOK_FIND1) > 0 AndAlso _
                               ndNext.Attributes("id").Value.ToLower().IndexOf(STR_ACCESSORY_HOOK_FIND2) > 0 Then
                                bNoDraw = True
                            End If

                            ' The reference is kept because selectedButton_ may change while the
                            ' grid is refilled.
                            Dim savedButton As Object
                            savedButton = selectedButton_

                            ' The xmld node events are detached for the whole remove and
                            ' insert sequence, so their handlers do not see the in-between states.
                            ' That includes the grid refill and ReloadInnerXml. They are attached
                            ' again only after the XML is final.
                            RemoveHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                            RemoveHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                            RemoveHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved
                            ' The node itself is moved, so the tree nodes below it keep tagging
                            ' nodes of the document.

                            ndPrnt.RemoveChild(nd)
                            ' InsertBefore the previous element places the moved node directly
                            ' before it. Other nodes between the two then follow it. In the
                            ' example A, comment, B, C, the result is A, comment, C, B.
                            ndPrnt.InsertBefore(nd, ndNext)

                            ' The grid and the XML text are rebuilt while the node events are
                            ' still detached.
                            FillMenu3x4Data(tvMenu.SelectedNode)
                            ReloadInnerXml()

                            WriteSpecialTrace("Long Operaion: Clone, Delete Old, Insert New", System.Drawing.Color.DarkRed)
                            AddHandler xmld.NodeChanged, AddressOf xmld_NodeChanged
                            AddHandler xmld.NodeInserted, AddressOf xmld_NodeInserted
                            AddHandler xmld.NodeRemoved, AddressOf xmld_NodeRemoved

                            ' The tree is changed after the XML. The matching child tree node is
                            ' found by its Tag, then cloned, removed, and inserted again one index
                            ' earlier. This counts tree positions only, not the skipped XML
                            ' siblings.
                            Dim tvn As System.Windows.Forms.TreeNode
                            tvn = tvMenu.SelectedNode
                            For Each tvd As System.Windows.Forms.TreeNode In tvn.Nodes
                                Dim ndParentFound As System.Xml.XmlNode
                                ndParentFound = DirectCast(tvd.Tag, System.Xml.XmlNode)
                                If Not IsNothing(ndParentFound) Then
                                    If ndParentFound Is nd Then
                                        Dim objTVNode As System.Windows.Forms.TreeNode
                                        Dim nPos As Integer
                                        nPos = tvd.Index 'Must be CurrentIndex - 1

                                        ' The clone is inserted in place of the original node, and
                                        ' its Tag is set again to the same XmlNode so that later
                                        ' lookups by reference still match.
                                        objTVNode = DirectCast(tvd.Clone(), System.Windows.Forms.TreeNode)
                                        objTVNode.Tag = nd

                                        tvd.Remove()
                                        tvn.Nodes.Insert(nPos - 1, objTVNode)
                                        Exit For
                                    End If
                                End If
                            Next

                            ' savedButton is the button that was selected before the refill. Moving up
                            ' selects the button before it, which now shows the moved item.
                            If Not bNoDraw Then
                                SetM1FocusAfterMove(savedButton, True)
                            Else
                                MsgBox("Menu do not display tag in 2 cases:" & vbNewLine & _
                                       "1) if tag contain attribute: replace='next'" & vbNewLine & _
                                       "2) if tag ID contain: '_AccessoryHook' (exmpl.: Entertainment_AccessoryHook1_Id)" & vbNewLine & vbNewLine & _
                                       "Currently - this item move, but not display in current Menu View" & vbNewLine & _
                                       "You will see moving in Tree View on the left pannel", _
                                       MsgBoxStyle.Information, _
                                       "MenuEditor")
                                ' The element that was passed is not drawn on the grid, so the
                                ' button that was selected before is clicked again instead of its
                                ' neighbour.
                                mb_Click(savedButton, Nothing)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub


#End Region


End Class
