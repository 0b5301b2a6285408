' This partial form loads menus from template items and from the command line, and shows
' image-size tooltips over the image buttons. A template click loads the template, runs the save
' handler, then reloads from SaveFileDialog1's file name. At startup, a menu path given as the
' command-line argument is loaded through the same LoadMenu1. Mouse enter and move share image_TT,
' which switches the shared ttImage tooltip on or off; mouse leave always turns it off. The nested
' DragHelper declares comctl32 image-list drag functions.
Imports System.IO
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Environment
Imports System.Runtime.InteropServices
Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If the file is missing, the message is shown and the sub returns before anything is loaded.
    ''' Any exception during load or save shows the same message.
    ''' </summary>
    Private Sub tsTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim newfi As System.IO.FileInfo
            Dim fsName As String
            Dim anItem = CType(sender, ToolStripItem)
            ' The template's file path is stored in the menu item's ToolTipText, not in its Text.
            fsName = anItem.ToolTipText
            newfi = New IO.FileInfo(fsName)
            If Not newfi.Exists Then MsgBox("Error in Settings for this menu" & vbCrLf & _
                      "\Settings\Menu\...\Menu.ml not exist" & vbCrLf & _
                      "Please create it, or do not use this item in menu", MsgBoxStyle.Exclamation, "MenuEditor") : Exit Sub
            LoadMenu1(fsName)
            ' The save handler is called directly with Nothing arguments. The reload then reads
            ' from SaveFileDialog1.FileName, so the editor is left on that file instead of the
            ' template path.
            SaveToToolStripMenuItem_Click(Nothing, Nothing)
            LoadMenu1(SaveFileDialog1.FileName)
        Catch ex As Exception
            MsgBox("Error in Settings for this menu" & vbCrLf & _
                      "\Settings\Menu\...\Menu.ml not exist" & vbCrLf & _
                      "Please create it, or do not use this item in menu", MsgBoxStyle.Exclamation, "MenuEditor")
        End Try
    End Sub

    Private Sub MenuEditorForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Command() returns the whole argument string unsplit, so multiple arguments are treated
        ' as one path.
        If Command() <> String.Empty Then
            Dim file2load As String = Command()
            ' Only outer quotes are removed, then whitespace. For example, "C:\a b\Menu.ml" with
            ' its quotes becomes C:\a b\Menu.ml. A space before the opening quote leaves that
            ' quote in place.
            file2load = file2load.Trim(ControlChars.Quote).Trim
            Try
                ' A failed load is silently ignored, and the form still opens.
                LoadMenu1(file2load)
            Catch ex As Exception

            End Try

        End If
    End Sub
    Private Sub image_TT(ByVal sender As System.Object)
        Dim inTT As String
        Dim cbTT As Button
        ' Every control wired to these handlers is cast to Button, so a sender of another type
        ' throws InvalidCastException.
        cbTT = CType(sender, Button)
        If IsNothing(cbTT.Image) = False Then
            ' PhysicalDimension is a SizeF, so the tooltip reads like "Size: {Width=16,
            ' Height=16}".
            inTT = "Size: " & cbTT.Image.PhysicalDimension.ToString
            ttImage.SetToolTip(sender, inTT)
            ttImage.Active = True
        Else
            ' With no image, the tooltip is disabled rather than showing stale text from another
            ' button.
            ttImage.Active = False
        End If
    End Sub
    Private Sub image_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    pbUnSelected.MouseEnter, pbSelected.MouseEnter, pbShortcut.MouseEnter, pbLeft.MouseEnter, pbRight.MouseEnter, pbMN3Shortcut.MouseEnter, _
    pbMN3Right.MouseEnter, pbMN3Left.MouseEnter, pbMenu1_Shortcut.MouseEnter, pbMenu1_FUS.MouseEnter, pbMenu1_FS.MouseEnter, pbMenu2_FUS.MouseEnter, pbMenu2_FS.MouseEnter
        image_TT(sender)
    End Sub
    Private Sub image_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
    pbUnSelected.MouseMove, pbSelected.MouseMove, pbShortcut.MouseMove, pbLeft.MouseMove, pbRight.MouseMove, pbMN3Shortcut.MouseMove, _
    pbMN3Right.MouseMove, pbMN3Left.MouseMove, pbMenu1_Shortcut.MouseMove, pbMenu1_FUS.MouseMove, pbMenu1_FS.MouseMove, pbMenu2_FUS.MouseMove, pbMenu2_FS.MouseMove
        ' Running image_TT again on every move keeps the tooltip active after it was deactivated.
        image_TT(sender)
    End Sub
    Private Sub image_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    pbUnSelected.MouseLeave, pbSelected.MouseLeave, pbShortcut.MouseLeave, pbLeft.MouseLeave, pbRight.MouseLeave, pbMN3Shortcut.MouseLeave, _
    pbMN3Right.MouseLeave, pbMN3Left.MouseLeave, pbMenu1_Shortcut.MouseLeave, pbMenu1_FUS.MouseLeave, pbMenu1_FS.MouseLeave, pbMenu2_FUS.MouseLeave, pbMenu2_FS.MouseLeave
        ttImage.Active = False
    End Sub

    Public Class DragHelper
        <DllImport("comctl32.dll", SetLastError:=True, CharSet:=CharSet.Ansi, ExactSpelling:=True)> _
        Public Shared Function InitCommonControls() As Boolean
        End Function
        <DllImport("comctl32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
        Public Shared Function ImageList_BeginDrag(ByVal himlTrack As IntPtr, ByVal iTrack As Int32, ByVal dxHotspot As Int32, ByVal dyHotspot As Int32) As Boolean
        End Function
        <DllImport("comctl32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
        Public Shared Function ImageList_DragMove(ByVal x As Int32, ByVal y As Int32) As Boolean
        End Function
        <DllImport("comctl32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
        Public Shared Sub ImageList_EndDrag()
        End Sub
        <DllImport("comctl32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
        Public Shared Function ImageList_DragEnter(ByVal hwndLock As IntPtr, ByVal x As Int32, ByVal y As Int32) As Boolean
        End Function
        <DllImport("comctl32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
        Public Shared Function ImageList_DragLeave(ByVal hwndLock As IntPtr) As Boolean
        End Function
        <DllImport("comctl32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
        Public Shared Function ImageList_DragShowNolock(ByVal fShow As Boolean) As Boolean
        End Function

        ''' <summary>
        ''' StartDrag only initializes the common controls; the BeginDrag, DragEnter, DragMove and
        ''' EndDrag calls are left to the caller, in that order.
        ''' </summary>
        Public Shared Sub StartDrag()
            InitCommonControls()
        End Sub

    End Class
End Class
