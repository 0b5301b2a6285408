Partial Class MenuEditorForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabMenuTab()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MenuEditorForm))
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(821, 652)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Menu(Tab)"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btnM2_DelCurMenu
        '
        Me.btnM2_DelCurMenu.Enabled = False
        Me.btnM2_DelCurMenu.Image = CType(resources.GetObject("btnM2_DelCurMenu.Image"), System.Drawing.Image)
        Me.btnM2_DelCurMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM2_DelCurMenu.Location = New System.Drawing.Point(684, 5)
        Me.btnM2_DelCurMenu.Name = "btnM2_DelCurMenu"
        Me.btnM2_DelCurMenu.Size = New System.Drawing.Size(129, 25)
        Me.btnM2_DelCurMenu.TabIndex = 32
        Me.btnM2_DelCurMenu.Text = "Delete Current Menu"
        Me.btnM2_DelCurMenu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnM2_DelCurMenu.UseVisualStyleBackColor = False
        '
        'btnMN2_Back
        '
        Me.btnMN2_Back.Enabled = False
        Me.btnMN2_Back.Image = CType(resources.GetObject("btnMN2_Back.Image"), System.Drawing.Image)
        Me.btnMN2_Back.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMN2_Back.Location = New System.Drawing.Point(742, 287)
        Me.btnMN2_Back.Name = "btnMN2_Back"
        Me.btnMN2_Back.Size = New System.Drawing.Size(71, 23)
        Me.btnMN2_Back.TabIndex = 6
        Me.btnMN2_Back.Text = "Back"
        Me.btnMN2_Back.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMN2_Back.UseVisualStyleBackColor = False
        '
        'Label107
        '
        Me.Label107.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label107.Location = New System.Drawing.Point(462, 347)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(135, 46)
        Me.Label107.TabIndex = 31
        Me.Label107.Text = "Only Visible in this View. For delete special items - use Tree or Element Views"
        '
        'btnM2_DelAll
        '
        Me.btnM2_DelAll.Enabled = False
        Me.btnM2_DelAll.Image = CType(resources.GetObject("btnM2_DelAll.Image"), System.Drawing.Image)
        Me.btnM2_DelAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM2_DelAll.Location = New System.Drawing.Point(474, 319)
        Me.btnM2_DelAll.Name = "btnM2_DelAll"
        Me.btnM2_DelAll.Size = New System.Drawing.Size(100, 25)
        Me.btnM2_DelAll.TabIndex = 30
        Me.btnM2_DelAll.Text = "Delete All"
        Me.btnM2_DelAll.UseVisualStyleBackColor = False
        '
        'btnM2_Add
        '
        Me.btnM2_Add.Enabled = False
        Me.btnM2_Add.Image = CType(resources.GetObject("btnM2_Add.Image"), System.Drawing.Image)
        Me.btnM2_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM2_Add.Location = New System.Drawing.Point(474, 292)
        Me.btnM2_Add.Name = "btnM2_Add"
        Me.btnM2_Add.Size = New System.Drawing.Size(100, 25)
        Me.btnM2_Add.TabIndex = 29
        Me.btnM2_Add.Text = "Add New"
        Me.btnM2_Add.UseVisualStyleBackColor = False
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.btnM2_DelChilds)
        Me.GroupBox35.Controls.Add(Me.btnM2_Insert)
        Me.GroupBox35.Controls.Add(Me.btnM2_Del)
        Me.GroupBox35.Controls.Add(Me.GroupBox36)
        Me.GroupBox35.Location = New System.Drawing.Point(274, 287)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(176, 98)
        Me.GroupBox35.TabIndex = 28
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "Tab Operations"
        '
        'btnM2_DelChilds
        '
        Me.btnM2_DelChilds.Enabled = False
        Me.btnM2_DelChilds.Image = CType(resources.GetObject("btnM2_DelChilds.Image"), System.Drawing.Image)
        Me.btnM2_DelChilds.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM2_DelChilds.Location = New System.Drawing.Point(7, 69)
        Me.btnM2_DelChilds.Name = "btnM2_DelChilds"
        Me.btnM2_DelChilds.Size = New System.Drawing.Size(93, 25)
        Me.btnM2_DelChilds.TabIndex = 25
        Me.btnM2_DelChilds.Text = "Delete Childs"
        Me.btnM2_DelChilds.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnM2_DelChilds.UseVisualStyleBackColor = False
        '
        'btnM2_Insert
        '
        Me.btnM2_Insert.Enabled = False
        Me.btnM2_Insert.Image = CType(resources.GetObject("btnM2_Insert.Image"), System.Drawing.Image)
        Me.btnM2_Insert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM2_Insert.Location = New System.Drawing.Point(7, 15)
        Me.btnM2_Insert.Name = "btnM2_Insert"
        Me.btnM2_Insert.Size = New System.Drawing.Size(93, 25)
        Me.btnM2_Insert.TabIndex = 23
        Me.btnM2_Insert.Text = "Insert      "
        Me.btnM2_Insert.UseVisualStyleBackColor = False
        '
        'btnM2_Del
        '
        Me.btnM2_Del.Enabled = False
        Me.btnM2_Del.Image = CType(resources.GetObject("btnM2_Del.Image"), System.Drawing.Image)
        Me.btnM2_Del.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM2_Del.Location = New System.Drawing.Point(7, 42)
        Me.btnM2_Del.Name = "btnM2_Del"
        Me.btnM2_Del.Size = New System.Drawing.Size(93, 25)
        Me.btnM2_Del.TabIndex = 21
        Me.btnM2_Del.Text = "Delete     "
        Me.btnM2_Del.UseVisualStyleBackColor = False
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.btM2_Down)
        Me.GroupBox36.Controls.Add(Me.btM2_UP)
        Me.GroupBox36.Location = New System.Drawing.Point(106, 14)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(64, 74)
        Me.GroupBox36.TabIndex = 22
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Move"
        '
        'btM2_Down
        '
        Me.btM2_Down.Enabled = False
        Me.btM2_Down.Image = CType(resources.GetObject("btM2_Down.Image"), System.Drawing.Image)
        Me.btM2_Down.Location = New System.Drawing.Point(6, 44)
        Me.btM2_Down.Name = "btM2_Down"
        Me.btM2_Down.Size = New System.Drawing.Size(49, 23)
        Me.btM2_Down.TabIndex = 21
        Me.btM2_Down.UseVisualStyleBackColor = False
        '
        'btM2_UP
        '
        Me.btM2_UP.Enabled = False
        Me.btM2_UP.Image = CType(resources.GetObject("btM2_UP.Image"), System.Drawing.Image)
        Me.btM2_UP.Location = New System.Drawing.Point(6, 17)
        Me.btM2_UP.Name = "btM2_UP"
        Me.btM2_UP.Size = New System.Drawing.Size(49, 23)
        Me.btM2_UP.TabIndex = 20
        Me.btM2_UP.UseVisualStyleBackColor = False
        '
        'pbMenu2_FUS
        '
        Me.pbMenu2_FUS.Location = New System.Drawing.Point(141, 308)
        Me.pbMenu2_FUS.Name = "pbMenu2_FUS"
        Me.pbMenu2_FUS.Size = New System.Drawing.Size(89, 77)
        Me.pbMenu2_FUS.TabIndex = 9
        Me.pbMenu2_FUS.UseVisualStyleBackColor = True
        '
        'pbMenu2_FS
        '
        Me.pbMenu2_FS.Location = New System.Drawing.Point(35, 308)
        Me.pbMenu2_FS.Name = "pbMenu2_FS"
        Me.pbMenu2_FS.Size = New System.Drawing.Size(89, 77)
        Me.pbMenu2_FS.TabIndex = 7
        Me.pbMenu2_FS.UseVisualStyleBackColor = True
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label81.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label81.Location = New System.Drawing.Point(32, 292)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(71, 13)
        Me.Label81.TabIndex = 6
        Me.Label81.Text = "SELECTED"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label82.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label82.Location = New System.Drawing.Point(138, 292)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(89, 13)
        Me.Label82.TabIndex = 8
        Me.Label82.Text = "UNSELECTED"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.tbMenu2_ElementId)
        Me.GroupBox16.Controls.Add(Me.btnMenu2_GoToElement)
        Me.GroupBox16.Controls.Add(Me.btnMN2_Enter)
        Me.GroupBox16.Controls.Add(Me.Label39)
        Me.GroupBox16.Controls.Add(Me.GroupBox18)
        Me.GroupBox16.Controls.Add(Me.GroupBox20)
        Me.GroupBox16.Controls.Add(Me.GroupBox19)
        Me.GroupBox16.Location = New System.Drawing.Point(3, 111)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(810, 170)
        Me.GroupBox16.TabIndex = 5
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Tab Item Propertys"
        '
        'tbMenu2_ElementId
        '
        Me.tbMenu2_ElementId.FormattingEnabled = True
        Me.tbMenu2_ElementId.Location = New System.Drawing.Point(71, 18)
        Me.tbMenu2_ElementId.Name = "tbMenu2_ElementId"
        Me.tbMenu2_ElementId.Size = New System.Drawing.Size(201, 21)
        Me.tbMenu2_ElementId.TabIndex = 8
        '
        'btnMenu2_GoToElement
        '
        Me.btnMenu2_GoToElement.Enabled = False
        Me.btnMenu2_GoToElement.Image = CType(resources.GetObject("btnMenu2_GoToElement.Image"), System.Drawing.Image)
        Me.btnMenu2_GoToElement.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMenu2_GoToElement.Location = New System.Drawing.Point(71, 141)
        Me.btnMenu2_GoToElement.Name = "btnMenu2_GoToElement"
        Me.btnMenu2_GoToElement.Size = New System.Drawing.Size(102, 23)
        Me.btnMenu2_GoToElement.TabIndex = 7
        Me.btnMenu2_GoToElement.Text = "Go to Element"
        Me.btnMenu2_GoToElement.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMenu2_GoToElement.UseVisualStyleBackColor = False
        '
        'btnMN2_Enter
        '
        Me.btnMN2_Enter.Enabled = False
        Me.btnMN2_Enter.Image = CType(resources.GetObject("btnMN2_Enter.Image"), System.Drawing.Image)
        Me.btnMN2_Enter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMN2_Enter.Location = New System.Drawing.Point(3, 141)
        Me.btnMN2_Enter.Name = "btnMN2_Enter"
        Me.btnMN2_Enter.Size = New System.Drawing.Size(59, 23)
        Me.btnMN2_Enter.TabIndex = 5
        Me.btnMN2_Enter.Text = "Enter"
        Me.btnMN2_Enter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMN2_Enter.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(10, 22)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(62, 13)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Element ID:"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.btnADD_M2_LAB_NAME)
        Me.GroupBox18.Controls.Add(Me.cbMN2_LbName_InternalText)
        Me.GroupBox18.Controls.Add(Me.btnDEL_M2_LAB_NAME)
        Me.GroupBox18.Controls.Add(Me.tbMN2_LbName_Text)
        Me.GroupBox18.Controls.Add(Me.cmbMN2_LbName_TextID)
        Me.GroupBox18.Controls.Add(Me.Label42)
        Me.GroupBox18.Controls.Add(Me.Label43)
        Me.GroupBox18.Location = New System.Drawing.Point(3, 45)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(265, 90)
        Me.GroupBox18.TabIndex = 2
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Label (Type: name)"
        '
        'btnADD_M2_LAB_NAME
        '
        Me.btnADD_M2_LAB_NAME.FlatAppearance.BorderSize = 0
        Me.btnADD_M2_LAB_NAME.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M2_LAB_NAME.Image = CType(resources.GetObject("btnADD_M2_LAB_NAME.Image"), System.Drawing.Image)
        Me.btnADD_M2_LAB_NAME.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M2_LAB_NAME.Name = "btnADD_M2_LAB_NAME"
        Me.btnADD_M2_LAB_NAME.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M2_LAB_NAME.TabIndex = 5
        Me.btnADD_M2_LAB_NAME.UseVisualStyleBackColor = True
        '
        'cbMN2_LbName_InternalText
        '
        Me.cbMN2_LbName_InternalText.AutoSize = True
        Me.cbMN2_LbName_InternalText.Location = New System.Drawing.Point(58, 19)
        Me.cbMN2_LbName_InternalText.Name = "cbMN2_LbName_InternalText"
        Me.cbMN2_LbName_InternalText.Size = New System.Drawing.Size(85, 17)
        Me.cbMN2_LbName_InternalText.TabIndex = 0
        Me.cbMN2_LbName_InternalText.Text = "Internal Text"
        Me.cbMN2_LbName_InternalText.UseVisualStyleBackColor = True
        '
        'btnDEL_M2_LAB_NAME
        '
        Me.btnDEL_M2_LAB_NAME.FlatAppearance.BorderSize = 0
        Me.btnDEL_M2_LAB_NAME.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M2_LAB_NAME.Image = CType(resources.GetObject("btnDEL_M2_LAB_NAME.Image"), System.Drawing.Image)
        Me.btnDEL_M2_LAB_NAME.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M2_LAB_NAME.Name = "btnDEL_M2_LAB_NAME"
        Me.btnDEL_M2_LAB_NAME.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M2_LAB_NAME.TabIndex = 6
        Me.btnDEL_M2_LAB_NAME.UseVisualStyleBackColor = True
        '
        'tbMN2_LbName_Text
        '
        Me.tbMN2_LbName_Text.Location = New System.Drawing.Point(58, 59)
        Me.tbMN2_LbName_Text.Name = "tbMN2_LbName_Text"
        Me.tbMN2_LbName_Text.Size = New System.Drawing.Size(201, 20)
        Me.tbMN2_LbName_Text.TabIndex = 4
        '
        'cmbMN2_LbName_TextID
        '
        Me.cmbMN2_LbName_TextID.FormattingEnabled = True
        Me.cmbMN2_LbName_TextID.Location = New System.Drawing.Point(58, 37)
        Me.cmbMN2_LbName_TextID.Name = "cmbMN2_LbName_TextID"
        Me.cmbMN2_LbName_TextID.Size = New System.Drawing.Size(201, 21)
        Me.cmbMN2_LbName_TextID.TabIndex = 2
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(4, 40)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(42, 13)
        Me.Label42.TabIndex = 1
        Me.Label42.Text = "TextID:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(6, 62)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(31, 13)
        Me.Label43.TabIndex = 3
        Me.Label43.Text = "Text:"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.btnADD_M2_IC_UNSEL)
        Me.GroupBox20.Controls.Add(Me.btnMN2_UnSel_Browse)
        Me.GroupBox20.Controls.Add(Me.btnDEL_M2_IC_UNSEL)
        Me.GroupBox20.Controls.Add(Me.tbMN2_IcUnSel_File)
        Me.GroupBox20.Controls.Add(Me.Label46)
        Me.GroupBox20.Controls.Add(Me.cbMN2_IcUnSelected_Internal)
        Me.GroupBox20.Controls.Add(Me.cmbMN2_IcUnSel_SourceId)
        Me.GroupBox20.Controls.Add(Me.Label47)
        Me.GroupBox20.Location = New System.Drawing.Point(539, 45)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(265, 90)
        Me.GroupBox20.TabIndex = 4
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Icon (Pos: UNSELECTED)"
        '
        'btnADD_M2_IC_UNSEL
        '
        Me.btnADD_M2_IC_UNSEL.FlatAppearance.BorderSize = 0
        Me.btnADD_M2_IC_UNSEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M2_IC_UNSEL.Image = CType(resources.GetObject("btnADD_M2_IC_UNSEL.Image"), System.Drawing.Image)
        Me.btnADD_M2_IC_UNSEL.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M2_IC_UNSEL.Name = "btnADD_M2_IC_UNSEL"
        Me.btnADD_M2_IC_UNSEL.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M2_IC_UNSEL.TabIndex = 6
        Me.btnADD_M2_IC_UNSEL.UseVisualStyleBackColor = True
        '
        'btnMN2_UnSel_Browse
        '
        Me.btnMN2_UnSel_Browse.FlatAppearance.BorderSize = 0
        Me.btnMN2_UnSel_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnMN2_UnSel_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMN2_UnSel_Browse.Image = CType(resources.GetObject("btnMN2_UnSel_Browse.Image"), System.Drawing.Image)
        Me.btnMN2_UnSel_Browse.Location = New System.Drawing.Point(238, 59)
        Me.btnMN2_UnSel_Browse.Name = "btnMN2_UnSel_Browse"
        Me.btnMN2_UnSel_Browse.Size = New System.Drawing.Size(21, 19)
        Me.btnMN2_UnSel_Browse.TabIndex = 5
        Me.btnMN2_UnSel_Browse.UseVisualStyleBackColor = False
        '
        'btnDEL_M2_IC_UNSEL
        '
        Me.btnDEL_M2_IC_UNSEL.FlatAppearance.BorderSize = 0
        Me.btnDEL_M2_IC_UNSEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M2_IC_UNSEL.Image = CType(resources.GetObject("btnDEL_M2_IC_UNSEL.Image"), System.Drawing.Image)
        Me.btnDEL_M2_IC_UNSEL.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M2_IC_UNSEL.Name = "btnDEL_M2_IC_UNSEL"
        Me.btnDEL_M2_IC_UNSEL.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M2_IC_UNSEL.TabIndex = 7
        Me.btnDEL_M2_IC_UNSEL.UseVisualStyleBackColor = True
        '
        'tbMN2_IcUnSel_File
        '
        Me.tbMN2_IcUnSel_File.Location = New System.Drawing.Point(59, 59)
        Me.tbMN2_IcUnSel_File.Name = "tbMN2_IcUnSel_File"
        Me.tbMN2_IcUnSel_File.Size = New System.Drawing.Size(176, 20)
        Me.tbMN2_IcUnSel_File.TabIndex = 4
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(6, 62)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(26, 13)
        Me.Label46.TabIndex = 3
        Me.Label46.Text = "File:"
        '
        'cbMN2_IcUnSelected_Internal
        '
        Me.cbMN2_IcUnSelected_Internal.AutoSize = True
        Me.cbMN2_IcUnSelected_Internal.Location = New System.Drawing.Point(58, 17)
        Me.cbMN2_IcUnSelected_Internal.Name = "cbMN2_IcUnSelected_Internal"
        Me.cbMN2_IcUnSelected_Internal.Size = New System.Drawing.Size(98, 17)
        Me.cbMN2_IcUnSelected_Internal.TabIndex = 0
        Me.cbMN2_IcUnSelected_Internal.Text = "Internal Source"
        Me.cbMN2_IcUnSelected_Internal.UseVisualStyleBackColor = True
        '
        'cmbMN2_IcUnSel_SourceId
        '
        Me.cmbMN2_IcUnSel_SourceId.FormattingEnabled = True
        Me.cmbMN2_IcUnSel_SourceId.Location = New System.Drawing.Point(59, 35)
        Me.cmbMN2_IcUnSel_SourceId.Name = "cmbMN2_IcUnSel_SourceId"
        Me.cmbMN2_IcUnSel_SourceId.Size = New System.Drawing.Size(200, 21)
        Me.cmbMN2_IcUnSel_SourceId.TabIndex = 2
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(6, 38)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(55, 13)
        Me.Label47.TabIndex = 1
        Me.Label47.Text = "SourceID:"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.btnADD_M2_IC_SEL)
        Me.GroupBox19.Controls.Add(Me.btnMN2_Sel_Browse)
        Me.GroupBox19.Controls.Add(Me.btnDEL_M2_IC_SEL)
        Me.GroupBox19.Controls.Add(Me.tbMN2_IcSel_File)
        Me.GroupBox19.Controls.Add(Me.Label44)
        Me.GroupBox19.Controls.Add(Me.cbMN2_IcSelected_Internal)
        Me.GroupBox19.Controls.Add(Me.cmbMN2_IcSel_SourceId)
        Me.GroupBox19.Controls.Add(Me.Label45)
        Me.GroupBox19.Location = New System.Drawing.Point(271, 45)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(265, 90)
        Me.GroupBox19.TabIndex = 3
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Icon (Pos: SELECTED)"
        '
        'btnADD_M2_IC_SEL
        '
        Me.btnADD_M2_IC_SEL.FlatAppearance.BorderSize = 0
        Me.btnADD_M2_IC_SEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M2_IC_SEL.Image = CType(resources.GetObject("btnADD_M2_IC_SEL.Image"), System.Drawing.Image)
        Me.btnADD_M2_IC_SEL.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M2_IC_SEL.Name = "btnADD_M2_IC_SEL"
        Me.btnADD_M2_IC_SEL.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M2_IC_SEL.TabIndex = 5
        Me.btnADD_M2_IC_SEL.UseVisualStyleBackColor = True
        '
        'btnMN2_Sel_Browse
        '
        Me.btnMN2_Sel_Browse.FlatAppearance.BorderSize = 0
        Me.btnMN2_Sel_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnMN2_Sel_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMN2_Sel_Browse.Image = CType(resources.GetObject("btnMN2_Sel_Browse.Image"), System.Drawing.Image)
        Me.btnMN2_Sel_Browse.Location = New System.Drawing.Point(238, 59)
        Me.btnMN2_Sel_Browse.Name = "btnMN2_Sel_Browse"
        Me.btnMN2_Sel_Browse.Size = New System.Drawing.Size(21, 19)
        Me.btnMN2_Sel_Browse.TabIndex = 7
        Me.btnMN2_Sel_Browse.UseVisualStyleBackColor = False
        '
        'btnDEL_M2_IC_SEL
        '
        Me.btnDEL_M2_IC_SEL.FlatAppearance.BorderSize = 0
        Me.btnDEL_M2_IC_SEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M2_IC_SEL.Image = CType(resources.GetObject("btnDEL_M2_IC_SEL.Image"), System.Drawing.Image)
        Me.btnDEL_M2_IC_SEL.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M2_IC_SEL.Name = "btnDEL_M2_IC_SEL"
        Me.btnDEL_M2_IC_SEL.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M2_IC_SEL.TabIndex = 6
        Me.btnDEL_M2_IC_SEL.UseVisualStyleBackColor = True
        '
        'tbMN2_IcSel_File
        '
        Me.tbMN2_IcSel_File.Location = New System.Drawing.Point(59, 59)
        Me.tbMN2_IcSel_File.Name = "tbMN2_IcSel_File"
        Me.tbMN2_IcSel_File.Size = New System.Drawing.Size(176, 20)
        Me.tbMN2_IcSel_File.TabIndex = 4
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 62)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(26, 13)
        Me.Label44.TabIndex = 3
        Me.Label44.Text = "File:"
        '
        'cbMN2_IcSelected_Internal
        '
        Me.cbMN2_IcSelected_Internal.AutoSize = True
        Me.cbMN2_IcSelected_Internal.Location = New System.Drawing.Point(58, 17)
        Me.cbMN2_IcSelected_Internal.Name = "cbMN2_IcSelected_Internal"
        Me.cbMN2_IcSelected_Internal.Size = New System.Drawing.Size(98, 17)
        Me.cbMN2_IcSelected_Internal.TabIndex = 0
        Me.cbMN2_IcSelected_Internal.Text = "Internal Source"
        Me.cbMN2_IcSelected_Internal.UseVisualStyleBackColor = True
        '
        'cmbMN2_IcSel_SourceId
        '
        Me.cmbMN2_IcSel_SourceId.FormattingEnabled = True
        Me.cmbMN2_IcSel_SourceId.Location = New System.Drawing.Point(59, 35)
        Me.cmbMN2_IcSel_SourceId.Name = "cmbMN2_IcSel_SourceId"
        Me.cmbMN2_IcSel_SourceId.Size = New System.Drawing.Size(200, 21)
        Me.cmbMN2_IcSel_SourceId.TabIndex = 2
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(4, 38)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(55, 13)
        Me.Label45.TabIndex = 1
        Me.Label45.Text = "SourceID:"
        '
        'tbMenu2_ID
        '
        Me.tbMenu2_ID.Location = New System.Drawing.Point(51, 5)
        Me.tbMenu2_ID.Name = "tbMenu2_ID"
        Me.tbMenu2_ID.Size = New System.Drawing.Size(214, 20)
        Me.tbMenu2_ID.TabIndex = 1
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(7, 8)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(21, 13)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "ID:"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(7, 30)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(38, 13)
        Me.Label80.TabIndex = 2
        Me.Label80.Text = "layout:"
        '
        'cmbMenu2_Layout
        '
        Me.cmbMenu2_Layout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMenu2_Layout.Enabled = False
        Me.cmbMenu2_Layout.FormattingEnabled = True
        Me.cmbMenu2_Layout.Items.AddRange(New Object() {"TabMenu"})
        Me.cmbMenu2_Layout.Location = New System.Drawing.Point(51, 27)
        Me.cmbMenu2_Layout.Name = "cmbMenu2_Layout"
        Me.cmbMenu2_Layout.Size = New System.Drawing.Size(214, 21)
        Me.cmbMenu2_Layout.TabIndex = 3
        '
        'tcMenu
        '
        Me.tcMenu.ImageList = Me.ImageListForTab
        Me.tcMenu.Location = New System.Drawing.Point(3, 63)
        Me.tcMenu.Name = "tcMenu"
        Me.tcMenu.SelectedIndex = 0
        Me.tcMenu.Size = New System.Drawing.Size(810, 42)
        Me.tcMenu.TabIndex = 4
        '
        'ImageListForTab
        '
        Me.ImageListForTab.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListForTab.ImageSize = New System.Drawing.Size(25, 25)
        Me.ImageListForTab.TransparentColor = System.Drawing.Color.Empty
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.btnM3_DelCurMenu)
        Me.TabPage4.Controls.Add(Me.Label106)
        Me.TabPage4.Controls.Add(Me.btnM3_DelAll)
        Me.TabPage4.Controls.Add(Me.btnM3_Add)
        Me.TabPage4.Controls.Add(Me.GroupBox33)
        Me.TabPage4.Controls.Add(Me.pbMN3Shortcut)
        Me.TabPage4.Controls.Add(Me.Label105)
        Me.TabPage4.Controls.Add(Me.Label91)
        Me.TabPage4.Controls.Add(Me.Label90)
        Me.TabPage4.Controls.Add(Me.pbMN3Right)
        Me.TabPage4.Controls.Add(Me.Label89)
        Me.TabPage4.Controls.Add(Me.pbMN3Left)
        Me.TabPage4.Controls.Add(Me.btnMN3_Back)
        Me.TabPage4.Controls.Add(Me.Label85)
        Me.TabPage4.Controls.Add(Me.lvItems)
        Me.TabPage4.Controls.Add(Me.tbMenu3_ID)
        Me.TabPage4.Controls.Add(Me.Label83)
        Me.TabPage4.Controls.Add(Me.Label84)
        Me.TabPage4.Controls.Add(Me.cmbMenu3_Layout)
        Me.TabPage4.Controls.Add(Me.GroupBox26)
        Me.TabPage4.ImageIndex = 3
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(821, 652)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Menu(List)"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'btnM3_DelCurMenu
        '
        Me.btnM3_DelCurMenu.Enabled = False
        Me.btnM3_DelCurMenu.Image = CType(resources.GetObject("btnM3_DelCurMenu.Image"), System.Drawing.Image)
        Me.btnM3_DelCurMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM3_DelCurMenu.Location = New System.Drawing.Point(404, 6)
        Me.btnM3_DelCurMenu.Name = "btnM3_DelCurMenu"
        Me.btnM3_DelCurMenu.Size = New System.Drawing.Size(129, 25)
        Me.btnM3_DelCurMenu.TabIndex = 36
        Me.btnM3_DelCurMenu.Text = "Delete Current Menu"
        Me.btnM3_DelCurMenu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnM3_DelCurMenu.UseVisualStyleBackColor = False
        '
        'Label106
        '
        Me.Label106.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label106.Location = New System.Drawing.Point(393, 389)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(140, 57)
        Me.Label106.TabIndex = 35
        Me.Label106.Text = "Only Visible in this View. For delete special items - use Tree or Element Views"
        '
        'btnM3_DelAll
        '
        Me.btnM3_DelAll.Enabled = False
        Me.btnM3_DelAll.Image = CType(resources.GetObject("btnM3_DelAll.Image"), System.Drawing.Image)
        Me.btnM3_DelAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM3_DelAll.Location = New System.Drawing.Point(409, 361)
        Me.btnM3_DelAll.Name = "btnM3_DelAll"
        Me.btnM3_DelAll.Size = New System.Drawing.Size(100, 25)
        Me.btnM3_DelAll.TabIndex = 34
        Me.btnM3_DelAll.Text = "Delete All"
        Me.btnM3_DelAll.UseVisualStyleBackColor = False
        '
        'btnM3_Add
        '
        Me.btnM3_Add.Enabled = False
        Me.btnM3_Add.Image = CType(resources.GetObject("btnM3_Add.Image"), System.Drawing.Image)
        Me.btnM3_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM3_Add.Location = New System.Drawing.Point(409, 334)
        Me.btnM3_Add.Name = "btnM3_Add"
        Me.btnM3_Add.Size = New System.Drawing.Size(100, 25)
        Me.btnM3_Add.TabIndex = 33
        Me.btnM3_Add.Text = "Add New"
        Me.btnM3_Add.UseVisualStyleBackColor = False
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.btnM3_DelChilds)
        Me.GroupBox33.Controls.Add(Me.btnM3_Insert)
        Me.GroupBox33.Controls.Add(Me.btnM3_Del)
        Me.GroupBox33.Controls.Add(Me.GroupBox34)
        Me.GroupBox33.Location = New System.Drawing.Point(409, 149)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(100, 179)
        Me.GroupBox33.TabIndex = 32
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Item Operations"
        '
        'btnM3_DelChilds
        '
        Me.btnM3_DelChilds.Enabled = False
        Me.btnM3_DelChilds.Image = CType(resources.GetObject("btnM3_DelChilds.Image"), System.Drawing.Image)
        Me.btnM3_DelChilds.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM3_DelChilds.Location = New System.Drawing.Point(4, 71)
        Me.btnM3_DelChilds.Name = "btnM3_DelChilds"
        Me.btnM3_DelChilds.Size = New System.Drawing.Size(93, 25)
        Me.btnM3_DelChilds.TabIndex = 25
        Me.btnM3_DelChilds.Text = "Delete Childs"
        Me.btnM3_DelChilds.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnM3_DelChilds.UseVisualStyleBackColor = False
        '
        'btnM3_Insert
        '
        Me.btnM3_Insert.Enabled = False
        Me.btnM3_Insert.Image = CType(resources.GetObject("btnM3_Insert.Image"), System.Drawing.Image)
        Me.btnM3_Insert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM3_Insert.Location = New System.Drawing.Point(4, 17)
        Me.btnM3_Insert.Name = "btnM3_Insert"
        Me.btnM3_Insert.Size = New System.Drawing.Size(93, 25)
        Me.btnM3_Insert.TabIndex = 23
        Me.btnM3_Insert.Text = "Insert      "
        Me.btnM3_Insert.UseVisualStyleBackColor = False
        '
        'btnM3_Del
        '
        Me.btnM3_Del.Enabled = False
        Me.btnM3_Del.Image = CType(resources.GetObject("btnM3_Del.Image"), System.Drawing.Image)
        Me.btnM3_Del.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnM3_Del.Location = New System.Drawing.Point(4, 44)
        Me.btnM3_Del.Name = "btnM3_Del"
        Me.btnM3_Del.Size = New System.Drawing.Size(93, 25)
        Me.btnM3_Del.TabIndex = 21
        Me.btnM3_Del.Text = "Delete     "
        Me.btnM3_Del.UseVisualStyleBackColor = False
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.btM3_Down)
        Me.GroupBox34.Controls.Add(Me.btM3_UP)
        Me.GroupBox34.Location = New System.Drawing.Point(18, 99)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(64, 74)
        Me.GroupBox34.TabIndex = 22
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "Move"
        '
        'btM3_Down
        '
        Me.btM3_Down.Enabled = False
        Me.btM3_Down.Image = CType(resources.GetObject("btM3_Down.Image"), System.Drawing.Image)
        Me.btM3_Down.Location = New System.Drawing.Point(8, 43)
        Me.btM3_Down.Name = "btM3_Down"
        Me.btM3_Down.Size = New System.Drawing.Size(49, 26)
        Me.btM3_Down.TabIndex = 21
        Me.btM3_Down.UseVisualStyleBackColor = False
        '
        'btM3_UP
        '
        Me.btM3_UP.Enabled = False
        Me.btM3_UP.Image = CType(resources.GetObject("btM3_UP.Image"), System.Drawing.Image)
        Me.btM3_UP.Location = New System.Drawing.Point(8, 13)
        Me.btM3_UP.Name = "btM3_UP"
        Me.btM3_UP.Size = New System.Drawing.Size(49, 26)
        Me.btM3_UP.TabIndex = 20
        Me.btM3_UP.UseVisualStyleBackColor = False
        '
        'pbMN3Shortcut
        '
        Me.pbMN3Shortcut.Location = New System.Drawing.Point(199, 565)
        Me.pbMN3Shortcut.Name = "pbMN3Shortcut"
        Me.pbMN3Shortcut.Size = New System.Drawing.Size(89, 77)
        Me.pbMN3Shortcut.TabIndex = 31
        Me.pbMN3Shortcut.UseVisualStyleBackColor = True
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label105.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label105.Location = New System.Drawing.Point(196, 549)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(75, 13)
        Me.Label105.TabIndex = 30
        Me.Label105.Text = "SHORTCUT"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label91.Location = New System.Drawing.Point(45, 64)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(16, 13)
        Me.Label91.TabIndex = 5
        Me.Label91.Text = "R"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label90.Location = New System.Drawing.Point(16, 64)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(14, 13)
        Me.Label90.TabIndex = 4
        Me.Label90.Text = "L"
        '
        'pbMN3Right
        '
        Me.pbMN3Right.Location = New System.Drawing.Point(104, 565)
        Me.pbMN3Right.Name = "pbMN3Right"
        Me.pbMN3Right.Size = New System.Drawing.Size(89, 77)
        Me.pbMN3Right.TabIndex = 12
        Me.pbMN3Right.UseVisualStyleBackColor = True
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label89.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label89.Location = New System.Drawing.Point(101, 549)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(46, 13)
        Me.Label89.TabIndex = 11
        Me.Label89.Text = "RIGHT"
        '
        'pbMN3Left
        '
        Me.pbMN3Left.Location = New System.Drawing.Point(8, 565)
        Me.pbMN3Left.Name = "pbMN3Left"
        Me.pbMN3Left.Size = New System.Drawing.Size(89, 77)
        Me.pbMN3Left.TabIndex = 10
        Me.pbMN3Left.UseVisualStyleBackColor = True
        '
        'btnMN3_Back
        '
        Me.btnMN3_Back.Enabled = False
        Me.btnMN3_Back.Image = CType(resources.GetObject("btnMN3_Back.Image"), System.Drawing.Image)
        Me.btnMN3_Back.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMN3_Back.Location = New System.Drawing.Point(314, 526)
        Me.btnMN3_Back.Name = "btnMN3_Back"
        Me.btnMN3_Back.Size = New System.Drawing.Size(70, 23)
        Me.btnMN3_Back.TabIndex = 8
        Me.btnMN3_Back.Text = "Back"
        Me.btnMN3_Back.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMN3_Back.UseVisualStyleBackColor = False
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label85.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label85.Location = New System.Drawing.Point(6, 549)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(37, 13)
        Me.Label85.TabIndex = 9
        Me.Label85.Text = "LEFT"
        '
        'lvItems
        '
        Me.lvItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader1})
        Me.lvItems.FullRowSelect = True
        Me.lvItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvItems.HideSelection = False
        Me.lvItems.Location = New System.Drawing.Point(2, 80)
        Me.lvItems.MultiSelect = False
        Me.lvItems.Name = "lvItems"
        Me.lvItems.ShowItemToolTips = True
        Me.lvItems.Size = New System.Drawing.Size(382, 443)
        Me.lvItems.SmallImageList = Me.ImageListForListRight
        Me.lvItems.StateImageList = Me.ImageListForList
        Me.lvItems.TabIndex = 6
        Me.lvItems.UseCompatibleStateImageBehavior = False
        Me.lvItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 20
        '
        'ImageListForListRight
        '
        Me.ImageListForListRight.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListForListRight.ImageSize = New System.Drawing.Size(30, 20)
        Me.ImageListForListRight.TransparentColor = System.Drawing.Color.Empty
        '
        'ImageListForList
        '
        Me.ImageListForList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListForList.ImageSize = New System.Drawing.Size(30, 20)
        Me.ImageListForList.TransparentColor = System.Drawing.Color.Empty
        '
        'tbMenu3_ID
        '
        Me.tbMenu3_ID.Location = New System.Drawing.Point(48, 6)
        Me.tbMenu3_ID.Name = "tbMenu3_ID"
        Me.tbMenu3_ID.Size = New System.Drawing.Size(199, 20)
        Me.tbMenu3_ID.TabIndex = 1
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(5, 9)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(21, 13)
        Me.Label83.TabIndex = 0
        Me.Label83.Text = "ID:"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(5, 31)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(38, 13)
        Me.Label84.TabIndex = 2
        Me.Label84.Text = "layout:"
        '
        'cmbMenu3_Layout
        '
        Me.cmbMenu3_Layout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMenu3_Layout.FormattingEnabled = True
        Me.cmbMenu3_Layout.Items.AddRange(New Object() {"SingleRow", "TwoRow", "TwoRowLarge", "TwoRowHighlight"})
        Me.cmbMenu3_Layout.Location = New System.Drawing.Point(48, 28)
        Me.cmbMenu3_Layout.Name = "cmbMenu3_Layout"
        Me.cmbMenu3_Layout.Size = New System.Drawing.Size(199, 21)
        Me.cmbMenu3_Layout.TabIndex = 3
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.tbMenu3_ElementId)
        Me.GroupBox26.Controls.Add(Me.GroupBox32)
        Me.GroupBox26.Controls.Add(Me.GroupBox27)
        Me.GroupBox26.Controls.Add(Me.btnMN3_Enter)
        Me.GroupBox26.Controls.Add(Me.btnMenu3_GoToElement)
        Me.GroupBox26.Controls.Add(Me.Label48)
        Me.GroupBox26.Controls.Add(Me.GroupBox24)
        Me.GroupBox26.Controls.Add(Me.GroupBox25)
        Me.GroupBox26.Controls.Add(Me.GroupBox23)
        Me.GroupBox26.Controls.Add(Me.GroupBox21)
        Me.GroupBox26.Controls.Add(Me.GroupBox22)
        Me.GroupBox26.Location = New System.Drawing.Point(539, 0)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(282, 649)
        Me.GroupBox26.TabIndex = 7
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "List Item Propertys"
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.btnADD_M3_IC_Shortcut)
        Me.GroupBox32.Controls.Add(Me.btnMN3_Shortcut_Browse)
        Me.GroupBox32.Controls.Add(Me.btnDEL_M3_IC_Shortcut)
        Me.GroupBox32.Controls.Add(Me.tbMN3_IcShortcut_File)
        Me.GroupBox32.Controls.Add(Me.Label103)
        Me.GroupBox32.Controls.Add(Me.cbMN3_IcShortcut_Internal)
        Me.GroupBox32.Controls.Add(Me.cmbMN3_IcShortcut_SourceId)
        Me.GroupBox32.Controls.Add(Me.Label104)
        Me.GroupBox32.Location = New System.Drawing.Point(9, 440)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(265, 77)
        Me.GroupBox32.TabIndex = 29
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Icon (Pos: SHORTCUT)"
        '
        'btnADD_M3_IC_Shortcut
        '
        Me.btnADD_M3_IC_Shortcut.FlatAppearance.BorderSize = 0
        Me.btnADD_M3_IC_Shortcut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M3_IC_Shortcut.Image = CType(resources.GetObject("btnADD_M3_IC_Shortcut.Image"), System.Drawing.Image)
        Me.btnADD_M3_IC_Shortcut.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M3_IC_Shortcut.Name = "btnADD_M3_IC_Shortcut"
        Me.btnADD_M3_IC_Shortcut.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M3_IC_Shortcut.TabIndex = 5
        Me.btnADD_M3_IC_Shortcut.UseVisualStyleBackColor = True
        '
        'btnMN3_Shortcut_Browse
        '
        Me.btnMN3_Shortcut_Browse.FlatAppearance.BorderSize = 0
        Me.btnMN3_Shortcut_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnMN3_Shortcut_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMN3_Shortcut_Browse.Image = CType(resources.GetObject("btnMN3_Shortcut_Browse.Image"), System.Drawing.Image)
        Me.btnMN3_Shortcut_Browse.Location = New System.Drawing.Point(238, 53)
        Me.btnMN3_Shortcut_Browse.Name = "btnMN3_Shortcut_Browse"
        Me.btnMN3_Shortcut_Browse.Size = New System.Drawing.Size(21, 19)
        Me.btnMN3_Shortcut_Browse.TabIndex = 7
        Me.btnMN3_Shortcut_Browse.UseVisualStyleBackColor = False
        '
        'btnDEL_M3_IC_Shortcut
        '
        Me.btnDEL_M3_IC_Shortcut.FlatAppearance.BorderSize = 0
        Me.btnDEL_M3_IC_Shortcut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M3_IC_Shortcut.Image = CType(resources.GetObject("btnDEL_M3_IC_Shortcut.Image"), System.Drawing.Image)
        Me.btnDEL_M3_IC_Shortcut.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M3_IC_Shortcut.Name = "btnDEL_M3_IC_Shortcut"
        Me.btnDEL_M3_IC_Shortcut.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M3_IC_Shortcut.TabIndex = 6
        Me.btnDEL_M3_IC_Shortcut.UseVisualStyleBackColor = True
        '
        'tbMN3_IcShortcut_File
        '
        Me.tbMN3_IcShortcut_File.Location = New System.Drawing.Point(59, 53)
        Me.tbMN3_IcShortcut_File.Name = "tbMN3_IcShortcut_File"
        Me.tbMN3_IcShortcut_File.Size = New System.Drawing.Size(176, 20)
        Me.tbMN3_IcShortcut_File.TabIndex = 4
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(6, 58)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(26, 13)
        Me.Label103.TabIndex = 3
        Me.Label103.Text = "File:"
        '
        'cbMN3_IcShortcut_Internal
        '
        Me.cbMN3_IcShortcut_Internal.AutoSize = True
        Me.cbMN3_IcShortcut_Internal.Location = New System.Drawing.Point(58, 13)
        Me.cbMN3_IcShortcut_Internal.Name = "cbMN3_IcShortcut_Internal"
        Me.cbMN3_IcShortcut_Internal.Size = New System.Drawing.Size(98, 17)
        Me.cbMN3_IcShortcut_Internal.TabIndex = 0
        Me.cbMN3_IcShortcut_Internal.Text = "Internal Source"
        Me.cbMN3_IcShortcut_Internal.UseVisualStyleBackColor = True
        '
        'cmbMN3_IcShortcut_SourceId
        '
        Me.cmbMN3_IcShortcut_SourceId.FormattingEnabled = True
        Me.cmbMN3_IcShortcut_SourceId.Location = New System.Drawing.Point(59, 30)
        Me.cmbMN3_IcShortcut_SourceId.Name = "cmbMN3_IcShortcut_SourceId"
        Me.cmbMN3_IcShortcut_SourceId.Size = New System.Drawing.Size(200, 21)
        Me.cmbMN3_IcShortcut_SourceId.TabIndex = 2
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(4, 35)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(55, 13)
        Me.Label104.TabIndex = 1
        Me.Label104.Text = "SourceID:"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.btnADD_M3_IC_RIGHT)
        Me.GroupBox27.Controls.Add(Me.btnMN3_Right_Browse)
        Me.GroupBox27.Controls.Add(Me.btnDEL_M3_IC_RIGHT)
        Me.GroupBox27.Controls.Add(Me.tbMN3_IcRight_File)
        Me.GroupBox27.Controls.Add(Me.Label87)
        Me.GroupBox27.Controls.Add(Me.cbMN3_IcRight_Internal)
        Me.GroupBox27.Controls.Add(Me.cmbMN3_IcRight_SourceId)
        Me.GroupBox27.Controls.Add(Me.Label88)
        Me.GroupBox27.Location = New System.Drawing.Point(9, 360)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(265, 79)
        Me.GroupBox27.TabIndex = 6
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Icon (Pos: RIGHT)"
        '
        'btnADD_M3_IC_RIGHT
        '
        Me.btnADD_M3_IC_RIGHT.FlatAppearance.BorderSize = 0
        Me.btnADD_M3_IC_RIGHT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_M3_IC_RIGHT.Image = CType(resources.GetObject("btnADD_M3_IC_RIGHT.Image"), System.Drawing.Image)
        Me.btnADD_M3_IC_RIGHT.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_M3_IC_RIGHT.Name = "btnADD_M3_IC_RIGHT"
        Me.btnADD_M3_IC_RIGHT.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_M3_IC_RIGHT.TabIndex = 6
        Me.btnADD_M3_IC_RIGHT.UseVisualStyleBackColor = True
        '
        'btnMN3_Right_Browse
        '
        Me.btnMN3_Right_Browse.FlatAppearance.BorderSize = 0
        Me.btnMN3_Right_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnMN3_Right_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMN3_Right_Browse.Image = CType(resources.GetObject("btnMN3_Right_Browse.Image"), System.Drawing.Image)
        Me.btnMN3_Right_Browse.Location = New System.Drawing.Point(238, 54)
        Me.btnMN3_Right_Browse.Name = "btnMN3_Right_Browse"
        Me.btnMN3_Right_Browse.Size = New System.Drawing.Size(21, 19)
        Me.btnMN3_Right_Browse.TabIndex = 5
        Me.btnMN3_Right_Browse.UseVisualStyleBackColor = False
        '
        'btnDEL_M3_IC_RIGHT
        '
        Me.btnDEL_M3_IC_RIGHT.FlatAppearance.BorderSize = 0
        Me.btnDEL_M3_IC_RIGHT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_M3_IC_RIGHT.Image = CType(resources.GetObject("btnDEL_M3_IC_RIGHT.Image"), System.Drawing.Image)
        Me.btnDEL_M3_IC_RIGHT.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_M3_IC_RIGHT.Name = "btnDEL_M3_IC_RIGHT"
        Me.btnDEL_M3_IC_RIGHT.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_M3_IC_RIGHT.TabIndex = 7
        Me.btnDEL_M3_IC_RIGHT.UseVisualStyleBackColor = True
        '
        'tbMN3_IcRight_File
        '
        Me.tbMN3_IcRight_File.Location = New System.Drawing.Point(59, 54)
        Me.tbMN3_IcRight_File.Name = "tbMN3_IcRight_File"
        Me.tbMN3_IcRight_File.Size = New System.Drawing.Size(176, 20)
        Me.tbMN3_IcRight_File.TabIndex = 4
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(7, 57)
        Me.Label87.Name = "Label87"
    End Sub

End Class
