Partial Class frmAttConf
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttConf))
        Me.tabPower = New System.Windows.Forms.TabControl()
        Me.Onglet_att_geom = New System.Windows.Forms.TabPage()
        Me.zfra_8 = New System.Windows.Forms.GroupBox()
        Me.zlbl_17 = New System.Windows.Forms.Label()
        Me.zlbl_18 = New System.Windows.Forms.Label()
        Me.mass_cmbBoomFace = New System.Windows.Forms.ComboBox()
        Me.mass_txtBoomMass = New System.Windows.Forms.TextBox()
        Me.mass_txtBoomDist = New System.Windows.Forms.TextBox()
        Me.zlbl_19 = New System.Windows.Forms.Label()
        Me.zlbl_16 = New System.Windows.Forms.Label()
        Me.zlbl_20 = New System.Windows.Forms.Label()
        Me.zfra_4 = New System.Windows.Forms.GroupBox()
        Me.mass_lstPanels = New System.Windows.Forms.ListBox()
        Me.mass_cmdModify = New System.Windows.Forms.Button()
        Me.mass_txtPanelMass = New System.Windows.Forms.TextBox()
        Me.mass_cmdAddPanel = New System.Windows.Forms.Button()
        Me.zlbl_75 = New System.Windows.Forms.Label()
        Me.mass_cmdRemovePanel = New System.Windows.Forms.Button()
        Me.zlbl_64 = New System.Windows.Forms.Label()
        Me.zlbl_63 = New System.Windows.Forms.Label()
        Me.mass_cmbFace = New System.Windows.Forms.ComboBox()
        Me.mass_txtPanelLength = New System.Windows.Forms.TextBox()
        Me.mass_txtPanelWidth = New System.Windows.Forms.TextBox()
        Me.mass_cmbDirection = New System.Windows.Forms.ComboBox()
        Me.mass_cmbPosition = New System.Windows.Forms.ComboBox()
        Me.mass_optPanelType_0 = New System.Windows.Forms.RadioButton()
        Me.mass_optPanelType_1 = New System.Windows.Forms.RadioButton()
        Me.mass_optPanelType_2 = New System.Windows.Forms.RadioButton()
        Me.zlbl_69 = New System.Windows.Forms.Label()
        Me.zlbl_1 = New System.Windows.Forms.Label()
        Me.zlbl_5 = New System.Windows.Forms.Label()
        Me.zlbl_6 = New System.Windows.Forms.Label()
        Me.mass_lblPanelOrient = New System.Windows.Forms.Label()
        Me.mass_lblPanelPos = New System.Windows.Forms.Label()
        Me.zlbl_3 = New System.Windows.Forms.Label()
        Me.zpict_5 = New System.Windows.Forms.PictureBox()
        Me.zfra_3 = New System.Windows.Forms.GroupBox()
        Me.zlbl_11 = New System.Windows.Forms.Label()
        Me.mass_txtBodyMass = New System.Windows.Forms.TextBox()
        Me.zlbl_15 = New System.Windows.Forms.Label()
        Me.zfra_7 = New System.Windows.Forms.GroupBox()
        Me.mass_txtGy = New System.Windows.Forms.TextBox()
        Me.zlbl_74 = New System.Windows.Forms.Label()
        Me.zlbl_83 = New System.Windows.Forms.Label()
        Me.mass_txtGx = New System.Windows.Forms.TextBox()
        Me.zlbl_78 = New System.Windows.Forms.Label()
        Me.zlbl_82 = New System.Windows.Forms.Label()
        Me.mass_txtGz = New System.Windows.Forms.TextBox()
        Me.zlbl_79 = New System.Windows.Forms.Label()
        Me.zlbl_80 = New System.Windows.Forms.Label()
        Me.zfra_6 = New System.Windows.Forms.GroupBox()
        Me.mass_txtIyz = New System.Windows.Forms.TextBox()
        Me.zlbl_85 = New System.Windows.Forms.Label()
        Me.zlbl_86 = New System.Windows.Forms.Label()
        Me.zlbl_14 = New System.Windows.Forms.Label()
        Me.mass_txtIyy = New System.Windows.Forms.TextBox()
        Me.zlbl_13 = New System.Windows.Forms.Label()
        Me.zlbl_84 = New System.Windows.Forms.Label()
        Me.zlbl_12 = New System.Windows.Forms.Label()
        Me.mass_txtIzz = New System.Windows.Forms.TextBox()
        Me.mass_txtIxz = New System.Windows.Forms.TextBox()
        Me.mass_txtIxx = New System.Windows.Forms.TextBox()
        Me.mass_txtIxy = New System.Windows.Forms.TextBox()
        Me.zlbl_87 = New System.Windows.Forms.Label()
        Me.zlbl_10 = New System.Windows.Forms.Label()
        Me.zlbl_88 = New System.Windows.Forms.Label()
        Me.zfra_5 = New System.Windows.Forms.GroupBox()
        Me.zlbl_0 = New System.Windows.Forms.Label()
        Me.zlbl_2 = New System.Windows.Forms.Label()
        Me.mass_txtBodyWidth = New System.Windows.Forms.TextBox()
        Me.mass_txtBodyHeigth = New System.Windows.Forms.TextBox()
        Me.zlbl_65 = New System.Windows.Forms.Label()
        Me.zlbl_66 = New System.Windows.Forms.Label()
        Me.Onglet_att_prop = New System.Windows.Forms.TabPage()
        Me.zfra_14 = New System.Windows.Forms.GroupBox()
        Me.zlbl102 = New System.Windows.Forms.Label()
        Me.zlbl101 = New System.Windows.Forms.Label()
        Me.zlbl100 = New System.Windows.Forms.Label()
        Me.prop_txtMG_X = New System.Windows.Forms.TextBox()
        Me.prop_txtMG_Y = New System.Windows.Forms.TextBox()
        Me.zlbl34 = New System.Windows.Forms.Label()
        Me.zlbl31 = New System.Windows.Forms.Label()
        Me.zlbl35 = New System.Windows.Forms.Label()
        Me.prop_txtMG_Z = New System.Windows.Forms.TextBox()
        Me.zfra_11 = New System.Windows.Forms.GroupBox()
        Me.zfra_12 = New System.Windows.Forms.GroupBox()
        Me.prop_txtCD_0 = New System.Windows.Forms.TextBox()
        Me.prop_txtCD_4 = New System.Windows.Forms.TextBox()
        Me.zlbl24 = New System.Windows.Forms.Label()
        Me.prop_txtCD_3 = New System.Windows.Forms.TextBox()
        Me.prop_txtCD_2 = New System.Windows.Forms.TextBox()
        Me.zlbl23 = New System.Windows.Forms.Label()
        Me.prop_txtCD_5 = New System.Windows.Forms.TextBox()
        Me.prop_txtCD_1 = New System.Windows.Forms.TextBox()
        Me.zlbl22 = New System.Windows.Forms.Label()
        Me.zlbl19 = New System.Windows.Forms.Label()
        Me.zlbl20 = New System.Windows.Forms.Label()
        Me.zlbl21 = New System.Windows.Forms.Label()
        Me.zfra_13 = New System.Windows.Forms.GroupBox()
        Me.prop_txtCR_0 = New System.Windows.Forms.TextBox()
        Me.prop_txtCR_4 = New System.Windows.Forms.TextBox()
        Me.zlbl18 = New System.Windows.Forms.Label()
        Me.prop_txtCR_3 = New System.Windows.Forms.TextBox()
        Me.zlbl17 = New System.Windows.Forms.Label()
        Me.prop_txtCR_2 = New System.Windows.Forms.TextBox()
        Me.prop_txtCR_5 = New System.Windows.Forms.TextBox()
        Me.zlbl16 = New System.Windows.Forms.Label()
        Me.prop_txtCR_1 = New System.Windows.Forms.TextBox()
        Me.zlbl15 = New System.Windows.Forms.Label()
        Me.zlbl13 = New System.Windows.Forms.Label()
        Me.zlbl14 = New System.Windows.Forms.Label()
        Me.zfra_1 = New System.Windows.Forms.GroupBox()
        Me.zfra_10 = New System.Windows.Forms.GroupBox()
        Me.prop_txtCT_0 = New System.Windows.Forms.TextBox()
        Me.prop_txtCT_4 = New System.Windows.Forms.TextBox()
        Me.zlbl12 = New System.Windows.Forms.Label()
        Me.zlbl11 = New System.Windows.Forms.Label()
        Me.prop_txtCT_3 = New System.Windows.Forms.TextBox()
        Me.zlbl10 = New System.Windows.Forms.Label()
        Me.prop_txtCT_2 = New System.Windows.Forms.TextBox()
        Me.zlbl6 = New System.Windows.Forms.Label()
        Me.prop_txtCT_5 = New System.Windows.Forms.TextBox()
        Me.zlbl4 = New System.Windows.Forms.Label()
        Me.prop_txtCT_1 = New System.Windows.Forms.TextBox()
        Me.zlbl3 = New System.Windows.Forms.Label()
        Me.zfra_2 = New System.Windows.Forms.GroupBox()
        Me.prop_txtCN_0 = New System.Windows.Forms.TextBox()
        Me.prop_txtCN_4 = New System.Windows.Forms.TextBox()
        Me.zlbl9 = New System.Windows.Forms.Label()
        Me.zlbl1 = New System.Windows.Forms.Label()
        Me.zlbl8 = New System.Windows.Forms.Label()
        Me.zlbl2 = New System.Windows.Forms.Label()
        Me.zlbl7 = New System.Windows.Forms.Label()
        Me.prop_txtCN_3 = New System.Windows.Forms.TextBox()
        Me.prop_txtCN_2 = New System.Windows.Forms.TextBox()
        Me.zlbl5 = New System.Windows.Forms.Label()
        Me.prop_txtCN_5 = New System.Windows.Forms.TextBox()
        Me.prop_txtCN_1 = New System.Windows.Forms.TextBox()
        Me.Onglet_att_act = New System.Windows.Forms.TabPage()
        Me.act_txtName = New System.Windows.Forms.TextBox()
        Me.zlbl154 = New System.Windows.Forms.Label()
        Me.act_cmdModify = New System.Windows.Forms.Button()
        Me.zfra_24 = New System.Windows.Forms.GroupBox()
        Me.zlbl153 = New System.Windows.Forms.Label()
        Me.zlbl152 = New System.Windows.Forms.Label()
        Me.zlbl151 = New System.Windows.Forms.Label()
        Me.act_txtMN_X = New System.Windows.Forms.TextBox()
        Me.act_txtMN_Y = New System.Windows.Forms.TextBox()
        Me.zlbl149 = New System.Windows.Forms.Label()
        Me.zlbl150 = New System.Windows.Forms.Label()
        Me.zlbl148 = New System.Windows.Forms.Label()
        Me.act_txtMN_Z = New System.Windows.Forms.TextBox()
        Me.zfra_23 = New System.Windows.Forms.GroupBox()
        Me.zlbl147 = New System.Windows.Forms.Label()
        Me.zlbl146 = New System.Windows.Forms.Label()
        Me.zlbl145 = New System.Windows.Forms.Label()
        Me.act_txtKX = New System.Windows.Forms.TextBox()
        Me.act_txtKY = New System.Windows.Forms.TextBox()
        Me.zlbl143 = New System.Windows.Forms.Label()
        Me.zlbl144 = New System.Windows.Forms.Label()
        Me.zlbl142 = New System.Windows.Forms.Label()
        Me.act_txtKZ = New System.Windows.Forms.TextBox()
        Me.zfra_232 = New System.Windows.Forms.GroupBox()
        Me.zlbl135 = New System.Windows.Forms.Label()
        Me.zlbl134 = New System.Windows.Forms.Label()
        Me.act_txtDX = New System.Windows.Forms.TextBox()
        Me.act_txtDZ = New System.Windows.Forms.TextBox()
        Me.zlbl133 = New System.Windows.Forms.Label()
        Me.zlbl130 = New System.Windows.Forms.Label()
        Me.zlbl132 = New System.Windows.Forms.Label()
        Me.act_txtDY = New System.Windows.Forms.TextBox()
        Me.zlbl131 = New System.Windows.Forms.Label()
        Me.zfra_231 = New System.Windows.Forms.GroupBox()
        Me.zlbl129 = New System.Windows.Forms.Label()
        Me.zlbl128 = New System.Windows.Forms.Label()
        Me.act_txtMX = New System.Windows.Forms.TextBox()
        Me.act_txtMZ = New System.Windows.Forms.TextBox()
        Me.zlbl127 = New System.Windows.Forms.Label()
        Me.zlbl124 = New System.Windows.Forms.Label()
        Me.zlbl126 = New System.Windows.Forms.Label()
        Me.act_txtMY = New System.Windows.Forms.TextBox()
        Me.zlbl125 = New System.Windows.Forms.Label()
        Me.zlbl141 = New System.Windows.Forms.Label()
        Me.zlbl140 = New System.Windows.Forms.Label()
        Me.zlbl139 = New System.Windows.Forms.Label()
        Me.act_txtCX = New System.Windows.Forms.TextBox()
        Me.act_txtCY = New System.Windows.Forms.TextBox()
        Me.zlbl137 = New System.Windows.Forms.Label()
        Me.zlbl138 = New System.Windows.Forms.Label()
        Me.zlbl136 = New System.Windows.Forms.Label()
        Me.act_txtCZ = New System.Windows.Forms.TextBox()
        Me.zfra_22 = New System.Windows.Forms.GroupBox()
        Me.zlbl123 = New System.Windows.Forms.Label()
        Me.zlbl122 = New System.Windows.Forms.Label()
        Me.zlbl121 = New System.Windows.Forms.Label()
        Me.act_txtMG_X = New System.Windows.Forms.TextBox()
        Me.act_txtMG_Y = New System.Windows.Forms.TextBox()
        Me.zlbl119 = New System.Windows.Forms.Label()
        Me.zlbl120 = New System.Windows.Forms.Label()
        Me.zlbl118 = New System.Windows.Forms.Label()
        Me.act_txtMG_Z = New System.Windows.Forms.TextBox()
        Me.zfra_21 = New System.Windows.Forms.GroupBox()
        Me.zlbl117 = New System.Windows.Forms.Label()
        Me.zlbl116 = New System.Windows.Forms.Label()
        Me.zlbl115 = New System.Windows.Forms.Label()
        Me.zlbl114 = New System.Windows.Forms.Label()
        Me.zlbl113 = New System.Windows.Forms.Label()
        Me.zlbl112 = New System.Windows.Forms.Label()
        Me.act_txtWRX = New System.Windows.Forms.TextBox()
        Me.act_txtWRY = New System.Windows.Forms.TextBox()
        Me.zlbl110 = New System.Windows.Forms.Label()
        Me.zlbl111 = New System.Windows.Forms.Label()
        Me.zlbl109 = New System.Windows.Forms.Label()
        Me.act_txtWRZ = New System.Windows.Forms.TextBox()
        Me.zlbl108 = New System.Windows.Forms.Label()
        Me.zlbl107 = New System.Windows.Forms.Label()
        Me.zlbl106 = New System.Windows.Forms.Label()
        Me.act_txtIRX = New System.Windows.Forms.TextBox()
        Me.act_txtIRY = New System.Windows.Forms.TextBox()
        Me.zlbl104 = New System.Windows.Forms.Label()
        Me.zlbl105 = New System.Windows.Forms.Label()
        Me.zlbl103 = New System.Windows.Forms.Label()
        Me.act_txtIRZ = New System.Windows.Forms.TextBox()
        Me.Onglet_att_manag = New System.Windows.Forms.TabPage()
        Me.zfra_25 = New System.Windows.Forms.GroupBox()
        Me.gest_cmdOpen = New System.Windows.Forms.Button()
        Me.gest_cmdSave = New System.Windows.Forms.Button()
        Me.gest_txtName = New System.Windows.Forms.TextBox()
        Me.zlbl202 = New System.Windows.Forms.Label()
        Me.gest_txtDescription = New System.Windows.Forms.TextBox()
        Me.zlbl200 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gest_txtTime = New System.Windows.Forms.TextBox()
        Me.zlbl201 = New System.Windows.Forms.Label()
        Me.gest_cmdAdd = New System.Windows.Forms.Button()
        Me.gest_cmdRemove = New System.Windows.Forms.Button()
        Me.gest_cmdModify = New System.Windows.Forms.Button()
        Me.gest_lstEvents = New System.Windows.Forms.ListBox()
        Me.zfra_9 = New System.Windows.Forms.GroupBox()
        Me.mass_lblSatMass = New System.Windows.Forms.Label()
        Me.zlbl30 = New System.Windows.Forms.Label()
        Me.zlbl28 = New System.Windows.Forms.Label()
        Me.zfra_15 = New System.Windows.Forms.GroupBox()
        Me.mass_lblSatGz = New System.Windows.Forms.Label()
        Me.mass_lblSatGy = New System.Windows.Forms.Label()
        Me.mass_lblSatGx = New System.Windows.Forms.Label()
        Me.zlbl37 = New System.Windows.Forms.Label()
        Me.zlbl38 = New System.Windows.Forms.Label()
        Me.zlbl40 = New System.Windows.Forms.Label()
        Me.zfra_16 = New System.Windows.Forms.GroupBox()
        Me.mass_lblSatIxz = New System.Windows.Forms.Label()
        Me.mass_lblSatIxy = New System.Windows.Forms.Label()
        Me.mass_lblSatIyz = New System.Windows.Forms.Label()
        Me.mass_lblSatIxx = New System.Windows.Forms.Label()
        Me.mass_lblSatIyy = New System.Windows.Forms.Label()
        Me.mass_lblSatIzz = New System.Windows.Forms.Label()
        Me.zlbl25 = New System.Windows.Forms.Label()
        Me.zlbl26 = New System.Windows.Forms.Label()
        Me.zlbl29 = New System.Windows.Forms.Label()
        Me.zlbl32 = New System.Windows.Forms.Label()
        Me.zlbl33 = New System.Windows.Forms.Label()
        Me.zlbl36 = New System.Windows.Forms.Label()
        Me.mass_pictSatellite = New System.Windows.Forms.PictureBox()
        Me.cmd_quit = New System.Windows.Forms.Button()
        Me.tmrAnimate = New System.Windows.Forms.Timer(Me.components)
        Me.tmrTransition = New System.Windows.Forms.Timer(Me.components)
        Me.mass_lblmsg = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dlgScenarioOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgScenarioSave = New System.Windows.Forms.SaveFileDialog()
        Me.tabPower.SuspendLayout()
        Me.Onglet_att_geom.SuspendLayout()
        Me.zfra_8.SuspendLayout()
        Me.zfra_4.SuspendLayout()
        CType(Me.zpict_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.zfra_3.SuspendLayout()
        Me.zfra_7.SuspendLayout()
        Me.zfra_6.SuspendLayout()
        Me.zfra_5.SuspendLayout()
        Me.Onglet_att_prop.SuspendLayout()
        Me.zfra_14.SuspendLayout()
        Me.zfra_11.SuspendLayout()
        Me.zfra_12.SuspendLayout()
        Me.zfra_13.SuspendLayout()
        Me.zfra_1.SuspendLayout()
        Me.zfra_10.SuspendLayout()
        Me.zfra_2.SuspendLayout()
        Me.Onglet_att_act.SuspendLayout()
        Me.zfra_24.SuspendLayout()
        Me.zfra_23.SuspendLayout()
        Me.zfra_232.SuspendLayout()
        Me.zfra_231.SuspendLayout()
        Me.zfra_22.SuspendLayout()
        Me.zfra_21.SuspendLayout()
        Me.Onglet_att_manag.SuspendLayout()
        Me.zfra_25.SuspendLayout()
        Me.zfra_9.SuspendLayout()
        Me.zfra_15.SuspendLayout()
        Me.zfra_16.SuspendLayout()
        CType(Me.mass_pictSatellite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabPower
        '
        Me.tabPower.Controls.Add(Me.Onglet_att_geom)
        Me.tabPower.Controls.Add(Me.Onglet_att_prop)
        Me.tabPower.Controls.Add(Me.Onglet_att_act)
        Me.tabPower.Controls.Add(Me.Onglet_att_manag)
        Me.tabPower.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPower.ItemSize = New System.Drawing.Size(100, 28)
        Me.tabPower.Location = New System.Drawing.Point(23, 23)
        Me.tabPower.Name = "tabPower"
        Me.tabPower.SelectedIndex = 0
        Me.tabPower.Size = New System.Drawing.Size(635, 556)
        Me.tabPower.TabIndex = 26
        '
        'Onglet_att_geom
        '
        Me.Onglet_att_geom.Controls.Add(Me.zfra_8)
        Me.Onglet_att_geom.Controls.Add(Me.zfra_4)
        Me.Onglet_att_geom.Controls.Add(Me.zfra_3)
        Me.Onglet_att_geom.Location = New System.Drawing.Point(4, 32)
        Me.Onglet_att_geom.Name = "Onglet_att_geom"
        Me.Onglet_att_geom.Size = New System.Drawing.Size(627, 520)
        Me.Onglet_att_geom.TabIndex = 6
        Me.Onglet_att_geom.Text = "Mass, geometry"
        Me.Onglet_att_geom.UseVisualStyleBackColor = True
        '
        'zfra_8
        '
        Me.zfra_8.BackColor = System.Drawing.SystemColors.Control
        Me.zfra_8.Controls.Add(Me.zlbl_17)
        Me.zfra_8.Controls.Add(Me.zlbl_18)
        Me.zfra_8.Controls.Add(Me.mass_cmbBoomFace)
        Me.zfra_8.Controls.Add(Me.mass_txtBoomMass)
        Me.zfra_8.Controls.Add(Me.mass_txtBoomDist)
        Me.zfra_8.Controls.Add(Me.zlbl_19)
        Me.zfra_8.Controls.Add(Me.zlbl_16)
        Me.zfra_8.Controls.Add(Me.zlbl_20)
        Me.zfra_8.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_8.ForeColor = System.Drawing.Color.Maroon
        Me.zfra_8.Location = New System.Drawing.Point(15, 435)
        Me.zfra_8.Name = "zfra_8"
        Me.zfra_8.Padding = New System.Windows.Forms.Padding(0)
        Me.zfra_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zfra_8.Size = New System.Drawing.Size(592, 69)
        Me.zfra_8.TabIndex = 12
        Me.zfra_8.TabStop = False
        Me.zfra_8.Text = "Gravity gradient boom"
        '
        'zlbl_17
        '
        Me.zlbl_17.AutoSize = True
        Me.zlbl_17.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_17.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_17.Location = New System.Drawing.Point(285, 31)
        Me.zlbl_17.Name = "zlbl_17"
        Me.zlbl_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_17.Size = New System.Drawing.Size(19, 16)
        Me.zlbl_17.TabIndex = 25
        Me.zlbl_17.Text = "m"
        Me.zlbl_17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zlbl_18
        '
        Me.zlbl_18.AutoSize = True
        Me.zlbl_18.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_18.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_18.Location = New System.Drawing.Point(119, 31)
        Me.zlbl_18.Name = "zlbl_18"
        Me.zlbl_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_18.Size = New System.Drawing.Size(23, 16)
        Me.zlbl_18.TabIndex = 25
        Me.zlbl_18.Text = "kg"
        Me.zlbl_18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'mass_cmbBoomFace
        '
        Me.mass_cmbBoomFace.BackColor = System.Drawing.SystemColors.Window
        Me.mass_cmbBoomFace.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_cmbBoomFace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mass_cmbBoomFace.Items.AddRange(New Object() {"+ X", "- X", "+ Y", "- Y", "+ Z", "- Z"})
        Me.mass_cmbBoomFace.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_cmbBoomFace.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mass_cmbBoomFace.Location = New System.Drawing.Point(392, 28)
        Me.mass_cmbBoomFace.Name = "mass_cmbBoomFace"
        Me.mass_cmbBoomFace.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_cmbBoomFace.Size = New System.Drawing.Size(66, 24)
        Me.mass_cmbBoomFace.TabIndex = 25
        '
        'mass_txtBoomMass
        '
        Me.mass_txtBoomMass.AcceptsReturn = True
        Me.mass_txtBoomMass.BackColor = System.Drawing.SystemColors.Window
        Me.mass_txtBoomMass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mass_txtBoomMass.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_txtBoomMass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mass_txtBoomMass.Location = New System.Drawing.Point(64, 28)
        Me.mass_txtBoomMass.MaximumSize = New System.Drawing.Size(150, 50)
        Me.mass_txtBoomMass.MaxLength = 0
        Me.mass_txtBoomMass.Name = "mass_txtBoomMass"
        Me.mass_txtBoomMass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_txtBoomMass.Size = New System.Drawing.Size(51, 23)
        Me.mass_txtBoomMass.TabIndex = 23
        Me.mass_txtBoomMass.Text = "1"
        '
        'mass_txtBoomDist
        '
        Me.mass_txtBoomDist.AcceptsReturn = True
        Me.mass_txtBoomDist.BackColor = System.Drawing.SystemColors.Window
        Me.mass_txtBoomDist.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mass_txtBoomDist.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_txtBoomDist.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mass_txtBoomDist.Location = New System.Drawing.Point(230, 28)
        Me.mass_txtBoomDist.MaximumSize = New System.Drawing.Size(150, 50)
        Me.mass_txtBoomDist.MaxLength = 0
        Me.mass_txtBoomDist.Name = "mass_txtBoomDist"
        Me.mass_txtBoomDist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_txtBoomDist.Size = New System.Drawing.Size(51, 23)
        Me.mass_txtBoomDist.TabIndex = 24
        Me.mass_txtBoomDist.Text = "1"
        '
        'zlbl_19
        '
        Me.zlbl_19.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_19.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_19.Location = New System.Drawing.Point(297, 31)
        Me.zlbl_19.Name = "zlbl_19"
        Me.zlbl_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_19.Size = New System.Drawing.Size(89, 19)
        Me.zlbl_19.TabIndex = 23
        Me.zlbl_19.Text = "On face"
        Me.zlbl_19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zlbl_16
        '
        Me.zlbl_16.AutoSize = True
        Me.zlbl_16.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_16.Location = New System.Drawing.Point(18, 31)
        Me.zlbl_16.Name = "zlbl_16"
        Me.zlbl_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_16.Size = New System.Drawing.Size(41, 16)
        Me.zlbl_16.TabIndex = 22
        Me.zlbl_16.Text = "Mass"
        Me.zlbl_16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zlbl_20
        '
        Me.zlbl_20.AutoSize = True
        Me.zlbl_20.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_20.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_20.Location = New System.Drawing.Point(162, 31)
        Me.zlbl_20.Name = "zlbl_20"
        Me.zlbl_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_20.Size = New System.Drawing.Size(65, 16)
        Me.zlbl_20.TabIndex = 21
        Me.zlbl_20.Text = "Distance"
        Me.zlbl_20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zfra_4
        '
        Me.zfra_4.BackColor = System.Drawing.SystemColors.Control
        Me.zfra_4.Controls.Add(Me.mass_lstPanels)
        Me.zfra_4.Controls.Add(Me.mass_cmdModify)
        Me.zfra_4.Controls.Add(Me.mass_txtPanelMass)
        Me.zfra_4.Controls.Add(Me.mass_cmdAddPanel)
        Me.zfra_4.Controls.Add(Me.zlbl_75)
        Me.zfra_4.Controls.Add(Me.mass_cmdRemovePanel)
        Me.zfra_4.Controls.Add(Me.zlbl_64)
        Me.zfra_4.Controls.Add(Me.zlbl_63)
        Me.zfra_4.Controls.Add(Me.mass_cmbFace)
        Me.zfra_4.Controls.Add(Me.mass_txtPanelLength)
        Me.zfra_4.Controls.Add(Me.mass_txtPanelWidth)
        Me.zfra_4.Controls.Add(Me.mass_cmbDirection)
        Me.zfra_4.Controls.Add(Me.mass_cmbPosition)
        Me.zfra_4.Controls.Add(Me.mass_optPanelType_0)
        Me.zfra_4.Controls.Add(Me.mass_optPanelType_1)
        Me.zfra_4.Controls.Add(Me.mass_optPanelType_2)
        Me.zfra_4.Controls.Add(Me.zlbl_69)
        Me.zfra_4.Controls.Add(Me.zlbl_1)
        Me.zfra_4.Controls.Add(Me.zlbl_5)
        Me.zfra_4.Controls.Add(Me.zlbl_6)
        Me.zfra_4.Controls.Add(Me.mass_lblPanelOrient)
        Me.zfra_4.Controls.Add(Me.mass_lblPanelPos)
        Me.zfra_4.Controls.Add(Me.zlbl_3)
        Me.zfra_4.Controls.Add(Me.zpict_5)
        Me.zfra_4.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_4.ForeColor = System.Drawing.Color.Maroon
        Me.zfra_4.Location = New System.Drawing.Point(16, 207)
        Me.zfra_4.Name = "zfra_4"
        Me.zfra_4.Padding = New System.Windows.Forms.Padding(0)
        Me.zfra_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zfra_4.Size = New System.Drawing.Size(591, 218)
        Me.zfra_4.TabIndex = 12
        Me.zfra_4.TabStop = False
        Me.zfra_4.Text = "Panels"
        '
        'mass_lstPanels
        '
        Me.mass_lstPanels.BackColor = System.Drawing.SystemColors.Window
        Me.mass_lstPanels.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_lstPanels.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lstPanels.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mass_lstPanels.ItemHeight = 16
        Me.mass_lstPanels.Location = New System.Drawing.Point(428, 29)
        Me.mass_lstPanels.Name = "mass_lstPanels"
        Me.mass_lstPanels.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_lstPanels.Size = New System.Drawing.Size(150, 132)
        Me.mass_lstPanels.TabIndex = 21
        '
        'mass_cmdModify
        '
        Me.mass_cmdModify.BackColor = System.Drawing.SystemColors.Control
        Me.mass_cmdModify.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_cmdModify.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_cmdModify.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mass_cmdModify.Location = New System.Drawing.Point(462, 172)
        Me.mass_cmdModify.Name = "mass_cmdModify"
        Me.mass_cmdModify.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_cmdModify.Size = New System.Drawing.Size(67, 31)
        Me.mass_cmdModify.TabIndex = 22
        Me.mass_cmdModify.Text = "Modify"
        Me.mass_cmdModify.UseVisualStyleBackColor = False
        '
        'mass_txtPanelMass
        '
        Me.mass_txtPanelMass.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_txtPanelMass.Location = New System.Drawing.Point(226, 170)
        Me.mass_txtPanelMass.Name = "mass_txtPanelMass"
        Me.mass_txtPanelMass.Size = New System.Drawing.Size(51, 23)
        Me.mass_txtPanelMass.TabIndex = 18
        Me.mass_txtPanelMass.Text = "1"
        '
        'mass_cmdAddPanel
        '
        Me.mass_cmdAddPanel.BackColor = System.Drawing.SystemColors.Control
        Me.mass_cmdAddPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_cmdAddPanel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_cmdAddPanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mass_cmdAddPanel.Location = New System.Drawing.Point(312, 54)
        Me.mass_cmdAddPanel.Name = "mass_cmdAddPanel"
        Me.mass_cmdAddPanel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_cmdAddPanel.Size = New System.Drawing.Size(103, 29)
        Me.mass_cmdAddPanel.TabIndex = 19
        Me.mass_cmdAddPanel.Text = "Add >>"
        Me.mass_cmdAddPanel.UseVisualStyleBackColor = False
        '
        'zlbl_75
        '
        Me.zlbl_75.AutoSize = True
        Me.zlbl_75.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_75.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_75.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_75.Location = New System.Drawing.Point(280, 172)
        Me.zlbl_75.Name = "zlbl_75"
        Me.zlbl_75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_75.Size = New System.Drawing.Size(23, 16)
        Me.zlbl_75.TabIndex = 25
        Me.zlbl_75.Text = "kg"
        Me.zlbl_75.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'mass_cmdRemovePanel
        '
        Me.mass_cmdRemovePanel.BackColor = System.Drawing.SystemColors.Control
        Me.mass_cmdRemovePanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_cmdRemovePanel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_cmdRemovePanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mass_cmdRemovePanel.Location = New System.Drawing.Point(312, 95)
        Me.mass_cmdRemovePanel.Name = "mass_cmdRemovePanel"
        Me.mass_cmdRemovePanel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_cmdRemovePanel.Size = New System.Drawing.Size(103, 31)
        Me.mass_cmdRemovePanel.TabIndex = 20
        Me.mass_cmdRemovePanel.Text = "<< Remove"
        Me.mass_cmdRemovePanel.UseVisualStyleBackColor = False
        '
        'zlbl_64
        '
        Me.zlbl_64.AutoSize = True
        Me.zlbl_64.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_64.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_64.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_64.Location = New System.Drawing.Point(282, 143)
        Me.zlbl_64.Name = "zlbl_64"
        Me.zlbl_64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_64.Size = New System.Drawing.Size(19, 16)
        Me.zlbl_64.TabIndex = 25
        Me.zlbl_64.Text = "m"
        Me.zlbl_64.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zlbl_63
        '
        Me.zlbl_63.AutoSize = True
        Me.zlbl_63.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_63.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_63.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_63.Location = New System.Drawing.Point(282, 113)
        Me.zlbl_63.Name = "zlbl_63"
        Me.zlbl_63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_63.Size = New System.Drawing.Size(19, 16)
        Me.zlbl_63.TabIndex = 25
        Me.zlbl_63.Text = "m"
        Me.zlbl_63.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'mass_cmbFace
        '
        Me.mass_cmbFace.BackColor = System.Drawing.SystemColors.Window
        Me.mass_cmbFace.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_cmbFace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mass_cmbFace.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_cmbFace.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mass_cmbFace.Location = New System.Drawing.Point(226, 21)
        Me.mass_cmbFace.Name = "mass_cmbFace"
        Me.mass_cmbFace.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_cmbFace.Size = New System.Drawing.Size(66, 24)
        Me.mass_cmbFace.TabIndex = 13
        '
        'mass_txtPanelLength
        '
        Me.mass_txtPanelLength.AcceptsReturn = True
        Me.mass_txtPanelLength.BackColor = System.Drawing.SystemColors.Window
        Me.mass_txtPanelLength.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mass_txtPanelLength.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_txtPanelLength.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mass_txtPanelLength.Location = New System.Drawing.Point(226, 111)
        Me.mass_txtPanelLength.MaximumSize = New System.Drawing.Size(150, 50)
        Me.mass_txtPanelLength.MaxLength = 0
        Me.mass_txtPanelLength.Name = "mass_txtPanelLength"
        Me.mass_txtPanelLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_txtPanelLength.Size = New System.Drawing.Size(51, 23)
        Me.mass_txtPanelLength.TabIndex = 16
        Me.mass_txtPanelLength.Text = "1"
        '
        'mass_txtPanelWidth
        '
        Me.mass_txtPanelWidth.AcceptsReturn = True
        Me.mass_txtPanelWidth.BackColor = System.Drawing.SystemColors.Window
        Me.mass_txtPanelWidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mass_txtPanelWidth.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_txtPanelWidth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mass_txtPanelWidth.Location = New System.Drawing.Point(226, 141)
        Me.mass_txtPanelWidth.MaximumSize = New System.Drawing.Size(150, 50)
        Me.mass_txtPanelWidth.MaxLength = 0
        Me.mass_txtPanelWidth.Name = "mass_txtPanelWidth"
        Me.mass_txtPanelWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_txtPanelWidth.Size = New System.Drawing.Size(51, 23)
        Me.mass_txtPanelWidth.TabIndex = 17
        Me.mass_txtPanelWidth.Text = "1"
        '
        'mass_cmbDirection
        '
        Me.mass_cmbDirection.BackColor = System.Drawing.SystemColors.Window
        Me.mass_cmbDirection.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_cmbDirection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mass_cmbDirection.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_cmbDirection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mass_cmbDirection.Location = New System.Drawing.Point(226, 51)
        Me.mass_cmbDirection.Name = "mass_cmbDirection"
        Me.mass_cmbDirection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_cmbDirection.Size = New System.Drawing.Size(66, 24)
        Me.mass_cmbDirection.TabIndex = 14
        '
        'mass_cmbPosition
        '
        Me.mass_cmbPosition.BackColor = System.Drawing.SystemColors.Window
        Me.mass_cmbPosition.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_cmbPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mass_cmbPosition.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_cmbPosition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mass_cmbPosition.Items.AddRange(New Object() {"Upper", "Middle", "Bottom"})
        Me.mass_cmbPosition.Location = New System.Drawing.Point(226, 81)
        Me.mass_cmbPosition.Name = "mass_cmbPosition"
        Me.mass_cmbPosition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_cmbPosition.Size = New System.Drawing.Size(66, 24)
        Me.mass_cmbPosition.TabIndex = 15
        '
        'mass_optPanelType_0
        '
        Me.mass_optPanelType_0.BackColor = System.Drawing.SystemColors.Control
        Me.mass_optPanelType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_optPanelType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mass_optPanelType_0.Location = New System.Drawing.Point(55, 85)
        Me.mass_optPanelType_0.Name = "mass_optPanelType_0"
        Me.mass_optPanelType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_optPanelType_0.Size = New System.Drawing.Size(14, 13)
        Me.mass_optPanelType_0.TabIndex = 12
        Me.mass_optPanelType_0.TabStop = True
        Me.mass_optPanelType_0.UseVisualStyleBackColor = False
        '
        'mass_optPanelType_1
        '
        Me.mass_optPanelType_1.BackColor = System.Drawing.SystemColors.Control
        Me.mass_optPanelType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_optPanelType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mass_optPanelType_1.Location = New System.Drawing.Point(83, 85)
        Me.mass_optPanelType_1.Name = "mass_optPanelType_1"
        Me.mass_optPanelType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_optPanelType_1.Size = New System.Drawing.Size(14, 13)
        Me.mass_optPanelType_1.TabIndex = 11
        Me.mass_optPanelType_1.TabStop = True
        Me.mass_optPanelType_1.UseVisualStyleBackColor = False
        '
        'mass_optPanelType_2
        '
        Me.mass_optPanelType_2.BackColor = System.Drawing.SystemColors.Control
        Me.mass_optPanelType_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_optPanelType_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mass_optPanelType_2.Location = New System.Drawing.Point(112, 85)
        Me.mass_optPanelType_2.Name = "mass_optPanelType_2"
        Me.mass_optPanelType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_optPanelType_2.Size = New System.Drawing.Size(14, 13)
        Me.mass_optPanelType_2.TabIndex = 10
        Me.mass_optPanelType_2.TabStop = True
        Me.mass_optPanelType_2.UseVisualStyleBackColor = False
        '
        'zlbl_69
        '
        Me.zlbl_69.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_69.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_69.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_69.Location = New System.Drawing.Point(180, 171)
        Me.zlbl_69.Name = "zlbl_69"
        Me.zlbl_69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_69.Size = New System.Drawing.Size(41, 16)
        Me.zlbl_69.TabIndex = 22
        Me.zlbl_69.Text = "Mass"
        Me.zlbl_69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zlbl_1
        '
        Me.zlbl_1.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_1.Location = New System.Drawing.Point(132, 26)
        Me.zlbl_1.Name = "zlbl_1"
        Me.zlbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_1.Size = New System.Drawing.Size(89, 19)
        Me.zlbl_1.TabIndex = 23
        Me.zlbl_1.Text = "Mount face"
        Me.zlbl_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zlbl_5
        '
        Me.zlbl_5.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_5.Location = New System.Drawing.Point(168, 114)
        Me.zlbl_5.Name = "zlbl_5"
        Me.zlbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_5.Size = New System.Drawing.Size(53, 16)
        Me.zlbl_5.TabIndex = 22
        Me.zlbl_5.Text = "Length"
        Me.zlbl_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zlbl_6
        '
        Me.zlbl_6.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_6.Location = New System.Drawing.Point(175, 144)
        Me.zlbl_6.Name = "zlbl_6"
        Me.zlbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_6.Size = New System.Drawing.Size(46, 16)
        Me.zlbl_6.TabIndex = 21
        Me.zlbl_6.Text = "Width"
        Me.zlbl_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mass_lblPanelOrient
        '
        Me.mass_lblPanelOrient.BackColor = System.Drawing.SystemColors.Control
        Me.mass_lblPanelOrient.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_lblPanelOrient.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lblPanelOrient.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mass_lblPanelOrient.Location = New System.Drawing.Point(132, 54)
        Me.mass_lblPanelOrient.Name = "mass_lblPanelOrient"
        Me.mass_lblPanelOrient.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_lblPanelOrient.Size = New System.Drawing.Size(89, 19)
        Me.mass_lblPanelOrient.TabIndex = 20
        Me.mass_lblPanelOrient.Text = "Orientation"
        Me.mass_lblPanelOrient.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'mass_lblPanelPos
        '
        Me.mass_lblPanelPos.BackColor = System.Drawing.SystemColors.Control
        Me.mass_lblPanelPos.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_lblPanelPos.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lblPanelPos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mass_lblPanelPos.Location = New System.Drawing.Point(147, 84)
        Me.mass_lblPanelPos.Name = "mass_lblPanelPos"
        Me.mass_lblPanelPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_lblPanelPos.Size = New System.Drawing.Size(73, 19)
        Me.mass_lblPanelPos.TabIndex = 19
        Me.mass_lblPanelPos.Text = "Position"
        Me.mass_lblPanelPos.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zlbl_3
        '
        Me.zlbl_3.AutoSize = True
        Me.zlbl_3.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_3.Location = New System.Drawing.Point(35, 67)
        Me.zlbl_3.Name = "zlbl_3"
        Me.zlbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_3.Size = New System.Drawing.Size(52, 16)
        Me.zlbl_3.TabIndex = 13
        Me.zlbl_3.Text = "Type :"
        '
        'zpict_5
        '
        Me.zpict_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.zpict_5.Image = CType(resources.GetObject("zpict_5.Image"), System.Drawing.Image)
        Me.zpict_5.Location = New System.Drawing.Point(28, 95)
        Me.zpict_5.Name = "zpict_5"
        Me.zpict_5.Size = New System.Drawing.Size(108, 79)
        Me.zpict_5.TabIndex = 24
        Me.zpict_5.TabStop = False
        '
        'zfra_3
        '
        Me.zfra_3.BackColor = System.Drawing.SystemColors.Control
        Me.zfra_3.Controls.Add(Me.zlbl_11)
        Me.zfra_3.Controls.Add(Me.mass_txtBodyMass)
        Me.zfra_3.Controls.Add(Me.zlbl_15)
        Me.zfra_3.Controls.Add(Me.zfra_7)
        Me.zfra_3.Controls.Add(Me.zfra_6)
        Me.zfra_3.Controls.Add(Me.zfra_5)
        Me.zfra_3.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_3.ForeColor = System.Drawing.Color.Maroon
        Me.zfra_3.Location = New System.Drawing.Point(15, 15)
        Me.zfra_3.Name = "zfra_3"
        Me.zfra_3.Padding = New System.Windows.Forms.Padding(0)
        Me.zfra_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zfra_3.Size = New System.Drawing.Size(592, 182)
        Me.zfra_3.TabIndex = 11
        Me.zfra_3.TabStop = False
        Me.zfra_3.Text = "Central body"
        '
        'zlbl_11
        '
        Me.zlbl_11.AutoSize = True
        Me.zlbl_11.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_11.Location = New System.Drawing.Point(345, 25)
        Me.zlbl_11.Name = "zlbl_11"
        Me.zlbl_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_11.Size = New System.Drawing.Size(23, 16)
        Me.zlbl_11.TabIndex = 39
        Me.zlbl_11.Text = "kg"
        Me.zlbl_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'mass_txtBodyMass
        '
        Me.mass_txtBodyMass.AcceptsReturn = True
        Me.mass_txtBodyMass.BackColor = System.Drawing.SystemColors.Window
        Me.mass_txtBodyMass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mass_txtBodyMass.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_txtBodyMass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mass_txtBodyMass.Location = New System.Drawing.Point(281, 22)
        Me.mass_txtBodyMass.MaxLength = 0
        Me.mass_txtBodyMass.Name = "mass_txtBodyMass"
        Me.mass_txtBodyMass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_txtBodyMass.Size = New System.Drawing.Size(61, 23)
        Me.mass_txtBodyMass.TabIndex = 1
        Me.mass_txtBodyMass.Text = "50"
        '
        'zlbl_15
        '
        Me.zlbl_15.AutoSize = True
        Me.zlbl_15.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_15.Location = New System.Drawing.Point(236, 25)
        Me.zlbl_15.Name = "zlbl_15"
        Me.zlbl_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_15.Size = New System.Drawing.Size(41, 16)
        Me.zlbl_15.TabIndex = 37
        Me.zlbl_15.Text = "Mass"
        Me.zlbl_15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zfra_7
        '
        Me.zfra_7.Controls.Add(Me.mass_txtGy)
        Me.zfra_7.Controls.Add(Me.zlbl_74)
        Me.zfra_7.Controls.Add(Me.zlbl_83)
        Me.zfra_7.Controls.Add(Me.mass_txtGx)
        Me.zfra_7.Controls.Add(Me.zlbl_78)
        Me.zfra_7.Controls.Add(Me.zlbl_82)
        Me.zfra_7.Controls.Add(Me.mass_txtGz)
        Me.zfra_7.Controls.Add(Me.zlbl_79)
        Me.zfra_7.Controls.Add(Me.zlbl_80)
        Me.zfra_7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_7.ForeColor = System.Drawing.Color.Black
        Me.zfra_7.Location = New System.Drawing.Point(176, 55)
        Me.zfra_7.Name = "zfra_7"
        Me.zfra_7.Size = New System.Drawing.Size(128, 117)
        Me.zfra_7.TabIndex = 36
        Me.zfra_7.TabStop = False
        Me.zfra_7.Text = "C.G location"
        '
        'mass_txtGy
        '
        Me.mass_txtGy.AcceptsReturn = True
        Me.mass_txtGy.BackColor = System.Drawing.SystemColors.Window
        Me.mass_txtGy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mass_txtGy.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_txtGy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mass_txtGy.Location = New System.Drawing.Point(37, 54)
        Me.mass_txtGy.MaxLength = 0
        Me.mass_txtGy.Name = "mass_txtGy"
        Me.mass_txtGy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_txtGy.Size = New System.Drawing.Size(51, 23)
        Me.mass_txtGy.TabIndex = 5
        Me.mass_txtGy.Text = "0"
        '
        'zlbl_74
        '
        Me.zlbl_74.AutoSize = True
        Me.zlbl_74.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_74.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_74.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_74.Location = New System.Drawing.Point(7, 28)
        Me.zlbl_74.Name = "zlbl_74"
        Me.zlbl_74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_74.Size = New System.Drawing.Size(24, 16)
        Me.zlbl_74.TabIndex = 27
        Me.zlbl_74.Text = "Gx"
        Me.zlbl_74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zlbl_83
        '
        Me.zlbl_83.AutoSize = True
        Me.zlbl_83.BackColor = System.Drawing.SystemColors.Control
        Me.zlbl_83.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_83.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_83.Location = New System.Drawing.Point(7, 57)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
#End Region
End Class
