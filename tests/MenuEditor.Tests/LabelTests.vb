Public Class LabelTests

    <Fact>
    Public Sub ChosenTextIdIsWrittenOnTheLabel()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "El_A")
            f.cmbEL_LbName_TextID.SelectedItem = "TXT_CAMERA"
            Assert.Contains("textid=""TXT_CAMERA""", f.tbInnerXml.Text)
            Assert.Equal("TXT_CAMERA", Saved(f).SelectSingleNode("//element[@id='El_A']/label/@textid").Value)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub InternalTextSwitchesBetweenTextIdAndText()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "El_A")
            f.cbEL_LbName_InternalText.Checked = False
            Dim label As XmlNode = Saved(f).SelectSingleNode("//element[@id='El_A']/label")
            Assert.Null(label.Attributes("textid"))
            Assert.NotNull(label.SelectSingleNode("text"))
            f.tbEL_LbName_Text.Text = "Hello"
            f.cbEL_LbName_InternalText.Checked = True
            label = Saved(f).SelectSingleNode("//element[@id='El_A']/label")
            Assert.NotNull(label.Attributes("textid"))
            Assert.Null(label.SelectSingleNode("text"))
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
