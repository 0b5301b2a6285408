''' <summary>
''' Exercises the list-menu page, which a menu with a SingleRow or TwoRow layout opens at tab index
''' 3. The tests check that the saved XML, the tree nodes and the list rows stay in the same order
''' after edits. Dialogs are answered through Answer.
''' </summary>
Public Class ListMenuTests

    <Fact>
    Public Sub InsertPutsANewRowBeforeTheSelectedOne()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim subMenu As TreeNode = SelectNode(f, "SubD")
            Assert.Equal(3, f.tabViever.SelectedIndex)
            ' Row 1 is El_D2, so Insert places the new element, with its generated id ItemID_1,
            ' between El_D1 and El_D2.
            f.lvItems.Items(1).Selected = True
            f.btnM3_Insert.PerformClick()
            Dim ids As String() = SavedIds(f, "SubD")
            Assert.Equal({"El_D1", "ItemID_1", "El_D2"}, ids)
            ' The tree under SubD must follow the same order as the saved XML.
            Assert.Equal(ids, (From n As TreeNode In subMenu.Nodes Select n.Text).ToArray())
            Assert.Equal(3, f.lvItems.Items.Count)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AddGivesTheNewRowALeftIcon()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "SubD")
            ' Add appends the element, and the assert requires exactly one icon on it, in the left
            ' position.
            f.btnM3_Add.PerformClick()
            Dim added As XmlNode = Saved(f).SelectSingleNode("//menu[@id='SubD']/element[@id='ItemID_1']")
            Assert.Equal({"left"}, (From i As XmlNode In added.SelectNodes("icon") Select i.Attributes("pos").Value).ToArray())
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub BrowseForANewShortcutIconFillsTheShortcut()
        Dim file As String = WriteMenu()
        ' An empty file is enough here, because only its name is checked afterwards.
        System.IO.File.WriteAllText(Path.Combine(Path.GetDirectoryName(file), "pic.png"), "")
        Dim f As MenuEditorForm = OpenForm(file)
        Try
            SelectNode(f, "SubD")
            f.lvItems.Items(1).Selected = True
            ' A shortcut icon is first added to El_D2, the selected row, and the browse then fills
            ' it.
            f.btnADD_M3_IC_Shortcut.PerformClick()
            Answer = ChooseFile(Path.Combine(Path.GetDirectoryName(file), "pic.png"))
            f.btnMN3_Shortcut_Browse.PerformClick()
            ' The chosen file already lies in the menu's folder, so only its bare name is written.
            Assert.Equal("pic.png", f.tbMN3_IcShortcut_File.Text)
            Assert.Equal("pic.png", Saved(f).SelectSingleNode("//element[@id='El_D2']/icon[@pos='shortcut']").InnerText)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ListKeysAndOperationsEditAndNavigate()
        Dim f As MenuEditorForm = OpenForm(WriteMenu(NestedMenu("List", "TwoRow")))
        Try
            SelectNode(f, "List")
            ' Selecting a row fills the element-id box with that row's id.
            f.lvItems.Items(0).Selected = True
            Assert.Equal("T1", f.tbMenu3_ElementId.Text)
            ' Enter on a row whose element holds a sub menu selects that sub menu in the tree, and
            ' Back returns to the parent menu.
            CallPrivate(f.lvItems, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal("Inner", f.tvMenu.SelectedNode.Text)
            CallPrivate(f.lvItems, "OnKeyDown", New KeyEventArgs(Keys.Back))
            Assert.Equal("List", f.tvMenu.SelectedNode.Text)
            f.cmbMenu3_Layout.SelectedItem = "SingleRow"
            Assert.Equal("SingleRow", Saved(f).SelectSingleNode("//menu[@id='List']/@layout").Value)
            f.lvItems.Items(1).Selected = True
            f.btnMenu3_GoToElement.PerformClick()
            Assert.Equal("T2", f.tvMenu.SelectedNode.Text)
            SelectNode(f, "List")
            f.lvItems.Items(0).Selected = True
            ' Down swaps row 0 with row 1, giving T2, T1.
            f.btM3_Down.PerformClick()
            Assert.Equal({"T2", "T1"}, SavedIds(f, "List"))
            ' After the move, row 1 is T1, which holds Inner. DelChilds removes Inner but keeps
            ' T1.
            f.lvItems.Items(1).Selected = True
            f.btnM3_DelChilds.PerformClick()
            Assert.Null(Saved(f).SelectSingleNode("//menu[@id='Inner']"))
            f.lvItems.Items(0).Selected = True
            ' Delete on row 0 removes T2, leaving one element.
            CallPrivate(f.lvItems, "OnKeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Equal(1, Saved(f).SelectNodes("//menu[@id='List']/element").Count)
            f.btnM3_DelAll.PerformClick()
            Assert.Equal(0, Saved(f).SelectNodes("//menu[@id='List']/element").Count)
            ' DelCurMenu removes the menu element itself, not only its rows.
            f.btnM3_DelCurMenu.PerformClick()
            Assert.Null(Saved(f).SelectSingleNode("//menu[@id='List']"))
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
