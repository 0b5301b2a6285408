' Code for the form's mb1–mb12 buttons, its navigation buttons, a colored change log of xmld and
' new label elements. It relies on three links in shared state: tvMenu.SelectedNode.Tag holds an
' XmlNode, each button's Tag holds the XmlNode of one child of that node, and
' tabViever.TabPages(1).Tag holds the XmlNode whose layout attribute decides how hover images
' behave. Navigation finds a tree node by reference identity between a button's Tag and a tree
' node's Tag, then changes tvMenu.SelectedNode. The three xmld handlers write every change to the
' document into rtbXMLLoaderLog, including the insertions made by CreateLabelNode.
Imports System.Xml
Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the pointer enters a button and uses AccessibleDescription as an image file path.
    ''' It is the counterpart of mb1_MouseLeave, which uses AccessibleName in the same way. Without
    ''' a path, any image on the button is removed.
    ''' </summary>
    Private Sub mb1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles mb1.MouseEnter, mb2.MouseEnter, mb3.MouseEnter, mb4.MouseEnter, mb5.MouseEnter, mb6.MouseEnter, mb7.MouseEnter, mb8.MouseEnter, mb9.MouseEnter, mb10.MouseEnter, mb11.MouseEnter, mb12.MouseEnter
        Dim mbutton As Button = DirectCast(sender, Button)
        If Not IsNothing(mbutton.AccessibleDescription) AndAlso mbutton.AccessibleDescription.Length > 0 Then
            ' With no XmlNode in the second tab page's Tag, the button is left exactly as it was.
            If Not IsNothing(Me.tabViever.TabPages(1).Tag) Then
                Dim selectedNode As Xml.XmlNode = Me.tabViever.TabPages(1).Tag
                Try
                    ' A missing layout attribute makes Attributes(...) return Nothing, and the
                    ' outer Try swallows the resulting error, so the button is left untouched.
                    Dim strLayout As String = selectedNode.Attributes(STR_MENU_ATTR_LAYOUT).Value.ToLower
                    If Not strLayout.Equals(STR_MENU_ATTR_LAYOUT_DESKTOPFS) Then
                        Try
                            ' Red marks a button whose image failed to load. A successful load
                            ' resets that mark to the default color (Nothing) and keeps any other
                            ' color, such as the DarkGray selection highlight.
                            Dim bc As Color = mbutton.BackColor
                            mbutton.Image = Image.FromFile(mbutton.AccessibleDescription)
                            If bc = Color.Red Then mbutton.BackColor = Nothing Else mbutton.BackColor = bc
                        Catch ex As Exception
                            mbutton.BackColor = Color.Red
                            mbutton.Image = Nothing
                        End Try
                    Else
                        ' In the desktopfs layout the image is never shown, only opened and
                        ' disposed at once, so a bad path still turns the button red.
                        Try
                            Dim bc As Color = mbutton.BackColor
                            Image.FromFile(mbutton.AccessibleDescription).Dispose()
                            If bc = Color.Red Then mbutton.BackColor = Nothing Else mbutton.BackColor = bc
                        Catch ex As Exception
                            mbutton.BackColor = Color.Red
                            mbutton.Image = Nothing
                        End Try
                    End If
                Catch ex As Exception
                End Try
            End If
        Else
            mbutton.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' AccessibleName holds a file path here (setting Image leaves it alone), and gives the image the button shows
    ''' at rest. Without one, the highlight is restored instead.
    ''' </summary>
    Private Sub mb1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mb1.MouseLeave, mb2.MouseLeave, mb3.MouseLeave, mb4.MouseLeave, mb5.MouseLeave, mb6.MouseLeave, mb7.MouseLeave, mb8.MouseLeave, mb9.MouseLeave, mb10.MouseLeave, mb11.MouseLeave, mb12.MouseLeave
        Dim mbutton As Button = DirectCast(sender, Button)
        If Not IsNothing(mbutton.AccessibleName) AndAlso mbutton.AccessibleName.Length > 0 Then
            If Not IsNothing(Me.tabViever.TabPages(1).Tag) Then
                Dim selectedNode As Xml.XmlNode = Me.tabViever.TabPages(1).Tag
                Try
                    Dim strLayout As String = selectedNode.Attributes(STR_MENU_ATTR_LAYOUT).Value.ToLower
                    If Not strLayout.Equals(STR_MENU_ATTR_LAYOUT_DESKTOPFS) Then
                        Try
                            Dim bc As Color = mbutton.BackColor
                            mbutton.Image = Image.FromFile(mbutton.AccessibleName)
                            If bc = Color.Red Then mbutton.BackColor = Nothing Else mbutton.BackColor = bc
                        Catch ex As Exception
                            mbutton.BackColor = Color.Red
                            mbutton.Image = Nothing
                        End Try
                    Else
                        Try
                            Dim bc As Color = mbutton.BackColor
                            Image.FromFile(mbutton.AccessibleName).Dispose()
                            If bc = Color.Red Then mbutton.BackColor = Nothing Else mbutton.BackColor = bc
                        Catch ex As Exception
                            mbutton.BackColor = Color.Red
                            mbutton.Image = Nothing
                        End Try
                    End If
                Catch ex As Exception
                End Try
            End If
        Else
            ' selectedButton_ is the last clicked button; only it keeps the DarkGray highlight after
            ' the mouse leaves.
            If Not IsNothing(selectedButton_) Then
                ' "Is" compares references, so only the very button stored in selectedButton_ gets
                ' its highlight back.
                If mbutton Is selectedButton_ Then
                    mbutton.BackColor = Color.DarkGray
                Else
                    mbutton.BackColor = Nothing
                End If
            Else
                mbutton.BackColor = Nothing
            End If

            mbutton.Image = Nothing
        End If
    End Sub

    Private Sub btnMenu1_GoToElement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMenu1_GoToElement.Click
        GoToElement(sender)
    End Sub

    ''' <summary>
    ''' Selects the tree node that stands for the clicked button and moves focus to tvMenu. Only
    ''' direct children of the selected tree node are searched, and if none matches, the selection
    ''' stays as it was.
    ''' </summary>
    Private Sub GoToElement(ByVal sender As Object)
        Dim mbutton As Button = DirectCast(sender, Button)
        If Not IsNothing(mbutton.Tag) Then
            If Not IsNothing(Me.tvMenu.SelectedNode) AndAlso Not IsNothing(Me.tvMenu.SelectedNode.Tag) Then
                For Each tnode As TreeNode In Me.tvMenu.SelectedNode.Nodes
                    If Not IsNothing(tnode.Tag) Then
                        ' The button's Tag must be the same XmlNode object that sits in a tree
                        ' node's Tag; an equal but separate node does not match.
                        If tnode.Tag Is mbutton.Tag Then
                            Me.tvMenu.SelectedNode = tnode
                            Me.tvMenu.Focus()
                            Return
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts on the button's node in one of two ways. If it has a link child, its target is reported
    ''' in a message box and the tree selection is not changed. Otherwise the tree moves to the
    ''' first menu node under the button's element. Returns True only when the selection moved.
    ''' Every other path ends without a Return and yields False, and the click handlers ignore the
    ''' result.
    ''' </summary>
    Private Function GotoNext(ByVal sender As Object) As Boolean
        Dim mbutton As Button = DirectCast(sender, Button)
        If Not IsNothing(mbutton.Tag) Then
            Dim mbuttonNode As Xml.XmlNode = DirectCast(mbutton.Tag, Xml.XmlNode)
            For Each selectedNode As Xml.XmlNode In mbuttonNode.ChildNodes
                ' Only the first link child counts, because the Return below ends the walk.
                If selectedNode.Name.ToLower.Equals(STR_ELEMENT_NODE_LINK) Then
                    ' The link must carry the type attribute, since this line sits outside any
                    ' Try.
                    Dim strPageType As String = "type: " + selectedNode.Attributes(STR_ELEMENT_NODE_LINK_ATTR_TYPE).Value
                    If selectedNode.Attributes(STR_ELEMENT_NODE_LINK_ATTR_TYPE).Value.ToLower.Equals("java") Then
                        ' For java links the extra values are read by attribute position (1, 2,
                        ' 3), not by name, so their order in the XML matters. If reading one
                        ' fails, the whole concatenation is dropped and strPageType stays as it
                        ' was before that line.
                        Try : strPageType = strPageType + vbCrLf + " javasuitename:" + selectedNode.Attributes(1).Value : Catch ex As Exception : End Try
                        Try : strPageType = strPageType + vbCrLf + " javasuitevendor:" + selectedNode.Attributes(2).Value : Catch ex As Exception : End Try
                        Try : strPageType = strPageType + vbCrLf + " javasuitepoint:" + selectedNode.Attributes(3).Value : Catch ex As Exception : End Try
                    End If
                    MsgBox(strPageType, MsgBoxStyle.Information, "Run Application")
                    Return False
                End If
            Next

            ' The step goes two levels down: from the selected menu, through the tree node for the
            ' button's element, to that element's first child named as a menu. Children without a
            ' Tag and non-menu children are skipped.
            If Not IsNothing(Me.tvMenu.SelectedNode) AndAlso Not IsNothing(Me.tvMenu.SelectedNode.Tag) Then
                'check own childs
                For Each thisNode As TreeNode In Me.tvMenu.SelectedNode.Nodes
                    If Not IsNothing(thisNode.Tag) Then
                        If thisNode.Tag Is mbutton.Tag Then
                            'this IS our Node
                            For Each nextNode As TreeNode In thisNode.Nodes
                                If Not IsNothing(nextNode.Tag) Then
                                    Dim nextXmlNode As Xml.XmlNode = DirectCast(nextNode.Tag, Xml.XmlNode)
                                    If nextXmlNode.Name.ToLower.Equals(STR_MENU) Then
                                        Me.tvMenu.SelectedNode = nextNode
                                        Return True
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next
            End If
        End If
    End Function

    Private Sub btnMN1_Enter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMN1_Enter.Click
        GotoNext(sender)
    End Sub

    ''' <summary>
    ''' Reverses GotoNext by jumping two levels up, past the element node, to the enclosing menu.
    ''' For example, with Root &gt; MenuA &gt; Item1 &gt; MenuB and MenuB selected, MenuA is
    ''' selected. With MenuA selected, its grandparent is Nothing and nothing happens.
    ''' </summary>
    Private Sub GoBack()
        ' Requiring a great-grandparent keeps the jump from landing on a top-level tree node. The
        ' grandparent's Tag must be non-null before it is cast below.
        If Not isNothing(Me.tvMenu.SelectedNode) andalso _
           Not IsNothing(Me.tvMenu.SelectedNode.Parent) andalso _
           Not IsNothing(Me.tvMenu.SelectedNode.Parent.Parent) andalso _
           IsNothing(Me.tvMenu.SelectedNode.Parent.Parent.Tag) = False andalso _
           Not IsNothing(Me.tvMenu.SelectedNode.Parent.Parent.Parent) Then

            Dim tNode As Xml.XmlNode = Me.tvMenu.SelectedNode.Parent.Parent.Tag
            If tNode.Name.ToLower.Equals(STR_MENU) Then
                Me.tvMenu.SelectedNode = Me.tvMenu.SelectedNode.Parent.Parent
            End If
        End If
    End Sub

    Private Sub btnMN1_Back_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMN1_Back.Click
        GoBack()
    End Sub

    Private Sub btnMN2_Enter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMN2_Enter.Click
        GotoNext(sender)
    End Sub

    Private Sub btnMN2_Back_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMN2_Back.Click
        GoBack()
    End Sub

    Private Sub btnMenu2_GoToElement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMenu2_GoToElement.Click
        GoToElement(sender)
    End Sub

    ''' <summary>
    ''' Unlike GoBack, this goes up exactly one level and does not check what the parent holds.
    ''' </summary>
    Private Sub btnBackToParent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackToParent.Click
        If Not IsNothing(Me.tvMenu.SelectedNode) AndAlso Not IsNothing(Me.tvMenu.SelectedNode.Parent) Then
            Me.tvMenu.SelectedNode = Me.tvMenu.SelectedNode.Parent
        End If
    End Sub

    Private Sub btnMN3_Back_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMN3_Back.Click
        GoBack()
    End Sub

    Private Sub btnMenu3_GoToElement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMenu3_GoToElement.Click
        GoToElement(sender)
    End Sub

    Private Sub btnMN3_Enter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMN3_Enter.Click
        GotoNext(sender)
    End Sub
#Region "Debugging"
    ''' <summary>
    ''' Appends a DarkGray timestamp header line, then strTrace in txtColor. It works because every
    ''' writer here ends its text with vbNewLine, so each appended piece starts the last line of the
    ''' box.
    ''' </summary>
    Private Sub WriteSpecialTrace(ByVal strTrace As String, ByVal txtColor As Color)
        Dim strHead As String = "----------------- " + System.DateTime.Now + " -----------------"
        Me.rtbXMLLoaderLog.AppendText(strHead)
        ' The last entry of Lines is the piece just appended. Selecting from its first character
        ' for the piece's length recolors exactly that text. If strTrace contained line breaks,
        ' the coloring would start at its last line instead.
        Me.rtbXMLLoaderLog.SelectionStart = Me.rtbXMLLoaderLog.GetFirstCharIndexFromLine(Me.rtbXMLLoaderLog.Lines.GetLength(0) - 1)
        Me.rtbXMLLoaderLog.SelectionLength = strHead.Length
        Me.rtbXMLLoaderLog.SelectionColor = Color.DarkGray
        Me.rtbXMLLoaderLog.AppendText(vbNewLine)

        strHead = strTrace
        Me.rtbXMLLoaderLog.AppendText(strHead)
        Me.rtbXMLLoaderLog.SelectionStart = Me.rtbXMLLoaderLog.GetFirstCharIndexFromLine(Me.rtbXMLLoaderLog.Lines.GetLength(0) - 1)
        Me.rtbXMLLoaderLog.SelectionLength = strHead.Length
        Me.rtbXMLLoaderLog.SelectionColor = txtColor
        Me.rtbXMLLoaderLog.AppendText(vbNewLine)

        ' Collapsing the selection keeps the new text from showing as selected before the view
        ' scrolls to it.
        Me.rtbXMLLoaderLog.SelectionLength = 0
        Me.rtbXMLLoaderLog.ScrollToCaret()
    End Sub
    ''' <summary>
    ''' Logs each change to xmld's nodes: a gray timestamp, the action in blue (green for inserted
    ''' and red for removed in the two handlers below), and the node name. NodeInserted and
    ''' NodeRemoved repeat these steps.
    ''' </summary>
    Private Sub xmld_NodeChanged(ByVal sender As Object, ByVal e As System.Xml.XmlNodeChangedEventArgs) Handles xmld.NodeChanged
        Dim strHead As String = "----------------- " + System.DateTime.Now + " -----------------"
        Me.rtbXMLLoaderLog.AppendText(strHead)
        Me.rtbXMLLoaderLog.SelectionStart = Me.rtbXMLLoaderLog.GetFirstCharIndexFromLine(Me.rtbXMLLoaderLog.Lines.GetLength(0) - 1)
        Me.rtbXMLLoaderLog.SelectionLength = strHead.Length
        Me.rtbXMLLoaderLog.SelectionColor = Color.DarkGray
        Me.rtbXMLLoaderLog.AppendText(vbNewLine)

        strHead = "Action: " + e.Action.ToString
        Me.rtbXMLLoaderLog.AppendText(strHead)
        Me.rtbXMLLoaderLog.SelectionStart = Me.rtbXMLLoaderLog.GetFirstCharIndexFromLine(Me.rtbXMLLoaderLog.Lines.GetLength(0) - 1)
        Me.rtbXMLLoaderLog.SelectionLength = strHead.Length
        Me.rtbXMLLoaderLog.SelectionColor = Color.Blue
        Me.rtbXMLLoaderLog.AppendText(vbNewLine)

        ' The NodeName line is not recolored.
        Me.rtbXMLLoaderLog.AppendText("NodeName: " + e.Node.Name + vbNewLine)

        ' Places the caret on the last line so that ScrollToCaret brings the newest entry into
        ' view.
        Me.rtbXMLLoaderLog.SelectionStart = Me.rtbXMLLoaderLog.GetFirstCharIndexFromLine(Me.rtbXMLLoaderLog.Lines.GetLength(0) - 1)
        Me.rtbXMLLoaderLog.SelectionLength = 0
        Me.rtbXMLLoaderLog.ScrollToCaret()
    End Sub

    Private Sub xmld_NodeInserted(ByVal sender As Object, ByVal e As System.Xml.XmlNodeChangedEventArgs) Handles xmld.NodeInserted
        Dim strHead As String = "----------------- " + System.DateTime.Now + " -----------------"
        Me.rtbXMLLoaderLog.AppendText(strHead)
        Me.rtbXMLLoaderLog.SelectionStart = Me.rtbXMLLoaderLog.GetFirstCharIndexFromLine(Me.rtbXMLLoaderLog.Lines.GetLength(0) - 1)
        Me.rtbXMLLoaderLog.SelectionLength = strHead.Length
        Me.rtbXMLLoaderLog.SelectionColor = Color.DarkGray
        Me.rtbXMLLoaderLog.AppendText(vbNewLine)

        strHead = "Action: " + e.Action.ToString
        Me.rtbXMLLoaderLog.AppendText(strHead)
        Me.rtbXMLLoaderLog.SelectionStart = Me.rtbXMLLoaderLog.GetFirstCharIndexFromLine(Me.rtbXMLLoaderLog.Lines.GetLength(0) - 1)
        Me.rtbXMLLoaderLog.SelectionLength = strHead.Length
        Me.rtbXMLLoaderLog.SelectionColor = Color.Green
        Me.rtbXMLLoaderLog.AppendText(vbNewLine)

        Me.rtbXMLLoaderLog.AppendText("NodeName: " + e.Node.Name + vbNewLine)

        Me.rtbXMLLoaderLog.SelectionStart = Me.rtbXMLLoaderLog.GetFirstCharIndexFromLine(Me.rtbXMLLoaderLog.Lines.GetLength(0) - 1)
        Me.rtbXMLLoaderLog.SelectionLength = 0
        Me.rtbXMLLoaderLog.ScrollToCaret()
    End Sub

    Private Sub xmld_NodeRemoved(ByVal sender As Object, ByVal e As System.Xml.XmlNodeChangedEventArgs) Handles xmld.NodeRemoved
        Dim strHead As String = "----------------- " + System.DateTime.Now + " -----------------"
        Me.rtbXMLLoaderLog.AppendText(strHead)
        Me.rtbXMLLoaderLog.SelectionStart = Me.rtbXMLLoaderLog.GetFirstCharIndexFromLine(Me.rtbXMLLoaderLog.Lines.GetLength(0) - 1)
        Me.rtbXMLLoaderLog.SelectionLength = strHead.Length
        Me.rtbXMLLoaderLog.SelectionColor = Color.DarkGray
        Me.rtbXMLLoaderLog.AppendText(vbNewLine)

        strHead = "Action: " + e.Action.ToString
        Me.rtbXMLLoaderLog.AppendText(strHead)
        Me.rtbXMLLoaderLog.SelectionStart = Me.rtbXMLLoaderLog.GetFirstCharIndexFromLine(Me.rtbXMLLoaderLog.Lines.GetLength(0) - 1)
        Me.rtbXMLLoaderLog.SelectionLength = strHead.Length
        Me.rtbXMLLoaderLog.SelectionColor = Color.Red
        Me.rtbXMLLoaderLog.AppendText(vbNewLine)

        Me.rtbXMLLoaderLog.AppendText("NodeName: " + e.Node.Name + vbNewLine)

        Me.rtbXMLLoaderLog.SelectionStart = Me.rtbXMLLoaderLog.GetFirstCharIndexFromLine(Me.rtbXMLLoaderLog.Lines.GetLength(0) - 1)
        Me.rtbXMLLoaderLog.SelectionLength = 0
        Me.rtbXMLLoaderLog.ScrollToCaret()
    End Sub
    ''' <summary>
    ''' Shows the selected node's inner XML with a line break between every pair of adjacent tags.
    ''' For example, &lt;label type="name"&gt;&lt;text&gt;Hi&lt;/text&gt;&lt;/label&gt; becomes
    ''' three lines: &lt;label type="name"&gt;, &lt;text&gt;Hi&lt;/text&gt; and &lt;/label&gt;. Text
    ''' between a tag and a closing tag stays on one line. Nothing happens when no tree node with a
    ''' Tag is selected.
    ''' </summary>
    Private Sub ReloadInnerXml()
        If Not IsNothing(Me.tvMenu.SelectedNode) andalso _
           IsNothing(Me.tvMenu.SelectedNode.Tag) = False Then
            Dim snode As Xml.XmlNode = Me.tvMenu.SelectedNode.Tag
            Me.tbInnerXml.Text = snode.InnerXml.Replace("><", ">" + vbNewLine + "<")
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Builds &lt;label type="..."&gt;&lt;text/&gt;&lt;/label&gt; and places it in xNode in a fixed
    ''' order: the name label first, then helptext, then unavailable. Because labelNode belongs to
    ''' xmld, inserting it raises xmld's NodeInserted and adds an entry to the log.
    ''' </summary>
    Private Function CreateLabelNode(ByVal xNode As Xml.XmlNode, ByVal type As String) As Xml.XmlNode
        Dim typeAttr As Xml.XmlAttribute
        Dim labelNode As Xml.XmlElement = xmld.CreateElement("label")
        typeAttr = xmld.CreateAttribute("type")
        typeAttr.Value = type
        labelNode.Attributes.Append(typeAttr)
        Dim textNode As Xml.XmlElement = xmld.CreateElement("text")
        labelNode.AppendChild(textNode)
        ' Type matching ignores case, but the attribute keeps the value exactly as passed. Calling
        ' this twice with "name" puts two name labels at the front, the newer one first.
        If type.ToLower.Equals("name") Then
            ' If xNode has no children, FirstChild is Nothing and InsertBefore simply appends the
            ' label.
            xNode.InsertBefore(labelNode, xNode.FirstChild)
        Else
            If type.ToLower.Equals("helptext") Then
                Dim bNameFound As Boolean = False
                For Each childNode As Xml.XmlNode In xNode.ChildNodes
                    ' Non-element children fail the name test first, and AndAlso then skips the
                    ' Attributes call. Every child named label must carry a type attribute, or
                    ' this line throws.
                    If childNode.Name.ToLower.Equals("label") AndAlso childNode.Attributes("type").Value.ToLower.Equals("name") Then
                        bNameFound = True
                        xNode.InsertAfter(labelNode, childNode)
                        ' Only the first name label counts, so with several the new label follows
                        ' the first one.
                        Exit For
                    End If
                Next
                If Not bNameFound Then
                    xNode.InsertBefore(labelNode, xNode.FirstChild)
                End If
            End If
            ' Falls back from helptext to name to the front. With [name, helptext, item] the
            ' result is [name, helptext, unavailable, item]. With [name, item] it is [name,
            ' unavailable, item].
            If type.ToLower.Equals("unavailable") Then
                Dim bHelpFound As Boolean = False
                For Each childNode As Xml.XmlNode In xNode.ChildNodes
                    If childNode.Name.ToLower.Equals("label") AndAlso childNode.Attributes("type").Value.ToLower.Equals("helptext") Then
                        bHelpFound = True
                        xNode.InsertAfter(labelNode, childNode)
                        Exit For
                    End If
                Next
                If Not bHelpFound Then
                    Dim bNameFound As Boolean = False
                    For Each childNode As Xml.XmlNode In xNode.ChildNodes
                        If childNode.Name.ToLower.Equals("label") AndAlso childNode.Attributes("type").Value.ToLower.Equals("name") Then
                            bNameFound = True
                            xNode.InsertAfter(labelNode, childNode)
                            Exit For
                        End If
                    Next
                    If Not bNameFound Then
                        xNode.InsertBefore(labelNode, xNode.FirstChild)
                    End If
                End If
            End If
        End If
        ' For any type other than name, helptext or unavailable, the label is returned without
        ' being inserted anywhere.
        Return labelNode
    End Function
End Class
