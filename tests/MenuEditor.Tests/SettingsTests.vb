''' <summary>
''' Covers File menu actions that create new menu files, the Special dialog that adds a hook
''' element, and the id pickers filled with ids from the settings. A test sets Answer before the
''' click that opens a dialog, and the shared timer hands the dialog to it. The new file or element
''' is then checked in the tree and in the saved XML.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub NewBlankSavesTheBlankMenuUnderTheChosenNameAndOpensIt()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim target As String = Path.Combine(Path.GetDirectoryName(f.tbFilePath.Text), "new.ml")
            ' The save dialog is answered with new.ml in the same folder as the open menu.
            Answer = ChooseFile(target)
            f.NewblankToolStripMenuItem.PerformClick()
            Assert.True(File.Exists(target))
            Assert.Equal(target, f.tbFilePath.Text)
            ' A blank menu has the root MainMenu and no elements.
            Assert.Equal("MainMenu", f.tvMenu.Nodes(0).Text)
            Assert.Equal(0, f.tvMenu.Nodes(0).Nodes.Count)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TemplateEntryUnderCreateSavesTheTemplateAndOpensIt()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            ' ItemClicked is raised for the File item before Single looks for exactly one Standard
            ' entry under Create.
            CallPrivate(f.MenuStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(f.FileToolStripMenuItem))
            Dim entry As ToolStripItem = f.CreateToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Standard")
            Dim target As String = Path.Combine(Path.GetDirectoryName(f.tbFilePath.Text), "fromtemplate.ml")
            Answer = ChooseFile(target)
            entry.PerformClick()
            Assert.Equal(target, f.tbFilePath.Text)
            ' The tree now shows the template's root elements, so the form has reopened on the
            ' saved copy.
            Assert.Equal({"Messaging", "Settings"}, (From n As TreeNode In f.tvMenu.Nodes(0).Nodes Select n.Text).ToArray())
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SpecialAddsTheChosenHookAsAHookElement()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim subMenu As TreeNode = FindNode(f.tvMenu.Nodes, "SubB")
            ' The hook is added to the menu selected in the tree, so SubB is selected first.
            f.tvMenu.SelectedNode = subMenu
            ' The dialog is answered by choosing row 1 of its hook list and pressing OK.
            Answer = Sub(dlg As Form)
                         Dim list As ListView = CType(dlg, dlgAccessoryHooks).lvAccessoryHooks
                         list.Items(1).Selected = True
                         CType(dlg, dlgAccessoryHooks).OK_Button.PerformClick()
                     End Sub
            f.SpecialToolStripMenuItem.PerformClick()
            ' The hook is appended as the last node of the menu.
            Dim hook As TreeNode = subMenu.Nodes(subMenu.Nodes.Count - 1)
            Assert.Equal("Radio_AccessoryHook_Id", hook.Text)
            Assert.Equal(6, hook.ImageIndex)
            Dim x As XmlNode = Saved(f).SelectSingleNode("//menu[@id='SubB']/element[@id='Radio_AccessoryHook_Id']")
            Assert.Equal("internal", x.SelectSingleNode("link/@type").Value)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub IdPickersListTheSettingsIds()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            ' Each picker is checked for one id it is expected to list. tbMenu3_ElementId is a
            ' combo box despite its prefix.
            Assert.Contains("TXT_MESSAGING", f.cmbEL_LbName_TextID.Items.Cast(Of String))
            Assert.Contains("TXT_HELP_CAMERA", f.cmbMN3_LbHelp_TextID.Items.Cast(Of String))
            Assert.Contains("TXT_UNAVAILABLE_LOCKED", f.cmbEL_LbUnav_TextID.Items.Cast(Of String))
            Assert.Contains("ICON_LEFT_CALL", f.cmbMN3_IcLeft_SourceId.Items.Cast(Of String))
            Assert.Contains("ICON_RIGHT_NEW", f.cmbEL_IcRight_SourceId.Items.Cast(Of String))
            Assert.Contains("ICON_CAMERA_SEL", f.cmbMN1_IcSel_SourceId.Items.Cast(Of String))
            Assert.Contains("ICON_SHORTCUT_CAMERA", f.cmbMN1_IcShortcut_SourceId.Items.Cast(Of String))
            Assert.Contains("ICON_SETTINGS_UNSEL", f.cmbMN2_IcUnSel_SourceId.Items.Cast(Of String))
            Assert.Contains("Camera", f.tbMenu3_ElementId.Items.Cast(Of String))
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
