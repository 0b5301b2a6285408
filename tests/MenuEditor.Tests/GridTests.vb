''' <summary>
''' Exercises the viewer that MenuEditorForm shows for menus with a grid, tab or row layout, where
''' the buttons mb1, mb2 and so on stand for the menu's elements in order. Tests click a button to
''' make its element current, edit that element or the menu through the viewer's controls, and then
''' check the tree and the XML from Saved. The right-click test raises OnMouseDown on a button, a
''' tab or a list row. A cmsBtnMenu item then adds a sub-menu of the chosen layout under the element
''' that was hit.
''' </summary>
Public Class GridTests

    ''' <summary>
    ''' Grid holds three elements. Only G1 has icons and a child menu, Inner, which the enter, back
    ''' and delete-children steps rely on.
    ''' </summary>
    Private Const GridMenu As String =
        "<mml><menu id=""M""><element id=""E""><menu id=""Grid"" layout=""DesktopMedium"">" &
        "<element id=""G1""><label type=""name""><text>One</text></label>" &
        "<icon pos=""selected"" source=""internal"">S1</icon><icon pos=""unselected"" source=""internal"">U1</icon>" &
        "<menu id=""Inner"" layout=""SingleRow""><element id=""I1"" /></menu></element>" &
        "<element id=""G2""><label type=""name""><text>Two</text></label></element>" &
        "<element id=""G3""><label type=""name""><text>Three</text></label></element>" &
        "</menu></element></menu></mml>"

    <Fact>
    Public Sub ClickedButtonIsEditedAndEnterBackAndGoToNavigate()
        Dim f As MenuEditorForm = OpenForm(WriteMenu(GridMenu))
        Try
            SelectNode(f, "Grid")
            ' Selecting a grid-layout menu switches the viewer tab to index 1. Going to an element
            ' later returns it to 0.
            Assert.Equal(1, f.tabViever.SelectedIndex)
            f.mb1.PerformClick()
            Assert.Equal("G1", f.tbMenu1_ElementId.Text)
            Assert.Equal("One", f.tbMN1_LbName_Text.Text)
            Assert.Equal("S1", f.cmbMN1_IcSel_SourceId.Text)
            f.tbMN1_LbName_Text.Text = "Uno"
            CallPrivate(f.tbMN1_LbName_Text, "OnValidating", New System.ComponentModel.CancelEventArgs())
            Assert.Equal("Uno", Saved(f).SelectSingleNode("//element[@id='G1']/label/text").InnerText)
            ' Entering G1 follows its child menu Inner, and back returns to Grid.
            f.btnMN1_Enter.PerformClick()
            Assert.Equal("Inner", f.tvMenu.SelectedNode.Text)
            f.btnMN3_Back.PerformClick()
            Assert.Equal("Grid", f.tvMenu.SelectedNode.Text)
            f.mb2.PerformClick()
            f.btnMenu1_GoToElement.PerformClick()
            Assert.Equal("G2", f.tvMenu.SelectedNode.Text)
            Assert.Equal(0, f.tabViever.SelectedIndex)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub MenuIdLayoutAcceleratorAndHighlight()
        Dim f As MenuEditorForm = OpenForm(WriteMenu(GridMenu))
        Try
            SelectNode(f, "Grid")
            f.tbMenu1_ID.Text = "Grid2"
            CallPrivate(f.tbMenu1_ID, "OnValidating", New System.ComponentModel.CancelEventArgs())
            Assert.Equal("Grid2", f.tvMenu.SelectedNode.Text)
            f.cmbMenu1_Layout.SelectedItem = "DesktopSmall"
            ' Adding an accelerator and a highlight gives each a starting value. The checks below
            ' expect MapToKeypad and the index of the default button.
            f.btnADD_M1_ACCELER.PerformClick()
            f.btnADD_M1_HIGHL.PerformClick()
            ' The third button is made the default and highlight stores 2, so the index counts
            ' from zero.
            f.mb3.PerformClick()
            f.btnM1_SetDefault.PerformClick()
            Dim menu As XmlNode = Saved(f).SelectSingleNode("//menu[@id='Grid2']")
            Assert.Equal("DesktopSmall", menu.Attributes("layout").Value)
            Assert.Equal("MapToKeypad", menu.SelectSingleNode("accelerator").InnerText)
            Assert.Equal("2", menu.SelectSingleNode("highlight").InnerText)
            ' The accelerator is replaced by text holding characters reserved in XML, which must
            ' read back unchanged as text.
            f.tbMenu1_Accelerator.Text = "Key & <Pad>"
            CallPrivate(f.tbMenu1_Accelerator, "OnValidating", New System.ComponentModel.CancelEventArgs())
            Assert.Equal("Key & <Pad>", Saved(f).SelectSingleNode("//menu[@id='Grid2']/accelerator").InnerText)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ButtonOperationsChangeTheMenu()
        Dim f As MenuEditorForm = OpenForm(WriteMenu(GridMenu))
        Try
            SelectNode(f, "Grid")
            f.mb2.PerformClick()
            ' Insert puts ButtonID_1 before the current button, G2. Add appends ButtonID_2 at the
            ' end, numbering new ids in turn.
            f.btnM1_Insert.PerformClick()
            Assert.Equal({"G1", "ButtonID_1", "G2", "G3"}, SavedIds(f, "Grid"))
            f.btnM1_Add.PerformClick()
            Assert.Equal({"G1", "ButtonID_1", "G2", "G3", "ButtonID_2"}, SavedIds(f, "Grid"))
            f.mb1.PerformClick()
            ' G1 moves down past ButtonID_1 and stays current, so the next two clicks act on G1
            ' and its Inner menu.
            f.btM1_Down.PerformClick()
            Assert.Equal({"ButtonID_1", "G1", "G2", "G3", "ButtonID_2"}, SavedIds(f, "Grid"))
            f.btnM1_DelChilds.PerformClick()
            Assert.Null(Saved(f).SelectSingleNode("//element[@id='G1']/menu"))
            f.btM1_UP.PerformClick()
            Assert.Equal({"G1", "ButtonID_1", "G2", "G3", "ButtonID_2"}, SavedIds(f, "Grid"))
            ' mb5 is the fifth button, ButtonID_2, which Del removes.
            f.mb5.PerformClick()
            f.btnM1_Del.PerformClick()
            Assert.Equal({"G1", "ButtonID_1", "G2", "G3"}, SavedIds(f, "Grid"))
            f.btnM1_DelAll.PerformClick()
            Assert.Empty(SavedIds(f, "Grid"))
            ' Deleting the current menu removes Grid from the document and its tree node from
            ' under E.
            f.btnM1_DelCurMenu.PerformClick()
            Assert.Null(Saved(f).SelectSingleNode("//menu[@id='Grid']"))
            Assert.Equal(0, FindNode(f.tvMenu.Nodes, "E").Nodes.Count)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RightClickCreatesSubMenuOnAButtonATabAndARow()
        Dim f As MenuEditorForm = OpenForm(WriteMenu(
            "<mml><menu id=""M""><element id=""E""><menu id=""Grid"" layout=""DesktopMedium""><element id=""G1"" /></menu></element>" &
            "<element id=""F""><menu id=""Tabs"" layout=""TabMenu""><element id=""T1"" /><element id=""T2"" /></menu></element>" &
            "<element id=""H""><menu id=""L"" layout=""SingleRow""><element id=""R1"" /></menu></element></menu></mml>"))
        Try
            SelectNode(f, "Grid")
            CallPrivate(f.mb1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
            f.TabMenuToolStripMenuItem1.PerformClick()
            f.cmsBtnMenu.Close()
            Assert.NotNull(Saved(f).SelectSingleNode("//element[@id='G1']/menu[@layout='TabMenu']"))
            SelectNode(f, "Tabs")
            ' Tab index 1 makes T2 the tab that the right click hits.
            f.tcMenu.SelectedIndex = 1
            CallPrivate(f.tcMenu, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
            f.SingleRowToolStripMenuItem1.PerformClick()
            f.cmsBtnMenu.Close()
            Assert.NotNull(Saved(f).SelectSingleNode("//element[@id='T2']/menu[@layout='SingleRow']"))
            SelectNode(f, "L")
            Dim row As Drawing.Rectangle = f.lvItems.Items(0).Bounds
            ' The click is offset a few pixels into the first row's bounds so that it lands on R1.
            CallPrivate(f.lvItems, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, row.X + 5, row.Y + 3, 0))
            f.DesktopLargeToolStripMenuItem1.PerformClick()
            f.cmsBtnMenu.Close()
            Assert.NotNull(Saved(f).SelectSingleNode("//element[@id='R1']/menu[@layout='DesktopLarge']"))
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
