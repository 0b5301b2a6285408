Public Class TreeTests

    ''' <summary>Drags a tree node onto another through the tree's drag handlers, as the mouse does.</summary>
    Private Sub Drop(ByVal f As MenuEditorForm, ByVal dragged As TreeNode, ByVal target As TreeNode)
        Dim p As Drawing.Point = f.tvMenu.PointToScreen(New Drawing.Point(target.Bounds.X + 2, target.Bounds.Y + 2))
        Dim e As New DragEventArgs(New DataObject(dragged), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.None)
        CallPrivate(f, "tvMenu_DragEnter", f.tvMenu, e)
        CallPrivate(f, "tvMenu_DragOver", f.tvMenu, e)
        CallPrivate(f, "tvMenu_DragDrop", f.tvMenu, e)
    End Sub

    <Fact>
    Public Sub DragMenuOntoChildlessElementMakesItItsSubMenu()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Drop(f, FindNode(f.tvMenu.Nodes, "SubB"), FindNode(f.tvMenu.Nodes, "El_C"))
            Assert.Equal("SubB", FindNode(f.tvMenu.Nodes, "El_C").Nodes(0).Text)
            Dim d As XmlDocument = Saved(f)
            Assert.NotNull(d.SelectSingleNode("//element[@id='El_C']/menu[@id='SubB']/element[@id='El_B1']"))
            Assert.Null(d.SelectSingleNode("//element[@id='El_B']/menu"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteBelowAMovedElementReachesTheFile()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "El_B")
            f.btnEl_UP.PerformClick()
            SelectNode(f, "El_B1")
            f.DeleteToolStripMenuItem.PerformClick()
            Dim d As XmlDocument = Saved(f)
            Assert.Equal("El_B", d.SelectSingleNode("/mml/menu/element").Attributes("id").Value)
            Assert.Null(d.SelectSingleNode("//element[@id='El_B1']"))
            Assert.NotNull(d.SelectSingleNode("//element[@id='El_B2']"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DragAcrossMenusSavesTheOrderTheTreeShows()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Drop(f, FindNode(f.tvMenu.Nodes, "El_B1"), FindNode(f.tvMenu.Nodes, "El_D2"))
            Dim shown As String() = (From n As TreeNode In FindNode(f.tvMenu.Nodes, "SubD").Nodes Select n.Text).ToArray()
            Assert.Equal({"El_D1", "El_B1", "El_D2"}, shown)
            Assert.Equal(shown, (From n As XmlNode In Saved(f).SelectNodes("//menu[@id='SubD']/element") Select n.Attributes("id").Value).ToArray())
        Finally
            f.Close()
        End Try
    End Sub

End Class
