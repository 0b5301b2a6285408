Imports System.Drawing

''' <summary>
''' Checks how icons stored as file names reach the form's preview boxes, its file-name boxes and
''' the saved XML. Each test writes IconMenu next to a small PNG through WriteIconMenu, opens the
''' form on it, and then drives controls or private handlers. Results are read back from the form,
''' or from Saved, which writes the document to disk and reloads it. Every test disposes the form in
''' Finally, so the next test can open its own form.
''' </summary>
Public Class IconTests

    ''' <summary>
    ''' Element E has a selected icon whose file exists. In Grid, slot G1 points its selected and
    ''' unselected icons at gone.png, which is never written, and has a shortcut icon whose file
    ''' exists. Slot G2 has both icons on the existing file and no shortcut.
    ''' </summary>
    Private Const IconMenu As String =
        "<mml><menu id=""M""><element id=""E""><label type=""name""><text>E</text></label>" &
        "<icon pos=""selected"" source=""file"">icons/a.png</icon>" &
        "<menu id=""Grid"" layout=""DesktopMedium"">" &
        "<element id=""G1""><icon pos=""selected"" source=""file"">gone.png</icon><icon pos=""unselected"" source=""file"">gone.png</icon>" &
        "<icon pos=""shortcut"" source=""file"">icons/a.png</icon></element>" &
        "<element id=""G2""><icon pos=""selected"" source=""file"">icons/a.png</icon><icon pos=""unselected"" source=""file"">icons/a.png</icon></element>" &
        "</menu></element></menu></mml>"

    ''' <summary>Writes the menu with a PNG at icons/a.png beside it.</summary>
    Private Function WriteIconMenu() As String
        ' Icon paths are relative to the menu file, so the PNG goes into an icons folder inside
        ' the same new temporary folder.
        Dim file As String = WriteMenu(IconMenu)
        Dim icons As String = Path.Combine(Path.GetDirectoryName(file), "icons")
        Directory.CreateDirectory(icons)
        WritePng(Path.Combine(icons, "a.png"))
        Return file
    End Function

    Private Sub WritePng(ByVal file As String)
        ' The 8 by 8 size is what HoveredPreviewTellsTheImageSize expects to find in the tooltip.
        Using bmp As New Bitmap(8, 8)
            bmp.Save(file, System.Drawing.Imaging.ImageFormat.Png)
        End Using
    End Sub

    <Fact>
    Public Sub FileIconIsShownInThePreview()
        Dim f As MenuEditorForm = OpenForm(WriteIconMenu())
        Try
            SelectNode(f, "E")
            Assert.NotNull(f.pbSelected.Image)
            ' The tests expect a red back colour where the icon file cannot be shown, as with
            ' gone.png in the grid test.
            Assert.NotEqual(Color.Red, f.pbSelected.BackColor)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FileNameWithAmpersandIsStoredAndShownAgain()
        Dim f As MenuEditorForm = OpenForm(WriteIconMenu())
        Try
            ' The file must exist beside the menu before its name is typed, or the preview has
            ' nothing to load.
            WritePng(Path.Combine(Path.GetDirectoryName(f.tbFilePath.Text), "a&b.png"))
            SelectNode(f, "E")
            f.tbEL_IcSel_File.Text = "a&b.png"
            ' Validating is raised by reflection, as leaving the box would raise it, so that the
            ' box is written into the document.
            CallPrivate(f.tbEL_IcSel_File, "OnValidating", New System.ComponentModel.CancelEventArgs())
            Assert.Equal("a&b.png", Saved(f).SelectSingleNode("//element[@id='E']/icon").InnerText)
            ' Moving to another node and back makes the form fill the boxes again from the
            ' document, not from what was typed.
            SelectNode(f, "Grid")
            SelectNode(f, "E")
            Assert.Equal("a&b.png", f.tbEL_IcSel_File.Text)
            Assert.NotNull(f.pbSelected.Image)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub BrowseCopiesAFileFromElsewhereAndWritesItsBareName()
        Dim f As MenuEditorForm = OpenForm(WriteIconMenu())
        Try
            ' WriteMenu makes a fresh temporary folder, so far.png lies outside the menu's folder.
            Dim elsewhere As String = Path.Combine(Path.GetDirectoryName(WriteMenu()), "far.png")
            WritePng(elsewhere)
            SelectNode(f, "E")
            Answer = ChooseFile(elsewhere)
            f.btnEL_Sel_Browse.PerformClick()
            Dim dir As String = Path.GetDirectoryName(f.tbFilePath.Text)
            ' Browse copies the file into the menu's folder and stores only its bare name.
            Assert.True(File.Exists(Path.Combine(dir, "far.png")))
            Assert.Equal("far.png", f.tbEL_IcSel_File.Text)
            Assert.Equal("far.png", Saved(f).SelectSingleNode("//element[@id='E']/icon").InnerText)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub GridSlotPreviewsShowOnlyTheClickedSlotsIcons()
        Dim f As MenuEditorForm = OpenForm(WriteIconMenu())
        Try
            SelectNode(f, "Grid")
            ' Slot 1 is G1: its shortcut file exists, while its selected file gone.png does not.
            f.mb1.PerformClick()
            Assert.NotNull(f.pbMenu1_Shortcut.Image)
            Assert.Equal(Color.Red, f.pbMenu1_FS.BackColor)
            ' G2 has no shortcut icon, so the shortcut preview must be cleared rather than keep
            ' G1's picture.
            f.mb2.PerformClick()
            Assert.Null(f.pbMenu1_Shortcut.Image)
            Assert.NotEqual(Color.Red, f.pbMenu1_FS.BackColor)
            Assert.NotNull(f.pbMenu1_FUS.Image)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub HoveredPreviewTellsTheImageSize()
        Dim f As MenuEditorForm = OpenForm(WriteIconMenu())
        Try
            SelectNode(f, "E")
            ' OnMouseEnter is raised by reflection because no real pointer is available, and the
            ' tooltip then reports the 8 by 8 PNG.
            CallPrivate(f.pbSelected, "OnMouseEnter", EventArgs.Empty)
            Assert.Equal("Size: {Width=8, Height=8}", f.ttImage.GetToolTip(f.pbSelected))
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
