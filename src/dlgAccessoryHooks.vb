' A picker dialog that lists each non-blank line of a text file, trimmed, and reports the line the
' user picks. The caller sets FilePath or passes a path, calls Init to fill the list, then shows
' the dialog and reads SelectedItem after an OK result. Changing the selection keeps SelectedItem
' set to the first selected row's text.
Imports System.IO

Public Class dlgAccessoryHooks
    Private m_FilePath As String
    ''' <summary>
    ''' Init does not reset this, and clearing the selection leaves it unchanged, so it can still
    ''' hold an earlier pick.
    ''' </summary>
    Private m_SelItem As String

    Public Property FilePath() As String
        Get
            Return m_FilePath
        End Get
        Set(ByVal value As String)
            m_FilePath = value
        End Set
    End Property

    Public Property SelectedItem() As String
        Get
            Return m_SelItem
        End Get
        Set(ByVal value As String)
            m_SelItem = value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' A double-click that leaves nothing selected does not close the dialog.
    ''' </summary>
    Private Sub lvAccessoryHooks_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvAccessoryHooks.MouseDoubleClick
        If lvAccessoryHooks.SelectedItems.Count > 0 Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub lvAccessoryHooks_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAccessoryHooks.SelectedIndexChanged
        If lvAccessoryHooks.SelectedItems.Count > 0 Then
            SelectedItem = lvAccessoryHooks.SelectedItems(0).Text
        End If
    End Sub

    ''' <summary>
    ''' The argument replaces FilePath only when it is Nothing, so an empty string is still used as
    ''' the path.
    ''' </summary>
    Public Sub Init(Optional ByVal sPath As String = Nothing)

        '' fill the ColumnHeader width to fit the LV
        ColumnHeader1.Width = lvAccessoryHooks.Width - 20

        '' clear the listview
        lvAccessoryHooks.Items.Clear()
        ' OK is enabled only once at least one non-blank line has been added.
        OK_Button.Enabled = False
        If IsNothing(sPath) Then
            sPath = FilePath
        End If
        ' Any failure while opening or reading the file is swallowed, and the lines read before it
        ' stay in the list.
        Try
            Using sr As StreamReader = New StreamReader(sPath)
                While sr.Peek() >= 0
                    Dim sLine As String = sr.ReadLine
                    If Not IsNothing(sLine) Then
                        If sLine.Trim.Length > 0 Then
                            ' add the item to the list view
                            lvAccessoryHooks.Items.Add(sLine.Trim)
                            OK_Button.Enabled = True
                        End If
                    End If
                End While
                sr.Close()
            End Using

            If lvAccessoryHooks.Items.Count > 0 Then
                lvAccessoryHooks.Focus()
                ' Selecting the first row raises SelectedIndexChanged, so SelectedItem becomes the
                ' first line before the user acts.
                lvAccessoryHooks.Items(0).Selected = True
                lvAccessoryHooks.Items(0).Focused = True
            End If

        Catch ex As Exception

        End Try

    End Sub

End Class
