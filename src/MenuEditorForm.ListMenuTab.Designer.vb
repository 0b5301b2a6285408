Partial Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeListMenuTab()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MenuEditorForm))
        Label87.Size = New System.Drawing.Size(26, 13)
        Label87.TabIndex = 3
        Label87.Text = "File:"
        '
        'cbMN3_IcRight_Internal
        '
        cbMN3_IcRight_Internal.AutoSize = True
        cbMN3_IcRight_Internal.Location = New System.Drawing.Point(59, 14)
        cbMN3_IcRight_Internal.Name = "cbMN3_IcRight_Internal"
        cbMN3_IcRight_Internal.Size = New System.Drawing.Size(98, 17)
        cbMN3_IcRight_Internal.TabIndex = 0
        cbMN3_IcRight_Internal.Text = "Internal Source"
        cbMN3_IcRight_Internal.UseVisualStyleBackColor = True
        '
        'cmbMN3_IcRight_SourceId
        '
        cmbMN3_IcRight_SourceId.FormattingEnabled = True
        cmbMN3_IcRight_SourceId.Location = New System.Drawing.Point(59, 31)
        cmbMN3_IcRight_SourceId.Name = "cmbMN3_IcRight_SourceId"
        cmbMN3_IcRight_SourceId.Size = New System.Drawing.Size(200, 21)
        cmbMN3_IcRight_SourceId.TabIndex = 2
        '
        'Label88
        '
        Label88.AutoSize = True
        Label88.Location = New System.Drawing.Point(5, 35)
        Label88.Name = "Label88"
        Label88.Size = New System.Drawing.Size(55, 13)
        Label88.TabIndex = 1
        Label88.Text = "SourceID:"
        '
        'btnMN3_Enter
        '
        btnMN3_Enter.Enabled = False
        btnMN3_Enter.Image = CType(resources.GetObject("btnMN3_Enter.Image"), System.Drawing.Image)
        btnMN3_Enter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        btnMN3_Enter.Location = New System.Drawing.Point(9, 623)
        btnMN3_Enter.Name = "btnMN3_Enter"
        btnMN3_Enter.Size = New System.Drawing.Size(60, 23)
        btnMN3_Enter.TabIndex = 8
        btnMN3_Enter.Text = "Enter"
        btnMN3_Enter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        btnMN3_Enter.UseVisualStyleBackColor = False
        '
        'btnMenu3_GoToElement
        '
        btnMenu3_GoToElement.Enabled = False
        btnMenu3_GoToElement.Image = CType(resources.GetObject("btnMenu3_GoToElement.Image"), System.Drawing.Image)
        btnMenu3_GoToElement.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        btnMenu3_GoToElement.Location = New System.Drawing.Point(176, 623)
        btnMenu3_GoToElement.Name = "btnMenu3_GoToElement"
        btnMenu3_GoToElement.Size = New System.Drawing.Size(98, 23)
        btnMenu3_GoToElement.TabIndex = 9
        btnMenu3_GoToElement.Text = "Go to Element"
        btnMenu3_GoToElement.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        btnMenu3_GoToElement.UseVisualStyleBackColor = False
        '
        'Label48
        '
        Label48.AutoSize = True
        Label48.Location = New System.Drawing.Point(6, 16)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(62, 13)
        Label48.TabIndex = 0
        Label48.Text = "Element ID:"
        '
        'GroupBox24
        '
        GroupBox24.Controls.Add(Me.btnADD_M3_LINK)
        GroupBox24.Controls.Add(Me.btnDEL_M3_LINK)
        GroupBox24.Controls.Add(Me.Label67)
        GroupBox24.Controls.Add(Me.tbMN3JavaSuitePoint)
        GroupBox24.Controls.Add(Me.tbMN3JavaSuiteVendor)
        GroupBox24.Controls.Add(Me.Label68)
        GroupBox24.Controls.Add(Me.Label69)
        GroupBox24.Controls.Add(Me.tbMN3JavaSuiteName)
        GroupBox24.Controls.Add(Me.cbMN3_LinkType)
        GroupBox24.Controls.Add(Me.Label70)
        GroupBox24.Location = New System.Drawing.Point(9, 519)
        GroupBox24.Name = "GroupBox24"
        GroupBox24.Size = New System.Drawing.Size(265, 102)
        GroupBox24.TabIndex = 7
        GroupBox24.TabStop = False
        GroupBox24.Text = "Link"
        '
        'btnADD_M3_LINK
        '
        Me.btnADD_M3_LINK.FlatAppearance.BorderSize = 0
        Me.btnADD_M3_LINK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M3_LINK.Image = CType(resources.GetObject("btnADD_M3_LINK.Image"), System.Drawing.Image)
        Me.btnADD_M3_LINK.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M3_LINK.Name = "btnADD_M3_LINK"
        Me.btnADD_M3_LINK.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M3_LINK.TabIndex = 69
        Me.btnADD_M3_LINK.UseVisualStyleBackColor = True
        '
        'btnDEL_M3_LINK
        '
        Me.btnDEL_M3_LINK.FlatAppearance.BorderSize = 0
        Me.btnDEL_M3_LINK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M3_LINK.Image = CType(resources.GetObject("btnDEL_M3_LINK.Image"), System.Drawing.Image)
        Me.btnDEL_M3_LINK.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M3_LINK.Name = "btnDEL_M3_LINK"
        Me.btnDEL_M3_LINK.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M3_LINK.TabIndex = 68
        Me.btnDEL_M3_LINK.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Label67.AutoSize = True
        Label67.Location = New System.Drawing.Point(4, 82)
        Label67.Name = "Label67"
        Label67.Size = New System.Drawing.Size(75, 13)
        Label67.TabIndex = 6
        Label67.Text = "javasuitepoint:"
        '
        'tbMN3JavaSuitePoint
        '
        tbMN3JavaSuitePoint.Location = New System.Drawing.Point(86, 78)
        tbMN3JavaSuitePoint.Name = "tbMN3JavaSuitePoint"
        tbMN3JavaSuitePoint.Size = New System.Drawing.Size(173, 20)
        tbMN3JavaSuitePoint.TabIndex = 7
        '
        'tbMN3JavaSuiteVendor
        '
        tbMN3JavaSuiteVendor.Location = New System.Drawing.Point(86, 56)
        tbMN3JavaSuiteVendor.Name = "tbMN3JavaSuiteVendor"
        tbMN3JavaSuiteVendor.Size = New System.Drawing.Size(173, 20)
        tbMN3JavaSuiteVendor.TabIndex = 5
        '
        'Label68
        '
        Label68.AutoSize = True
        Label68.Location = New System.Drawing.Point(3, 61)
        Label68.Name = "Label68"
        Label68.Size = New System.Drawing.Size(85, 13)
        Label68.TabIndex = 4
        Label68.Text = "javasuitevendor:"
        '
        'Label69
        '
        Label69.AutoSize = True
        Label69.Location = New System.Drawing.Point(3, 38)
        Label69.Name = "Label69"
        Label69.Size = New System.Drawing.Size(78, 13)
        Label69.TabIndex = 2
        Label69.Text = "javasuitename:"
        '
        'tbMN3JavaSuiteName
        '
        tbMN3JavaSuiteName.Location = New System.Drawing.Point(86, 34)
        tbMN3JavaSuiteName.Name = "tbMN3JavaSuiteName"
        tbMN3JavaSuiteName.Size = New System.Drawing.Size(173, 20)
        tbMN3JavaSuiteName.TabIndex = 3
        '
        'cbMN3_LinkType
        '
        cbMN3_LinkType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbMN3_LinkType.FormattingEnabled = True
        cbMN3_LinkType.Items.AddRange(New Object() {"internal", "java"})
        cbMN3_LinkType.Location = New System.Drawing.Point(59, 11)
        cbMN3_LinkType.Name = "cbMN3_LinkType"
        cbMN3_LinkType.Size = New System.Drawing.Size(126, 21)
        cbMN3_LinkType.TabIndex = 1
        '
        'Label70
        '
        Label70.AutoSize = True
        Label70.Location = New System.Drawing.Point(4, 16)
        Label70.Name = "Label70"
        Label70.Size = New System.Drawing.Size(34, 13)
        Label70.TabIndex = 0
        Label70.Text = "Type:"
        '
        'GroupBox25
        '
        GroupBox25.Controls.Add(Me.btnADD_M3_IC_LEFT)
        GroupBox25.Controls.Add(Me.btnMN3_Left_Browse)
        GroupBox25.Controls.Add(Me.btnDEL_M3_IC_LEFT)
        GroupBox25.Controls.Add(Me.tbMN3_IcLeft_File)
        GroupBox25.Controls.Add(Me.Label71)
        GroupBox25.Controls.Add(Me.cbMN3_IcLeft_Internal)
        GroupBox25.Controls.Add(Me.cmbMN3_IcLeft_SourceId)
        GroupBox25.Controls.Add(Me.Label72)
        GroupBox25.Location = New System.Drawing.Point(9, 279)
        GroupBox25.Name = "GroupBox25"
        GroupBox25.Size = New System.Drawing.Size(265, 79)
        GroupBox25.TabIndex = 5
        GroupBox25.TabStop = False
        GroupBox25.Text = "Icon (Pos: LEFT)"
        '
        'btnADD_M3_IC_LEFT
        '
        Me.btnADD_M3_IC_LEFT.FlatAppearance.BorderSize = 0
        Me.btnADD_M3_IC_LEFT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M3_IC_LEFT.Image = CType(resources.GetObject("btnADD_M3_IC_LEFT.Image"), System.Drawing.Image)
        Me.btnADD_M3_IC_LEFT.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M3_IC_LEFT.Name = "btnADD_M3_IC_LEFT"
        Me.btnADD_M3_IC_LEFT.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M3_IC_LEFT.TabIndex = 6
        Me.btnADD_M3_IC_LEFT.UseVisualStyleBackColor = True
        '
        'btnMN3_Left_Browse
        '
        Me.btnMN3_Left_Browse.FlatAppearance.BorderSize = 0
        Me.btnMN3_Left_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnMN3_Left_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMN3_Left_Browse.Image = CType(resources.GetObject("btnMN3_Left_Browse.Image"), System.Drawing.Image)
        Me.btnMN3_Left_Browse.Location = New System.Drawing.Point(238, 54)
        Me.btnMN3_Left_Browse.Name = "btnMN3_Left_Browse"
        Me.btnMN3_Left_Browse.Size = New System.Drawing.Size(21, 19)
        Me.btnMN3_Left_Browse.TabIndex = 5
        Me.btnMN3_Left_Browse.UseVisualStyleBackColor = False
        '
        'btnDEL_M3_IC_LEFT
        '
        Me.btnDEL_M3_IC_LEFT.FlatAppearance.BorderSize = 0
        Me.btnDEL_M3_IC_LEFT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M3_IC_LEFT.Image = CType(resources.GetObject("btnDEL_M3_IC_LEFT.Image"), System.Drawing.Image)
        Me.btnDEL_M3_IC_LEFT.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M3_IC_LEFT.Name = "btnDEL_M3_IC_LEFT"
        Me.btnDEL_M3_IC_LEFT.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M3_IC_LEFT.TabIndex = 7
        Me.btnDEL_M3_IC_LEFT.UseVisualStyleBackColor = True
        '
        'tbMN3_IcLeft_File
        '
        tbMN3_IcLeft_File.Location = New System.Drawing.Point(58, 54)
        tbMN3_IcLeft_File.Name = "tbMN3_IcLeft_File"
        tbMN3_IcLeft_File.Size = New System.Drawing.Size(176, 20)
        tbMN3_IcLeft_File.TabIndex = 4
        '
        'Label71
        '
        Label71.AutoSize = True
        Label71.Location = New System.Drawing.Point(6, 57)
        Label71.Name = "Label71"
        Label71.Size = New System.Drawing.Size(26, 13)
        Label71.TabIndex = 3
        Label71.Text = "File:"
        '
        'cbMN3_IcLeft_Internal
        '
        cbMN3_IcLeft_Internal.AutoSize = True
        cbMN3_IcLeft_Internal.Location = New System.Drawing.Point(58, 14)
        cbMN3_IcLeft_Internal.Name = "cbMN3_IcLeft_Internal"
        cbMN3_IcLeft_Internal.Size = New System.Drawing.Size(98, 17)
        cbMN3_IcLeft_Internal.TabIndex = 0
        cbMN3_IcLeft_Internal.Text = "Internal Source"
        cbMN3_IcLeft_Internal.UseVisualStyleBackColor = True
        '
        'cmbMN3_IcLeft_SourceId
        '
        cmbMN3_IcLeft_SourceId.FormattingEnabled = True
        cmbMN3_IcLeft_SourceId.Location = New System.Drawing.Point(58, 31)
        cmbMN3_IcLeft_SourceId.Name = "cmbMN3_IcLeft_SourceId"
        cmbMN3_IcLeft_SourceId.Size = New System.Drawing.Size(201, 21)
        cmbMN3_IcLeft_SourceId.TabIndex = 2
        '
        'Label72
        '
        Label72.AutoSize = True
        Label72.Location = New System.Drawing.Point(3, 36)
        Label72.Name = "Label72"
        Label72.Size = New System.Drawing.Size(55, 13)
        Label72.TabIndex = 1
        Label72.Text = "SourceID:"
        '
        'GroupBox23
        '
        GroupBox23.Controls.Add(Me.btnADD_M3_LAB_HLPT)
        GroupBox23.Controls.Add(Me.cbMN3_LbHelpText_InternalText)
        GroupBox23.Controls.Add(Me.btnDEL_M3_LAB_HLPT)
        GroupBox23.Controls.Add(Me.tbMN3_LbHelp_Text)
        GroupBox23.Controls.Add(Me.cmbMN3_LbHelp_TextID)
        GroupBox23.Controls.Add(Me.Label59)
        GroupBox23.Controls.Add(Me.Label60)
        GroupBox23.Location = New System.Drawing.Point(9, 118)
        GroupBox23.Name = "GroupBox23"
        GroupBox23.Size = New System.Drawing.Size(265, 79)
        GroupBox23.TabIndex = 3
        GroupBox23.TabStop = False
        GroupBox23.Text = "Label (Type: helptext)"
        '
        'btnADD_M3_LAB_HLPT
        '
        Me.btnADD_M3_LAB_HLPT.FlatAppearance.BorderSize = 0
        Me.btnADD_M3_LAB_HLPT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M3_LAB_HLPT.Image = CType(resources.GetObject("btnADD_M3_LAB_HLPT.Image"), System.Drawing.Image)
        Me.btnADD_M3_LAB_HLPT.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M3_LAB_HLPT.Name = "btnADD_M3_LAB_HLPT"
        Me.btnADD_M3_LAB_HLPT.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M3_LAB_HLPT.TabIndex = 5
        Me.btnADD_M3_LAB_HLPT.UseVisualStyleBackColor = True
        '
        'cbMN3_LbHelpText_InternalText
        '
        cbMN3_LbHelpText_InternalText.AutoSize = True
        cbMN3_LbHelpText_InternalText.Location = New System.Drawing.Point(58, 14)
        cbMN3_LbHelpText_InternalText.Name = "cbMN3_LbHelpText_InternalText"
        cbMN3_LbHelpText_InternalText.Size = New System.Drawing.Size(85, 17)
        cbMN3_LbHelpText_InternalText.TabIndex = 0
        cbMN3_LbHelpText_InternalText.Text = "Internal Text"
        cbMN3_LbHelpText_InternalText.UseVisualStyleBackColor = True
        '
        'btnDEL_M3_LAB_HLPT
        '
        Me.btnDEL_M3_LAB_HLPT.FlatAppearance.BorderSize = 0
        Me.btnDEL_M3_LAB_HLPT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M3_LAB_HLPT.Image = CType(resources.GetObject("btnDEL_M3_LAB_HLPT.Image"), System.Drawing.Image)
        Me.btnDEL_M3_LAB_HLPT.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M3_LAB_HLPT.Name = "btnDEL_M3_LAB_HLPT"
        Me.btnDEL_M3_LAB_HLPT.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M3_LAB_HLPT.TabIndex = 6
        Me.btnDEL_M3_LAB_HLPT.UseVisualStyleBackColor = True
        '
        'tbMN3_LbHelp_Text
        '
        tbMN3_LbHelp_Text.AcceptsReturn = True
        tbMN3_LbHelp_Text.Location = New System.Drawing.Point(58, 53)
        tbMN3_LbHelp_Text.Name = "tbMN3_LbHelp_Text"
        tbMN3_LbHelp_Text.Size = New System.Drawing.Size(201, 20)
        tbMN3_LbHelp_Text.TabIndex = 4
        '
        'cmbMN3_LbHelp_TextID
        '
        cmbMN3_LbHelp_TextID.FormattingEnabled = True
        cmbMN3_LbHelp_TextID.Location = New System.Drawing.Point(58, 31)
        cmbMN3_LbHelp_TextID.Name = "cmbMN3_LbHelp_TextID"
        cmbMN3_LbHelp_TextID.Size = New System.Drawing.Size(201, 21)
        cmbMN3_LbHelp_TextID.TabIndex = 2
        '
        'Label59
        '
        Label59.AutoSize = True
        Label59.Location = New System.Drawing.Point(4, 35)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(42, 13)
        Label59.TabIndex = 1
        Label59.Text = "TextID:"
        '
        'Label60
        '
        Label60.AutoSize = True
        Label60.Location = New System.Drawing.Point(6, 57)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(31, 13)
        Label60.TabIndex = 3
        Label60.Text = "Text:"
        '
        'GroupBox21
        '
        GroupBox21.Controls.Add(Me.btnADD_M3_LAB_NAME)
        GroupBox21.Controls.Add(Me.cbMN3_LbName_InternalText)
        GroupBox21.Controls.Add(Me.btnDEL_M3_LAB_NAME)
        GroupBox21.Controls.Add(Me.tbMN3_LbName_Text)
        GroupBox21.Controls.Add(Me.cmbMN3_LbName_TextID)
        GroupBox21.Controls.Add(Me.Label55)
        GroupBox21.Controls.Add(Me.Label56)
        GroupBox21.Location = New System.Drawing.Point(9, 36)
        GroupBox21.Name = "GroupBox21"
        GroupBox21.Size = New System.Drawing.Size(265, 80)
        GroupBox21.TabIndex = 2
        GroupBox21.TabStop = False
        GroupBox21.Text = "Label (Type: name)"
        '
        'btnADD_M3_LAB_NAME
        '
        Me.btnADD_M3_LAB_NAME.FlatAppearance.BorderSize = 0
        Me.btnADD_M3_LAB_NAME.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M3_LAB_NAME.Image = CType(resources.GetObject("btnADD_M3_LAB_NAME.Image"), System.Drawing.Image)
        Me.btnADD_M3_LAB_NAME.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M3_LAB_NAME.Name = "btnADD_M3_LAB_NAME"
        Me.btnADD_M3_LAB_NAME.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M3_LAB_NAME.TabIndex = 5
        Me.btnADD_M3_LAB_NAME.UseVisualStyleBackColor = True
        '
        'cbMN3_LbName_InternalText
        '
        cbMN3_LbName_InternalText.AutoSize = True
        cbMN3_LbName_InternalText.Location = New System.Drawing.Point(58, 15)
        cbMN3_LbName_InternalText.Name = "cbMN3_LbName_InternalText"
        cbMN3_LbName_InternalText.Size = New System.Drawing.Size(85, 17)
        cbMN3_LbName_InternalText.TabIndex = 0
        cbMN3_LbName_InternalText.Text = "Internal Text"
        cbMN3_LbName_InternalText.UseVisualStyleBackColor = True
        '
        'btnDEL_M3_LAB_NAME
        '
        Me.btnDEL_M3_LAB_NAME.FlatAppearance.BorderSize = 0
        Me.btnDEL_M3_LAB_NAME.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M3_LAB_NAME.Image = CType(resources.GetObject("btnDEL_M3_LAB_NAME.Image"), System.Drawing.Image)
        Me.btnDEL_M3_LAB_NAME.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M3_LAB_NAME.Name = "btnDEL_M3_LAB_NAME"
        Me.btnDEL_M3_LAB_NAME.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M3_LAB_NAME.TabIndex = 6
        Me.btnDEL_M3_LAB_NAME.UseVisualStyleBackColor = True
        '
        'tbMN3_LbName_Text
        '
        tbMN3_LbName_Text.Location = New System.Drawing.Point(58, 54)
        tbMN3_LbName_Text.Name = "tbMN3_LbName_Text"
        tbMN3_LbName_Text.Size = New System.Drawing.Size(201, 20)
        tbMN3_LbName_Text.TabIndex = 4
        '
        'cmbMN3_LbName_TextID
        '
        cmbMN3_LbName_TextID.FormattingEnabled = True
        cmbMN3_LbName_TextID.Location = New System.Drawing.Point(58, 32)
        cmbMN3_LbName_TextID.Name = "cmbMN3_LbName_TextID"
        cmbMN3_LbName_TextID.Size = New System.Drawing.Size(201, 21)
        cmbMN3_LbName_TextID.TabIndex = 2
        '
        'Label55
        '
        Label55.AutoSize = True
        Label55.Location = New System.Drawing.Point(4, 36)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(42, 13)
        Label55.TabIndex = 1
        Label55.Text = "TextID:"
        '
        'Label56
        '
        Label56.AutoSize = True
        Label56.Location = New System.Drawing.Point(6, 57)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(31, 13)
        Label56.TabIndex = 3
        Label56.Text = "Text:"
        '
        'GroupBox22
        '
        GroupBox22.Controls.Add(Me.btnADD_M3_LAB_UNAV)
        GroupBox22.Controls.Add(Me.cbMN3_LbUnav_InternalText)
        GroupBox22.Controls.Add(Me.btnDEL_M3_LAB_UNAV)
        GroupBox22.Controls.Add(Me.tbMN3_LbUnav_Text)
        GroupBox22.Controls.Add(Me.cmbMN3_LbUnav_TextID)
        GroupBox22.Controls.Add(Me.Label57)
        GroupBox22.Controls.Add(Me.Label58)
        GroupBox22.Location = New System.Drawing.Point(9, 199)
        GroupBox22.Name = "GroupBox22"
        GroupBox22.Size = New System.Drawing.Size(265, 78)
        GroupBox22.TabIndex = 4
        GroupBox22.TabStop = False
        GroupBox22.Text = "Label (Type: unavailable)"
        '
        'btnADD_M3_LAB_UNAV
        '
        Me.btnADD_M3_LAB_UNAV.FlatAppearance.BorderSize = 0
        Me.btnADD_M3_LAB_UNAV.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M3_LAB_UNAV.Image = CType(resources.GetObject("btnADD_M3_LAB_UNAV.Image"), System.Drawing.Image)
        Me.btnADD_M3_LAB_UNAV.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M3_LAB_UNAV.Name = "btnADD_M3_LAB_UNAV"
        Me.btnADD_M3_LAB_UNAV.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M3_LAB_UNAV.TabIndex = 5
        Me.btnADD_M3_LAB_UNAV.UseVisualStyleBackColor = True
        '
        'cbMN3_LbUnav_InternalText
        '
        cbMN3_LbUnav_InternalText.AutoSize = True
        cbMN3_LbUnav_InternalText.Location = New System.Drawing.Point(58, 14)
        cbMN3_LbUnav_InternalText.Name = "cbMN3_LbUnav_InternalText"
        cbMN3_LbUnav_InternalText.Size = New System.Drawing.Size(85, 17)
        cbMN3_LbUnav_InternalText.TabIndex = 0
        cbMN3_LbUnav_InternalText.Text = "Internal Text"
        cbMN3_LbUnav_InternalText.UseVisualStyleBackColor = True
        '
        'btnDEL_M3_LAB_UNAV
        '
        Me.btnDEL_M3_LAB_UNAV.FlatAppearance.BorderSize = 0
        Me.btnDEL_M3_LAB_UNAV.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M3_LAB_UNAV.Image = CType(resources.GetObject("btnDEL_M3_LAB_UNAV.Image"), System.Drawing.Image)
        Me.btnDEL_M3_LAB_UNAV.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M3_LAB_UNAV.Name = "btnDEL_M3_LAB_UNAV"
        Me.btnDEL_M3_LAB_UNAV.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M3_LAB_UNAV.TabIndex = 6
        Me.btnDEL_M3_LAB_UNAV.UseVisualStyleBackColor = True
        '
        'tbMN3_LbUnav_Text
        '
        tbMN3_LbUnav_Text.Location = New System.Drawing.Point(58, 53)
        tbMN3_LbUnav_Text.Name = "tbMN3_LbUnav_Text"
        tbMN3_LbUnav_Text.Size = New System.Drawing.Size(201, 20)
        tbMN3_LbUnav_Text.TabIndex = 4
        '
        'cmbMN3_LbUnav_TextID
        '
        cmbMN3_LbUnav_TextID.FormattingEnabled = True
        cmbMN3_LbUnav_TextID.Location = New System.Drawing.Point(58, 31)
        cmbMN3_LbUnav_TextID.Name = "cmbMN3_LbUnav_TextID"
        cmbMN3_LbUnav_TextID.Size = New System.Drawing.Size(201, 21)
        cmbMN3_LbUnav_TextID.TabIndex = 2
        '
        'Label57
        '
        Label57.AutoSize = True
        Label57.Location = New System.Drawing.Point(4, 36)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(42, 13)
        Label57.TabIndex = 1
        Label57.Text = "TextID:"
        '
        'Label58
        '
        Label58.AutoSize = True
        Label58.Location = New System.Drawing.Point(6, 55)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(31, 13)
        Label58.TabIndex = 3
        Label58.Text = "Text:"
        '
        'CheckBox3
        '
        CheckBox3.AutoSize = True
        CheckBox3.Location = New System.Drawing.Point(58, 19)
        CheckBox3.Name = "CheckBox3"
        CheckBox3.Size = New System.Drawing.Size(85, 17)
        CheckBox3.TabIndex = 31
        CheckBox3.Text = "Internal Text"
        CheckBox3.UseVisualStyleBackColor = True
        '
        'TextBox12
        '
        TextBox12.Location = New System.Drawing.Point(58, 59)
        TextBox12.Name = "TextBox12"
        TextBox12.Size = New System.Drawing.Size(136, 20)
        TextBox12.TabIndex = 30
        '
        'ComboBox10
        '
        ComboBox10.FormattingEnabled = True
        ComboBox10.Location = New System.Drawing.Point(58, 37)
        ComboBox10.Name = "ComboBox10"
        ComboBox10.Size = New System.Drawing.Size(136, 21)
        ComboBox10.TabIndex = 29
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Location = New System.Drawing.Point(4, 40)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(42, 13)
        Label25.TabIndex = 28
        Label25.Text = "TextID:"
        '
        'Label26
        '
        Label26.AutoSize = True
        Label26.Location = New System.Drawing.Point(6, 62)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(31, 13)
        Label26.TabIndex = 27
        Label26.Text = "Text:"
        '
        'CheckBox13
        '
        CheckBox13.AutoSize = True
        CheckBox13.Location = New System.Drawing.Point(58, 19)
        CheckBox13.Name = "CheckBox13"
        CheckBox13.Size = New System.Drawing.Size(85, 17)
        CheckBox13.TabIndex = 31
        CheckBox13.Text = "Internal Text"
        CheckBox13.UseVisualStyleBackColor = True
        '
        'TextBox22
        '
        TextBox22.Location = New System.Drawing.Point(58, 59)
        TextBox22.Name = "TextBox22"
        TextBox22.Size = New System.Drawing.Size(136, 20)
        TextBox22.TabIndex = 30
        '
        'ComboBox17
        '
        ComboBox17.FormattingEnabled = True
        ComboBox17.Location = New System.Drawing.Point(58, 37)
        ComboBox17.Name = "ComboBox17"
        ComboBox17.Size = New System.Drawing.Size(136, 21)
        ComboBox17.TabIndex = 29
        '
        'Label40
        '
        Label40.AutoSize = True
        Label40.Location = New System.Drawing.Point(4, 40)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(42, 13)
        Label40.TabIndex = 28
        Label40.Text = "TextID:"
        '
        'Label41
        '
        Label41.AutoSize = True
        Label41.Location = New System.Drawing.Point(6, 62)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(31, 13)
        Label41.TabIndex = 27
        Label41.Text = "Text:"
        '
        'CheckBox17
        '
        CheckBox17.AutoSize = True
        CheckBox17.Location = New System.Drawing.Point(58, 19)
        CheckBox17.Name = "CheckBox17"
        CheckBox17.Size = New System.Drawing.Size(85, 17)
        CheckBox17.TabIndex = 31
        CheckBox17.Text = "Internal Text"
        CheckBox17.UseVisualStyleBackColor = True
        '
        'TextBox27
        '
        TextBox27.Location = New System.Drawing.Point(58, 59)
        TextBox27.Name = "TextBox27"
        TextBox27.Size = New System.Drawing.Size(136, 20)
        TextBox27.TabIndex = 30
        '
        'ComboBox21
        '
        ComboBox21.FormattingEnabled = True
        ComboBox21.Location = New System.Drawing.Point(58, 37)
        ComboBox21.Name = "ComboBox21"
        ComboBox21.Size = New System.Drawing.Size(136, 21)
        ComboBox21.TabIndex = 29
        '
        'Label49
        '
        Label49.AutoSize = True
        Label49.Location = New System.Drawing.Point(4, 40)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(42, 13)
        Label49.TabIndex = 28
        Label49.Text = "TextID:"
        '
        'Label50
        '
        Label50.AutoSize = True
        Label50.Location = New System.Drawing.Point(6, 62)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(31, 13)
        Label50.TabIndex = 27
        Label50.Text = "Text:"
        '
        'CheckBox18
        '
        CheckBox18.AutoSize = True
        CheckBox18.Location = New System.Drawing.Point(58, 19)
        CheckBox18.Name = "CheckBox18"
        CheckBox18.Size = New System.Drawing.Size(85, 17)
        CheckBox18.TabIndex = 31
        CheckBox18.Text = "Internal Text"
        CheckBox18.UseVisualStyleBackColor = True
        '
        'TextBox28
        '
        TextBox28.Location = New System.Drawing.Point(58, 59)
        TextBox28.Name = "TextBox28"
        TextBox28.Size = New System.Drawing.Size(136, 20)
        TextBox28.TabIndex = 30
        '
        'ComboBox22
        '
        ComboBox22.FormattingEnabled = True
        ComboBox22.Location = New System.Drawing.Point(58, 37)
        ComboBox22.Name = "ComboBox22"
        ComboBox22.Size = New System.Drawing.Size(136, 21)
        ComboBox22.TabIndex = 29
        '
        'Label51
        '
        Label51.AutoSize = True
        Label51.Location = New System.Drawing.Point(4, 40)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(42, 13)
        Label51.TabIndex = 28
        Label51.Text = "TextID:"
        '
        'Label52
        '
        Label52.AutoSize = True
        Label52.Location = New System.Drawing.Point(6, 62)
        Label52.Name = "Label52"
        Label52.Size = New System.Drawing.Size(31, 13)
        Label52.TabIndex = 27
        Label52.Text = "Text:"
        '
        'CheckBox19
        '
        CheckBox19.AutoSize = True
        CheckBox19.Location = New System.Drawing.Point(58, 19)
        CheckBox19.Name = "CheckBox19"
        CheckBox19.Size = New System.Drawing.Size(85, 17)
        CheckBox19.TabIndex = 31
        CheckBox19.Text = "Internal Text"
        CheckBox19.UseVisualStyleBackColor = True
        '
        'TextBox29
        '
        TextBox29.Location = New System.Drawing.Point(58, 59)
        TextBox29.Name = "TextBox29"
        TextBox29.Size = New System.Drawing.Size(136, 20)
        TextBox29.TabIndex = 30
        '
        'ComboBox23
        '
        ComboBox23.FormattingEnabled = True
        ComboBox23.Location = New System.Drawing.Point(58, 37)
        ComboBox23.Name = "ComboBox23"
        ComboBox23.Size = New System.Drawing.Size(136, 21)
        ComboBox23.TabIndex = 29
        '
        'Label53
        '
        Label53.AutoSize = True
        Label53.Location = New System.Drawing.Point(4, 40)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(42, 13)
        Label53.TabIndex = 28
        Label53.Text = "TextID:"
        '
        'Label54
        '
        Label54.AutoSize = True
        Label54.Location = New System.Drawing.Point(6, 62)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(31, 13)
        Label54.TabIndex = 27
        Label54.Text = "Text:"
        '
        'Label61
        '
        Label61.AutoSize = True
        Label61.Location = New System.Drawing.Point(4, 87)
        Label61.Name = "Label61"
        Label61.Size = New System.Drawing.Size(75, 13)
        Label61.TabIndex = 39
        Label61.Text = "javasuitepoint:"
        '
        'TextBox33
        '
        TextBox33.Location = New System.Drawing.Point(86, 84)
        TextBox33.Name = "TextBox33"
        TextBox33.Size = New System.Drawing.Size(108, 20)
        TextBox33.TabIndex = 38
        '
        'TextBox34
        '
        TextBox34.Location = New System.Drawing.Point(87, 61)
        TextBox34.Name = "TextBox34"
        TextBox34.Size = New System.Drawing.Size(108, 20)
        TextBox34.TabIndex = 37
        '
        'Label62
        '
        Label62.AutoSize = True
        Label62.Location = New System.Drawing.Point(3, 64)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(85, 13)
        Label62.TabIndex = 36
        Label62.Text = "javasuitevendor:"
        '
        'Label63
        '
        Label63.AutoSize = True
        Label63.Location = New System.Drawing.Point(3, 41)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(78, 13)
        Label63.TabIndex = 35
        Label63.Text = "javasuitename:"
        '
        'TextBox35
        '
        TextBox35.Location = New System.Drawing.Point(87, 38)
        TextBox35.Name = "TextBox35"
        TextBox35.Size = New System.Drawing.Size(108, 20)
        TextBox35.TabIndex = 34
        '
        'ComboBox27
        '
        ComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox27.FormattingEnabled = True
        ComboBox27.Items.AddRange(New Object() {"internal", "java"})
        ComboBox27.Location = New System.Drawing.Point(59, 14)
        ComboBox27.Name = "ComboBox27"
        ComboBox27.Size = New System.Drawing.Size(135, 21)
        ComboBox27.TabIndex = 1
        '
        'Label64
        '
        Label64.AutoSize = True
        Label64.Location = New System.Drawing.Point(4, 17)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(34, 13)
        Label64.TabIndex = 0
        Label64.Text = "Type:"
        '
        'Button10
        '
        Button10.Location = New System.Drawing.Point(163, 59)
        Button10.Name = "Button10"
        Button10.Size = New System.Drawing.Size(30, 20)
        Button10.TabIndex = 35
        Button10.Text = "..."
        Button10.UseVisualStyleBackColor = True
        '
        'TextBox36
        '
        TextBox36.Location = New System.Drawing.Point(58, 59)
        TextBox36.Name = "TextBox36"
        TextBox36.Size = New System.Drawing.Size(98, 20)
        TextBox36.TabIndex = 34
        '
        'Label65
        '
        Label65.AutoSize = True
        Label65.Location = New System.Drawing.Point(6, 62)
        Label65.Name = "Label65"
        Label65.Size = New System.Drawing.Size(26, 13)
        Label65.TabIndex = 33
        Label65.Text = "File:"
        '
        'CheckBox23
        '
        CheckBox23.AutoSize = True
        CheckBox23.Location = New System.Drawing.Point(58, 17)
        CheckBox23.Name = "CheckBox23"
        CheckBox23.Size = New System.Drawing.Size(98, 17)
        CheckBox23.TabIndex = 32
        CheckBox23.Text = "Internal Source"
        CheckBox23.UseVisualStyleBackColor = True
        '
        'ComboBox28
        '
        ComboBox28.FormattingEnabled = True
        ComboBox28.Location = New System.Drawing.Point(59, 35)
        ComboBox28.Name = "ComboBox28"
        ComboBox28.Size = New System.Drawing.Size(135, 21)
        ComboBox28.TabIndex = 1
        '
        'Label66
        '
        Label66.AutoSize = True
        Label66.Location = New System.Drawing.Point(4, 38)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(55, 13)
        Label66.TabIndex = 0
        Label66.Text = "SourceID:"
        '
        'Label73
        '
        Label73.AutoSize = True
        Label73.Location = New System.Drawing.Point(0, 30)
        Label73.Name = "Label73"
        Label73.Size = New System.Drawing.Size(86, 13)
        Label73.TabIndex = 1
        Label73.Text = "Path to menu.ml:"
        '
        'SplitContainer1
        '
        SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        SplitContainer1.Location = New System.Drawing.Point(3, 53)
        SplitContainer1.Name = "SplitContainer1"
        SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        SplitContainer1.Panel2.Controls.Add(Me.SplitContainer3)
        SplitContainer1.Size = New System.Drawing.Size(1109, 811)
        SplitContainer1.SplitterDistance = 686
        SplitContainer1.TabIndex = 46
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub

End Class
