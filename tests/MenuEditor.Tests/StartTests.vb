''' <summary>
''' Covers loading, showing and saving menu files. The tests check the tree built from the XML, the
''' loader log, the about box, opening a good file and a broken one, Save and Save To, applying
''' hand-edited inner XML, and the custom-menu link. Message boxes are closed by the shared timer,
''' which records their captions in Messages.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub OpenedMenuFileShowsItsMenusAndElementsInTheTree()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim root As TreeNode = f.tvMenu.Nodes(0)
            Assert.Equal("MainMenu", root.Text)
            ' The root's children mirror MainMenu's elements, and each element that holds a menu
            ' gets that menu as its child node.
            Assert.Equal({"El_A", "El_B", "El_C", "El_D"}, (From n As TreeNode In root.Nodes Select n.Text).ToArray())
            Assert.Equal("SubB", root.Nodes(1).Nodes(0).Text)
            Assert.Equal(2, root.Nodes(1).Nodes(0).Nodes.Count)
            Assert.Contains("Load File:", f.rtbXMLLoaderLog.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub InfoAboutShowsTheAboutBox()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            f.InfoToolStripMenuItem.PerformClick()
            ' The timer closes the about box and records its caption in Messages.
            Assert.Contains("About MenuEditor", Messages)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ElementWithIdMenuIsShownOnce()
        ' An element whose id is "menu" must appear only once under S.
        Dim f As MenuEditorForm = OpenForm(WriteMenu("<mml><menu id=""M""><element id=""E""><menu id=""S"" layout=""SingleRow""><element id=""menu"" /></menu></element></menu></mml>"))
        Try
            Assert.Equal(1, FindNode(f.tvMenu.Nodes, "S").Nodes.Count)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub OpenShowsTheChosenFile()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim other As String = WriteMenu("<mml><menu id=""Other""><element id=""O1"" /></menu></mml>")
            Answer = ChooseFile(other)
            f.OpenToolStripMenuItem.PerformClick()
            Assert.Equal(other, f.tbFilePath.Text)
            Assert.Equal("Other", f.tvMenu.Nodes(0).Text)
            Assert.Contains("Load File: " & other, f.rtbXMLLoaderLog.Text)
            ' This file has an unclosed menu, so loading fails: the tree is emptied and Save is
            ' disabled.
            Answer = ChooseFile(WriteMenu("<mml><menu id=""Broken"">"))
            f.OpenToolStripMenuItem.PerformClick()
            Assert.Empty(f.tvMenu.Nodes)
            Assert.False(f.SaveToolStripMenuItem.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SaveAndSaveToWriteTheEditedDocument()
        Dim file As String = WriteMenu()
        Dim f As MenuEditorForm = OpenForm(file)
        Try
            ' The label-edit handler is called directly with the text "Renamed", which renames
            ' El_A's id in the document.
            CallPrivate(f, "tvMenu_AfterLabelEdit", f.tvMenu, New NodeLabelEditEventArgs(FindNode(f.tvMenu.Nodes, "El_A"), "Renamed"))
            f.SaveToolStripMenuItem.PerformClick()
            Assert.Contains("id=""Renamed""", System.IO.File.ReadAllText(file))
            Dim copy As String = Path.Combine(Path.GetDirectoryName(file), "copy.ml")
            Answer = ChooseFile(copy)
            ' Save To writes to the file chosen in the dialog and leaves the open file as it was
            ' saved.
            f.SaveToToolStripMenuItem.PerformClick()
            Assert.Contains("id=""Renamed""", System.IO.File.ReadAllText(copy))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AppliedInnerXmlRebuildsTheNodeAndEditsAreLogged()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim subMenu As TreeNode = SelectNode(f, "SubB")
            f.tbInnerXml.Text = "<element id=""X1""><label type=""name""><text>x</text></label></element>"
            ' Applying the inner XML replaces SubB's elements, and the tree is rebuilt from them.
            f.btnSaveInnerXml.PerformClick()
            Assert.Equal({"X1"}, (From n As TreeNode In subMenu.Nodes Select n.Text).ToArray())
            Assert.NotNull(Saved(f).SelectSingleNode("//menu[@id='SubB']/element[@id='X1']"))
            ' Unclosed XML is rejected, so both the tree and the document keep X1.
            f.tbInnerXml.Text = "<element id=""X2"">"
            f.btnSaveInnerXml.PerformClick()
            Assert.Equal({"X1"}, (From n As TreeNode In subMenu.Nodes Select n.Text).ToArray())
            Assert.NotNull(Saved(f).SelectSingleNode("//menu[@id='SubB']/element[@id='X1']"))
            SelectNode(f, "El_C")
            ' Deleting a node writes a Remove action to the log.
            f.DeleteToolStripMenuItem.PerformClick()
            Assert.Contains("Action: Remove", f.rtbXMLLoaderLog.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CustomMenuLinkHandsItsUrlToTheOpener()
        ' The search walks up from the test output folder to the first folder that holds
        ' stubs/xdg-open.
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(root, "stubs", "xdg-open"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Dim log As String = Path.GetTempFileName()
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        ' The stubs folder is put first on PATH so that the stub opener runs, and it is expected
        ' to write the URL into the file named by XDG_OPEN_LOG.
        Environment.SetEnvironmentVariable("PATH", Path.Combine(root, "stubs") & Path.PathSeparator & oldPath)
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", log)
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            CallPrivate(f, "lnkCustMenu_LinkClicked", f.lnkCustMenu, Nothing)
            ' The opener runs in another process, so the log is polled for up to ten seconds.
            Dim until As Date = Now.AddSeconds(10)
            While File.ReadAllText(log) = "" AndAlso Now < until
                Threading.Thread.Sleep(100)
            End While
            Assert.Equal("http://menus.example/content/content.php?content.5", File.ReadAllText(log).Trim())
        Finally
            ' PATH and the log variable are restored in Finally so that later tests see the
            ' original environment.
            Environment.SetEnvironmentVariable("PATH", oldPath)
            Environment.SetEnvironmentVariable("XDG_OPEN_LOG", Nothing)
            f.Dispose()
        End Try
    End Sub

End Class
