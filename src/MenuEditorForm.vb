Imports System.Xml
Imports System.Collections
Imports Microsoft.VisualBasic
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Components put into this container are disposed together when the container itself is
    ''' disposed. It is Nothing until something creates it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The folder of the open menu file; icon file names are relative to it.
    ''' </summary>
    Private dirPath_ As String
    ''' <summary>
    ''' The tree node shown last; selecting it again does not fill the tabs again.
    ''' </summary>
    Private trSelBeforeNode As TreeNode
    ''' <summary>
    ''' The layout of the grid menu shown, Nothing when the grid is cleared.
    ''' </summary>
    Private slayout_ As String
    ''' <summary>
    ''' The grid button (mb1..mb12) clicked last, or Nothing when the grid was cleared.
    ''' </summary>
    Private selectedButton_ As Object
    ''' <summary>
    ''' When a grid button was last clicked; a second click on the same button within half a
    ''' second goes into its submenu.
    ''' </summary>
    Private lastClickTime_ As DateTime
    ''' <summary>
    ''' The selected grid button when its element was deleted; SetM1FocusAfterDel selects again
    ''' from it.
    ''' </summary>
    Private buttonBeforeDelete_ As Object

    ''' <summary>
    ''' Binds directly to the ANSI entry point of the Win32 SendMessage function, not the
    ''' wide-character version. No String is passed, so the Ansi setting only affects which export
    ''' is looked up. Hwnd is an IntPtr, so a Control.Handle can be passed as it is. wParam, lParam
    ''' and the result are all Integer, so only 32-bit values go through this declaration. The
    ''' meaning of the result depends on the message sent.
    ''' </summary>
    Private Declare Ansi Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal Hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

End Class
