Imports System.IO
Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeGridTab()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MenuEditorForm))
        Me.CreateElementToolStripMenuItem.Text = "Create Element"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'SpecialToolStripMenuItem
        '
        Me.SpecialToolStripMenuItem.Image = CType(resources.GetObject("SpecialToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpecialToolStripMenuItem.Name = "SpecialToolStripMenuItem"
        Me.SpecialToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.SpecialToolStripMenuItem.Text = "Special..."
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        '
        'tabViever
        '
        Me.tabViever.Controls.Add(Me.TabPage1)
        Me.tabViever.Controls.Add(Me.TabPage2)
        Me.tabViever.Controls.Add(Me.TabPage3)
        Me.tabViever.Controls.Add(Me.TabPage4)
        Me.tabViever.Enabled = False
        Me.tabViever.ImageList = Me.ImageList1
        Me.tabViever.Location = New System.Drawing.Point(3, 3)
        Me.tabViever.Name = "tabViever"
        Me.tabViever.SelectedIndex = 0
        Me.tabViever.ShowToolTips = True
        Me.tabViever.Size = New System.Drawing.Size(829, 679)
        Me.tabViever.TabIndex = 0
        Me.tabViever.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.ImageIndex = 4
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(821, 652)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Element"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnM1_DelCurMenu)
        Me.TabPage2.Controls.Add(Me.pbMenu1_Shortcut)
        Me.TabPage2.Controls.Add(Me.Label102)
        Me.TabPage2.Controls.Add(Me.Label99)
        Me.TabPage2.Controls.Add(Me.btnM1_DelAll)
        Me.TabPage2.Controls.Add(Me.btnM1_Add)
        Me.TabPage2.Controls.Add(Me.GroupBox29)
        Me.TabPage2.Controls.Add(Me.tbMenu1_Accelerator)
        Me.TabPage2.Controls.Add(Me.lbWarningElMore12)
        Me.TabPage2.Controls.Add(Me.btnADD_M1_HIGHL)
        Me.TabPage2.Controls.Add(Me.btnDEL_M1_HIGHL)
        Me.TabPage2.Controls.Add(Me.btnADD_M1_ACCELER)
        Me.TabPage2.Controls.Add(Me.btnDEL_M1_ACCELER)
        Me.TabPage2.Controls.Add(Me.btnMN1_Back)
        Me.TabPage2.Controls.Add(Me.Label79)
        Me.TabPage2.Controls.Add(Me.Label78)
        Me.TabPage2.Controls.Add(Me.pbMenu1_FUS)
        Me.TabPage2.Controls.Add(Me.pbMenu1_FS)
        Me.TabPage2.Controls.Add(Me.tbMenu1_ID)
        Me.TabPage2.Controls.Add(Me.Label77)
        Me.TabPage2.Controls.Add(Me.Label76)
        Me.TabPage2.Controls.Add(Me.cmbMenu1_Layout)
        Me.TabPage2.Controls.Add(Me.gbBtnProp)
        Me.TabPage2.Controls.Add(Me.tbMenu1_Hilight)
        Me.TabPage2.Controls.Add(Me.Label75)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(821, 652)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Menu(3х4)"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnM1_DelCurMenu
        '
        Me.btnM1_DelCurMenu.Enabled = False
        Me.btnM1_DelCurMenu.Image = CType(resources.GetObject("btnM1_DelCurMenu.Image"), System.Drawing.Image)
        Me.btnM1_DelCurMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM1_DelCurMenu.Location = New System.Drawing.Point(686, 3)
        Me.btnM1_DelCurMenu.Name = "btnM1_DelCurMenu"
        Me.btnM1_DelCurMenu.Size = New System.Drawing.Size(129, 25)
        Me.btnM1_DelCurMenu.TabIndex = 30
        Me.btnM1_DelCurMenu.Text = "Delete Current Menu"
        Me.btnM1_DelCurMenu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnM1_DelCurMenu.UseVisualStyleBackColor = False
        '
        'pbMenu1_Shortcut
        '
        Me.pbMenu1_Shortcut.Location = New System.Drawing.Point(404, 322)
        Me.pbMenu1_Shortcut.Name = "pbMenu1_Shortcut"
        Me.pbMenu1_Shortcut.Size = New System.Drawing.Size(89, 77)
        Me.pbMenu1_Shortcut.TabIndex = 29
        Me.pbMenu1_Shortcut.UseVisualStyleBackColor = True
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label102.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label102.Location = New System.Drawing.Point(402, 306)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(75, 13)
        Me.Label102.TabIndex = 28
        Me.Label102.Text = "SHORTCUT"
        '
        'Label99
        '
        Me.Label99.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label99.Location = New System.Drawing.Point(335, 274)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(181, 27)
        Me.Label99.TabIndex = 27
        Me.Label99.Text = "Only Visible in this View. For delete special items - use Tree or Element Views"
        '
        'btnM1_DelAll
        '
        Me.btnM1_DelAll.Enabled = False
        Me.btnM1_DelAll.Image = CType(resources.GetObject("btnM1_DelAll.Image"), System.Drawing.Image)
        Me.btnM1_DelAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM1_DelAll.Location = New System.Drawing.Point(364, 246)
        Me.btnM1_DelAll.Name = "btnM1_DelAll"
        Me.btnM1_DelAll.Size = New System.Drawing.Size(100, 25)
        Me.btnM1_DelAll.TabIndex = 26
        Me.btnM1_DelAll.Text = "Delete All"
        Me.btnM1_DelAll.UseVisualStyleBackColor = False
        '
        'btnM1_Add
        '
        Me.btnM1_Add.Enabled = False
        Me.btnM1_Add.Image = CType(resources.GetObject("btnM1_Add.Image"), System.Drawing.Image)
        Me.btnM1_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM1_Add.Location = New System.Drawing.Point(364, 219)
        Me.btnM1_Add.Name = "btnM1_Add"
        Me.btnM1_Add.Size = New System.Drawing.Size(100, 25)
        Me.btnM1_Add.TabIndex = 25
        Me.btnM1_Add.Text = "Add New"
        Me.btnM1_Add.UseVisualStyleBackColor = False
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.btnM1_DelChilds)
        Me.GroupBox29.Controls.Add(Me.btnM1_SetDefault)
        Me.GroupBox29.Controls.Add(Me.btnM1_Insert)
        Me.GroupBox29.Controls.Add(Me.btnM1_Del)
        Me.GroupBox29.Controls.Add(Me.GroupBox28)
        Me.GroupBox29.Location = New System.Drawing.Point(331, 84)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(177, 130)
        Me.GroupBox29.TabIndex = 23
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Button Operations"
        '
        'btnM1_DelChilds
        '
        Me.btnM1_DelChilds.Enabled = False
        Me.btnM1_DelChilds.Image = CType(resources.GetObject("btnM1_DelChilds.Image"), System.Drawing.Image)
        Me.btnM1_DelChilds.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM1_DelChilds.Location = New System.Drawing.Point(7, 98)
        Me.btnM1_DelChilds.Name = "btnM1_DelChilds"
        Me.btnM1_DelChilds.Size = New System.Drawing.Size(93, 25)
        Me.btnM1_DelChilds.TabIndex = 25
        Me.btnM1_DelChilds.Text = "Delete Childs"
        Me.btnM1_DelChilds.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnM1_DelChilds.UseVisualStyleBackColor = False
        '
        'btnM1_SetDefault
        '
        Me.btnM1_SetDefault.Enabled = False
        Me.btnM1_SetDefault.Image = CType(resources.GetObject("btnM1_SetDefault.Image"), System.Drawing.Image)
        Me.btnM1_SetDefault.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM1_SetDefault.Location = New System.Drawing.Point(7, 15)
        Me.btnM1_SetDefault.Name = "btnM1_SetDefault"
        Me.btnM1_SetDefault.Size = New System.Drawing.Size(163, 25)
        Me.btnM1_SetDefault.TabIndex = 24
        Me.btnM1_SetDefault.Text = "Set Default"
        Me.btnM1_SetDefault.UseVisualStyleBackColor = False
        '
        'btnM1_Insert
        '
        Me.btnM1_Insert.Enabled = False
        Me.btnM1_Insert.Image = CType(resources.GetObject("btnM1_Insert.Image"), System.Drawing.Image)
        Me.btnM1_Insert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM1_Insert.Location = New System.Drawing.Point(7, 44)
        Me.btnM1_Insert.Name = "btnM1_Insert"
        Me.btnM1_Insert.Size = New System.Drawing.Size(93, 25)
        Me.btnM1_Insert.TabIndex = 23
        Me.btnM1_Insert.Text = "Insert      "
        Me.btnM1_Insert.UseVisualStyleBackColor = False
        '
        'btnM1_Del
        '
        Me.btnM1_Del.Enabled = False
        Me.btnM1_Del.Image = CType(resources.GetObject("btnM1_Del.Image"), System.Drawing.Image)
        Me.btnM1_Del.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM1_Del.Location = New System.Drawing.Point(7, 71)
        Me.btnM1_Del.Name = "btnM1_Del"
        Me.btnM1_Del.Size = New System.Drawing.Size(93, 25)
        Me.btnM1_Del.TabIndex = 21
        Me.btnM1_Del.Text = "Delete     "
        Me.btnM1_Del.UseVisualStyleBackColor = False
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.btM1_Down)
        Me.GroupBox28.Controls.Add(Me.btM1_UP)
        Me.GroupBox28.Location = New System.Drawing.Point(106, 44)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(64, 74)
        Me.GroupBox28.TabIndex = 22
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Move"
        '
        'btM1_Down
        '
        Me.btM1_Down.Enabled = False
        Me.btM1_Down.Image = CType(resources.GetObject("btM1_Down.Image"), System.Drawing.Image)
        Me.btM1_Down.Location = New System.Drawing.Point(8, 43)
        Me.btM1_Down.Name = "btM1_Down"
        Me.btM1_Down.Size = New System.Drawing.Size(49, 26)
        Me.btM1_Down.TabIndex = 21
        Me.btM1_Down.UseVisualStyleBackColor = False
        '
        'btM1_UP
        '
        Me.btM1_UP.Enabled = False
        Me.btM1_UP.Image = CType(resources.GetObject("btM1_UP.Image"), System.Drawing.Image)
        Me.btM1_UP.Location = New System.Drawing.Point(8, 13)
        Me.btM1_UP.Name = "btM1_UP"
        Me.btM1_UP.Size = New System.Drawing.Size(49, 26)
        Me.btM1_UP.TabIndex = 20
        Me.btM1_UP.UseVisualStyleBackColor = False
        '
        'tbMenu1_Accelerator
        '
        Me.tbMenu1_Accelerator.FormattingEnabled = True
        Me.tbMenu1_Accelerator.Items.AddRange(New Object() {"MapToKeypad"})
        Me.tbMenu1_Accelerator.Location = New System.Drawing.Point(316, 0)
        Me.tbMenu1_Accelerator.Name = "tbMenu1_Accelerator"
        Me.tbMenu1_Accelerator.Size = New System.Drawing.Size(102, 21)
        Me.tbMenu1_Accelerator.TabIndex = 6
        '
        'lbWarningElMore12
        '
        Me.lbWarningElMore12.ForeColor = System.Drawing.Color.DarkRed
        Me.lbWarningElMore12.Location = New System.Drawing.Point(328, 52)
        Me.lbWarningElMore12.Name = "lbWarningElMore12"
        Me.lbWarningElMore12.Size = New System.Drawing.Size(202, 29)
        Me.lbWarningElMore12.TabIndex = 13
        Me.lbWarningElMore12.Text = "Warning: elements more then 12. Enather elements edit in Element Mode"
        Me.lbWarningElMore12.Visible = False
        '
        'btnADD_M1_HIGHL
        '
        Me.btnADD_M1_HIGHL.FlatAppearance.BorderSize = 0
        Me.btnADD_M1_HIGHL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M1_HIGHL.Image = CType(resources.GetObject("btnADD_M1_HIGHL.Image"), System.Drawing.Image)
        Me.btnADD_M1_HIGHL.Location = New System.Drawing.Point(424, 23)
        Me.btnADD_M1_HIGHL.Name = "btnADD_M1_HIGHL"
        Me.btnADD_M1_HIGHL.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M1_HIGHL.TabIndex = 10
        Me.btnADD_M1_HIGHL.UseVisualStyleBackColor = True
        '
        'btnDEL_M1_HIGHL
        '
        Me.btnDEL_M1_HIGHL.FlatAppearance.BorderSize = 0
        Me.btnDEL_M1_HIGHL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M1_HIGHL.Image = CType(resources.GetObject("btnDEL_M1_HIGHL.Image"), System.Drawing.Image)
        Me.btnDEL_M1_HIGHL.Location = New System.Drawing.Point(445, 23)
        Me.btnDEL_M1_HIGHL.Name = "btnDEL_M1_HIGHL"
        Me.btnDEL_M1_HIGHL.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M1_HIGHL.TabIndex = 11
        Me.btnDEL_M1_HIGHL.UseVisualStyleBackColor = True
        '
        'btnADD_M1_ACCELER
        '
        Me.btnADD_M1_ACCELER.FlatAppearance.BorderSize = 0
        Me.btnADD_M1_ACCELER.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M1_ACCELER.Image = CType(resources.GetObject("btnADD_M1_ACCELER.Image"), System.Drawing.Image)
        Me.btnADD_M1_ACCELER.Location = New System.Drawing.Point(424, 2)
        Me.btnADD_M1_ACCELER.Name = "btnADD_M1_ACCELER"
        Me.btnADD_M1_ACCELER.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M1_ACCELER.TabIndex = 8
        Me.btnADD_M1_ACCELER.UseVisualStyleBackColor = True
        '
        'btnDEL_M1_ACCELER
        '
        Me.btnDEL_M1_ACCELER.FlatAppearance.BorderSize = 0
        Me.btnDEL_M1_ACCELER.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M1_ACCELER.Image = CType(resources.GetObject("btnDEL_M1_ACCELER.Image"), System.Drawing.Image)
        Me.btnDEL_M1_ACCELER.Location = New System.Drawing.Point(445, 2)
        Me.btnDEL_M1_ACCELER.Name = "btnDEL_M1_ACCELER"
        Me.btnDEL_M1_ACCELER.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M1_ACCELER.TabIndex = 9
        Me.btnDEL_M1_ACCELER.UseVisualStyleBackColor = True
        '
        'btnMN1_Back
        '
        Me.btnMN1_Back.Enabled = False
        Me.btnMN1_Back.Image = CType(resources.GetObject("btnMN1_Back.Image"), System.Drawing.Image)
        Me.btnMN1_Back.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMN1_Back.Location = New System.Drawing.Point(310, 355)
        Me.btnMN1_Back.Name = "btnMN1_Back"
        Me.btnMN1_Back.Size = New System.Drawing.Size(72, 23)
        Me.btnMN1_Back.TabIndex = 14
        Me.btnMN1_Back.Text = "Back"
        Me.btnMN1_Back.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMN1_Back.UseVisualStyleBackColor = False
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label79.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label79.Location = New System.Drawing.Point(247, 387)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(89, 13)
        Me.Label79.TabIndex = 18
        Me.Label79.Text = "UNSELECTED"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label78.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label78.Location = New System.Drawing.Point(3, 387)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(71, 13)
        Me.Label78.TabIndex = 16
        Me.Label78.Text = "SELECTED"
        '
        'pbMenu1_FUS
        '
        Me.pbMenu1_FUS.Location = New System.Drawing.Point(250, 403)
        Me.pbMenu1_FUS.Name = "pbMenu1_FUS"
        Me.pbMenu1_FUS.Size = New System.Drawing.Size(242, 249)
        Me.pbMenu1_FUS.TabIndex = 19
        Me.pbMenu1_FUS.UseVisualStyleBackColor = True
        '
        'pbMenu1_FS
        '
        Me.pbMenu1_FS.Location = New System.Drawing.Point(2, 403)
        Me.pbMenu1_FS.Name = "pbMenu1_FS"
        Me.pbMenu1_FS.Size = New System.Drawing.Size(242, 249)
        Me.pbMenu1_FS.TabIndex = 17
        Me.pbMenu1_FS.UseVisualStyleBackColor = True
        '
        'tbMenu1_ID
        '
        Me.tbMenu1_ID.Location = New System.Drawing.Point(43, 2)
        Me.tbMenu1_ID.Name = "tbMenu1_ID"
        Me.tbMenu1_ID.Size = New System.Drawing.Size(201, 20)
        Me.tbMenu1_ID.TabIndex = 1
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(3, 5)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(21, 13)
        Me.Label77.TabIndex = 0
        Me.Label77.Text = "ID:"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(3, 27)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(38, 13)
        Me.Label76.TabIndex = 3
        Me.Label76.Text = "layout:"
        '
        'cmbMenu1_Layout
        '
        Me.cmbMenu1_Layout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMenu1_Layout.FormattingEnabled = True
        Me.cmbMenu1_Layout.Items.AddRange(New Object() {"DesktopTopMenuGFX2", "DesktopFullScreen", "DesktopSmall", "DesktopMedium", "DesktopLarge"})
        Me.cmbMenu1_Layout.Location = New System.Drawing.Point(43, 24)
        Me.cmbMenu1_Layout.Name = "cmbMenu1_Layout"
        Me.cmbMenu1_Layout.Size = New System.Drawing.Size(201, 21)
        Me.cmbMenu1_Layout.TabIndex = 4
        '
        'gbBtnProp
        '
        Me.gbBtnProp.Controls.Add(Me.tbMenu1_ElementId)
        Me.gbBtnProp.Controls.Add(Me.GroupBox31)
        Me.gbBtnProp.Controls.Add(Me.Label33)
        Me.gbBtnProp.Controls.Add(Me.btnMN1_Enter)
        Me.gbBtnProp.Controls.Add(Me.btnMenu1_GoToElement)
        Me.gbBtnProp.Controls.Add(Me.Label23)
        Me.gbBtnProp.Controls.Add(Me.cmbMenu1_Replace)
        Me.gbBtnProp.Controls.Add(Me.GroupBox13)
        Me.gbBtnProp.Controls.Add(Me.Label24)
        Me.gbBtnProp.Controls.Add(Me.GroupBox17)
        Me.gbBtnProp.Controls.Add(Me.GroupBox14)
        Me.gbBtnProp.Controls.Add(Me.GroupBox15)
        Me.gbBtnProp.Location = New System.Drawing.Point(538, 42)
        Me.gbBtnProp.Name = "gbBtnProp"
        Me.gbBtnProp.Size = New System.Drawing.Size(277, 607)
        Me.gbBtnProp.TabIndex = 15
        Me.gbBtnProp.TabStop = False
        Me.gbBtnProp.Text = "Button Property"
        '
        'tbMenu1_ElementId
        '
        Me.tbMenu1_ElementId.Enabled = False
        Me.tbMenu1_ElementId.FormattingEnabled = True
        Me.tbMenu1_ElementId.Location = New System.Drawing.Point(64, 19)
        Me.tbMenu1_ElementId.Name = "tbMenu1_ElementId"
        Me.tbMenu1_ElementId.Size = New System.Drawing.Size(201, 21)
        Me.tbMenu1_ElementId.TabIndex = 29
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.btnADD_M1_IC_Shortcut)
        Me.GroupBox31.Controls.Add(Me.btnMN1_Shortcut_Browse)
        Me.GroupBox31.Controls.Add(Me.btnDEL_M1_IC_Shortcut)
        Me.GroupBox31.Controls.Add(Me.tbMN1_IcShortcut_File)
        Me.GroupBox31.Controls.Add(Me.Label100)
        Me.GroupBox31.Controls.Add(Me.cbMN1_IcShortcut_Internal)
        Me.GroupBox31.Controls.Add(Me.cmbMN1_IcShortcut_SourceId)
        Me.GroupBox31.Controls.Add(Me.Label101)
        Me.GroupBox31.Location = New System.Drawing.Point(6, 355)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(265, 90)
        Me.GroupBox31.TabIndex = 28
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Icon (Pos: SHORTCUT)"
        '
        'btnADD_M1_IC_Shortcut
        '
        Me.btnADD_M1_IC_Shortcut.FlatAppearance.BorderSize = 0
        Me.btnADD_M1_IC_Shortcut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M1_IC_Shortcut.Image = CType(resources.GetObject("btnADD_M1_IC_Shortcut.Image"), System.Drawing.Image)
        Me.btnADD_M1_IC_Shortcut.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M1_IC_Shortcut.Name = "btnADD_M1_IC_Shortcut"
        Me.btnADD_M1_IC_Shortcut.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M1_IC_Shortcut.TabIndex = 5
        Me.btnADD_M1_IC_Shortcut.UseVisualStyleBackColor = True
        '
        'btnMN1_Shortcut_Browse
        '
        Me.btnMN1_Shortcut_Browse.FlatAppearance.BorderSize = 0
        Me.btnMN1_Shortcut_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnMN1_Shortcut_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMN1_Shortcut_Browse.Image = CType(resources.GetObject("btnMN1_Shortcut_Browse.Image"), System.Drawing.Image)
        Me.btnMN1_Shortcut_Browse.Location = New System.Drawing.Point(238, 59)
        Me.btnMN1_Shortcut_Browse.Name = "btnMN1_Shortcut_Browse"
        Me.btnMN1_Shortcut_Browse.Size = New System.Drawing.Size(21, 19)
        Me.btnMN1_Shortcut_Browse.TabIndex = 7
        Me.btnMN1_Shortcut_Browse.UseVisualStyleBackColor = False
        '
        'btnDEL_M1_IC_Shortcut
        '
        Me.btnDEL_M1_IC_Shortcut.FlatAppearance.BorderSize = 0
        Me.btnDEL_M1_IC_Shortcut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M1_IC_Shortcut.Image = CType(resources.GetObject("btnDEL_M1_IC_Shortcut.Image"), System.Drawing.Image)
        Me.btnDEL_M1_IC_Shortcut.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M1_IC_Shortcut.Name = "btnDEL_M1_IC_Shortcut"
        Me.btnDEL_M1_IC_Shortcut.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M1_IC_Shortcut.TabIndex = 6
        Me.btnDEL_M1_IC_Shortcut.UseVisualStyleBackColor = True
        '
        'tbMN1_IcShortcut_File
        '
        Me.tbMN1_IcShortcut_File.Location = New System.Drawing.Point(59, 59)
        Me.tbMN1_IcShortcut_File.Name = "tbMN1_IcShortcut_File"
        Me.tbMN1_IcShortcut_File.Size = New System.Drawing.Size(176, 20)
        Me.tbMN1_IcShortcut_File.TabIndex = 4
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(6, 62)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(26, 13)
        Me.Label100.TabIndex = 3
        Me.Label100.Text = "File:"
        '
        'cbMN1_IcShortcut_Internal
        '
        Me.cbMN1_IcShortcut_Internal.AutoSize = True
        Me.cbMN1_IcShortcut_Internal.Location = New System.Drawing.Point(58, 17)
        Me.cbMN1_IcShortcut_Internal.Name = "cbMN1_IcShortcut_Internal"
        Me.cbMN1_IcShortcut_Internal.Size = New System.Drawing.Size(98, 17)
        Me.cbMN1_IcShortcut_Internal.TabIndex = 0
        Me.cbMN1_IcShortcut_Internal.Text = "Internal Source"
        Me.cbMN1_IcShortcut_Internal.UseVisualStyleBackColor = True
        '
        'cmbMN1_IcShortcut_SourceId
        '
        Me.cmbMN1_IcShortcut_SourceId.FormattingEnabled = True
        Me.cmbMN1_IcShortcut_SourceId.Location = New System.Drawing.Point(59, 35)
        Me.cmbMN1_IcShortcut_SourceId.Name = "cmbMN1_IcShortcut_SourceId"
        Me.cmbMN1_IcShortcut_SourceId.Size = New System.Drawing.Size(200, 21)
        Me.cmbMN1_IcShortcut_SourceId.TabIndex = 2
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(4, 38)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(55, 13)
        Me.Label101.TabIndex = 1
        Me.Label101.Text = "SourceID:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label33.Location = New System.Drawing.Point(5, 559)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(149, 13)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "or Mouse DoubleClick on Item"
        '
        'btnMN1_Enter
        '
        Me.btnMN1_Enter.Enabled = False
        Me.btnMN1_Enter.Image = CType(resources.GetObject("btnMN1_Enter.Image"), System.Drawing.Image)
        Me.btnMN1_Enter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMN1_Enter.Location = New System.Drawing.Point(8, 576)
        Me.btnMN1_Enter.Name = "btnMN1_Enter"
        Me.btnMN1_Enter.Size = New System.Drawing.Size(59, 23)
        Me.btnMN1_Enter.TabIndex = 9
        Me.btnMN1_Enter.Text = "Enter"
        Me.btnMN1_Enter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMN1_Enter.UseVisualStyleBackColor = False
        '
        'btnMenu1_GoToElement
        '
        Me.btnMenu1_GoToElement.Enabled = False
        Me.btnMenu1_GoToElement.Image = CType(resources.GetObject("btnMenu1_GoToElement.Image"), System.Drawing.Image)
        Me.btnMenu1_GoToElement.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMenu1_GoToElement.Location = New System.Drawing.Point(173, 576)
        Me.btnMenu1_GoToElement.Name = "btnMenu1_GoToElement"
        Me.btnMenu1_GoToElement.Size = New System.Drawing.Size(98, 23)
        Me.btnMenu1_GoToElement.TabIndex = 10
        Me.btnMenu1_GoToElement.Text = "Go to Element"
        Me.btnMenu1_GoToElement.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMenu1_GoToElement.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(62, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Element ID:"
        '
        'cmbMenu1_Replace
        '
        Me.cmbMenu1_Replace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMenu1_Replace.Enabled = False
        Me.cmbMenu1_Replace.FormattingEnabled = True
        Me.cmbMenu1_Replace.Items.AddRange(New Object() {"", "next"})
        Me.cmbMenu1_Replace.Location = New System.Drawing.Point(64, 45)
        Me.cmbMenu1_Replace.Name = "cmbMenu1_Replace"
        Me.cmbMenu1_Replace.Size = New System.Drawing.Size(201, 21)
        Me.cmbMenu1_Replace.TabIndex = 3
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.btnADD_M1_LAB_NAME)
        Me.GroupBox13.Controls.Add(Me.cbMN1_LbName_InternalText)
        Me.GroupBox13.Controls.Add(Me.btnDEL_M1_LAB_NAME)
        Me.GroupBox13.Controls.Add(Me.tbMN1_LbName_Text)
        Me.GroupBox13.Controls.Add(Me.cmbMN1_LbName_TextID)
        Me.GroupBox13.Controls.Add(Me.Label27)
        Me.GroupBox13.Controls.Add(Me.Label28)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 72)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(265, 87)
        Me.GroupBox13.TabIndex = 4
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Label (Type: name)"
        '
        'btnADD_M1_LAB_NAME
        '
        Me.btnADD_M1_LAB_NAME.FlatAppearance.BorderSize = 0
        Me.btnADD_M1_LAB_NAME.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M1_LAB_NAME.Image = CType(resources.GetObject("btnADD_M1_LAB_NAME.Image"), System.Drawing.Image)
        Me.btnADD_M1_LAB_NAME.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M1_LAB_NAME.Name = "btnADD_M1_LAB_NAME"
        Me.btnADD_M1_LAB_NAME.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M1_LAB_NAME.TabIndex = 5
        Me.btnADD_M1_LAB_NAME.UseVisualStyleBackColor = True
        '
        'cbMN1_LbName_InternalText
        '
        Me.cbMN1_LbName_InternalText.AutoSize = True
        Me.cbMN1_LbName_InternalText.Enabled = False
        Me.cbMN1_LbName_InternalText.Location = New System.Drawing.Point(58, 19)
        Me.cbMN1_LbName_InternalText.Name = "cbMN1_LbName_InternalText"
        Me.cbMN1_LbName_InternalText.Size = New System.Drawing.Size(85, 17)
        Me.cbMN1_LbName_InternalText.TabIndex = 0
        Me.cbMN1_LbName_InternalText.Text = "Internal Text"
        Me.cbMN1_LbName_InternalText.UseVisualStyleBackColor = True
        '
        'btnDEL_M1_LAB_NAME
        '
        Me.btnDEL_M1_LAB_NAME.FlatAppearance.BorderSize = 0
        Me.btnDEL_M1_LAB_NAME.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M1_LAB_NAME.Image = CType(resources.GetObject("btnDEL_M1_LAB_NAME.Image"), System.Drawing.Image)
        Me.btnDEL_M1_LAB_NAME.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M1_LAB_NAME.Name = "btnDEL_M1_LAB_NAME"
        Me.btnDEL_M1_LAB_NAME.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M1_LAB_NAME.TabIndex = 6
        Me.btnDEL_M1_LAB_NAME.UseVisualStyleBackColor = True
        '
        'tbMN1_LbName_Text
        '
        Me.tbMN1_LbName_Text.Enabled = False
        Me.tbMN1_LbName_Text.Location = New System.Drawing.Point(58, 59)
        Me.tbMN1_LbName_Text.Name = "tbMN1_LbName_Text"
        Me.tbMN1_LbName_Text.Size = New System.Drawing.Size(201, 20)
        Me.tbMN1_LbName_Text.TabIndex = 4
        '
        'cmbMN1_LbName_TextID
        '
        Me.cmbMN1_LbName_TextID.Enabled = False
        Me.cmbMN1_LbName_TextID.FormattingEnabled = True
        Me.cmbMN1_LbName_TextID.Location = New System.Drawing.Point(58, 37)
        Me.cmbMN1_LbName_TextID.Name = "cmbMN1_LbName_TextID"
        Me.cmbMN1_LbName_TextID.Size = New System.Drawing.Size(201, 21)
        Me.cmbMN1_LbName_TextID.TabIndex = 2
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(4, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "TextID:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 62)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(31, 13)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Text:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(5, 48)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 13)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Replace:"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.btnADD_M1_LINK)
        Me.GroupBox17.Controls.Add(Me.Label35)
        Me.GroupBox17.Controls.Add(Me.btnDEL_M1_LINK)
        Me.GroupBox17.Controls.Add(Me.tbMN1JavaSuitePoint)
        Me.GroupBox17.Controls.Add(Me.tbMN1JavaSuiteVendor)
        Me.GroupBox17.Controls.Add(Me.Label36)
        Me.GroupBox17.Controls.Add(Me.Label37)
        Me.GroupBox17.Controls.Add(Me.tbMN1JavaSuiteName)
        Me.GroupBox17.Controls.Add(Me.cbMN1_LinkType)
        Me.GroupBox17.Controls.Add(Me.Label38)
        Me.GroupBox17.Location = New System.Drawing.Point(6, 446)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(265, 110)
        Me.GroupBox17.TabIndex = 7
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Link"
        '
        'btnADD_M1_LINK
        '
        Me.btnADD_M1_LINK.FlatAppearance.BorderSize = 0
        Me.btnADD_M1_LINK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M1_LINK.Image = CType(resources.GetObject("btnADD_M1_LINK.Image"), System.Drawing.Image)
        Me.btnADD_M1_LINK.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M1_LINK.Name = "btnADD_M1_LINK"
        Me.btnADD_M1_LINK.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M1_LINK.TabIndex = 8
        Me.btnADD_M1_LINK.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(4, 84)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(75, 13)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "javasuitepoint:"
        '
        'btnDEL_M1_LINK
        '
        Me.btnDEL_M1_LINK.FlatAppearance.BorderSize = 0
        Me.btnDEL_M1_LINK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M1_LINK.Image = CType(resources.GetObject("btnDEL_M1_LINK.Image"), System.Drawing.Image)
        Me.btnDEL_M1_LINK.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M1_LINK.Name = "btnDEL_M1_LINK"
        Me.btnDEL_M1_LINK.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M1_LINK.TabIndex = 9
        Me.btnDEL_M1_LINK.UseVisualStyleBackColor = True
        '
        'tbMN1JavaSuitePoint
        '
        Me.tbMN1JavaSuitePoint.Enabled = False
        Me.tbMN1JavaSuitePoint.Location = New System.Drawing.Point(87, 81)
        Me.tbMN1JavaSuitePoint.Name = "tbMN1JavaSuitePoint"
        Me.tbMN1JavaSuitePoint.Size = New System.Drawing.Size(172, 20)
        Me.tbMN1JavaSuitePoint.TabIndex = 7
        '
        'tbMN1JavaSuiteVendor
        '
        Me.tbMN1JavaSuiteVendor.Enabled = False
        Me.tbMN1JavaSuiteVendor.Location = New System.Drawing.Point(87, 58)
        Me.tbMN1JavaSuiteVendor.Name = "tbMN1JavaSuiteVendor"
        Me.tbMN1JavaSuiteVendor.Size = New System.Drawing.Size(172, 20)
        Me.tbMN1JavaSuiteVendor.TabIndex = 5
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(3, 61)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(85, 13)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "javasuitevendor:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(3, 39)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(78, 13)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "javasuitename:"
        '
        'tbMN1JavaSuiteName
        '
        Me.tbMN1JavaSuiteName.Enabled = False
        Me.tbMN1JavaSuiteName.Location = New System.Drawing.Point(87, 36)
        Me.tbMN1JavaSuiteName.Name = "tbMN1JavaSuiteName"
        Me.tbMN1JavaSuiteName.Size = New System.Drawing.Size(172, 20)
        Me.tbMN1JavaSuiteName.TabIndex = 3
        '
        'cbMN1_LinkType
        '
        Me.cbMN1_LinkType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMN1_LinkType.Enabled = False
        Me.cbMN1_LinkType.FormattingEnabled = True
        Me.cbMN1_LinkType.Items.AddRange(New Object() {"internal", "java"})
        Me.cbMN1_LinkType.Location = New System.Drawing.Point(59, 13)
        Me.cbMN1_LinkType.Name = "cbMN1_LinkType"
        Me.cbMN1_LinkType.Size = New System.Drawing.Size(125, 21)
        Me.cbMN1_LinkType.TabIndex = 0
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 21)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(34, 13)
        Me.Label38.TabIndex = 1
        Me.Label38.Text = "Type:"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.btnADD_M1_IC_SEL)
        Me.GroupBox14.Controls.Add(Me.btnMN1_Sel_Browse)
        Me.GroupBox14.Controls.Add(Me.btnDEL_M1_IC_SEL)
        Me.GroupBox14.Controls.Add(Me.tbMN1_IcSel_File)
        Me.GroupBox14.Controls.Add(Me.Label29)
        Me.GroupBox14.Controls.Add(Me.cbMN1_IcSelected_Internal)
        Me.GroupBox14.Controls.Add(Me.cmbMN1_IcSel_SourceId)
        Me.GroupBox14.Controls.Add(Me.Label30)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 165)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(265, 90)
        Me.GroupBox14.TabIndex = 5
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Icon (Pos: SELECTED)"
        '
        'btnADD_M1_IC_SEL
        '
        Me.btnADD_M1_IC_SEL.FlatAppearance.BorderSize = 0
        Me.btnADD_M1_IC_SEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M1_IC_SEL.Image = CType(resources.GetObject("btnADD_M1_IC_SEL.Image"), System.Drawing.Image)
        Me.btnADD_M1_IC_SEL.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M1_IC_SEL.Name = "btnADD_M1_IC_SEL"
        Me.btnADD_M1_IC_SEL.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M1_IC_SEL.TabIndex = 6
        Me.btnADD_M1_IC_SEL.UseVisualStyleBackColor = True
        '
        'btnMN1_Sel_Browse
        '
        Me.btnMN1_Sel_Browse.Enabled = False
        Me.btnMN1_Sel_Browse.FlatAppearance.BorderSize = 0
        Me.btnMN1_Sel_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnMN1_Sel_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMN1_Sel_Browse.Image = CType(resources.GetObject("btnMN1_Sel_Browse.Image"), System.Drawing.Image)
        Me.btnMN1_Sel_Browse.Location = New System.Drawing.Point(238, 59)
        Me.btnMN1_Sel_Browse.Name = "btnMN1_Sel_Browse"
        Me.btnMN1_Sel_Browse.Size = New System.Drawing.Size(21, 19)
        Me.btnMN1_Sel_Browse.TabIndex = 5
        Me.btnMN1_Sel_Browse.UseVisualStyleBackColor = False
        '
        'btnDEL_M1_IC_SEL
        '
        Me.btnDEL_M1_IC_SEL.FlatAppearance.BorderSize = 0
        Me.btnDEL_M1_IC_SEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M1_IC_SEL.Image = CType(resources.GetObject("btnDEL_M1_IC_SEL.Image"), System.Drawing.Image)
        Me.btnDEL_M1_IC_SEL.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M1_IC_SEL.Name = "btnDEL_M1_IC_SEL"
        Me.btnDEL_M1_IC_SEL.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M1_IC_SEL.TabIndex = 7
        Me.btnDEL_M1_IC_SEL.UseVisualStyleBackColor = True
        '
        'tbMN1_IcSel_File
        '
        Me.tbMN1_IcSel_File.Enabled = False
        Me.tbMN1_IcSel_File.Location = New System.Drawing.Point(59, 59)
        Me.tbMN1_IcSel_File.Name = "tbMN1_IcSel_File"
        Me.tbMN1_IcSel_File.Size = New System.Drawing.Size(176, 20)
        Me.tbMN1_IcSel_File.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 62)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(26, 13)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "File:"
        '
        'cbMN1_IcSelected_Internal
        '
        Me.cbMN1_IcSelected_Internal.AutoSize = True
        Me.cbMN1_IcSelected_Internal.Enabled = False
        Me.cbMN1_IcSelected_Internal.Location = New System.Drawing.Point(58, 17)
        Me.cbMN1_IcSelected_Internal.Name = "cbMN1_IcSelected_Internal"
        Me.cbMN1_IcSelected_Internal.Size = New System.Drawing.Size(98, 17)
        Me.cbMN1_IcSelected_Internal.TabIndex = 0
        Me.cbMN1_IcSelected_Internal.Text = "Internal Source"
        Me.cbMN1_IcSelected_Internal.UseVisualStyleBackColor = True
        '
        'cmbMN1_IcSel_SourceId
        '
        Me.cmbMN1_IcSel_SourceId.Enabled = False
        Me.cmbMN1_IcSel_SourceId.FormattingEnabled = True
        Me.cmbMN1_IcSel_SourceId.Location = New System.Drawing.Point(59, 35)
        Me.cmbMN1_IcSel_SourceId.Name = "cmbMN1_IcSel_SourceId"
        Me.cmbMN1_IcSel_SourceId.Size = New System.Drawing.Size(200, 21)
        Me.cmbMN1_IcSel_SourceId.TabIndex = 2
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(4, 38)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(55, 13)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "SourceID:"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.btnADD_M1_IC_UNSEL)
        Me.GroupBox15.Controls.Add(Me.btnMN1_UnSel_Browse)
        Me.GroupBox15.Controls.Add(Me.btnDEL_M1_IC_UNSEL)
        Me.GroupBox15.Controls.Add(Me.tbMN1_IcUnSel_File)
        Me.GroupBox15.Controls.Add(Me.Label31)
        Me.GroupBox15.Controls.Add(Me.cbMN1_IcUnSelected_Internal)
        Me.GroupBox15.Controls.Add(Me.cmbMN1_IcUnSel_SourceId)
        Me.GroupBox15.Controls.Add(Me.Label32)
        Me.GroupBox15.Location = New System.Drawing.Point(6, 261)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(265, 87)
        Me.GroupBox15.TabIndex = 6
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Icon (Pos: UNSELECTED)"
        '
        'btnADD_M1_IC_UNSEL
        '
        Me.btnADD_M1_IC_UNSEL.FlatAppearance.BorderSize = 0
        Me.btnADD_M1_IC_UNSEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M1_IC_UNSEL.Image = CType(resources.GetObject("btnADD_M1_IC_UNSEL.Image"), System.Drawing.Image)
        Me.btnADD_M1_IC_UNSEL.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M1_IC_UNSEL.Name = "btnADD_M1_IC_UNSEL"
        Me.btnADD_M1_IC_UNSEL.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M1_IC_UNSEL.TabIndex = 6
        Me.btnADD_M1_IC_UNSEL.UseVisualStyleBackColor = True
        '
        'btnMN1_UnSel_Browse
        '
        Me.btnMN1_UnSel_Browse.Enabled = False
        Me.btnMN1_UnSel_Browse.FlatAppearance.BorderSize = 0
        Me.btnMN1_UnSel_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnMN1_UnSel_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMN1_UnSel_Browse.Image = CType(resources.GetObject("btnMN1_UnSel_Browse.Image"), System.Drawing.Image)
        Me.btnMN1_UnSel_Browse.Location = New System.Drawing.Point(238, 59)
        Me.btnMN1_UnSel_Browse.Name = "btnMN1_UnSel_Browse"
        Me.btnMN1_UnSel_Browse.Size = New System.Drawing.Size(21, 19)
        Me.btnMN1_UnSel_Browse.TabIndex = 5
        Me.btnMN1_UnSel_Browse.UseVisualStyleBackColor = False
        '
        'btnDEL_M1_IC_UNSEL
        '
        Me.btnDEL_M1_IC_UNSEL.FlatAppearance.BorderSize = 0
        Me.btnDEL_M1_IC_UNSEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M1_IC_UNSEL.Image = CType(resources.GetObject("btnDEL_M1_IC_UNSEL.Image"), System.Drawing.Image)
        Me.btnDEL_M1_IC_UNSEL.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M1_IC_UNSEL.Name = "btnDEL_M1_IC_UNSEL"
        Me.btnDEL_M1_IC_UNSEL.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M1_IC_UNSEL.TabIndex = 7
        Me.btnDEL_M1_IC_UNSEL.UseVisualStyleBackColor = True
        '
        'tbMN1_IcUnSel_File
        '
        Me.tbMN1_IcUnSel_File.Enabled = False
        Me.tbMN1_IcUnSel_File.Location = New System.Drawing.Point(59, 59)
        Me.tbMN1_IcUnSel_File.Name = "tbMN1_IcUnSel_File"
        Me.tbMN1_IcUnSel_File.Size = New System.Drawing.Size(176, 20)
        Me.tbMN1_IcUnSel_File.TabIndex = 4
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 62)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(26, 13)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "File:"
        '
        'cbMN1_IcUnSelected_Internal
        '
        Me.cbMN1_IcUnSelected_Internal.AutoSize = True
        Me.cbMN1_IcUnSelected_Internal.Enabled = False
        Me.cbMN1_IcUnSelected_Internal.Location = New System.Drawing.Point(58, 17)
        Me.cbMN1_IcUnSelected_Internal.Name = "cbMN1_IcUnSelected_Internal"
        Me.cbMN1_IcUnSelected_Internal.Size = New System.Drawing.Size(98, 17)
        Me.cbMN1_IcUnSelected_Internal.TabIndex = 0
        Me.cbMN1_IcUnSelected_Internal.Text = "Internal Source"
        Me.cbMN1_IcUnSelected_Internal.UseVisualStyleBackColor = True
        '
        'cmbMN1_IcUnSel_SourceId
        '
        Me.cmbMN1_IcUnSel_SourceId.Enabled = False
        Me.cmbMN1_IcUnSel_SourceId.FormattingEnabled = True
        Me.cmbMN1_IcUnSel_SourceId.Location = New System.Drawing.Point(59, 35)
        Me.cmbMN1_IcUnSel_SourceId.Name = "cmbMN1_IcUnSel_SourceId"
        Me.cmbMN1_IcUnSel_SourceId.Size = New System.Drawing.Size(200, 21)
        Me.cmbMN1_IcUnSel_SourceId.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 38)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(55, 13)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "SourceID:"
        '
        'tbMenu1_Hilight
        '
        Me.tbMenu1_Hilight.Location = New System.Drawing.Point(316, 22)
        Me.tbMenu1_Hilight.Name = "tbMenu1_Hilight"
        Me.tbMenu1_Hilight.Size = New System.Drawing.Size(102, 20)
        Me.tbMenu1_Hilight.TabIndex = 7
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(247, 25)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(49, 13)
        Me.Label75.TabIndex = 5
        Me.Label75.Text = "highlight:"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(247, 3)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(63, 13)
        Me.Label74.TabIndex = 2
        Me.Label74.Text = "accelerator:"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.mb1)
        Me.GroupBox12.Controls.Add(Me.mb2)
        Me.GroupBox12.Controls.Add(Me.mb3)
        Me.GroupBox12.Controls.Add(Me.mb4)
        Me.GroupBox12.Controls.Add(Me.mb5)
        Me.GroupBox12.Controls.Add(Me.mb6)
        Me.GroupBox12.Controls.Add(Me.mb12)
        Me.GroupBox12.Controls.Add(Me.mb7)
        Me.GroupBox12.Controls.Add(Me.mb11)
        Me.GroupBox12.Controls.Add(Me.mb8)
        Me.GroupBox12.Controls.Add(Me.mb10)
        Me.GroupBox12.Controls.Add(Me.mb9)
        Me.GroupBox12.Location = New System.Drawing.Point(5, 47)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(300, 337)
        Me.GroupBox12.TabIndex = 12
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "layout: DesktopTopMenuGFX2"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnM2_DelCurMenu)
        Me.TabPage3.Controls.Add(Me.btnMN2_Back)
        Me.TabPage3.Controls.Add(Me.Label107)
        Me.TabPage3.Controls.Add(Me.btnM2_DelAll)
        Me.TabPage3.Controls.Add(Me.btnM2_Add)
        Me.TabPage3.Controls.Add(Me.GroupBox35)
        Me.TabPage3.Controls.Add(Me.pbMenu2_FUS)
        Me.TabPage3.Controls.Add(Me.pbMenu2_FS)
        Me.TabPage3.Controls.Add(Me.Label81)
        Me.TabPage3.Controls.Add(Me.Label82)
        Me.TabPage3.Controls.Add(Me.GroupBox16)
        Me.TabPage3.Controls.Add(Me.tbMenu2_ID)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.Label80)
        Me.TabPage3.Controls.Add(Me.cmbMenu2_Layout)
        Me.TabPage3.Controls.Add(Me.tcMenu)
        Me.TabPage3.ImageIndex = 2
    End Sub

End Class
