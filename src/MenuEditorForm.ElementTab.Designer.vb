Partial Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeElementTab()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MenuEditorForm))
        '
        'GroupBox3
        '
        Me.GroupBox3.Size = New System.Drawing.Size(265, 90)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Icon (Pos: UNSELECTED)"
        '
        'btnADD_EL_IC_UNSEL
        '
        Me.btnADD_EL_IC_UNSEL.FlatAppearance.BorderSize = 0
        Me.btnADD_EL_IC_UNSEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_EL_IC_UNSEL.Image = CType(resources.GetObject("btnADD_EL_IC_UNSEL.Image"), System.Drawing.Image)
        Me.btnADD_EL_IC_UNSEL.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_EL_IC_UNSEL.Name = "btnADD_EL_IC_UNSEL"
        Me.btnADD_EL_IC_UNSEL.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_EL_IC_UNSEL.TabIndex = 6
        Me.btnADD_EL_IC_UNSEL.UseVisualStyleBackColor = True
        '
        'btnEL_UnSel_Browse
        '
        Me.btnEL_UnSel_Browse.FlatAppearance.BorderSize = 0
        Me.btnEL_UnSel_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnEL_UnSel_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEL_UnSel_Browse.Image = CType(resources.GetObject("btnEL_UnSel_Browse.Image"), System.Drawing.Image)
        Me.btnEL_UnSel_Browse.Location = New System.Drawing.Point(238, 59)
        Me.btnEL_UnSel_Browse.Name = "btnEL_UnSel_Browse"
        Me.btnEL_UnSel_Browse.Size = New System.Drawing.Size(21, 19)
        Me.btnEL_UnSel_Browse.TabIndex = 5
        Me.btnEL_UnSel_Browse.UseVisualStyleBackColor = False
        '
        'btnDEL_EL_IC_UNSEL
        '
        Me.btnDEL_EL_IC_UNSEL.FlatAppearance.BorderSize = 0
        Me.btnDEL_EL_IC_UNSEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_EL_IC_UNSEL.Image = CType(resources.GetObject("btnDEL_EL_IC_UNSEL.Image"), System.Drawing.Image)
        Me.btnDEL_EL_IC_UNSEL.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_EL_IC_UNSEL.Name = "btnDEL_EL_IC_UNSEL"
        Me.btnDEL_EL_IC_UNSEL.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_EL_IC_UNSEL.TabIndex = 7
        Me.btnDEL_EL_IC_UNSEL.UseVisualStyleBackColor = True
        '
        'tbEL_IcUnSel_File
        '
        Me.tbEL_IcUnSel_File.Location = New System.Drawing.Point(59, 59)
        Me.tbEL_IcUnSel_File.Name = "tbEL_IcUnSel_File"
        Me.tbEL_IcUnSel_File.Size = New System.Drawing.Size(176, 20)
        Me.tbEL_IcUnSel_File.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "File:"
        '
        'cbEL_IcUnSelected_Internal
        '
        Me.cbEL_IcUnSelected_Internal.AutoSize = True
        Me.cbEL_IcUnSelected_Internal.Location = New System.Drawing.Point(58, 17)
        Me.cbEL_IcUnSelected_Internal.Name = "cbEL_IcUnSelected_Internal"
        Me.cbEL_IcUnSelected_Internal.Size = New System.Drawing.Size(98, 17)
        Me.cbEL_IcUnSelected_Internal.TabIndex = 0
        Me.cbEL_IcUnSelected_Internal.Text = "Internal Source"
        Me.cbEL_IcUnSelected_Internal.UseVisualStyleBackColor = True
        '
        'cmbEL_IcUnSel_SourceId
        '
        Me.cmbEL_IcUnSel_SourceId.FormattingEnabled = True
        Me.cmbEL_IcUnSel_SourceId.Location = New System.Drawing.Point(59, 35)
        Me.cmbEL_IcUnSel_SourceId.Name = "cmbEL_IcUnSel_SourceId"
        Me.cmbEL_IcUnSel_SourceId.Size = New System.Drawing.Size(200, 21)
        Me.cmbEL_IcUnSel_SourceId.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "SourceID:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnADD_EL_IC_SHORTC)
        Me.GroupBox4.Controls.Add(Me.btnEL_Shortcut_Browse)
        Me.GroupBox4.Controls.Add(Me.btnDEL_EL_IC_SHORTC)
        Me.GroupBox4.Controls.Add(Me.tbEL_IcShortcut_File)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.cbEL_IcUnShortcut_Internal)
        Me.GroupBox4.Controls.Add(Me.cmbEL_IcShortcut_SourceId)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Location = New System.Drawing.Point(550, 134)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(265, 90)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Icon (Pos: SHORTCUT)"
        '
        'btnADD_EL_IC_SHORTC
        '
        Me.btnADD_EL_IC_SHORTC.FlatAppearance.BorderSize = 0
        Me.btnADD_EL_IC_SHORTC.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_EL_IC_SHORTC.Image = CType(resources.GetObject("btnADD_EL_IC_SHORTC.Image"), System.Drawing.Image)
        Me.btnADD_EL_IC_SHORTC.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_EL_IC_SHORTC.Name = "btnADD_EL_IC_SHORTC"
        Me.btnADD_EL_IC_SHORTC.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_EL_IC_SHORTC.TabIndex = 5
        Me.btnADD_EL_IC_SHORTC.UseVisualStyleBackColor = True
        '
        'btnEL_Shortcut_Browse
        '
        Me.btnEL_Shortcut_Browse.FlatAppearance.BorderSize = 0
        Me.btnEL_Shortcut_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnEL_Shortcut_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEL_Shortcut_Browse.Image = CType(resources.GetObject("btnEL_Shortcut_Browse.Image"), System.Drawing.Image)
        Me.btnEL_Shortcut_Browse.Location = New System.Drawing.Point(238, 59)
        Me.btnEL_Shortcut_Browse.Name = "btnEL_Shortcut_Browse"
        Me.btnEL_Shortcut_Browse.Size = New System.Drawing.Size(21, 19)
        Me.btnEL_Shortcut_Browse.TabIndex = 7
        Me.btnEL_Shortcut_Browse.UseVisualStyleBackColor = False
        '
        'btnDEL_EL_IC_SHORTC
        '
        Me.btnDEL_EL_IC_SHORTC.FlatAppearance.BorderSize = 0
        Me.btnDEL_EL_IC_SHORTC.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_EL_IC_SHORTC.Image = CType(resources.GetObject("btnDEL_EL_IC_SHORTC.Image"), System.Drawing.Image)
        Me.btnDEL_EL_IC_SHORTC.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_EL_IC_SHORTC.Name = "btnDEL_EL_IC_SHORTC"
        Me.btnDEL_EL_IC_SHORTC.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_EL_IC_SHORTC.TabIndex = 6
        Me.btnDEL_EL_IC_SHORTC.UseVisualStyleBackColor = True
        '
        'tbEL_IcShortcut_File
        '
        Me.tbEL_IcShortcut_File.Location = New System.Drawing.Point(59, 59)
        Me.tbEL_IcShortcut_File.Name = "tbEL_IcShortcut_File"
        Me.tbEL_IcShortcut_File.Size = New System.Drawing.Size(176, 20)
        Me.tbEL_IcShortcut_File.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "File:"
        '
        'cbEL_IcUnShortcut_Internal
        '
        Me.cbEL_IcUnShortcut_Internal.AutoSize = True
        Me.cbEL_IcUnShortcut_Internal.Location = New System.Drawing.Point(58, 17)
        Me.cbEL_IcUnShortcut_Internal.Name = "cbEL_IcUnShortcut_Internal"
        Me.cbEL_IcUnShortcut_Internal.Size = New System.Drawing.Size(98, 17)
        Me.cbEL_IcUnShortcut_Internal.TabIndex = 0
        Me.cbEL_IcUnShortcut_Internal.Text = "Internal Source"
        Me.cbEL_IcUnShortcut_Internal.UseVisualStyleBackColor = True
        '
        'cmbEL_IcShortcut_SourceId
        '
        Me.cmbEL_IcShortcut_SourceId.FormattingEnabled = True
        Me.cmbEL_IcShortcut_SourceId.Location = New System.Drawing.Point(59, 35)
        Me.cmbEL_IcShortcut_SourceId.Name = "cmbEL_IcShortcut_SourceId"
        Me.cmbEL_IcShortcut_SourceId.Size = New System.Drawing.Size(200, 21)
        Me.cmbEL_IcShortcut_SourceId.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "SourceID:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnADD_EL_LAB_UNAV)
        Me.GroupBox5.Controls.Add(Me.cbEL_LbUnav_InternalText)
        Me.GroupBox5.Controls.Add(Me.btnDEL_EL_LAB_UNAV)
        Me.GroupBox5.Controls.Add(Me.tbEL_LbUnav_Text)
        Me.GroupBox5.Controls.Add(Me.cmbEL_LbUnav_TextID)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Location = New System.Drawing.Point(550, 41)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(265, 87)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Label (Type: unavailable)"
        '
        'btnADD_EL_LAB_UNAV
        '
        Me.btnADD_EL_LAB_UNAV.FlatAppearance.BorderSize = 0
        Me.btnADD_EL_LAB_UNAV.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_EL_LAB_UNAV.Image = CType(resources.GetObject("btnADD_EL_LAB_UNAV.Image"), System.Drawing.Image)
        Me.btnADD_EL_LAB_UNAV.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_EL_LAB_UNAV.Name = "btnADD_EL_LAB_UNAV"
        Me.btnADD_EL_LAB_UNAV.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_EL_LAB_UNAV.TabIndex = 5
        Me.btnADD_EL_LAB_UNAV.UseVisualStyleBackColor = True
        '
        'cbEL_LbUnav_InternalText
        '
        Me.cbEL_LbUnav_InternalText.AutoSize = True
        Me.cbEL_LbUnav_InternalText.Location = New System.Drawing.Point(58, 19)
        Me.cbEL_LbUnav_InternalText.Name = "cbEL_LbUnav_InternalText"
        Me.cbEL_LbUnav_InternalText.Size = New System.Drawing.Size(85, 17)
        Me.cbEL_LbUnav_InternalText.TabIndex = 0
        Me.cbEL_LbUnav_InternalText.Text = "Internal Text"
        Me.cbEL_LbUnav_InternalText.UseVisualStyleBackColor = True
        '
        'btnDEL_EL_LAB_UNAV
        '
        Me.btnDEL_EL_LAB_UNAV.FlatAppearance.BorderSize = 0
        Me.btnDEL_EL_LAB_UNAV.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_EL_LAB_UNAV.Image = CType(resources.GetObject("btnDEL_EL_LAB_UNAV.Image"), System.Drawing.Image)
        Me.btnDEL_EL_LAB_UNAV.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_EL_LAB_UNAV.Name = "btnDEL_EL_LAB_UNAV"
        Me.btnDEL_EL_LAB_UNAV.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_EL_LAB_UNAV.TabIndex = 6
        Me.btnDEL_EL_LAB_UNAV.UseVisualStyleBackColor = True
        '
        'tbEL_LbUnav_Text
        '
        Me.tbEL_LbUnav_Text.Location = New System.Drawing.Point(58, 59)
        Me.tbEL_LbUnav_Text.Name = "tbEL_LbUnav_Text"
        Me.tbEL_LbUnav_Text.Size = New System.Drawing.Size(201, 20)
        Me.tbEL_LbUnav_Text.TabIndex = 4
        '
        'cmbEL_LbUnav_TextID
        '
        Me.cmbEL_LbUnav_TextID.FormattingEnabled = True
        Me.cmbEL_LbUnav_TextID.Location = New System.Drawing.Point(58, 37)
        Me.cmbEL_LbUnav_TextID.Name = "cmbEL_LbUnav_TextID"
        Me.cmbEL_LbUnav_TextID.Size = New System.Drawing.Size(201, 21)
        Me.cmbEL_LbUnav_TextID.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "TextID:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 62)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Text:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnADD_EL_LAB_HLPT)
        Me.GroupBox6.Controls.Add(Me.cbEL_LbHelpText_InternalText)
        Me.GroupBox6.Controls.Add(Me.btnDEL_EL_LAB_HLPT)
        Me.GroupBox6.Controls.Add(Me.tbEL_LbHelp_Text)
        Me.GroupBox6.Controls.Add(Me.cmbEL_LbHelp_TextID)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Location = New System.Drawing.Point(279, 41)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(265, 87)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Label (Type: helptext)"
        '
        'btnADD_EL_LAB_HLPT
        '
        Me.btnADD_EL_LAB_HLPT.FlatAppearance.BorderSize = 0
        Me.btnADD_EL_LAB_HLPT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_EL_LAB_HLPT.Image = CType(resources.GetObject("btnADD_EL_LAB_HLPT.Image"), System.Drawing.Image)
        Me.btnADD_EL_LAB_HLPT.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_EL_LAB_HLPT.Name = "btnADD_EL_LAB_HLPT"
        Me.btnADD_EL_LAB_HLPT.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_EL_LAB_HLPT.TabIndex = 5
        Me.btnADD_EL_LAB_HLPT.UseVisualStyleBackColor = True
        '
        'cbEL_LbHelpText_InternalText
        '
        Me.cbEL_LbHelpText_InternalText.AutoSize = True
        Me.cbEL_LbHelpText_InternalText.Location = New System.Drawing.Point(58, 19)
        Me.cbEL_LbHelpText_InternalText.Name = "cbEL_LbHelpText_InternalText"
        Me.cbEL_LbHelpText_InternalText.Size = New System.Drawing.Size(85, 17)
        Me.cbEL_LbHelpText_InternalText.TabIndex = 0
        Me.cbEL_LbHelpText_InternalText.Text = "Internal Text"
        Me.cbEL_LbHelpText_InternalText.UseVisualStyleBackColor = True
        '
        'btnDEL_EL_LAB_HLPT
        '
        Me.btnDEL_EL_LAB_HLPT.FlatAppearance.BorderSize = 0
        Me.btnDEL_EL_LAB_HLPT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_EL_LAB_HLPT.Image = CType(resources.GetObject("btnDEL_EL_LAB_HLPT.Image"), System.Drawing.Image)
        Me.btnDEL_EL_LAB_HLPT.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_EL_LAB_HLPT.Name = "btnDEL_EL_LAB_HLPT"
        Me.btnDEL_EL_LAB_HLPT.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_EL_LAB_HLPT.TabIndex = 6
        Me.btnDEL_EL_LAB_HLPT.UseVisualStyleBackColor = True
        '
        'tbEL_LbHelp_Text
        '
        Me.tbEL_LbHelp_Text.Location = New System.Drawing.Point(58, 59)
        Me.tbEL_LbHelp_Text.Name = "tbEL_LbHelp_Text"
        Me.tbEL_LbHelp_Text.Size = New System.Drawing.Size(201, 20)
        Me.tbEL_LbHelp_Text.TabIndex = 4
        '
        'cmbEL_LbHelp_TextID
        '
        Me.cmbEL_LbHelp_TextID.FormattingEnabled = True
        Me.cmbEL_LbHelp_TextID.Location = New System.Drawing.Point(58, 37)
        Me.cmbEL_LbHelp_TextID.Name = "cmbEL_LbHelp_TextID"
        Me.cmbEL_LbHelp_TextID.Size = New System.Drawing.Size(201, 21)
        Me.cmbEL_LbHelp_TextID.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "TextID:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Text:"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnADD_EL_IC_LEFT)
        Me.GroupBox7.Controls.Add(Me.btnEL_Left_Browse)
        Me.GroupBox7.Controls.Add(Me.btnDEL_EL_IC_LEFT)
        Me.GroupBox7.Controls.Add(Me.tbEL_IcLeft_File)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.cbEL_IcLeft_Internal)
        Me.GroupBox7.Controls.Add(Me.cmbEL_IcLeft_SourceId)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Location = New System.Drawing.Point(9, 230)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(265, 89)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Icon (Pos: LEFT)"
        '
        'btnADD_EL_IC_LEFT
        '
        Me.btnADD_EL_IC_LEFT.FlatAppearance.BorderSize = 0
        Me.btnADD_EL_IC_LEFT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_EL_IC_LEFT.Image = CType(resources.GetObject("btnADD_EL_IC_LEFT.Image"), System.Drawing.Image)
        Me.btnADD_EL_IC_LEFT.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_EL_IC_LEFT.Name = "btnADD_EL_IC_LEFT"
        Me.btnADD_EL_IC_LEFT.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_EL_IC_LEFT.TabIndex = 6
        Me.btnADD_EL_IC_LEFT.UseVisualStyleBackColor = True
        '
        'btnEL_Left_Browse
        '
        Me.btnEL_Left_Browse.FlatAppearance.BorderSize = 0
        Me.btnEL_Left_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnEL_Left_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEL_Left_Browse.Image = CType(resources.GetObject("btnEL_Left_Browse.Image"), System.Drawing.Image)
        Me.btnEL_Left_Browse.Location = New System.Drawing.Point(237, 59)
        Me.btnEL_Left_Browse.Name = "btnEL_Left_Browse"
        Me.btnEL_Left_Browse.Size = New System.Drawing.Size(21, 19)
        Me.btnEL_Left_Browse.TabIndex = 5
        Me.btnEL_Left_Browse.UseVisualStyleBackColor = False
        '
        'btnDEL_EL_IC_LEFT
        '
        Me.btnDEL_EL_IC_LEFT.FlatAppearance.BorderSize = 0
        Me.btnDEL_EL_IC_LEFT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_EL_IC_LEFT.Image = CType(resources.GetObject("btnDEL_EL_IC_LEFT.Image"), System.Drawing.Image)
        Me.btnDEL_EL_IC_LEFT.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_EL_IC_LEFT.Name = "btnDEL_EL_IC_LEFT"
        Me.btnDEL_EL_IC_LEFT.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_EL_IC_LEFT.TabIndex = 7
        Me.btnDEL_EL_IC_LEFT.UseVisualStyleBackColor = True
        '
        'tbEL_IcLeft_File
        '
        Me.tbEL_IcLeft_File.Location = New System.Drawing.Point(58, 59)
        Me.tbEL_IcLeft_File.Name = "tbEL_IcLeft_File"
        Me.tbEL_IcLeft_File.Size = New System.Drawing.Size(176, 20)
        Me.tbEL_IcLeft_File.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 62)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(26, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "File:"
        '
        'cbEL_IcLeft_Internal
        '
        Me.cbEL_IcLeft_Internal.AutoSize = True
        Me.cbEL_IcLeft_Internal.Location = New System.Drawing.Point(58, 17)
        Me.cbEL_IcLeft_Internal.Name = "cbEL_IcLeft_Internal"
        Me.cbEL_IcLeft_Internal.Size = New System.Drawing.Size(98, 17)
        Me.cbEL_IcLeft_Internal.TabIndex = 0
        Me.cbEL_IcLeft_Internal.Text = "Internal Source"
        Me.cbEL_IcLeft_Internal.UseVisualStyleBackColor = True
        '
        'cmbEL_IcLeft_SourceId
        '
        Me.cmbEL_IcLeft_SourceId.FormattingEnabled = True
        Me.cmbEL_IcLeft_SourceId.Location = New System.Drawing.Point(59, 35)
        Me.cmbEL_IcLeft_SourceId.Name = "cmbEL_IcLeft_SourceId"
        Me.cmbEL_IcLeft_SourceId.Size = New System.Drawing.Size(200, 21)
        Me.cmbEL_IcLeft_SourceId.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "SourceID:"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Location = New System.Drawing.Point(279, 230)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(265, 89)
        Me.GroupBox8.TabIndex = 11
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Icon (Pos: CENTER)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(105, 43)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "unknown"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.btnADD_EL_IC_RIGHT)
        Me.GroupBox9.Controls.Add(Me.btnEL_Right_Browse)
        Me.GroupBox9.Controls.Add(Me.btnDEL_EL_IC_RIGHT)
        Me.GroupBox9.Controls.Add(Me.tbEL_IcRight_File)
        Me.GroupBox9.Controls.Add(Me.Label17)
        Me.GroupBox9.Controls.Add(Me.cbEL_IcRight_Internal)
        Me.GroupBox9.Controls.Add(Me.cmbEL_IcRight_SourceId)
        Me.GroupBox9.Controls.Add(Me.Label86)
        Me.GroupBox9.Location = New System.Drawing.Point(550, 230)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(265, 89)
        Me.GroupBox9.TabIndex = 12
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Icon (Pos: RIGHT)"
        '
        'btnADD_EL_IC_RIGHT
        '
        Me.btnADD_EL_IC_RIGHT.FlatAppearance.BorderSize = 0
        Me.btnADD_EL_IC_RIGHT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_EL_IC_RIGHT.Image = CType(resources.GetObject("btnADD_EL_IC_RIGHT.Image"), System.Drawing.Image)
        Me.btnADD_EL_IC_RIGHT.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_EL_IC_RIGHT.Name = "btnADD_EL_IC_RIGHT"
        Me.btnADD_EL_IC_RIGHT.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_EL_IC_RIGHT.TabIndex = 5
        Me.btnADD_EL_IC_RIGHT.UseVisualStyleBackColor = True
        '
        'btnEL_Right_Browse
        '
        Me.btnEL_Right_Browse.FlatAppearance.BorderSize = 0
        Me.btnEL_Right_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnEL_Right_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEL_Right_Browse.Image = CType(resources.GetObject("btnEL_Right_Browse.Image"), System.Drawing.Image)
        Me.btnEL_Right_Browse.Location = New System.Drawing.Point(238, 59)
        Me.btnEL_Right_Browse.Name = "btnEL_Right_Browse"
        Me.btnEL_Right_Browse.Size = New System.Drawing.Size(21, 19)
        Me.btnEL_Right_Browse.TabIndex = 7
        Me.btnEL_Right_Browse.UseVisualStyleBackColor = False
        '
        'btnDEL_EL_IC_RIGHT
        '
        Me.btnDEL_EL_IC_RIGHT.FlatAppearance.BorderSize = 0
        Me.btnDEL_EL_IC_RIGHT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_EL_IC_RIGHT.Image = CType(resources.GetObject("btnDEL_EL_IC_RIGHT.Image"), System.Drawing.Image)
        Me.btnDEL_EL_IC_RIGHT.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_EL_IC_RIGHT.Name = "btnDEL_EL_IC_RIGHT"
        Me.btnDEL_EL_IC_RIGHT.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_EL_IC_RIGHT.TabIndex = 6
        Me.btnDEL_EL_IC_RIGHT.UseVisualStyleBackColor = True
        '
        'tbEL_IcRight_File
        '
        Me.tbEL_IcRight_File.Location = New System.Drawing.Point(59, 59)
        Me.tbEL_IcRight_File.Name = "tbEL_IcRight_File"
        Me.tbEL_IcRight_File.Size = New System.Drawing.Size(176, 20)
        Me.tbEL_IcRight_File.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(26, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "File:"
        '
        'cbEL_IcRight_Internal
        '
        Me.cbEL_IcRight_Internal.AutoSize = True
        Me.cbEL_IcRight_Internal.Location = New System.Drawing.Point(59, 17)
        Me.cbEL_IcRight_Internal.Name = "cbEL_IcRight_Internal"
        Me.cbEL_IcRight_Internal.Size = New System.Drawing.Size(98, 17)
        Me.cbEL_IcRight_Internal.TabIndex = 0
        Me.cbEL_IcRight_Internal.Text = "Internal Source"
        Me.cbEL_IcRight_Internal.UseVisualStyleBackColor = True
        '
        'cmbEL_IcRight_SourceId
        '
        Me.cmbEL_IcRight_SourceId.FormattingEnabled = True
        Me.cmbEL_IcRight_SourceId.Location = New System.Drawing.Point(60, 35)
        Me.cmbEL_IcRight_SourceId.Name = "cmbEL_IcRight_SourceId"
        Me.cmbEL_IcRight_SourceId.Size = New System.Drawing.Size(199, 21)
        Me.cmbEL_IcRight_SourceId.TabIndex = 2
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(5, 38)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(55, 13)
        Me.Label86.TabIndex = 1
        Me.Label86.Text = "SourceID:"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.btnADD_EL_LNK)
        Me.GroupBox10.Controls.Add(Me.Label21)
        Me.GroupBox10.Controls.Add(Me.btnDEL_EL_LNK)
        Me.GroupBox10.Controls.Add(Me.tbJavaSuitePoint)
        Me.GroupBox10.Controls.Add(Me.tbJavaSuiteVendor)
        Me.GroupBox10.Controls.Add(Me.Label20)
        Me.GroupBox10.Controls.Add(Me.Label18)
        Me.GroupBox10.Controls.Add(Me.tbJavaSuiteName)
        Me.GroupBox10.Controls.Add(Me.cbEL_LinkType)
        Me.GroupBox10.Controls.Add(Me.Label19)
        Me.GroupBox10.Location = New System.Drawing.Point(9, 325)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(265, 113)
        Me.GroupBox10.TabIndex = 13
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Link"
        '
        'btnADD_EL_LNK
        '
        Me.btnADD_EL_LNK.FlatAppearance.BorderSize = 0
        Me.btnADD_EL_LNK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_EL_LNK.Image = CType(resources.GetObject("btnADD_EL_LNK.Image"), System.Drawing.Image)
        Me.btnADD_EL_LNK.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_EL_LNK.Name = "btnADD_EL_LNK"
        Me.btnADD_EL_LNK.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_EL_LNK.TabIndex = 8
        Me.btnADD_EL_LNK.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 87)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 13)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "javasuitepoint:"
        '
        'btnDEL_EL_LNK
        '
        Me.btnDEL_EL_LNK.FlatAppearance.BorderSize = 0
        Me.btnDEL_EL_LNK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_EL_LNK.Image = CType(resources.GetObject("btnDEL_EL_LNK.Image"), System.Drawing.Image)
        Me.btnDEL_EL_LNK.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_EL_LNK.Name = "btnDEL_EL_LNK"
        Me.btnDEL_EL_LNK.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_EL_LNK.TabIndex = 9
        Me.btnDEL_EL_LNK.UseVisualStyleBackColor = True
        '
        'tbJavaSuitePoint
        '
        Me.tbJavaSuitePoint.Location = New System.Drawing.Point(86, 84)
        Me.tbJavaSuitePoint.Name = "tbJavaSuitePoint"
        Me.tbJavaSuitePoint.Size = New System.Drawing.Size(170, 20)
        Me.tbJavaSuitePoint.TabIndex = 7
        '
        'tbJavaSuiteVendor
        '
        Me.tbJavaSuiteVendor.Location = New System.Drawing.Point(87, 61)
        Me.tbJavaSuiteVendor.Name = "tbJavaSuiteVendor"
        Me.tbJavaSuiteVendor.Size = New System.Drawing.Size(169, 20)
        Me.tbJavaSuiteVendor.TabIndex = 5
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(85, 13)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "javasuitevendor:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 41)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "javasuitename:"
        '
        'tbJavaSuiteName
        '
        Me.tbJavaSuiteName.Location = New System.Drawing.Point(87, 38)
        Me.tbJavaSuiteName.Name = "tbJavaSuiteName"
        Me.tbJavaSuiteName.Size = New System.Drawing.Size(169, 20)
        Me.tbJavaSuiteName.TabIndex = 3
        '
        'cbEL_LinkType
        '
        Me.cbEL_LinkType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEL_LinkType.FormattingEnabled = True
        Me.cbEL_LinkType.Items.AddRange(New Object() {"internal", "java"})
        Me.cbEL_LinkType.Location = New System.Drawing.Point(59, 14)
        Me.cbEL_LinkType.Name = "cbEL_LinkType"
        Me.cbEL_LinkType.Size = New System.Drawing.Size(135, 21)
        Me.cbEL_LinkType.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Type:"
        '
        'cbEL_Replace
        '
        Me.cbEL_Replace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEL_Replace.FormattingEnabled = True
        Me.cbEL_Replace.Items.AddRange(New Object() {"next"})
        Me.cbEL_Replace.Location = New System.Drawing.Point(337, 13)
        Me.cbEL_Replace.Name = "cbEL_Replace"
        Me.cbEL_Replace.Size = New System.Drawing.Size(78, 21)
        Me.cbEL_Replace.TabIndex = 3
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(283, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Replace:"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.tbEL_Id)
        Me.GroupBox11.Controls.Add(Me.btnEl_DelChilds)
        Me.GroupBox11.Controls.Add(Me.btnEl_Del)
        Me.GroupBox11.Controls.Add(Me.GroupBox30)
        Me.GroupBox11.Controls.Add(Me.btnAdd_EL_Replace)
        Me.GroupBox11.Controls.Add(Me.btnBackToParent)
        Me.GroupBox11.Controls.Add(Me.btnDEL_EL_Replace)
        Me.GroupBox11.Controls.Add(Me.pbRight)
        Me.GroupBox11.Controls.Add(Me.lbEL_ImRight)
        Me.GroupBox11.Controls.Add(Me.pbShortcut)
        Me.GroupBox11.Controls.Add(Me.pbLeft)
        Me.GroupBox11.Controls.Add(Me.pbUnSelected)
        Me.GroupBox11.Controls.Add(Me.GroupBox1)
        Me.GroupBox11.Controls.Add(Me.pbSelected)
        Me.GroupBox11.Controls.Add(Me.lbEL_ImLeft)
        Me.GroupBox11.Controls.Add(Me.lbEL_ImShortcut)
        Me.GroupBox11.Controls.Add(Me.lbEL_ImUnSel)
        Me.GroupBox11.Controls.Add(Me.lbEL_ImSel)
        Me.GroupBox11.Controls.Add(Me.Label4)
        Me.GroupBox11.Controls.Add(Me.Label22)
        Me.GroupBox11.Controls.Add(Me.cbEL_Replace)
        Me.GroupBox11.Controls.Add(Me.GroupBox10)
        Me.GroupBox11.Controls.Add(Me.GroupBox2)
        Me.GroupBox11.Controls.Add(Me.GroupBox9)
        Me.GroupBox11.Controls.Add(Me.GroupBox3)
        Me.GroupBox11.Controls.Add(Me.GroupBox8)
        Me.GroupBox11.Controls.Add(Me.GroupBox4)
        Me.GroupBox11.Controls.Add(Me.GroupBox7)
        Me.GroupBox11.Controls.Add(Me.GroupBox5)
        Me.GroupBox11.Controls.Add(Me.GroupBox6)
        Me.GroupBox11.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(821, 652)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Element"
        '
        'tbEL_Id
        '
        Me.tbEL_Id.FormattingEnabled = True
        Me.tbEL_Id.Location = New System.Drawing.Point(68, 12)
        Me.tbEL_Id.Name = "tbEL_Id"
        Me.tbEL_Id.Size = New System.Drawing.Size(202, 21)
        Me.tbEL_Id.TabIndex = 7
        '
        'btnEl_DelChilds
        '
        Me.btnEl_DelChilds.Enabled = False
        Me.btnEl_DelChilds.Image = CType(resources.GetObject("btnEl_DelChilds.Image"), System.Drawing.Image)
        Me.btnEl_DelChilds.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEl_DelChilds.Location = New System.Drawing.Point(78, 599)
        Me.btnEl_DelChilds.Name = "btnEl_DelChilds"
        Me.btnEl_DelChilds.Size = New System.Drawing.Size(93, 25)
        Me.btnEl_DelChilds.TabIndex = 27
        Me.btnEl_DelChilds.Text = "Delete Childs"
        Me.btnEl_DelChilds.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEl_DelChilds.UseVisualStyleBackColor = False
        '
        'btnEl_Del
        '
        Me.btnEl_Del.Enabled = False
        Me.btnEl_Del.Image = CType(resources.GetObject("btnEl_Del.Image"), System.Drawing.Image)
        Me.btnEl_Del.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEl_Del.Location = New System.Drawing.Point(78, 572)
        Me.btnEl_Del.Name = "btnEl_Del"
        Me.btnEl_Del.Size = New System.Drawing.Size(93, 25)
        Me.btnEl_Del.TabIndex = 26
        Me.btnEl_Del.Text = "Delete     "
        Me.btnEl_Del.UseVisualStyleBackColor = False
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.btnEl_Down)
        Me.GroupBox30.Controls.Add(Me.btnEl_UP)
        Me.GroupBox30.Location = New System.Drawing.Point(8, 557)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(64, 74)
        Me.GroupBox30.TabIndex = 25
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Move"
        '
        'btnEl_Down
        '
        Me.btnEl_Down.Enabled = False
        Me.btnEl_Down.Image = CType(resources.GetObject("btnEl_Down.Image"), System.Drawing.Image)
        Me.btnEl_Down.Location = New System.Drawing.Point(7, 43)
        Me.btnEl_Down.Name = "btnEl_Down"
        Me.btnEl_Down.Size = New System.Drawing.Size(49, 25)
        Me.btnEl_Down.TabIndex = 21
        Me.btnEl_Down.UseVisualStyleBackColor = False
        '
        'btnEl_UP
        '
        Me.btnEl_UP.Enabled = False
        Me.btnEl_UP.Image = CType(resources.GetObject("btnEl_UP.Image"), System.Drawing.Image)
        Me.btnEl_UP.Location = New System.Drawing.Point(7, 15)
        Me.btnEl_UP.Name = "btnEl_UP"
        Me.btnEl_UP.Size = New System.Drawing.Size(49, 26)
        Me.btnEl_UP.TabIndex = 20
        Me.btnEl_UP.UseVisualStyleBackColor = False
        '
        'btnAdd_EL_Replace
        '
        Me.btnAdd_EL_Replace.FlatAppearance.BorderSize = 0
        Me.btnAdd_EL_Replace.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAdd_EL_Replace.Image = CType(resources.GetObject("btnAdd_EL_Replace.Image"), System.Drawing.Image)
        Me.btnAdd_EL_Replace.Location = New System.Drawing.Point(421, 14)
        Me.btnAdd_EL_Replace.Name = "btnAdd_EL_Replace"
        Me.btnAdd_EL_Replace.Size = New System.Drawing.Size(19, 19)
        Me.btnAdd_EL_Replace.TabIndex = 7
        Me.btnAdd_EL_Replace.UseVisualStyleBackColor = True
        '
        'btnBackToParent
        '
        Me.btnBackToParent.Image = CType(resources.GetObject("btnBackToParent.Image"), System.Drawing.Image)
        Me.btnBackToParent.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBackToParent.Location = New System.Drawing.Point(195, 599)
        Me.btnBackToParent.Name = "btnBackToParent"
        Me.btnBackToParent.Size = New System.Drawing.Size(116, 25)
        Me.btnBackToParent.TabIndex = 14
        Me.btnBackToParent.Text = "Back to Parent"
        Me.btnBackToParent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBackToParent.UseVisualStyleBackColor = False
        '
        'btnDEL_EL_Replace
        '
        Me.btnDEL_EL_Replace.FlatAppearance.BorderSize = 0
        Me.btnDEL_EL_Replace.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_EL_Replace.Image = CType(resources.GetObject("btnDEL_EL_Replace.Image"), System.Drawing.Image)
        Me.btnDEL_EL_Replace.Location = New System.Drawing.Point(442, 14)
        Me.btnDEL_EL_Replace.Name = "btnDEL_EL_Replace"
        Me.btnDEL_EL_Replace.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_EL_Replace.TabIndex = 8
        Me.btnDEL_EL_Replace.UseVisualStyleBackColor = True
        '
        'pbRight
        '
        Me.pbRight.Location = New System.Drawing.Point(104, 465)
        Me.pbRight.Name = "pbRight"
        Me.pbRight.Size = New System.Drawing.Size(89, 77)
        Me.pbRight.TabIndex = 18
        Me.pbRight.UseVisualStyleBackColor = True
        '
        'lbEL_ImRight
        '
        Me.lbEL_ImRight.AutoSize = True
        Me.lbEL_ImRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbEL_ImRight.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbEL_ImRight.Location = New System.Drawing.Point(101, 449)
        Me.lbEL_ImRight.Name = "lbEL_ImRight"
        Me.lbEL_ImRight.Size = New System.Drawing.Size(46, 13)
        Me.lbEL_ImRight.TabIndex = 17
        Me.lbEL_ImRight.Text = "RIGHT"
        '
        'pbShortcut
        '
        Me.pbShortcut.Location = New System.Drawing.Point(199, 465)
        Me.pbShortcut.Name = "pbShortcut"
        Me.pbShortcut.Size = New System.Drawing.Size(89, 77)
        Me.pbShortcut.TabIndex = 20
        Me.pbShortcut.UseVisualStyleBackColor = True
        '
        'pbLeft
        '
        Me.pbLeft.Location = New System.Drawing.Point(9, 465)
        Me.pbLeft.Name = "pbLeft"
        Me.pbLeft.Size = New System.Drawing.Size(89, 77)
        Me.pbLeft.TabIndex = 16
        Me.pbLeft.UseVisualStyleBackColor = True
        '
        'pbUnSelected
        '
        Me.pbUnSelected.Location = New System.Drawing.Point(573, 398)
        Me.pbUnSelected.Name = "pbUnSelected"
        Me.pbUnSelected.Size = New System.Drawing.Size(242, 249)
        Me.pbUnSelected.TabIndex = 24
        Me.pbUnSelected.UseVisualStyleBackColor = True
        '
        'pbSelected
        '
        Me.pbSelected.Location = New System.Drawing.Point(328, 398)
        Me.pbSelected.Name = "pbSelected"
        Me.pbSelected.Size = New System.Drawing.Size(242, 249)
        Me.pbSelected.TabIndex = 22
        Me.pbSelected.UseVisualStyleBackColor = True
        '
        'lbEL_ImLeft
        '
        Me.lbEL_ImLeft.AutoSize = True
        Me.lbEL_ImLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbEL_ImLeft.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbEL_ImLeft.Location = New System.Drawing.Point(7, 449)
        Me.lbEL_ImLeft.Name = "lbEL_ImLeft"
        Me.lbEL_ImLeft.Size = New System.Drawing.Size(37, 13)
        Me.lbEL_ImLeft.TabIndex = 15
        Me.lbEL_ImLeft.Text = "LEFT"
        '
        'lbEL_ImShortcut
        '
        Me.lbEL_ImShortcut.AutoSize = True
        Me.lbEL_ImShortcut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbEL_ImShortcut.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbEL_ImShortcut.Location = New System.Drawing.Point(197, 449)
        Me.lbEL_ImShortcut.Name = "lbEL_ImShortcut"
        Me.lbEL_ImShortcut.Size = New System.Drawing.Size(75, 13)
        Me.lbEL_ImShortcut.TabIndex = 19
        Me.lbEL_ImShortcut.Text = "SHORTCUT"
        '
        'lbEL_ImUnSel
        '
        Me.lbEL_ImUnSel.AutoSize = True
        Me.lbEL_ImUnSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbEL_ImUnSel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbEL_ImUnSel.Location = New System.Drawing.Point(570, 382)
        Me.lbEL_ImUnSel.Name = "lbEL_ImUnSel"
        Me.lbEL_ImUnSel.Size = New System.Drawing.Size(89, 13)
        Me.lbEL_ImUnSel.TabIndex = 23
        Me.lbEL_ImUnSel.Text = "UNSELECTED"
        '
        'lbEL_ImSel
        '
        Me.lbEL_ImSel.AutoSize = True
        Me.lbEL_ImSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbEL_ImSel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbEL_ImSel.Location = New System.Drawing.Point(325, 382)
        Me.lbEL_ImSel.Name = "lbEL_ImSel"
        Me.lbEL_ImSel.Size = New System.Drawing.Size(71, 13)
        Me.lbEL_ImSel.TabIndex = 21
        Me.lbEL_ImSel.Text = "SELECTED"
        '
        'tvMenu
        '
        Me.tvMenu.AllowDrop = True
        Me.tvMenu.ContextMenuStrip = Me.cmsTV
        Me.tvMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMenu.Enabled = False
        Me.tvMenu.HideSelection = False
        Me.tvMenu.ImageIndex = 0
        Me.tvMenu.ImageList = Me.ImageList1
        Me.tvMenu.LabelEdit = True
        Me.tvMenu.Location = New System.Drawing.Point(0, 0)
        Me.tvMenu.Name = "tvMenu"
        Me.tvMenu.SelectedImageIndex = 0
        Me.tvMenu.ShowNodeToolTips = True
        Me.tvMenu.Size = New System.Drawing.Size(267, 684)
        Me.tvMenu.TabIndex = 0
        '
        'cmsTV
        '
        Me.cmsTV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem, Me.DeleteChildToolStripMenuItem, Me.ToolStripMenuItem2, Me.CreateSubMenuToolStripMenuItem1, Me.ToolStripMenuItem3, Me.CreateElementToolStripMenuItem})
        Me.cmsTV.Name = "cmsTV"
        Me.cmsTV.Size = New System.Drawing.Size(166, 104)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = CType(resources.GetObject("DeleteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'DeleteChildToolStripMenuItem
        '
        Me.DeleteChildToolStripMenuItem.Image = CType(resources.GetObject("DeleteChildToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteChildToolStripMenuItem.Name = "DeleteChildToolStripMenuItem"
        Me.DeleteChildToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.DeleteChildToolStripMenuItem.Text = "Delete Childs"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(162, 6)
        '
        'CreateSubMenuToolStripMenuItem1
        '
        Me.CreateSubMenuToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesktopTopMenuGFX2ToolStripMenuItem, Me.DesktopFullScreenToolStripMenuItem, Me.DesktopSmallToolStripMenuItem, Me.DesktopMediumToolStripMenuItem, Me.DesktopLargeToolStripMenuItem, Me.ToolStripMenuItem6, Me.TabMenuToolStripMenuItem, Me.ToolStripMenuItem7, Me.SingleRowToolStripMenuItem, Me.TwoRowToolStripMenuItem, Me.TwoRowLargeToolStripMenuItem, Me.TwoRowHighlightToolStripMenuItem})
        Me.CreateSubMenuToolStripMenuItem1.Image = CType(resources.GetObject("CreateSubMenuToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CreateSubMenuToolStripMenuItem1.Name = "CreateSubMenuToolStripMenuItem1"
        Me.CreateSubMenuToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.CreateSubMenuToolStripMenuItem1.Text = "Create SubMenu"
        '
        'DesktopTopMenuGFX2ToolStripMenuItem
        '
        Me.DesktopTopMenuGFX2ToolStripMenuItem.AccessibleDescription = "DTGFX"
        Me.DesktopTopMenuGFX2ToolStripMenuItem.Name = "DesktopTopMenuGFX2ToolStripMenuItem"
        Me.DesktopTopMenuGFX2ToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.DesktopTopMenuGFX2ToolStripMenuItem.Text = "DesktopTopMenuGFX2"
        '
        'DesktopFullScreenToolStripMenuItem
        '
        Me.DesktopFullScreenToolStripMenuItem.AccessibleDescription = "DTF"
        Me.DesktopFullScreenToolStripMenuItem.Name = "DesktopFullScreenToolStripMenuItem"
        Me.DesktopFullScreenToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.DesktopFullScreenToolStripMenuItem.Text = "DesktopFullScreen"
        '
        'DesktopSmallToolStripMenuItem
        '
        Me.DesktopSmallToolStripMenuItem.AccessibleDescription = "DTS"
        Me.DesktopSmallToolStripMenuItem.Name = "DesktopSmallToolStripMenuItem"
        Me.DesktopSmallToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.DesktopSmallToolStripMenuItem.Text = "DesktopSmall"
        '
        'DesktopMediumToolStripMenuItem
        '
        Me.DesktopMediumToolStripMenuItem.AccessibleDescription = "DTM"
        Me.DesktopMediumToolStripMenuItem.Name = "DesktopMediumToolStripMenuItem"
        Me.DesktopMediumToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.DesktopMediumToolStripMenuItem.Text = "DesktopMedium"
        '
        'DesktopLargeToolStripMenuItem
        '
        Me.DesktopLargeToolStripMenuItem.AccessibleDescription = "DTL"
        Me.DesktopLargeToolStripMenuItem.Name = "DesktopLargeToolStripMenuItem"
        Me.DesktopLargeToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.DesktopLargeToolStripMenuItem.Text = "DesktopLarge"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(190, 6)
        '
        'TabMenuToolStripMenuItem
        '
        Me.TabMenuToolStripMenuItem.AccessibleDescription = "TAB"
        Me.TabMenuToolStripMenuItem.Name = "TabMenuToolStripMenuItem"
        Me.TabMenuToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.TabMenuToolStripMenuItem.Text = "TabMenu"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(190, 6)
        '
        'SingleRowToolStripMenuItem
        '
        Me.SingleRowToolStripMenuItem.AccessibleDescription = "LS"
        Me.SingleRowToolStripMenuItem.Name = "SingleRowToolStripMenuItem"
        Me.SingleRowToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.SingleRowToolStripMenuItem.Text = "SingleRow"
        '
        'TwoRowToolStripMenuItem
        '
        Me.TwoRowToolStripMenuItem.AccessibleDescription = "LTR"
        Me.TwoRowToolStripMenuItem.Name = "TwoRowToolStripMenuItem"
        Me.TwoRowToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.TwoRowToolStripMenuItem.Text = "TwoRow"
        '
        'TwoRowLargeToolStripMenuItem
        '
        Me.TwoRowLargeToolStripMenuItem.AccessibleDescription = "LTRL"
        Me.TwoRowLargeToolStripMenuItem.Name = "TwoRowLargeToolStripMenuItem"
        Me.TwoRowLargeToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.TwoRowLargeToolStripMenuItem.Text = "TwoRowLarge"
        '
        'TwoRowHighlightToolStripMenuItem
        '
        Me.TwoRowHighlightToolStripMenuItem.AccessibleDescription = "LTRH"
        Me.TwoRowHighlightToolStripMenuItem.Name = "TwoRowHighlightToolStripMenuItem"
        Me.TwoRowHighlightToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.TwoRowHighlightToolStripMenuItem.Text = "TwoRowHighlight"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(162, 6)
        '
        'CreateElementToolStripMenuItem
        '
        Me.CreateElementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.SpecialToolStripMenuItem})
        Me.CreateElementToolStripMenuItem.Image = CType(resources.GetObject("CreateElementToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateElementToolStripMenuItem.Name = "CreateElementToolStripMenuItem"
        Me.CreateElementToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
    End Sub
End Class
