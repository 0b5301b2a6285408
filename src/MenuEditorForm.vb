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
    ''' Typed as Object, so comparing with Is tests reference identity. The = operator, where late
    ''' binding is allowed, compares values by their runtime type, so the two can give different
    ''' answers for boxed values.
    ''' </summary>
    Private obj_ As Object
    ''' <summary>
    ''' DateTime is a value type, so this field is never Nothing. It starts as DateTime.MinValue,
    ''' and in VB assigning Nothing to it, or comparing it with Nothing, means MinValue. Code that
    ''' checks whether it is "unset" therefore has to compare against MinValue.
    ''' </summary>
    Private td_ As DateTime
    ''' <summary>
    ''' Same typing rules as obj_: Is compares references, = compares runtime values. Keeping the
    ''' two fields in step is up to the code that assigns them.
    ''' </summary>
    Private obj_old_ As Object

    ''' <summary>
    ''' Binds directly to the ANSI entry point of the Win32 SendMessage function, not the
    ''' wide-character version. No String is passed, so the Ansi setting only affects which export
    ''' is looked up. Hwnd is an IntPtr, so a Control.Handle can be passed as it is. wParam, lParam
    ''' and the result are all Integer, so only 32-bit values go through this declaration. The
    ''' meaning of the result depends on the message sent.
    ''' </summary>
    Private Declare Ansi Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal Hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

End Class
