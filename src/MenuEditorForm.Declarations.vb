' Holds the names of a menu XML file, its load path "/mml/menu", and the element and attribute
' names for its menu and element nodes, plus an image list, a flag and a counter. It also builds
' the form and releases its components and base resources on disposal.
Imports System.ComponentModel

Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

#Region "Private Declarations"
    Private imageListDrag As New ImageList
#End Region

#Region "Private - Constants"
    Private STR_MENU_FILENAME As String = "menu.ml"
    Private STR_XML_LOAD_PATH As String = "/mml/menu"

    Private STR_ACCESSORY_HOOK_FIND1 As String = "_accessoryhook"
    Private STR_ACCESSORY_HOOK_FIND2 As String = "_id"

#Region "Menu Node"
    Private STR_MENU As String = "menu"
    Private STR_MENU_ATTR_LAYOUT As String = "layout"

    Private STR_MENU_ATTR_LAYOUT_DESKTOPFS As String = "desktopfullscreen"
#End Region

#Region "Element Node"
    Private STR_ELEMENT As String = "element"

#Region "Element Child Nodes"
    Private STR_ELEMENT_NODE_LABEL As String = "label"
    Private STR_ELEMENT_NODE_ICON As String = "icon"
    Private STR_ELEMENT_NODE_LINK As String = "link"
#End Region

#Region "Element Child Nodes' Attributes"
    ' label
    Private STR_ELEMENT_NODE_LABEL_ATTR_TYPE As String = "type"
    ''' <summary>
    ''' The label and link nodes both use the attribute name "type", kept in two separate fields.
    ''' </summary>
    Private STR_ELEMENT_NODE_LABEL_ATTR_TEXTID As String = "textid"

    ' icon
    Private STR_ELEMENT_NODE_ICON_ATTR_POS As String = "pos"
    Private STR_ELEMENT_NODE_ICON_ATTR_SOURCE As String = "source"

    ' link
    Private STR_ELEMENT_NODE_LINK_ATTR_TYPE As String = "type"
#End Region

#End Region

#End Region

#Region "Private Declaration Variables"
    Private m_bFillManual As Boolean = False

    Private nbtnCounter_ As Integer = 0

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container can be Nothing, so it is disposed only when it exists and
            ' only during an explicit dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
