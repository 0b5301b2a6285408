Partial Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Friend WithEvents ToolStripProgressBar2 As System.Windows.Forms.ToolStripProgressBar
    Public WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tbBtn_SkType As System.Windows.Forms.TextBox
    Friend WithEvents btnSkCreate As System.Windows.Forms.Button
    Friend WithEvents btnSkDelete As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents btnReLoad2 As System.Windows.Forms.Button
    Friend WithEvents tbImageDescription As System.Windows.Forms.TextBox
    Friend WithEvents tbImageTitle As System.Windows.Forms.TextBox
    Friend WithEvents tbBgImageColorFla As System.Windows.Forms.TextBox
    Friend WithEvents tbBgImageValueFla As System.Windows.Forms.TextBox
    Friend WithEvents btnClearBgImage As System.Windows.Forms.Button
    Friend WithEvents btnSetBgImage As System.Windows.Forms.Button
    Friend WithEvents tbBgImageRed As System.Windows.Forms.TextBox
    Friend WithEvents tbBgImageGreen As System.Windows.Forms.TextBox
    Friend WithEvents tbBgImageBlue As System.Windows.Forms.TextBox
    Friend WithEvents lblPreview As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnShowPreview As System.Windows.Forms.Button
    Friend WithEvents tbIconCoordinateY As System.Windows.Forms.TextBox
    Friend WithEvents tbIconCoordinateX As System.Windows.Forms.TextBox
    Friend WithEvents tbIconValueFla As System.Windows.Forms.TextBox
    Friend WithEvents tbAppAttributeValue As System.Windows.Forms.TextBox
    Friend WithEvents tbCustomAttributeName As System.Windows.Forms.TextBox
    Friend WithEvents tbCustomAttributeValue As System.Windows.Forms.TextBox
    Friend WithEvents rbMenuSrcGer As System.Windows.Forms.RadioButton
    Friend WithEvents rbMenuSrcFla As System.Windows.Forms.RadioButton
    Friend WithEvents tbMenuItemSrcValue As System.Windows.Forms.TextBox
    Public WithEvents rtbBtnInnerXml_out As System.Windows.Forms.RichTextBox
    Friend WithEvents tbItemSourceType As System.Windows.Forms.TextBox
    Friend WithEvents DeleteBtn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToFileXmlRootToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MItemLoadFromXml As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbEnableInteractive As System.Windows.Forms.CheckBox
    Friend WithEvents btnExpandAll As System.Windows.Forms.Button
    Friend WithEvents btnCollapseAll As System.Windows.Forms.Button
    Friend WithEvents cbIsHead As System.Windows.Forms.CheckBox
    Friend WithEvents btnClearNodeString As System.Windows.Forms.Button
    Friend WithEvents tbNodeTextString As System.Windows.Forms.TextBox
    Public WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents lblTestBox As System.Windows.Forms.Label
    Friend WithEvents tbSkChange As System.Windows.Forms.TextBox
    Friend WithEvents tbSkName As System.Windows.Forms.TextBox
    Friend WithEvents cmbMenu4_nType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMenu4Scroll As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMenu4_ContentType As System.Windows.Forms.ComboBox
    Friend WithEvents cbMenuItem4_Current As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMenu4_ElementId As System.Windows.Forms.ComboBox
    Friend WithEvents tbMenuItem4_Value As System.Windows.Forms.TextBox
    Friend WithEvents tbMenuItem4_Name As System.Windows.Forms.TextBox
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents tbX As System.Windows.Forms.TextBox
    Public WithEvents rtbMenu4XMLLog As System.Windows.Forms.RichTextBox
    Public WithEvents rtbMenu3XMLLog As System.Windows.Forms.RichTextBox
    Public WithEvents rtbMenu2XMLLog As System.Windows.Forms.RichTextBox
    Public WithEvents rtbFirstLevelLog As System.Windows.Forms.RichTextBox
    Friend WithEvents tbMenuItem4Set_value As System.Windows.Forms.TextBox
    Friend WithEvents tbMenuItem4_Property As System.Windows.Forms.TextBox
    Friend WithEvents tbMenuItem3Set_value As System.Windows.Forms.TextBox
    Friend WithEvents tbMenuItem3_Property As System.Windows.Forms.TextBox
    Friend WithEvents tbIconWrapperFlaValue As System.Windows.Forms.TextBox
    Friend WithEvents tbMenuItem2_Property As System.Windows.Forms.TextBox
    Friend WithEvents tbMenu3_ContentType As System.Windows.Forms.TextBox
    Friend WithEvents tbMenuItem1_Property As System.Windows.Forms.TextBox
    Friend WithEvents cbMenuItem4_nTypeValue As System.Windows.Forms.ComboBox
    Friend WithEvents cbMenuItem2_nTypeValue As System.Windows.Forms.ComboBox
    Friend WithEvents cbMenuItem3_nTypeValue As System.Windows.Forms.ComboBox
    Friend WithEvents cbMenu3Scroll As System.Windows.Forms.ComboBox
    Friend WithEvents cbMenuItem1_nTypeValue As System.Windows.Forms.ComboBox
    Friend WithEvents cbIconFlaType As System.Windows.Forms.ComboBox
    Friend WithEvents gbMenuItemSource As System.Windows.Forms.GroupBox
    Friend WithEvents tbMenuItem4_mediaId As System.Windows.Forms.TextBox
    Friend WithEvents PageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbMenuClipItemType As System.Windows.Forms.TextBox
    Friend WithEvents tbSkVersionsNum As System.Windows.Forms.TextBox
    Friend WithEvents tbSklanguagesNum As System.Windows.Forms.TextBox
    Friend WithEvents tbSkItemsNum As System.Windows.Forms.TextBox
    Friend WithEvents tbSkBgColor As System.Windows.Forms.TextBox
    Friend WithEvents tbBgImageValueGer As System.Windows.Forms.TextBox
    Friend WithEvents tbMenuItem4_ExternalApp As System.Windows.Forms.TextBox
    Friend WithEvents tbMenuItem4Src_key As System.Windows.Forms.TextBox
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents tbY As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SaveItemBtn As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents rtbMenu1XMLLog As System.Windows.Forms.RichTextBox
    Friend WithEvents tbImageValueFla As System.Windows.Forms.TextBox
    Friend WithEvents Label22End As System.Windows.Forms.Label
    Friend WithEvents Label21End As System.Windows.Forms.Label
    Friend WithEvents btnModifyPage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbMenuItem3Src_key As System.Windows.Forms.TextBox
    Friend WithEvents tbMenuItem2Src_key As System.Windows.Forms.TextBox
    Public WithEvents tbFirstCMtblName As System.Windows.Forms.RichTextBox
    Friend WithEvents tbMenuItem1Src_key As System.Windows.Forms.TextBox
    Public WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents cbMenu1_ContentType As System.Windows.Forms.ComboBox
    Friend WithEvents cbMenu2_ContentType As System.Windows.Forms.ComboBox
    Friend WithEvents btnClearImageTitle As System.Windows.Forms.Button
    Friend WithEvents btnClearImageDialogText As System.Windows.Forms.Button
    Friend WithEvents btnClearImageFla As System.Windows.Forms.Button
    Friend WithEvents btnClearIconValueFla As System.Windows.Forms.Button
    Friend WithEvents btnClearPictureBox3 As System.Windows.Forms.Button
    Friend WithEvents btnClearPictureBox2 As System.Windows.Forms.Button
    Friend WithEvents btnClearPictureBox1 As System.Windows.Forms.Button
    Friend WithEvents tbOldImage As System.Windows.Forms.TextBox
    Friend WithEvents btnCleartbOldImage As System.Windows.Forms.Button
    Friend WithEvents BtnSkDublicate As System.Windows.Forms.Button
    Friend WithEvents rbMenuItem1_mediaSrcValue_Flash As System.Windows.Forms.RadioButton
    Friend WithEvents rbMenuItem1_mediaSrcValue_Gernick As System.Windows.Forms.RadioButton
    Friend WithEvents tbMenuItem1_mediaSrcValue As System.Windows.Forms.TextBox
    Friend WithEvents rbMenuItem2_mediaSrcValue_Gernick As System.Windows.Forms.RadioButton
    Friend WithEvents rbMenuItem2_mediaSrcValue_Flash As System.Windows.Forms.RadioButton
    Friend WithEvents tbMenuItem2_mediaSrcValue As System.Windows.Forms.TextBox
    Friend WithEvents rbMenuItem3_mediaSrcValue_Gernick As System.Windows.Forms.RadioButton
    Friend WithEvents rbMenuItem3_mediaSrcValue_Flash As System.Windows.Forms.RadioButton
    Friend WithEvents tbMenuItem3_mediaSrcValue As System.Windows.Forms.TextBox
    Friend WithEvents rbMenuItem4_mediaSrcValue_Gernick As System.Windows.Forms.RadioButton
    Friend WithEvents rbMenuItem4_mediaSrcValue_Flash As System.Windows.Forms.RadioButton
    Friend WithEvents tbMenuItem4_mediaSrcValue As System.Windows.Forms.TextBox
    Friend WithEvents tbMenuItem4_StringId As System.Windows.Forms.ComboBox
    Friend WithEvents tbMenuItem3_StringId As System.Windows.Forms.ComboBox
    Friend WithEvents cbMenu4_FocusType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMenu1_nType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMenu2_nType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMenu1Scroll As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMenu2Scroll As System.Windows.Forms.ComboBox
    Friend WithEvents btnMenuItem1SaveSource As System.Windows.Forms.Button
    Friend WithEvents btnClearMenuItem1SaveSource As System.Windows.Forms.Button
    Friend WithEvents btnMenuItem1ressetSrc As System.Windows.Forms.Button
    Friend WithEvents btnClearExternalApp As System.Windows.Forms.Button
    Friend WithEvents btnCopyProperies As System.Windows.Forms.Button
    Friend WithEvents tbSkChange_Copy As System.Windows.Forms.TextBox
    Friend WithEvents tbIconSrc_key As System.Windows.Forms.TextBox
    Friend WithEvents btnResrtIconSrc As System.Windows.Forms.Button
    Friend WithEvents btnressetSrc2 As System.Windows.Forms.Button
    Friend WithEvents btnMenuItem2SaveSource As System.Windows.Forms.Button
    Friend WithEvents btnClearMenuItem2SaveSource As System.Windows.Forms.Button
    Friend WithEvents btnressetSrc3 As System.Windows.Forms.Button
    Friend WithEvents btnMenuItem3SaveSource As System.Windows.Forms.Button
    Friend WithEvents btnClearMenuItem3SaveSource As System.Windows.Forms.Button
    Friend WithEvents lblProgressBar As System.Windows.Forms.Label
    Friend WithEvents btnInsertImage3 As System.Windows.Forms.Button
    Friend WithEvents btnOpen2 As System.Windows.Forms.Button
    Friend WithEvents btnInsertImage2 As System.Windows.Forms.Button
    Friend WithEvents btnInsertImage1 As System.Windows.Forms.Button
    Friend WithEvents tbMenuItem1Source_Container As System.Windows.Forms.TextBox
    Friend WithEvents tbMenuItem2Source_Container As System.Windows.Forms.TextBox
    Friend WithEvents tbMenuItem3Source_Container As System.Windows.Forms.TextBox
    Friend WithEvents tbIcon3SrcValue As System.Windows.Forms.TextBox
    Friend WithEvents btnIcon3SourceReLoad As System.Windows.Forms.Button
    Friend WithEvents btnIcon3SourceSave As System.Windows.Forms.Button
    Friend WithEvents btnImageValueFlaReload As System.Windows.Forms.Button
    Friend WithEvents btnImageValueFlaSet As System.Windows.Forms.Button
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Classes As System.Windows.Forms.DataGridViewTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializePanels()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MenuEditorForm))
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.tvMenu)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.tabViever)
        Me.SplitContainer2.Size = New System.Drawing.Size(1109, 686)
        Me.SplitContainer2.SplitterDistance = 269
        Me.SplitContainer2.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.tbInnerXml)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label98)
        Me.SplitContainer3.Panel1.Controls.Add(Me.btnSaveInnerXml)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.rtbXMLLoaderLog)
        Me.SplitContainer3.Size = New System.Drawing.Size(1107, 119)
        Me.SplitContainer3.SplitterDistance = 713
        Me.SplitContainer3.TabIndex = 46
        '
        'tbInnerXml
        '
        Me.tbInnerXml.AcceptsReturn = True
        Me.tbInnerXml.AcceptsTab = True
        Me.tbInnerXml.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbInnerXml.Enabled = False
        Me.tbInnerXml.Location = New System.Drawing.Point(0, 0)
        Me.tbInnerXml.Multiline = True
        Me.tbInnerXml.Name = "tbInnerXml"
        Me.tbInnerXml.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbInnerXml.Size = New System.Drawing.Size(711, 92)
        Me.tbInnerXml.TabIndex = 28
        Me.tbInnerXml.WordWrap = False
        '
        'Label98
        '
        Me.Label98.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label98.AutoSize = True
        Me.Label98.ForeColor = System.Drawing.Color.Maroon
        Me.Label98.Location = New System.Drawing.Point(46, 101)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(482, 13)
        Me.Label98.TabIndex = 7
        Me.Label98.Text = "Recomended save file before this operation. If wrong xml, program can terminated! (God, bless you...)"
        '
        'btnSaveInnerXml
        '
        Me.btnSaveInnerXml.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveInnerXml.Enabled = False
        Me.btnSaveInnerXml.FlatAppearance.BorderSize = 0
        Me.btnSaveInnerXml.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSaveInnerXml.Image = CType(resources.GetObject("btnSaveInnerXml.Image"), System.Drawing.Image)
        Me.btnSaveInnerXml.Location = New System.Drawing.Point(1, 94)
        Me.btnSaveInnerXml.Name = "btnSaveInnerXml"
        Me.btnSaveInnerXml.Size = New System.Drawing.Size(41, 25)
        Me.btnSaveInnerXml.TabIndex = 6
        Me.btnSaveInnerXml.UseVisualStyleBackColor = False
        '
        'rtbXMLLoaderLog
        '
        Me.rtbXMLLoaderLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbXMLLoaderLog.Location = New System.Drawing.Point(0, 0)
        Me.rtbXMLLoaderLog.Name = "rtbXMLLoaderLog"
        Me.rtbXMLLoaderLog.ReadOnly = True
        Me.rtbXMLLoaderLog.Size = New System.Drawing.Size(390, 119)
        Me.rtbXMLLoaderLog.TabIndex = 0
        Me.rtbXMLLoaderLog.Text = ""
        Me.rtbXMLLoaderLog.WordWrap = False
        '
        'Label92
        '
        Me.Label92.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label92.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label92.Location = New System.Drawing.Point(977, 34)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(134, 13)
        Me.Label92.TabIndex = 1
        Me.Label92.Text = "Created by: PelleNix"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Red
        Me.Label93.Location = New System.Drawing.Point(560, 34)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(43, 13)
        Me.Label93.TabIndex = 47
        Me.Label93.Text = "Happy"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Green
        Me.Label94.Location = New System.Drawing.Point(600, 30)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(32, 13)
        Me.Label94.TabIndex = 48
        Me.Label94.Text = "New"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label95.Location = New System.Drawing.Point(629, 37)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(37, 13)
        Me.Label95.TabIndex = 49
        Me.Label95.Text = "Year "
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.Gold
        Me.Label96.Location = New System.Drawing.Point(661, 31)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(19, 13)
        Me.Label96.TabIndex = 50
        Me.Label96.Text = "!!!"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.Chartreuse
        Me.Label97.Location = New System.Drawing.Point(684, 34)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(15, 13)
        Me.Label97.TabIndex = 51
        Me.Label97.Text = ":)"
        '
        'lnkSE
        '
        Me.lnkSE.AutoSize = True
        Me.lnkSE.Location = New System.Drawing.Point(723, 34)
        Me.lnkSE.Name = "lnkSE"
        Me.lnkSE.Size = New System.Drawing.Size(110, 13)
        Me.lnkSE.TabIndex = 52
        Me.lnkSE.TabStop = True
        Me.lnkSE.Text = "www.sony-ericsson.ru"
        '
        'lnkCustMenu
        '
        Me.lnkCustMenu.AutoSize = True
        Me.lnkCustMenu.Location = New System.Drawing.Point(871, 34)
        Me.lnkCustMenu.Name = "lnkCustMenu"
        Me.lnkCustMenu.Size = New System.Drawing.Size(72, 13)
        Me.lnkCustMenu.TabIndex = 53
        Me.lnkCustMenu.TabStop = True
        Me.lnkCustMenu.Text = "Custom Menu"
        '
        'tbMenu3_ElementId
        '
        Me.tbMenu3_ElementId.FormattingEnabled = True
        Me.tbMenu3_ElementId.Location = New System.Drawing.Point(67, 13)
        Me.tbMenu3_ElementId.Name = "tbMenu3_ElementId"
        Me.tbMenu3_ElementId.Size = New System.Drawing.Size(201, 21)
        Me.tbMenu3_ElementId.TabIndex = 37
        '
        'MenuEditorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1113, 887)
        Me.Controls.Add(Me.lnkCustMenu)
        Me.Controls.Add(Me.Label92)
        Me.Controls.Add(Me.lnkSE)
        Me.Controls.Add(Me.Label93)
        Me.Controls.Add(Me.Label97)
        Me.Controls.Add(Me.Label96)
        Me.Controls.Add(Me.Label95)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.tbFilePath)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MenuEditorForm"
        Me.Text = "MenuEditor"
        Me.cmsBtnMenu.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.cmsTV.ResumeLayout(False)
        Me.tabViever.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.gbBtnProp.ResumeLayout(False)
        Me.gbBtnProp.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
