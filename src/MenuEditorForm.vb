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
    ''' A String field that stays Nothing until assigned. String.IsNullOrEmpty treats Nothing and ""
    ''' alike when testing whether it was set.
    ''' </summary>
    Private dirPath_ As String
    ''' <summary>
    ''' Holds a reference to a TreeNode, not a copy. If that node is removed from tvMenu or the tree
    ''' is rebuilt, the reference still points at the detached node. Its TreeView property then
    ''' returns Nothing, so check it before use.
    ''' </summary>
    Private trSelBeforeNode As TreeNode
    ''' <summary>
    ''' Nothing until assigned. VB's = treats that as equal to "", which String.Equals does not.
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
