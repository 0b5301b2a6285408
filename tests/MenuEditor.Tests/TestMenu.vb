Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Helpers for the tests: a menu file written to a new folder, and the main form opened on it
''' the way the program opens one (LoadMenu1, as MenuEditorForm_Load and Open do).
''' </summary>
Public Module TestMenu

    Public Const SampleMenu As String =
        "<mml><menu id=""MainMenu"" layout=""DesktopMedium"">" &
        "<element id=""El_A""><label type=""name"" textid=""TXT_A"" />" &
        "<icon pos=""selected"" source=""internal"">IC_A_SEL</icon>" &
        "<icon pos=""unselected"" source=""internal"">IC_A_UNSEL</icon><link type=""internal"">LNK_A</link></element>" &
        "<element id=""El_B""><label type=""name""><text>Bee</text></label>" &
        "<menu id=""SubB"" layout=""TabMenu"">" &
        "<element id=""El_B1""><label type=""name""><text>One</text></label></element>" &
        "<element id=""El_B2""><icon pos=""unselected"">IC_B2</icon></element></menu></element>" &
        "<element id=""El_C""><label type=""name"" textid=""TXT_C"" />" &
        "<icon pos=""selected"" source=""internal"">IC_C_SEL</icon></element>" &
        "<element id=""El_D""><label type=""name"" textid=""TXT_D"" /><icon pos=""selected"" source=""internal"">IC_D_SEL</icon>" &
        "<menu id=""SubD"" layout=""SingleRow"">" &
        "<element id=""El_D1""><label type=""name"" textid=""TXT_D1"" /><icon pos=""left"" source=""internal"">IC_D1</icon></element>" &
        "<element id=""El_D2""><label type=""name"" textid=""TXT_D2"" /></element></menu></element>" &
        "</menu></mml>"

    ''' <summary>A menu whose sub menu has two elements, the first with a list menu inside.</summary>
    Public Function NestedMenu(ByVal id As String, ByVal layout As String) As String
        Return "<mml><menu id=""M""><element id=""E""><menu id=""" & id & """ layout=""" & layout & """>" &
            "<element id=""T1""><label type=""name""><text>One</text></label><menu id=""Inner"" layout=""SingleRow""><element id=""I1"" /></menu></element>" &
            "<element id=""T2""><label type=""name""><text>Two</text></label></element></menu></element></menu></mml>"
    End Function

    Public Function WriteMenu(Optional ByVal xml As String = SampleMenu) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "menutest_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim file As String = Path.Combine(dir, "menu.ml")
        System.IO.File.WriteAllText(file, xml)
        Return file
    End Function

    ''' <summary>Captions of the message boxes that the closer below has closed.</summary>
    Public Messages As New List(Of String)
    Private WithEvents closer As Timer
    Private seen As New HashSet(Of Form)

    ''' <summary>Set by a test to answer its next dialog itself instead of closing it.</summary>
    Public Answer As Action(Of Form)

    ''' <summary>
    ''' Message boxes and dialogs are modal: this timer ticks inside their loop, records each
    ''' one's caption and answers it Yes or closes it, or hands a dialog to Answer.
    ''' </summary>
    Private Sub closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles closer.Tick
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToArray()
            ' a dialog is answered on the tick after it is first seen, once Mono has set it up
            If open.Modal AndAlso Not seen.Add(open) Then
                Messages.Add(open.Text)
                If Answer IsNot Nothing AndAlso open.GetType().Name <> "MessageBoxForm" Then
                    Dim a As Action(Of Form) = Answer
                    Answer = Nothing
                    a(open)
                Else
                    ' a question is answered Yes, anything else is closed
                    Dim yes As Button = AllControls(open).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                    If yes IsNot Nothing Then yes.PerformClick() Else open.Close()
                End If
            End If
        Next
    End Sub

    Public Function OpenForm(ByVal file As String) As MenuEditorForm
        If closer IsNot Nothing Then closer.Dispose()
        closer = New Timer With {.Interval = 50, .Enabled = True}
        Messages.Clear()
        seen.Clear()
        Answer = Nothing
        Dim f As New MenuEditorForm
        f.Show()
        CallPrivate(f, "LoadMenu1", file)
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Answers an open or save dialog with the given file name.</summary>
    Public Function ChooseFile(ByVal file As String) As Action(Of Form)
        Return Sub(dlg As Form)
                   Dim box As Control = AllControls(dlg).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   box.Text = file
                   ' let Mono's file view finish its picture thumbnails, whose stop deadlocks otherwise
                   Dim until As Date = Now.AddSeconds(1)
                   While Now < until
                       Application.DoEvents()
                   End While
                   CType(dlg.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Public Function CallPrivate(ByVal o As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(o, args)
    End Function

    Public Function FindNode(ByVal nodes As TreeNodeCollection, ByVal text As String) As TreeNode
        For Each n As TreeNode In nodes
            If n.Text = text Then Return n
            Dim c As TreeNode = FindNode(n.Nodes, text)
            If c IsNot Nothing Then Return c
        Next
        Return Nothing
    End Function

    ''' <summary>Selects the tree node with this text, as a click on it does.</summary>
    Public Function SelectNode(ByVal f As MenuEditorForm, ByVal text As String) As TreeNode
        f.tvMenu.SelectedNode = FindNode(f.tvMenu.Nodes, text)
        Application.DoEvents()
        Return f.tvMenu.SelectedNode
    End Function

    ''' <summary>The ids of the elements of a menu, in the order the saved file holds them.</summary>
    Public Function SavedIds(ByVal f As MenuEditorForm, ByVal menuId As String) As String()
        Return (From n As XmlNode In Saved(f).SelectNodes("//menu[@id='" & menuId & "']/element") Select n.Attributes("id").Value).ToArray()
    End Function

    Public Function Saved(ByVal f As MenuEditorForm) As XmlDocument
        f.xmld.Save(f.tbFilePath.Text)
        Dim d As New XmlDocument
        d.Load(f.tbFilePath.Text)
        Return d
    End Function

End Module
