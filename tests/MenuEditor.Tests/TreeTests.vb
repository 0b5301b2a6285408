''' <summary>
''' Tests the menu editor's tree by driving the form's own controls and handlers, then checks both
''' the tree and the XmlDocument that Saved returns. Each test opens a form on a new menu from
''' WriteMenu and disposes it in Finally. Edits go through button clicks, context menu item clicks,
''' or private tvMenu handlers called by CallPrivate. The assertions compare what the tree shows
''' with the saved XML, so each edit must reach the file and not only the display.
''' </summary>
Public Class TreeTests

    ''' <summary>Drags a tree node onto another through the tree's drag handlers, as the mouse does.</summary>
    Private Sub Drop(ByVal f As MenuEditorForm, ByVal dragged As TreeNode, ByVal target As TreeNode)
        ' DragEventArgs carries screen coordinates, so a point two pixels inside the target node's
        ' client bounds is converted before use.
        Dim p As Drawing.Point = f.tvMenu.PointToScreen(New Drawing.Point(target.Bounds.X + 2, target.Bounds.Y + 2))
        ' The dragged TreeNode is the drag data; key state is 0, Move is the allowed effect and
        ' Effect starts as None.
        Dim e As New DragEventArgs(New DataObject(dragged), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.None)
        ' The same event object goes to all three handlers in the order a real drag raises them,
        ' so any Effect set by Enter or Over is still there at DragDrop.
        CallPrivate(f, "tvMenu_DragEnter", f.tvMenu, e)
        CallPrivate(f, "tvMenu_DragOver", f.tvMenu, e)
        CallPrivate(f, "tvMenu_DragDrop", f.tvMenu, e)
    End Sub

    <Fact>
    Public Sub DragMenuOntoChildlessElementMakesItItsSubMenu()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            ' El_C has no child nodes, so SubB, carrying El_B1, should become its first child.
            Drop(f, FindNode(f.tvMenu.Nodes, "SubB"), FindNode(f.tvMenu.Nodes, "El_C"))
            Assert.Equal("SubB", FindNode(f.tvMenu.Nodes, "El_C").Nodes(0).Text)
            Dim d As XmlDocument = Saved(f)
            Assert.NotNull(d.SelectSingleNode("//element[@id='El_C']/menu[@id='SubB']/element[@id='El_B1']"))
            ' El_B must be left without a menu, so the drag moves SubB rather than copying it.
            Assert.Null(d.SelectSingleNode("//element[@id='El_B']/menu"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteBelowAMovedElementReachesTheFile()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "El_B")
            ' One move up makes El_B the first element of the top menu.
            f.btnEl_UP.PerformClick()
            ' Deleting El_B1 after the move removes only that element, and its sibling El_B2 must
            ' stay.
            SelectNode(f, "El_B1")
            f.DeleteToolStripMenuItem.PerformClick()
            Dim d As XmlDocument = Saved(f)
            Assert.Equal("El_B", d.SelectSingleNode("/mml/menu/element").Attributes("id").Value)
            Assert.Null(d.SelectSingleNode("//element[@id='El_B1']"))
            Assert.NotNull(d.SelectSingleNode("//element[@id='El_B2']"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DragAcrossMenusSavesTheOrderTheTreeShows()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            ' Dropping El_B1 on El_D2 puts it just before El_D2 in SubD, giving El_D1, El_B1,
            ' El_D2.
            Drop(f, FindNode(f.tvMenu.Nodes, "El_B1"), FindNode(f.tvMenu.Nodes, "El_D2"))
            Dim shown As String() = (From n As TreeNode In FindNode(f.tvMenu.Nodes, "SubD").Nodes Select n.Text).ToArray()
            Assert.Equal({"El_D1", "El_B1", "El_D2"}, shown)
            ' The saved ids are checked against the tree's order, so the tree and the file must
            ' agree.
            Assert.Equal(shown, SavedIds(f, "SubD"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteChildsEmptiesTheNode()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim subMenu As TreeNode = SelectNode(f, "SubB")
            ' The SubB node stays in the tree, but its children are removed from both the tree and
            ' the file.
            f.DeleteChildToolStripMenuItem.PerformClick()
            Assert.Equal(0, subMenu.Nodes.Count)
            Assert.Null(Saved(f).SelectSingleNode("//menu[@id='SubB']/element"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CreateSubMenuOffersEachLayout()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim items As ToolStripMenuItem() = {f.DesktopTopMenuGFX2ToolStripMenuItem, f.DesktopFullScreenToolStripMenuItem,
                f.DesktopSmallToolStripMenuItem, f.DesktopMediumToolStripMenuItem, f.DesktopLargeToolStripMenuItem, f.TabMenuToolStripMenuItem,
                f.SingleRowToolStripMenuItem, f.TwoRowToolStripMenuItem, f.TwoRowLargeToolStripMenuItem, f.TwoRowHighlightToolStripMenuItem}
            For Each item As ToolStripMenuItem In items
                ' Each pass starts from El_C with no children, because the previous pass deleted
                ' the submenu it created; this keeps the count of 1 true on every pass.
                Dim element As TreeNode = SelectNode(f, "El_C")
                item.PerformClick()
                Assert.Equal(1, element.Nodes.Count)
                ' The new menu's layout attribute must match the text of the item that was
                ' clicked.
                Assert.Equal(item.Text, Saved(f).SelectSingleNode("//element[@id='El_C']/menu/@layout").Value)
                ' DeleteChild acts on the selected node, so El_C is selected again first.
                f.tvMenu.SelectedNode = element
                f.DeleteChildToolStripMenuItem.PerformClick()
            Next
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CreateElementNewAddsAnElementToTheMenu()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim subMenu As TreeNode = SelectNode(f, "SubB")
            f.NewToolStripMenuItem.PerformClick()
            ' SubB starts with two elements, so the new element is the third, at index 2.
            Assert.Equal(3, subMenu.Nodes.Count)
            Dim id As String = subMenu.Nodes(2).Text
            Assert.NotNull(Saved(f).SelectSingleNode("//menu[@id='SubB']/element[@id='" & id & "']/label[@type='name']"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LabelEditRenamesTheElement()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim node As TreeNode = SelectNode(f, "El_A")
            ' The handler is raised directly with "First" as the new label; both the id textbox
            ' and the saved id attribute must follow it.
            CallPrivate(f, "tvMenu_AfterLabelEdit", f.tvMenu, New NodeLabelEditEventArgs(node, "First"))
            Assert.Equal("First", f.tbEL_Id.Text)
            Assert.Equal("First", Saved(f).SelectSingleNode("/mml/menu/element").Attributes("id").Value)
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
