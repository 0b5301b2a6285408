''' <summary>
''' Checks that the name-label controls of an element write its label back to the XML. A chosen text
''' id becomes a textid attribute, the internal-text check box swaps between that attribute and a
''' text child, and typed text survives as plain characters.
''' </summary>
Public Class LabelTests

    <Fact>
    Public Sub ChosenTextIdIsWrittenOnTheLabel()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "El_A")
            ' Setting SelectedItem fires the change handler, so both the inner-XML box and the
            ' document are updated at once.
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
            ' Unchecking removes textid and adds a text child, and checking again reverses both,
            ' as the asserts on each state show.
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

    <Fact>
    Public Sub TypedTextIsStoredAsPlainText()
        Dim f As MenuEditorForm = OpenForm(WriteMenu())
        Try
            SelectNode(f, "El_B")
            ' The ampersand and angle brackets must be escaped once by the XML writer and shown
            ' unescaped in the box.
            f.tbEL_LbName_Text.Text = "Fish & <Chips>"
            CallPrivate(f.tbEL_LbName_Text, "OnValidating", New System.ComponentModel.CancelEventArgs())
            ' Leaving and returning to El_B makes the box load again from the stored label.
            SelectNode(f, "El_A")
            SelectNode(f, "El_B")
            Assert.Equal("Fish & <Chips>", f.tbEL_LbName_Text.Text)
            ' Validating the text a second time, after it was loaded back, must not escape it
            ' twice.
            CallPrivate(f.tbEL_LbName_Text, "OnValidating", New System.ComponentModel.CancelEventArgs())
            Assert.Equal("Fish & <Chips>", Saved(f).SelectSingleNode("//element[@id='El_B']/label/text").InnerText)
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
