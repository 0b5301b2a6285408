Public Class StartTests

    <Fact>
    Public Sub OpenedMenuFileShowsItsMenusAndElementsInTheTree()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim root As TreeNode = f.tvMenu.Nodes(0)
            Assert.Equal("MainMenu", root.Text)
            Assert.Equal({"El_A", "El_B", "El_C", "El_D"}, (From n As TreeNode In root.Nodes Select n.Text).ToArray())
            Assert.Equal("SubB", root.Nodes(1).Nodes(0).Text)
            Assert.Equal(2, root.Nodes(1).Nodes(0).Nodes.Count)
            Assert.Contains("Load File:", f.rtbXMLLoaderLog.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InfoAboutShowsTheAboutBox()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            f.InfoToolStripMenuItem.PerformClick()
            Assert.Contains("About MenuEditor", Messages)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ElementWithIdMenuIsShownOnce()
        Dim f As MenuEditorForm = OpenForm(WriteMenu("<mml><menu id=""M""><element id=""E""><menu id=""S"" layout=""SingleRow""><element id=""menu"" /></menu></element></menu></mml>"))
        Try
            Assert.Equal(1, FindNode(f.tvMenu.Nodes, "S").Nodes.Count)
        Finally
            f.Close()
        End Try
    End Sub

End Class
