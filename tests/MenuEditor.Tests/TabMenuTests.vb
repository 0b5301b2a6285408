''' <summary>
''' Exercises the tab-menu page, which a TabMenu layout opens at tab index 2, where each element of
''' the menu is one tab in tcMenu. The tests check that inserting, adding, moving and deleting tabs
''' keeps the saved XML, the tree and the tabs in step. They also check how the page shows a tab's
''' name and icon fields.
''' </summary>
Public Class TabMenuTests

    <Fact>
    Public Sub InsertAndAddPutNewElementsInTheXmlTheTreeAndTheTabs()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim subMenu As TreeNode = SelectNode(f, "SubB")
            Assert.Equal(2, f.tabViever.SelectedIndex)
            ' Insert goes before the current tab, El_B1, giving TabID_1. Add then appends TabID_2.
            f.btnM2_Insert.PerformClick()
            f.btnM2_Add.PerformClick()
            Dim ids As String() = SavedIds(f, "SubB")
            Assert.Equal({"TabID_1", "El_B1", "El_B2", "TabID_2"}, ids)
            Assert.Equal(ids, (From n As TreeNode In subMenu.Nodes Select n.Text).ToArray())
            ' There is one tab for each element, so four after the two additions.
            Assert.Equal(4, f.tcMenu.TabCount)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TabWithoutNameLabelShowsNoName()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "SubB")
            Assert.Equal("One", f.tbMN2_LbName_Text.Text)
            ' El_B2 has no name label, so the name box is emptied rather than keeping "One".
            f.tcMenu.SelectedIndex = 1
            Assert.Equal("", f.tbMN2_LbName_Text.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UnselectedIconWithoutSourceDisablesItsBrowse()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "SubB")
            ' El_B2's unselected icon has no source attribute, so its file box and browse button
            ' are disabled.
            f.tcMenu.SelectedIndex = 1
            Assert.False(f.tbMN2_IcUnSel_File.Enabled)
            Assert.False(f.btnMN2_UnSel_Browse.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TabOperationsEditAndNavigate()
        Dim f As MenuEditorForm = OpenForm(WriteMenu(NestedMenu("Tabs", "TabMenu")))
        Try
            SelectNode(f, "Tabs")
            Assert.Equal("T1", f.tbMenu2_ElementId.Text)
            Assert.Equal("One", f.tbMN2_LbName_Text.Text)
            ' Enter on T1 selects its Inner menu, and the list page's Back returns to Tabs.
            f.btnMN2_Enter.PerformClick()
            Assert.Equal("Inner", f.tvMenu.SelectedNode.Text)
            f.btnMN3_Back.PerformClick()
            f.tcMenu.SelectedIndex = 1
            f.btnMenu2_GoToElement.PerformClick()
            Assert.Equal("T2", f.tvMenu.SelectedNode.Text)
            SelectNode(f, "Tabs")
            f.tcMenu.SelectedIndex = 1
            ' Up on tab 1 moves T2 before T1.
            f.btM2_UP.PerformClick()
            Assert.Equal({"T2", "T1"}, SavedIds(f, "Tabs"))
            ' After the move, T1 is at index 1 and holds Inner, which DelChilds removes.
            f.tcMenu.SelectedIndex = 1
            f.btnM2_DelChilds.PerformClick()
            Assert.Null(Saved(f).SelectSingleNode("//menu[@id='Inner']"))
            ' Del removes the current tab, leaving one element.
            f.btnM2_Del.PerformClick()
            Assert.Equal(1, Saved(f).SelectNodes("//menu[@id='Tabs']/element").Count)
            f.btnM2_DelAll.PerformClick()
            Assert.Equal(0, Saved(f).SelectNodes("//menu[@id='Tabs']/element").Count)
            f.btnM2_DelCurMenu.PerformClick()
            Assert.Null(Saved(f).SelectSingleNode("//menu[@id='Tabs']"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RightClickOnAnEmptyTabStripShowsNothing()
        Dim f As MenuEditorForm = OpenForm(WriteMenu("<mml><menu id=""M""><element id=""E""><menu id=""T"" layout=""TabMenu"" /></element></menu></mml>"))
        Try
            SelectNode(f, "T")
            ' A right click on a tab strip with no tabs leaves no context menu on it.
            CallPrivate(f, "tcMenu_MouseDown", f.tcMenu, New MouseEventArgs(MouseButtons.Right, 1, 20, 10, 0))
            Assert.Null(f.tcMenu.ContextMenuStrip)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteOfTheMiddleTabShowsTheNextTab()
        Dim f As MenuEditorForm = OpenForm(WriteMenu("<mml><menu id=""M""><element id=""E""><menu id=""T"" layout=""TabMenu"">" &
            "<element id=""T1"" /><element id=""T2"" /><element id=""T3"" /></menu></element></menu></mml>"))
        Try
            SelectNode(f, "T")
            ' Deleting the middle tab shows the following tab, T3, not the preceding one.
            f.tcMenu.SelectedIndex = 1
            f.btnM2_Del.PerformClick()
            Assert.Equal({"T1", "T3"}, SavedIds(f, "T"))
            Assert.Equal("T3", f.tbMenu2_ElementId.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
