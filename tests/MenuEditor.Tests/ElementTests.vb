Public Class ElementTests

    <Fact>
    Public Sub DeleteKeepsTheNextElementsTextIdAndInternalIcon()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "El_C")
            f.btnEl_Del.PerformClick()
            Assert.Equal("El_D", f.tvMenu.SelectedNode.Text)
            Dim d As XmlDocument = Saved(f)
            Assert.Null(d.SelectSingleNode("//element[@id='El_C']"))
            Assert.Equal("TXT_D", d.SelectSingleNode("//element[@id='El_D']/label/@textid").Value)
            Assert.Equal("IC_D_SEL", d.SelectSingleNode("//element[@id='El_D']/icon").InnerText)
        Finally
            f.Close()
        End Try
    End Sub

End Class
