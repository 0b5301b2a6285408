Partial Class MenuEditorForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MenuEditorForm))
        Me.mb1 = New System.Windows.Forms.Button()
        Me.cmsBtnMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CreateSubMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesktopTopMenuGFX2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesktopFullScreenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesktopSmallToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesktopMediumToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesktopLargeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabMenuToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SingleRowToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwoRowToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwoRowLargeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwoRowHighlightToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mb2 = New System.Windows.Forms.Button()
        Me.mb3 = New System.Windows.Forms.Button()
        Me.mb4 = New System.Windows.Forms.Button()
        Me.mb5 = New System.Windows.Forms.Button()
        Me.mb6 = New System.Windows.Forms.Button()
        Me.mb7 = New System.Windows.Forms.Button()
        Me.mb8 = New System.Windows.Forms.Button()
        Me.mb9 = New System.Windows.Forms.Button()
        Me.mb10 = New System.Windows.Forms.Button()
        Me.mb11 = New System.Windows.Forms.Button()
        Me.mb12 = New System.Windows.Forms.Button()
        Me.tbFilePath = New System.Windows.Forms.TextBox()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewblankToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnADD_EL_LAB_NAME = New System.Windows.Forms.Button()
        Me.cbEL_LbName_InternalText = New System.Windows.Forms.CheckBox()
        Me.btnDEL_EL_LAB_NAME = New System.Windows.Forms.Button()
        Me.tbEL_LbName_Text = New System.Windows.Forms.TextBox()
        Me.cmbEL_LbName_TextID = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnADD_EL_IC_SEL = New System.Windows.Forms.Button()
        Me.btnEL_Sel_Browse = New System.Windows.Forms.Button()
        Me.btnDEL_EL_IC_SEL = New System.Windows.Forms.Button()
        Me.tbEL_IcSel_File = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbEL_IcSelected_Internal = New System.Windows.Forms.CheckBox()
        Me.cmbEL_IcSel_SourceId = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnADD_EL_IC_UNSEL = New System.Windows.Forms.Button()
        Me.btnEL_UnSel_Browse = New System.Windows.Forms.Button()
        Me.btnDEL_EL_IC_UNSEL = New System.Windows.Forms.Button()
        Me.tbEL_IcUnSel_File = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbEL_IcUnSelected_Internal = New System.Windows.Forms.CheckBox()
        Me.cmbEL_IcUnSel_SourceId = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnADD_EL_IC_SHORTC = New System.Windows.Forms.Button()
        Me.btnEL_Shortcut_Browse = New System.Windows.Forms.Button()
        Me.btnDEL_EL_IC_SHORTC = New System.Windows.Forms.Button()
        Me.tbEL_IcShortcut_File = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbEL_IcUnShortcut_Internal = New System.Windows.Forms.CheckBox()
        Me.cmbEL_IcShortcut_SourceId = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnADD_EL_LAB_UNAV = New System.Windows.Forms.Button()
        Me.cbEL_LbUnav_InternalText = New System.Windows.Forms.CheckBox()
        Me.btnDEL_EL_LAB_UNAV = New System.Windows.Forms.Button()
        Me.tbEL_LbUnav_Text = New System.Windows.Forms.TextBox()
        Me.cmbEL_LbUnav_TextID = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnADD_EL_LAB_HLPT = New System.Windows.Forms.Button()
        Me.cbEL_LbHelpText_InternalText = New System.Windows.Forms.CheckBox()
        Me.btnDEL_EL_LAB_HLPT = New System.Windows.Forms.Button()
        Me.tbEL_LbHelp_Text = New System.Windows.Forms.TextBox()
        Me.cmbEL_LbHelp_TextID = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.btnADD_EL_IC_LEFT = New System.Windows.Forms.Button()
        Me.btnEL_Left_Browse = New System.Windows.Forms.Button()
        Me.btnDEL_EL_IC_LEFT = New System.Windows.Forms.Button()
        Me.tbEL_IcLeft_File = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbEL_IcLeft_Internal = New System.Windows.Forms.CheckBox()
        Me.cmbEL_IcLeft_SourceId = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.btnADD_EL_IC_RIGHT = New System.Windows.Forms.Button()
        Me.btnEL_Right_Browse = New System.Windows.Forms.Button()
        Me.btnDEL_EL_IC_RIGHT = New System.Windows.Forms.Button()
        Me.tbEL_IcRight_File = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cbEL_IcRight_Internal = New System.Windows.Forms.CheckBox()
        Me.cmbEL_IcRight_SourceId = New System.Windows.Forms.ComboBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.btnADD_EL_LNK = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnDEL_EL_LNK = New System.Windows.Forms.Button()
        Me.tbJavaSuitePoint = New System.Windows.Forms.TextBox()
        Me.tbJavaSuiteVendor = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbJavaSuiteName = New System.Windows.Forms.TextBox()
        Me.cbEL_LinkType = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cbEL_Replace = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.tbEL_Id = New System.Windows.Forms.ComboBox()
        Me.btnEl_DelChilds = New System.Windows.Forms.Button()
        Me.btnEl_Del = New System.Windows.Forms.Button()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.btnEl_Down = New System.Windows.Forms.Button()
        Me.btnEl_UP = New System.Windows.Forms.Button()
        Me.btnAdd_EL_Replace = New System.Windows.Forms.Button()
        Me.btnBackToParent = New System.Windows.Forms.Button()
        Me.btnDEL_EL_Replace = New System.Windows.Forms.Button()
        Me.pbRight = New System.Windows.Forms.Button()
        Me.lbEL_ImRight = New System.Windows.Forms.Label()
        Me.pbShortcut = New System.Windows.Forms.Button()
        Me.pbLeft = New System.Windows.Forms.Button()
        Me.pbUnSelected = New System.Windows.Forms.Button()
        Me.pbSelected = New System.Windows.Forms.Button()
        Me.lbEL_ImLeft = New System.Windows.Forms.Label()
        Me.lbEL_ImShortcut = New System.Windows.Forms.Label()
        Me.lbEL_ImUnSel = New System.Windows.Forms.Label()
        Me.lbEL_ImSel = New System.Windows.Forms.Label()
        Me.tvMenu = New System.Windows.Forms.TreeView()
        Me.cmsTV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteChildToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreateSubMenuToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesktopTopMenuGFX2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesktopFullScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesktopSmallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesktopMediumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesktopLargeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SingleRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwoRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwoRowLargeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwoRowHighlightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreateElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpecialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tabViever = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnM1_DelCurMenu = New System.Windows.Forms.Button()
        Me.pbMenu1_Shortcut = New System.Windows.Forms.Button()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.btnM1_DelAll = New System.Windows.Forms.Button()
        Me.btnM1_Add = New System.Windows.Forms.Button()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.btnM1_DelChilds = New System.Windows.Forms.Button()
        Me.btnM1_SetDefault = New System.Windows.Forms.Button()
        Me.btnM1_Insert = New System.Windows.Forms.Button()
        Me.btnM1_Del = New System.Windows.Forms.Button()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.btM1_Down = New System.Windows.Forms.Button()
        Me.btM1_UP = New System.Windows.Forms.Button()
        Me.tbMenu1_Accelerator = New System.Windows.Forms.ComboBox()
        Me.lbWarningElMore12 = New System.Windows.Forms.Label()
        Me.btnADD_M1_HIGHL = New System.Windows.Forms.Button()
        Me.btnDEL_M1_HIGHL = New System.Windows.Forms.Button()
        Me.btnADD_M1_ACCELER = New System.Windows.Forms.Button()
        Me.btnDEL_M1_ACCELER = New System.Windows.Forms.Button()
        Me.btnMN1_Back = New System.Windows.Forms.Button()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.pbMenu1_FUS = New System.Windows.Forms.Button()
        Me.pbMenu1_FS = New System.Windows.Forms.Button()
        Me.tbMenu1_ID = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.cmbMenu1_Layout = New System.Windows.Forms.ComboBox()
        Me.gbBtnProp = New System.Windows.Forms.GroupBox()
        Me.tbMenu1_ElementId = New System.Windows.Forms.ComboBox()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M1_IC_Shortcut = New System.Windows.Forms.Button()
        Me.btnMN1_Shortcut_Browse = New System.Windows.Forms.Button()
        Me.btnDEL_M1_IC_Shortcut = New System.Windows.Forms.Button()
        Me.tbMN1_IcShortcut_File = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.cbMN1_IcShortcut_Internal = New System.Windows.Forms.CheckBox()
        Me.cmbMN1_IcShortcut_SourceId = New System.Windows.Forms.ComboBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btnMN1_Enter = New System.Windows.Forms.Button()
        Me.btnMenu1_GoToElement = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbMenu1_Replace = New System.Windows.Forms.ComboBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M1_LAB_NAME = New System.Windows.Forms.Button()
        Me.cbMN1_LbName_InternalText = New System.Windows.Forms.CheckBox()
        Me.btnDEL_M1_LAB_NAME = New System.Windows.Forms.Button()
        Me.tbMN1_LbName_Text = New System.Windows.Forms.TextBox()
        Me.cmbMN1_LbName_TextID = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M1_LINK = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.btnDEL_M1_LINK = New System.Windows.Forms.Button()
        Me.tbMN1JavaSuitePoint = New System.Windows.Forms.TextBox()
        Me.tbMN1JavaSuiteVendor = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.tbMN1JavaSuiteName = New System.Windows.Forms.TextBox()
        Me.cbMN1_LinkType = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M1_IC_SEL = New System.Windows.Forms.Button()
        Me.btnMN1_Sel_Browse = New System.Windows.Forms.Button()
        Me.btnDEL_M1_IC_SEL = New System.Windows.Forms.Button()
        Me.tbMN1_IcSel_File = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cbMN1_IcSelected_Internal = New System.Windows.Forms.CheckBox()
        Me.cmbMN1_IcSel_SourceId = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M1_IC_UNSEL = New System.Windows.Forms.Button()
        Me.btnMN1_UnSel_Browse = New System.Windows.Forms.Button()
        Me.btnDEL_M1_IC_UNSEL = New System.Windows.Forms.Button()
        Me.tbMN1_IcUnSel_File = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cbMN1_IcUnSelected_Internal = New System.Windows.Forms.CheckBox()
        Me.cmbMN1_IcUnSel_SourceId = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.tbMenu1_Hilight = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btnM2_DelCurMenu = New System.Windows.Forms.Button()
        Me.btnMN2_Back = New System.Windows.Forms.Button()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.btnM2_DelAll = New System.Windows.Forms.Button()
        Me.btnM2_Add = New System.Windows.Forms.Button()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.btnM2_DelChilds = New System.Windows.Forms.Button()
        Me.btnM2_Insert = New System.Windows.Forms.Button()
        Me.btnM2_Del = New System.Windows.Forms.Button()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.btM2_Down = New System.Windows.Forms.Button()
        Me.btM2_UP = New System.Windows.Forms.Button()
        Me.pbMenu2_FUS = New System.Windows.Forms.Button()
        Me.pbMenu2_FS = New System.Windows.Forms.Button()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.tbMenu2_ElementId = New System.Windows.Forms.ComboBox()
        Me.btnMenu2_GoToElement = New System.Windows.Forms.Button()
        Me.btnMN2_Enter = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M2_LAB_NAME = New System.Windows.Forms.Button()
        Me.cbMN2_LbName_InternalText = New System.Windows.Forms.CheckBox()
        Me.btnDEL_M2_LAB_NAME = New System.Windows.Forms.Button()
        Me.tbMN2_LbName_Text = New System.Windows.Forms.TextBox()
        Me.cmbMN2_LbName_TextID = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M2_IC_UNSEL = New System.Windows.Forms.Button()
        Me.btnMN2_UnSel_Browse = New System.Windows.Forms.Button()
        Me.btnDEL_M2_IC_UNSEL = New System.Windows.Forms.Button()
        Me.tbMN2_IcUnSel_File = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.cbMN2_IcUnSelected_Internal = New System.Windows.Forms.CheckBox()
        Me.cmbMN2_IcUnSel_SourceId = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M2_IC_SEL = New System.Windows.Forms.Button()
        Me.btnMN2_Sel_Browse = New System.Windows.Forms.Button()
        Me.btnDEL_M2_IC_SEL = New System.Windows.Forms.Button()
        Me.tbMN2_IcSel_File = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.cbMN2_IcSelected_Internal = New System.Windows.Forms.CheckBox()
        Me.cmbMN2_IcSel_SourceId = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.tbMenu2_ID = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.cmbMenu2_Layout = New System.Windows.Forms.ComboBox()
        Me.tcMenu = New System.Windows.Forms.TabControl()
        Me.ImageListForTab = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.btnM3_DelCurMenu = New System.Windows.Forms.Button()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.btnM3_DelAll = New System.Windows.Forms.Button()
        Me.btnM3_Add = New System.Windows.Forms.Button()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.btnM3_DelChilds = New System.Windows.Forms.Button()
        Me.btnM3_Insert = New System.Windows.Forms.Button()
        Me.btnM3_Del = New System.Windows.Forms.Button()
        Me.GroupBox34 = New System.Windows.Forms.GroupBox()
        Me.btM3_Down = New System.Windows.Forms.Button()
        Me.btM3_UP = New System.Windows.Forms.Button()
        Me.pbMN3Shortcut = New System.Windows.Forms.Button()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.pbMN3Right = New System.Windows.Forms.Button()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.pbMN3Left = New System.Windows.Forms.Button()
        Me.btnMN3_Back = New System.Windows.Forms.Button()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.lvItems = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ImageListForListRight = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListForList = New System.Windows.Forms.ImageList(Me.components)
        Me.tbMenu3_ID = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.cmbMenu3_Layout = New System.Windows.Forms.ComboBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M3_IC_Shortcut = New System.Windows.Forms.Button()
        Me.btnMN3_Shortcut_Browse = New System.Windows.Forms.Button()
        Me.btnDEL_M3_IC_Shortcut = New System.Windows.Forms.Button()
        Me.tbMN3_IcShortcut_File = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.cbMN3_IcShortcut_Internal = New System.Windows.Forms.CheckBox()
        Me.cmbMN3_IcShortcut_SourceId = New System.Windows.Forms.ComboBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M3_IC_RIGHT = New System.Windows.Forms.Button()
        Me.btnMN3_Right_Browse = New System.Windows.Forms.Button()
        Me.btnDEL_M3_IC_RIGHT = New System.Windows.Forms.Button()
        Me.tbMN3_IcRight_File = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.cbMN3_IcRight_Internal = New System.Windows.Forms.CheckBox()
        Me.cmbMN3_IcRight_SourceId = New System.Windows.Forms.ComboBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.btnMN3_Enter = New System.Windows.Forms.Button()
        Me.btnMenu3_GoToElement = New System.Windows.Forms.Button()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M3_LINK = New System.Windows.Forms.Button()
        Me.btnDEL_M3_LINK = New System.Windows.Forms.Button()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.tbMN3JavaSuitePoint = New System.Windows.Forms.TextBox()
        Me.tbMN3JavaSuiteVendor = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.tbMN3JavaSuiteName = New System.Windows.Forms.TextBox()
        Me.cbMN3_LinkType = New System.Windows.Forms.ComboBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M3_IC_LEFT = New System.Windows.Forms.Button()
        Me.btnMN3_Left_Browse = New System.Windows.Forms.Button()
        Me.btnDEL_M3_IC_LEFT = New System.Windows.Forms.Button()
        Me.tbMN3_IcLeft_File = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.cbMN3_IcLeft_Internal = New System.Windows.Forms.CheckBox()
        Me.cmbMN3_IcLeft_SourceId = New System.Windows.Forms.ComboBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M3_LAB_HLPT = New System.Windows.Forms.Button()
        Me.cbMN3_LbHelpText_InternalText = New System.Windows.Forms.CheckBox()
        Me.btnDEL_M3_LAB_HLPT = New System.Windows.Forms.Button()
        Me.tbMN3_LbHelp_Text = New System.Windows.Forms.TextBox()
        Me.cmbMN3_LbHelp_TextID = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M3_LAB_NAME = New System.Windows.Forms.Button()
        Me.cbMN3_LbName_InternalText = New System.Windows.Forms.CheckBox()
        Me.btnDEL_M3_LAB_NAME = New System.Windows.Forms.Button()
        Me.tbMN3_LbName_Text = New System.Windows.Forms.TextBox()
        Me.cmbMN3_LbName_TextID = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.btnADD_M3_LAB_UNAV = New System.Windows.Forms.Button()
        Me.cbMN3_LbUnav_InternalText = New System.Windows.Forms.CheckBox()
        Me.btnDEL_M3_LAB_UNAV = New System.Windows.Forms.Button()
        Me.tbMN3_LbUnav_Text = New System.Windows.Forms.TextBox()
        Me.cmbMN3_LbUnav_TextID = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.tbInnerXml = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.btnSaveInnerXml = New System.Windows.Forms.Button()
        Me.rtbXMLLoaderLog = New System.Windows.Forms.RichTextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.lnkSE = New System.Windows.Forms.LinkLabel()
        Me.lnkCustMenu = New System.Windows.Forms.LinkLabel()
        Me.ttImage = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbMenu3_ElementId = New System.Windows.Forms.ComboBox()
        Me.cmsBtnMenu.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.cmsTV.SuspendLayout()
        Me.tabViever.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.gbBtnProp.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SuspendLayout()
        '
        'mb1
        '
        Me.mb1.AccessibleDescription = ""
        Me.mb1.ContextMenuStrip = Me.cmsBtnMenu
        Me.mb1.Location = New System.Drawing.Point(6, 15)
        Me.mb1.Name = "mb1"
        Me.mb1.Size = New System.Drawing.Size(95, 78)
        Me.mb1.TabIndex = 0
        Me.mb1.Text = "1"
        Me.mb1.UseVisualStyleBackColor = False
        '
        'cmsBtnMenu
        '
        Me.cmsBtnMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateSubMenuToolStripMenuItem})
        Me.cmsBtnMenu.Name = "cmsTV"
        Me.cmsBtnMenu.Size = New System.Drawing.Size(166, 26)
        Me.cmsBtnMenu.Text = "Create SubMenu"
        '
        'CreateSubMenuToolStripMenuItem
        '
        Me.CreateSubMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesktopTopMenuGFX2ToolStripMenuItem1, Me.DesktopFullScreenToolStripMenuItem1, Me.DesktopSmallToolStripMenuItem1, Me.DesktopMediumToolStripMenuItem1, Me.DesktopLargeToolStripMenuItem1, Me.ToolStripMenuItem4, Me.TabMenuToolStripMenuItem1, Me.ToolStripMenuItem5, Me.SingleRowToolStripMenuItem1, Me.TwoRowToolStripMenuItem1, Me.TwoRowLargeToolStripMenuItem1, Me.TwoRowHighlightToolStripMenuItem1})
        Me.CreateSubMenuToolStripMenuItem.Image = CType(resources.GetObject("CreateSubMenuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateSubMenuToolStripMenuItem.Name = "CreateSubMenuToolStripMenuItem"
        Me.CreateSubMenuToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.CreateSubMenuToolStripMenuItem.Text = "Create SubMenu"
        '
        'DesktopTopMenuGFX2ToolStripMenuItem1
        '
        Me.DesktopTopMenuGFX2ToolStripMenuItem1.AccessibleDescription = "DTGFX"
        Me.DesktopTopMenuGFX2ToolStripMenuItem1.Name = "DesktopTopMenuGFX2ToolStripMenuItem1"
        Me.DesktopTopMenuGFX2ToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.DesktopTopMenuGFX2ToolStripMenuItem1.Text = "DesktopTopMenuGFX2"
        '
        'DesktopFullScreenToolStripMenuItem1
        '
        Me.DesktopFullScreenToolStripMenuItem1.AccessibleDescription = "DTF"
        Me.DesktopFullScreenToolStripMenuItem1.Name = "DesktopFullScreenToolStripMenuItem1"
        Me.DesktopFullScreenToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.DesktopFullScreenToolStripMenuItem1.Text = "DesktopFullScreen"
        '
        'DesktopSmallToolStripMenuItem1
        '
        Me.DesktopSmallToolStripMenuItem1.AccessibleDescription = "DTS"
        Me.DesktopSmallToolStripMenuItem1.Name = "DesktopSmallToolStripMenuItem1"
        Me.DesktopSmallToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.DesktopSmallToolStripMenuItem1.Text = "DesktopSmall"
        '
        'DesktopMediumToolStripMenuItem1
        '
        Me.DesktopMediumToolStripMenuItem1.AccessibleDescription = "DTM"
        Me.DesktopMediumToolStripMenuItem1.Name = "DesktopMediumToolStripMenuItem1"
        Me.DesktopMediumToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.DesktopMediumToolStripMenuItem1.Text = "DesktopMedium"
        '
        'DesktopLargeToolStripMenuItem1
        '
        Me.DesktopLargeToolStripMenuItem1.AccessibleDescription = "DTL"
        Me.DesktopLargeToolStripMenuItem1.Name = "DesktopLargeToolStripMenuItem1"
        Me.DesktopLargeToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.DesktopLargeToolStripMenuItem1.Text = "DesktopLarge"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(190, 6)
        '
        'TabMenuToolStripMenuItem1
        '
        Me.TabMenuToolStripMenuItem1.AccessibleDescription = "TAB"
        Me.TabMenuToolStripMenuItem1.Name = "TabMenuToolStripMenuItem1"
        Me.TabMenuToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.TabMenuToolStripMenuItem1.Text = "TabMenu"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(190, 6)
        '
        'SingleRowToolStripMenuItem1
        '
        Me.SingleRowToolStripMenuItem1.AccessibleDescription = "LS"
        Me.SingleRowToolStripMenuItem1.Name = "SingleRowToolStripMenuItem1"
        Me.SingleRowToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.SingleRowToolStripMenuItem1.Text = "SingleRow"
        '
        'TwoRowToolStripMenuItem1
        '
        Me.TwoRowToolStripMenuItem1.AccessibleDescription = "LTR"
        Me.TwoRowToolStripMenuItem1.Name = "TwoRowToolStripMenuItem1"
        Me.TwoRowToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.TwoRowToolStripMenuItem1.Text = "TwoRow"
        '
        'TwoRowLargeToolStripMenuItem1
        '
        Me.TwoRowLargeToolStripMenuItem1.AccessibleDescription = "LTRL"
        Me.TwoRowLargeToolStripMenuItem1.Name = "TwoRowLargeToolStripMenuItem1"
        Me.TwoRowLargeToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.TwoRowLargeToolStripMenuItem1.Text = "TwoRowLarge"
        '
        'TwoRowHighlightToolStripMenuItem1
        '
        Me.TwoRowHighlightToolStripMenuItem1.AccessibleDescription = "LTRH"
        Me.TwoRowHighlightToolStripMenuItem1.Name = "TwoRowHighlightToolStripMenuItem1"
        Me.TwoRowHighlightToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.TwoRowHighlightToolStripMenuItem1.Text = "TwoRowHighlight"
        '
        'mb2
        '
        Me.mb2.ContextMenuStrip = Me.cmsBtnMenu
        Me.mb2.Location = New System.Drawing.Point(102, 15)
        Me.mb2.Name = "mb2"
        Me.mb2.Size = New System.Drawing.Size(95, 78)
        Me.mb2.TabIndex = 1
        Me.mb2.Text = "2"
        Me.mb2.UseVisualStyleBackColor = True
        '
        'mb3
        '
        Me.mb3.ContextMenuStrip = Me.cmsBtnMenu
        Me.mb3.Location = New System.Drawing.Point(198, 15)
        Me.mb3.Name = "mb3"
        Me.mb3.Size = New System.Drawing.Size(95, 78)
        Me.mb3.TabIndex = 2
        Me.mb3.Text = "3"
        Me.mb3.UseVisualStyleBackColor = True
        '
        'mb4
        '
        Me.mb4.ContextMenuStrip = Me.cmsBtnMenu
        Me.mb4.Location = New System.Drawing.Point(6, 94)
        Me.mb4.Name = "mb4"
        Me.mb4.Size = New System.Drawing.Size(95, 78)
        Me.mb4.TabIndex = 3
        Me.mb4.Text = "4"
        Me.mb4.UseVisualStyleBackColor = True
        '
        'mb5
        '
        Me.mb5.ContextMenuStrip = Me.cmsBtnMenu
        Me.mb5.Location = New System.Drawing.Point(102, 94)
        Me.mb5.Name = "mb5"
        Me.mb5.Size = New System.Drawing.Size(95, 78)
        Me.mb5.TabIndex = 4
        Me.mb5.Text = "5"
        Me.mb5.UseVisualStyleBackColor = True
        '
        'mb6
        '
        Me.mb6.ContextMenuStrip = Me.cmsBtnMenu
        Me.mb6.Location = New System.Drawing.Point(198, 94)
        Me.mb6.Name = "mb6"
        Me.mb6.Size = New System.Drawing.Size(95, 78)
        Me.mb6.TabIndex = 5
        Me.mb6.Text = "6"
        Me.mb6.UseVisualStyleBackColor = True
        '
        'mb7
        '
        Me.mb7.ContextMenuStrip = Me.cmsBtnMenu
        Me.mb7.Location = New System.Drawing.Point(6, 173)
        Me.mb7.Name = "mb7"
        Me.mb7.Size = New System.Drawing.Size(95, 79)
        Me.mb7.TabIndex = 6
        Me.mb7.Text = "7"
        Me.mb7.UseVisualStyleBackColor = True
        '
        'mb8
        '
        Me.mb8.ContextMenuStrip = Me.cmsBtnMenu
        Me.mb8.Location = New System.Drawing.Point(102, 173)
        Me.mb8.Name = "mb8"
        Me.mb8.Size = New System.Drawing.Size(95, 79)
        Me.mb8.TabIndex = 7
        Me.mb8.Text = "8"
        Me.mb8.UseVisualStyleBackColor = True
        '
        'mb9
        '
        Me.mb9.ContextMenuStrip = Me.cmsBtnMenu
        Me.mb9.Location = New System.Drawing.Point(198, 173)
        Me.mb9.Name = "mb9"
        Me.mb9.Size = New System.Drawing.Size(95, 79)
        Me.mb9.TabIndex = 8
        Me.mb9.Text = "9"
        Me.mb9.UseVisualStyleBackColor = True
        '
        'mb10
        '
        Me.mb10.ContextMenuStrip = Me.cmsBtnMenu
        Me.mb10.Location = New System.Drawing.Point(6, 253)
        Me.mb10.Name = "mb10"
        Me.mb10.Size = New System.Drawing.Size(95, 79)
        Me.mb10.TabIndex = 9
        Me.mb10.Text = "10"
        Me.mb10.UseVisualStyleBackColor = True
        '
        'mb11
        '
        Me.mb11.ContextMenuStrip = Me.cmsBtnMenu
        Me.mb11.Location = New System.Drawing.Point(102, 253)
        Me.mb11.Name = "mb11"
        Me.mb11.Size = New System.Drawing.Size(95, 79)
        Me.mb11.TabIndex = 10
        Me.mb11.Text = "11"
        Me.mb11.UseVisualStyleBackColor = True
        '
        'mb12
        '
        Me.mb12.ContextMenuStrip = Me.cmsBtnMenu
        Me.mb12.Location = New System.Drawing.Point(198, 253)
        Me.mb12.Name = "mb12"
        Me.mb12.Size = New System.Drawing.Size(95, 79)
        Me.mb12.TabIndex = 11
        Me.mb12.Text = "12"
        Me.mb12.UseVisualStyleBackColor = True
        '
        'tbFilePath
        '
        Me.tbFilePath.Location = New System.Drawing.Point(92, 27)
        Me.tbFilePath.Name = "tbFilePath"
        Me.tbFilePath.ReadOnly = True
        Me.tbFilePath.Size = New System.Drawing.Size(380, 20)
        Me.tbFilePath.TabIndex = 2
        '
        'btnOpen
        '
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpen.Location = New System.Drawing.Point(478, 26)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(59, 23)
        Me.btnOpen.TabIndex = 3
        Me.btnOpen.Text = "Open"
        Me.btnOpen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOpen.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 865)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1113, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1113, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveToToolStripMenuItem, Me.CreateToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Enabled = False
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveToToolStripMenuItem
        '
        Me.SaveToToolStripMenuItem.Enabled = False
        Me.SaveToToolStripMenuItem.Image = CType(resources.GetObject("SaveToToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToToolStripMenuItem.Name = "SaveToToolStripMenuItem"
        Me.SaveToToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.SaveToToolStripMenuItem.Text = "Save &to..."
        '
        'CreateToolStripMenuItem
        '
        Me.CreateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewblankToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.CreateToolStripMenuItem.Image = CType(resources.GetObject("CreateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateToolStripMenuItem.Name = "CreateToolStripMenuItem"
        Me.CreateToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.CreateToolStripMenuItem.Text = "&Create"
        '
        'NewblankToolStripMenuItem
        '
        Me.NewblankToolStripMenuItem.Image = CType(resources.GetObject("NewblankToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewblankToolStripMenuItem.Name = "NewblankToolStripMenuItem"
        Me.NewblankToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.NewblankToolStripMenuItem.Text = "&New (blank)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(139, 6)
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.InfoToolStripMenuItem.Text = "&Info"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnADD_EL_LAB_NAME)
        Me.GroupBox1.Controls.Add(Me.cbEL_LbName_InternalText)
        Me.GroupBox1.Controls.Add(Me.btnDEL_EL_LAB_NAME)
        Me.GroupBox1.Controls.Add(Me.tbEL_LbName_Text)
        Me.GroupBox1.Controls.Add(Me.cmbEL_LbName_TextID)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(265, 87)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Label (Type: name)"
        '
        'btnADD_EL_LAB_NAME
        '
        Me.btnADD_EL_LAB_NAME.FlatAppearance.BorderSize = 0
        Me.btnADD_EL_LAB_NAME.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_EL_LAB_NAME.Image = CType(resources.GetObject("btnADD_EL_LAB_NAME.Image"), System.Drawing.Image)
        Me.btnADD_EL_LAB_NAME.Location = New System.Drawing.Point(219, 0)
        Me.btnADD_EL_LAB_NAME.Name = "btnADD_EL_LAB_NAME"
        Me.btnADD_EL_LAB_NAME.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_EL_LAB_NAME.TabIndex = 5
        Me.btnADD_EL_LAB_NAME.UseVisualStyleBackColor = True
        '
        'cbEL_LbName_InternalText
        '
        Me.cbEL_LbName_InternalText.AutoSize = True
        Me.cbEL_LbName_InternalText.Location = New System.Drawing.Point(58, 19)
        Me.cbEL_LbName_InternalText.Name = "cbEL_LbName_InternalText"
        Me.cbEL_LbName_InternalText.Size = New System.Drawing.Size(85, 17)
        Me.cbEL_LbName_InternalText.TabIndex = 0
        Me.cbEL_LbName_InternalText.Text = "Internal Text"
        Me.cbEL_LbName_InternalText.UseVisualStyleBackColor = True
        '
        'btnDEL_EL_LAB_NAME
        '
        Me.btnDEL_EL_LAB_NAME.FlatAppearance.BorderSize = 0
        Me.btnDEL_EL_LAB_NAME.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_EL_LAB_NAME.Image = CType(resources.GetObject("btnDEL_EL_LAB_NAME.Image"), System.Drawing.Image)
        Me.btnDEL_EL_LAB_NAME.Location = New System.Drawing.Point(240, 0)
        Me.btnDEL_EL_LAB_NAME.Name = "btnDEL_EL_LAB_NAME"
        Me.btnDEL_EL_LAB_NAME.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_EL_LAB_NAME.TabIndex = 6
        Me.btnDEL_EL_LAB_NAME.UseVisualStyleBackColor = True
        '
        'tbEL_LbName_Text
        '
        Me.tbEL_LbName_Text.AccessibleDescription = ""
        Me.tbEL_LbName_Text.Location = New System.Drawing.Point(58, 59)
        Me.tbEL_LbName_Text.Name = "tbEL_LbName_Text"
        Me.tbEL_LbName_Text.Size = New System.Drawing.Size(201, 20)
        Me.tbEL_LbName_Text.TabIndex = 4
        '
        'cmbEL_LbName_TextID
        '
        Me.cmbEL_LbName_TextID.FormattingEnabled = True
        Me.cmbEL_LbName_TextID.Location = New System.Drawing.Point(58, 37)
        Me.cmbEL_LbName_TextID.Name = "cmbEL_LbName_TextID"
        Me.cmbEL_LbName_TextID.Size = New System.Drawing.Size(202, 21)
        Me.cmbEL_LbName_TextID.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "TextID:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Text:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Element ID:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnADD_EL_IC_SEL)
        Me.GroupBox2.Controls.Add(Me.btnEL_Sel_Browse)
        Me.GroupBox2.Controls.Add(Me.btnDEL_EL_IC_SEL)
        Me.GroupBox2.Controls.Add(Me.tbEL_IcSel_File)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cbEL_IcSelected_Internal)
        Me.GroupBox2.Controls.Add(Me.cmbEL_IcSel_SourceId)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 134)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(265, 90)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Icon (Pos: SELECTED)"
        '
        'btnADD_EL_IC_SEL
        '
        Me.btnADD_EL_IC_SEL.FlatAppearance.BorderSize = 0
        Me.btnADD_EL_IC_SEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnADD_EL_IC_SEL.Image = CType(resources.GetObject("btnADD_EL_IC_SEL.Image"), System.Drawing.Image)
        Me.btnADD_EL_IC_SEL.Location = New System.Drawing.Point(216, 0)
        Me.btnADD_EL_IC_SEL.Name = "btnADD_EL_IC_SEL"
        Me.btnADD_EL_IC_SEL.Size = New System.Drawing.Size(19, 19)
        Me.btnADD_EL_IC_SEL.TabIndex = 5
        Me.btnADD_EL_IC_SEL.UseVisualStyleBackColor = True
        '
        'btnEL_Sel_Browse
        '
        Me.btnEL_Sel_Browse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEL_Sel_Browse.FlatAppearance.BorderSize = 0
        Me.btnEL_Sel_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnEL_Sel_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEL_Sel_Browse.Image = CType(resources.GetObject("btnEL_Sel_Browse.Image"), System.Drawing.Image)
        Me.btnEL_Sel_Browse.Location = New System.Drawing.Point(238, 60)
        Me.btnEL_Sel_Browse.Name = "btnEL_Sel_Browse"
        Me.btnEL_Sel_Browse.Size = New System.Drawing.Size(21, 19)
        Me.btnEL_Sel_Browse.TabIndex = 7
        Me.btnEL_Sel_Browse.UseVisualStyleBackColor = False
        '
        'btnDEL_EL_IC_SEL
        '
        Me.btnDEL_EL_IC_SEL.FlatAppearance.BorderSize = 0
        Me.btnDEL_EL_IC_SEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDEL_EL_IC_SEL.Image = CType(resources.GetObject("btnDEL_EL_IC_SEL.Image"), System.Drawing.Image)
        Me.btnDEL_EL_IC_SEL.Location = New System.Drawing.Point(237, 0)
        Me.btnDEL_EL_IC_SEL.Name = "btnDEL_EL_IC_SEL"
        Me.btnDEL_EL_IC_SEL.Size = New System.Drawing.Size(19, 19)
        Me.btnDEL_EL_IC_SEL.TabIndex = 6
        Me.btnDEL_EL_IC_SEL.UseVisualStyleBackColor = True
        '
        'tbEL_IcSel_File
        '
        Me.tbEL_IcSel_File.Location = New System.Drawing.Point(59, 59)
        Me.tbEL_IcSel_File.Name = "tbEL_IcSel_File"
        Me.tbEL_IcSel_File.Size = New System.Drawing.Size(176, 20)
        Me.tbEL_IcSel_File.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "File:"
        '
        'cbEL_IcSelected_Internal
        '
        Me.cbEL_IcSelected_Internal.AutoSize = True
        Me.cbEL_IcSelected_Internal.Location = New System.Drawing.Point(58, 17)
        Me.cbEL_IcSelected_Internal.Name = "cbEL_IcSelected_Internal"
        Me.cbEL_IcSelected_Internal.Size = New System.Drawing.Size(98, 17)
        Me.cbEL_IcSelected_Internal.TabIndex = 0
        Me.cbEL_IcSelected_Internal.Text = "Internal Source"
        Me.cbEL_IcSelected_Internal.UseVisualStyleBackColor = True
        '
        'cmbEL_IcSel_SourceId
        '
        Me.cmbEL_IcSel_SourceId.FormattingEnabled = True
        Me.cmbEL_IcSel_SourceId.Location = New System.Drawing.Point(59, 35)
        Me.cmbEL_IcSel_SourceId.Name = "cmbEL_IcSel_SourceId"
        Me.cmbEL_IcSel_SourceId.Size = New System.Drawing.Size(201, 21)
        Me.cmbEL_IcSel_SourceId.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "SourceID:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnADD_EL_IC_UNSEL)
        Me.GroupBox3.Controls.Add(Me.btnEL_UnSel_Browse)
        Me.GroupBox3.Controls.Add(Me.btnDEL_EL_IC_UNSEL)
        Me.GroupBox3.Controls.Add(Me.tbEL_IcUnSel_File)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.cbEL_IcUnSelected_Internal)
        Me.GroupBox3.Controls.Add(Me.cmbEL_IcUnSel_SourceId)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(279, 134)
        Me.GroupBox3.Name = "GroupBox3"
        InitializeElementTab()
        InitializeGridTab()
        InitializeTabMenuTab()
        InitializeListMenuTab()
        InitializePanels()
    End Sub

    Friend WithEvents mb1 As System.Windows.Forms.Button
    Friend WithEvents cmsBtnMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CreateSubMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mb2 As System.Windows.Forms.Button
    Friend WithEvents mb3 As System.Windows.Forms.Button
    Friend WithEvents mb4 As System.Windows.Forms.Button
    Friend WithEvents mb5 As System.Windows.Forms.Button
    Friend WithEvents mb6 As System.Windows.Forms.Button
    Friend WithEvents mb7 As System.Windows.Forms.Button
    Friend WithEvents mb8 As System.Windows.Forms.Button
    Friend WithEvents mb9 As System.Windows.Forms.Button
    Friend WithEvents mb10 As System.Windows.Forms.Button
    Friend WithEvents mb11 As System.Windows.Forms.Button
    Friend WithEvents mb12 As System.Windows.Forms.Button
    Friend WithEvents tbFilePath As System.Windows.Forms.TextBox
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewblankToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_EL_LAB_NAME As System.Windows.Forms.Button
    Friend WithEvents cbEL_LbName_InternalText As System.Windows.Forms.CheckBox
    Friend WithEvents btnDEL_EL_LAB_NAME As System.Windows.Forms.Button
    Friend WithEvents tbEL_LbName_Text As System.Windows.Forms.TextBox
    Friend WithEvents cmbEL_LbName_TextID As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_EL_IC_SEL As System.Windows.Forms.Button
    Friend WithEvents btnEL_Sel_Browse As System.Windows.Forms.Button
    Friend WithEvents btnDEL_EL_IC_SEL As System.Windows.Forms.Button
    Friend WithEvents tbEL_IcSel_File As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbEL_IcSelected_Internal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbEL_IcSel_SourceId As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_EL_IC_UNSEL As System.Windows.Forms.Button
    Friend WithEvents btnEL_UnSel_Browse As System.Windows.Forms.Button
    Friend WithEvents btnDEL_EL_IC_UNSEL As System.Windows.Forms.Button
    Friend WithEvents tbEL_IcUnSel_File As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbEL_IcUnSelected_Internal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbEL_IcUnSel_SourceId As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_EL_IC_SHORTC As System.Windows.Forms.Button
    Friend WithEvents btnEL_Shortcut_Browse As System.Windows.Forms.Button
    Friend WithEvents btnDEL_EL_IC_SHORTC As System.Windows.Forms.Button
    Friend WithEvents tbEL_IcShortcut_File As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbEL_IcUnShortcut_Internal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbEL_IcShortcut_SourceId As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_EL_LAB_UNAV As System.Windows.Forms.Button
    Friend WithEvents cbEL_LbUnav_InternalText As System.Windows.Forms.CheckBox
    Friend WithEvents btnDEL_EL_LAB_UNAV As System.Windows.Forms.Button
    Friend WithEvents tbEL_LbUnav_Text As System.Windows.Forms.TextBox
    Friend WithEvents cmbEL_LbUnav_TextID As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_EL_LAB_HLPT As System.Windows.Forms.Button
    Friend WithEvents cbEL_LbHelpText_InternalText As System.Windows.Forms.CheckBox
    Friend WithEvents btnDEL_EL_LAB_HLPT As System.Windows.Forms.Button
    Friend WithEvents tbEL_LbHelp_Text As System.Windows.Forms.TextBox
    Friend WithEvents cmbEL_LbHelp_TextID As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_EL_IC_LEFT As System.Windows.Forms.Button
    Friend WithEvents btnEL_Left_Browse As System.Windows.Forms.Button
    Friend WithEvents btnDEL_EL_IC_LEFT As System.Windows.Forms.Button
    Friend WithEvents tbEL_IcLeft_File As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cbEL_IcLeft_Internal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbEL_IcLeft_SourceId As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_EL_IC_RIGHT As System.Windows.Forms.Button
    Friend WithEvents btnEL_Right_Browse As System.Windows.Forms.Button
    Friend WithEvents btnDEL_EL_IC_RIGHT As System.Windows.Forms.Button
    Friend WithEvents tbEL_IcRight_File As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cbEL_IcRight_Internal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbEL_IcRight_SourceId As System.Windows.Forms.ComboBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_EL_LNK As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnDEL_EL_LNK As System.Windows.Forms.Button
    Friend WithEvents tbJavaSuitePoint As System.Windows.Forms.TextBox
    Friend WithEvents tbJavaSuiteVendor As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbJavaSuiteName As System.Windows.Forms.TextBox
    Friend WithEvents cbEL_LinkType As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cbEL_Replace As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents tbEL_Id As System.Windows.Forms.ComboBox
    Friend WithEvents btnEl_DelChilds As System.Windows.Forms.Button
    Friend WithEvents btnEl_Del As System.Windows.Forms.Button
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents btnEl_Down As System.Windows.Forms.Button
    Friend WithEvents btnEl_UP As System.Windows.Forms.Button
    Friend WithEvents btnAdd_EL_Replace As System.Windows.Forms.Button
    Friend WithEvents btnBackToParent As System.Windows.Forms.Button
    Friend WithEvents btnDEL_EL_Replace As System.Windows.Forms.Button
    Friend WithEvents pbRight As System.Windows.Forms.Button
    Friend WithEvents lbEL_ImRight As System.Windows.Forms.Label
    Friend WithEvents pbShortcut As System.Windows.Forms.Button
    Friend WithEvents pbLeft As System.Windows.Forms.Button
    Friend WithEvents pbUnSelected As System.Windows.Forms.Button
    Friend WithEvents pbSelected As System.Windows.Forms.Button
    Friend WithEvents lbEL_ImLeft As System.Windows.Forms.Label
    Friend WithEvents lbEL_ImShortcut As System.Windows.Forms.Label
    Friend WithEvents lbEL_ImUnSel As System.Windows.Forms.Label
    Friend WithEvents lbEL_ImSel As System.Windows.Forms.Label
    Friend WithEvents tvMenu As System.Windows.Forms.TreeView
    Friend WithEvents cmsTV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteChildToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CreateSubMenuToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesktopTopMenuGFX2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesktopFullScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesktopSmallToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesktopMediumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesktopLargeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SingleRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TwoRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TwoRowLargeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TwoRowHighlightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CreateElementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpecialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesktopTopMenuGFX2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesktopFullScreenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesktopSmallToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesktopMediumToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesktopLargeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabMenuToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SingleRowToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TwoRowToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TwoRowLargeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TwoRowHighlightToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tabViever As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnM1_DelCurMenu As System.Windows.Forms.Button
    Friend WithEvents pbMenu1_Shortcut As System.Windows.Forms.Button
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents btnM1_DelAll As System.Windows.Forms.Button
    Friend WithEvents btnM1_Add As System.Windows.Forms.Button
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents btnM1_DelChilds As System.Windows.Forms.Button
    Friend WithEvents btnM1_SetDefault As System.Windows.Forms.Button
    Friend WithEvents btnM1_Insert As System.Windows.Forms.Button
    Friend WithEvents btnM1_Del As System.Windows.Forms.Button
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents btM1_Down As System.Windows.Forms.Button
    Friend WithEvents btM1_UP As System.Windows.Forms.Button
    Friend WithEvents tbMenu1_Accelerator As System.Windows.Forms.ComboBox
    Friend WithEvents lbWarningElMore12 As System.Windows.Forms.Label
    Friend WithEvents btnADD_M1_HIGHL As System.Windows.Forms.Button
    Friend WithEvents btnDEL_M1_HIGHL As System.Windows.Forms.Button
    Friend WithEvents btnADD_M1_ACCELER As System.Windows.Forms.Button
    Friend WithEvents btnDEL_M1_ACCELER As System.Windows.Forms.Button
    Friend WithEvents btnMN1_Back As System.Windows.Forms.Button
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents pbMenu1_FUS As System.Windows.Forms.Button
    Friend WithEvents pbMenu1_FS As System.Windows.Forms.Button
    Friend WithEvents tbMenu1_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents cmbMenu1_Layout As System.Windows.Forms.ComboBox
    Friend WithEvents gbBtnProp As System.Windows.Forms.GroupBox
    Friend WithEvents tbMenu1_ElementId As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M1_IC_Shortcut As System.Windows.Forms.Button
    Friend WithEvents btnMN1_Shortcut_Browse As System.Windows.Forms.Button
    Friend WithEvents btnDEL_M1_IC_Shortcut As System.Windows.Forms.Button
    Friend WithEvents tbMN1_IcShortcut_File As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents cbMN1_IcShortcut_Internal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMN1_IcShortcut_SourceId As System.Windows.Forms.ComboBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents btnMN1_Enter As System.Windows.Forms.Button
    Friend WithEvents btnMenu1_GoToElement As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbMenu1_Replace As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M1_LAB_NAME As System.Windows.Forms.Button
    Friend WithEvents cbMN1_LbName_InternalText As System.Windows.Forms.CheckBox
    Friend WithEvents btnDEL_M1_LAB_NAME As System.Windows.Forms.Button
    Friend WithEvents tbMN1_LbName_Text As System.Windows.Forms.TextBox
    Friend WithEvents cmbMN1_LbName_TextID As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M1_LINK As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents btnDEL_M1_LINK As System.Windows.Forms.Button
    Friend WithEvents tbMN1JavaSuitePoint As System.Windows.Forms.TextBox
    Friend WithEvents tbMN1JavaSuiteVendor As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents tbMN1JavaSuiteName As System.Windows.Forms.TextBox
    Friend WithEvents cbMN1_LinkType As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M1_IC_SEL As System.Windows.Forms.Button
    Friend WithEvents btnMN1_Sel_Browse As System.Windows.Forms.Button
    Friend WithEvents btnDEL_M1_IC_SEL As System.Windows.Forms.Button
    Friend WithEvents tbMN1_IcSel_File As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cbMN1_IcSelected_Internal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMN1_IcSel_SourceId As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M1_IC_UNSEL As System.Windows.Forms.Button
    Friend WithEvents btnMN1_UnSel_Browse As System.Windows.Forms.Button
    Friend WithEvents btnDEL_M1_IC_UNSEL As System.Windows.Forms.Button
    Friend WithEvents tbMN1_IcUnSel_File As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cbMN1_IcUnSelected_Internal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMN1_IcUnSel_SourceId As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents tbMenu1_Hilight As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btnM2_DelCurMenu As System.Windows.Forms.Button
    Friend WithEvents btnMN2_Back As System.Windows.Forms.Button
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents btnM2_DelAll As System.Windows.Forms.Button
    Friend WithEvents btnM2_Add As System.Windows.Forms.Button
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    Friend WithEvents btnM2_DelChilds As System.Windows.Forms.Button
    Friend WithEvents btnM2_Insert As System.Windows.Forms.Button
    Friend WithEvents btnM2_Del As System.Windows.Forms.Button
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents btM2_Down As System.Windows.Forms.Button
    Friend WithEvents btM2_UP As System.Windows.Forms.Button
    Friend WithEvents pbMenu2_FUS As System.Windows.Forms.Button
    Friend WithEvents pbMenu2_FS As System.Windows.Forms.Button
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents tbMenu2_ElementId As System.Windows.Forms.ComboBox
    Friend WithEvents btnMenu2_GoToElement As System.Windows.Forms.Button
    Friend WithEvents btnMN2_Enter As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M2_LAB_NAME As System.Windows.Forms.Button
    Friend WithEvents cbMN2_LbName_InternalText As System.Windows.Forms.CheckBox
    Friend WithEvents btnDEL_M2_LAB_NAME As System.Windows.Forms.Button
    Friend WithEvents tbMN2_LbName_Text As System.Windows.Forms.TextBox
    Friend WithEvents cmbMN2_LbName_TextID As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M2_IC_UNSEL As System.Windows.Forms.Button
    Friend WithEvents btnMN2_UnSel_Browse As System.Windows.Forms.Button
    Friend WithEvents btnDEL_M2_IC_UNSEL As System.Windows.Forms.Button
    Friend WithEvents tbMN2_IcUnSel_File As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cbMN2_IcUnSelected_Internal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMN2_IcUnSel_SourceId As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M2_IC_SEL As System.Windows.Forms.Button
    Friend WithEvents btnMN2_Sel_Browse As System.Windows.Forms.Button
    Friend WithEvents btnDEL_M2_IC_SEL As System.Windows.Forms.Button
    Friend WithEvents tbMN2_IcSel_File As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents cbMN2_IcSelected_Internal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMN2_IcSel_SourceId As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents tbMenu2_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents cmbMenu2_Layout As System.Windows.Forms.ComboBox
    Friend WithEvents tcMenu As System.Windows.Forms.TabControl
    Friend WithEvents ImageListForTab As System.Windows.Forms.ImageList
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents btnM3_DelCurMenu As System.Windows.Forms.Button
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents btnM3_DelAll As System.Windows.Forms.Button
    Friend WithEvents btnM3_Add As System.Windows.Forms.Button
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    Friend WithEvents btnM3_DelChilds As System.Windows.Forms.Button
    Friend WithEvents btnM3_Insert As System.Windows.Forms.Button
    Friend WithEvents btnM3_Del As System.Windows.Forms.Button
    Friend WithEvents GroupBox34 As System.Windows.Forms.GroupBox
    Friend WithEvents btM3_Down As System.Windows.Forms.Button
    Friend WithEvents btM3_UP As System.Windows.Forms.Button
    Friend WithEvents pbMN3Shortcut As System.Windows.Forms.Button
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents pbMN3Right As System.Windows.Forms.Button
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents pbMN3Left As System.Windows.Forms.Button
    Friend WithEvents btnMN3_Back As System.Windows.Forms.Button
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents lvItems As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageListForListRight As System.Windows.Forms.ImageList
    Friend WithEvents ImageListForList As System.Windows.Forms.ImageList
    Friend WithEvents tbMenu3_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents cmbMenu3_Layout As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M3_IC_Shortcut As System.Windows.Forms.Button
    Friend WithEvents btnMN3_Shortcut_Browse As System.Windows.Forms.Button
    Friend WithEvents btnDEL_M3_IC_Shortcut As System.Windows.Forms.Button
    Friend WithEvents tbMN3_IcShortcut_File As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents cbMN3_IcShortcut_Internal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMN3_IcShortcut_SourceId As System.Windows.Forms.ComboBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M3_IC_RIGHT As System.Windows.Forms.Button
    Friend WithEvents btnMN3_Right_Browse As System.Windows.Forms.Button
    Friend WithEvents btnDEL_M3_IC_RIGHT As System.Windows.Forms.Button
    Friend WithEvents tbMN3_IcRight_File As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents cbMN3_IcRight_Internal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMN3_IcRight_SourceId As System.Windows.Forms.ComboBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents btnMN3_Enter As System.Windows.Forms.Button
    Friend WithEvents btnMenu3_GoToElement As System.Windows.Forms.Button
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M3_LINK As System.Windows.Forms.Button
    Friend WithEvents btnDEL_M3_LINK As System.Windows.Forms.Button
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents tbMN3JavaSuitePoint As System.Windows.Forms.TextBox
    Friend WithEvents tbMN3JavaSuiteVendor As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents tbMN3JavaSuiteName As System.Windows.Forms.TextBox
    Friend WithEvents cbMN3_LinkType As System.Windows.Forms.ComboBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M3_IC_LEFT As System.Windows.Forms.Button
    Friend WithEvents btnMN3_Left_Browse As System.Windows.Forms.Button
    Friend WithEvents btnDEL_M3_IC_LEFT As System.Windows.Forms.Button
    Friend WithEvents tbMN3_IcLeft_File As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents cbMN3_IcLeft_Internal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMN3_IcLeft_SourceId As System.Windows.Forms.ComboBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M3_LAB_HLPT As System.Windows.Forms.Button
    Friend WithEvents cbMN3_LbHelpText_InternalText As System.Windows.Forms.CheckBox
    Friend WithEvents btnDEL_M3_LAB_HLPT As System.Windows.Forms.Button
    Friend WithEvents tbMN3_LbHelp_Text As System.Windows.Forms.TextBox
    Friend WithEvents cmbMN3_LbHelp_TextID As System.Windows.Forms.ComboBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M3_LAB_NAME As System.Windows.Forms.Button
    Friend WithEvents cbMN3_LbName_InternalText As System.Windows.Forms.CheckBox
    Friend WithEvents btnDEL_M3_LAB_NAME As System.Windows.Forms.Button
    Friend WithEvents tbMN3_LbName_Text As System.Windows.Forms.TextBox
    Friend WithEvents cmbMN3_LbName_TextID As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents btnADD_M3_LAB_UNAV As System.Windows.Forms.Button
    Friend WithEvents cbMN3_LbUnav_InternalText As System.Windows.Forms.CheckBox
    Friend WithEvents btnDEL_M3_LAB_UNAV As System.Windows.Forms.Button
    Friend WithEvents tbMN3_LbUnav_Text As System.Windows.Forms.TextBox
    Friend WithEvents cmbMN3_LbUnav_TextID As System.Windows.Forms.ComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents tbInnerXml As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents btnSaveInnerXml As System.Windows.Forms.Button
    Friend WithEvents rtbXMLLoaderLog As System.Windows.Forms.RichTextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents lnkSE As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCustMenu As System.Windows.Forms.LinkLabel
    Friend WithEvents ttImage As System.Windows.Forms.ToolTip
    Friend WithEvents tbMenu3_ElementId As System.Windows.Forms.ComboBox

#End Region

End Class
