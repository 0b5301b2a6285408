Public Class TabMenuTests

    <Fact>
    Public Sub InsertAndAddPutNewElementsInTheXmlTheTreeAndTheTabs()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            Dim subMenu As TreeNode = SelectNode(f, "SubB")
            Assert.Equal(2, f.tabViever.SelectedIndex)
            f.btnM2_Insert.PerformClick()
            f.btnM2_Add.PerformClick()
            Dim ids As String() = (From n As XmlNode In Saved(f).SelectNodes("//menu[@id='SubB']/element") Select n.Attributes("id").Value).ToArray()
            Assert.Equal({"TabID_1", "El_B1", "El_B2", "TabID_2"}, ids)
            Assert.Equal(ids, (From n As TreeNode In subMenu.Nodes Select n.Text).ToArray())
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
            f.tcMenu.SelectedIndex = 1
            Assert.False(f.tbMN2_IcUnSel_File.Enabled)
            Assert.False(f.btnMN2_UnSel_Browse.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
