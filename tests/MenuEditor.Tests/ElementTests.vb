''' <summary>
''' Drives MenuEditorForm through its element-panel buttons and edit boxes, with a fresh form for
''' each test, and checks both the tree view and the XML document that Saved returns. Each test
''' opens a form on the menu from WriteMenu(), selects a node by its text, acts as a user would, and
''' then queries the saved document with XPath. Typed text is followed by a call to the box's
''' OnValidating before its value is checked. The Finally blocks dispose the form even when an
''' assertion fails.
''' </summary>
Public Class ElementTests

    <Fact>
    Public Sub DeleteKeepsTheNextElementsTextIdAndInternalIcon()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "El_C")
            ' Deleting El_C must move the selection to the next sibling, El_D. El_D's label textid
            ' and selected icon must stay as they were.
            f.btnEl_Del.PerformClick()
            Assert.Equal("El_D", f.tvMenu.SelectedNode.Text)
            Dim d As XmlDocument = Saved(f)
            Assert.Null(d.SelectSingleNode("//element[@id='El_C']"))
            Assert.Equal("TXT_D", d.SelectSingleNode("//element[@id='El_D']/label/@textid").Value)
            Assert.Equal("IC_D_SEL", d.SelectSingleNode("//element[@id='El_D']/icon").InnerText)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub IdChangeRenamesTheElementAndItsTreeNode()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim node As TreeNode = SelectNode(f, "El_A")
            ' Setting SelectedItem alone, with no validation call, is enough for the new id to
            ' reach both the tree node and the document.
            f.tbEL_Id.SelectedItem = "Camera"
            Assert.Equal("Camera", node.Text)
            Assert.NotNull(Saved(f).SelectSingleNode("//element[@id='Camera']"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ReplaceNextIsAddedAndRemoved()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "El_C")
            ' The add button writes replace="next". The delete button must remove the attribute
            ' entirely, so the XPath finds nothing.
            f.btnAdd_EL_Replace.PerformClick()
            Assert.Equal("next", Saved(f).SelectSingleNode("//element[@id='El_C']/@replace").Value)
            f.btnDEL_EL_Replace.PerformClick()
            Assert.Null(Saved(f).SelectSingleNode("//element[@id='El_C']/@replace"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LabelsAreAddedWithTextAndDeleted()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "El_C")
            f.btnADD_EL_LAB_HLPT.PerformClick()
            ' Unchecking the internal-text box makes the label carry literal text, which the
            ' assertion reads from a text child.
            f.cbEL_LbHelpText_InternalText.Checked = False
            f.tbEL_LbHelp_Text.Text = "Help me"
            ' This call runs the box's validation handling, which is where the test expects the
            ' typed text to be written into the document.
            CallPrivate(f.tbEL_LbHelp_Text, "OnValidating", New System.ComponentModel.CancelEventArgs())
            Assert.Equal("Help me", Saved(f).SelectSingleNode("//element[@id='El_C']/label[@type='helptext']/text").InnerText)
            f.btnDEL_EL_LAB_HLPT.PerformClick()
            Assert.Null(Saved(f).SelectSingleNode("//element[@id='El_C']/label[@type='helptext']"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub JavaLinkGetsItsThreeSuiteFieldsInOrder()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "El_C")
            f.btnADD_EL_LNK.PerformClick()
            f.cbEL_LinkType.SelectedItem = "java"
            ' Each box gets its own control name as its text, so the value assertion can tell the
            ' three fields apart.
            For Each box As TextBox In {f.tbJavaSuiteName, f.tbJavaSuiteVendor, f.tbJavaSuitePoint}
                box.Text = box.Name
                CallPrivate(box, "OnValidating", New System.ComponentModel.CancelEventArgs())
            Next
            Dim link As XmlNode = Saved(f).SelectSingleNode("//element[@id='El_C']/link")
            ' Attribute order is checked too: type comes first, then suite name, vendor and point,
            ' in the same order the boxes were filled.
            Assert.Equal({"type", "javasuitename", "javasuitevendor", "javasuitepoint"}, (From a As XmlAttribute In link.Attributes Select a.Name).ToArray())
            Assert.Equal({"java", "tbJavaSuiteName", "tbJavaSuiteVendor", "tbJavaSuitePoint"}, (From a As XmlAttribute In link.Attributes Select a.Value).ToArray())
            f.btnDEL_EL_LNK.PerformClick()
            Assert.Null(Saved(f).SelectSingleNode("//element[@id='El_C']/link"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DownDeleteChildsAndBackToParent()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim node As TreeNode = SelectNode(f, "El_B")
            ' Moving El_B down swaps it with El_C, so MainMenu reads El_A, El_C, El_B, El_D. El_B
            ' stays selected for the next two clicks.
            f.btnEl_Down.PerformClick()
            Assert.Equal({"El_A", "El_C", "El_B", "El_D"}, SavedIds(f, "MainMenu"))
            f.btnEl_DelChilds.PerformClick()
            Assert.Null(Saved(f).SelectSingleNode("//element[@id='El_B']/menu"))
            ' After El_B's child menu is removed, going back to the parent lands on the enclosing
            ' menu node, MainMenu.
            f.btnBackToParent.PerformClick()
            Assert.Equal("MainMenu", f.tvMenu.SelectedNode.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub IconIsAddedSwitchedToInternalGivenAnIdAndDeleted()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "El_C")
            ' A new left icon starts with source="file". Checking the internal box switches it to
            ' internal, and the chosen id becomes the icon's text.
            f.btnADD_EL_IC_LEFT.PerformClick()
            Assert.Equal("file", Saved(f).SelectSingleNode("//element[@id='El_C']/icon[@pos='left']/@source").Value)
            f.cbEL_IcLeft_Internal.Checked = True
            f.cmbEL_IcLeft_SourceId.SelectedItem = "ICON_LEFT_CALL"
            Dim icon As XmlNode = Saved(f).SelectSingleNode("//element[@id='El_C']/icon[@pos='left']")
            Assert.Equal("internal", icon.Attributes("source").Value)
            Assert.Equal("ICON_LEFT_CALL", icon.InnerText)
            f.btnDEL_EL_IC_LEFT.PerformClick()
            Assert.Null(Saved(f).SelectSingleNode("//element[@id='El_C']/icon[@pos='left']"))
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
