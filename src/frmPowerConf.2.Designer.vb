Partial Class frmPowerConf
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.tabPower = New System.Windows.Forms.TabControl()
        Me.Onglet_power_cells = New System.Windows.Forms.TabPage()
        Me.cel_cosaprox_graph = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.cel_charac_graph = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.zfra_14 = New System.Windows.Forms.GroupBox()
        Me.cel_opt_cour = New System.Windows.Forms.RadioButton()
        Me.cel_opt_puiss = New System.Windows.Forms.RadioButton()
        Me.zfra_19 = New System.Windows.Forms.GroupBox()
        Me.cel_txt_radvmp = New System.Windows.Forms.TextBox()
        Me.cel_txt_radvoc = New System.Windows.Forms.TextBox()
        Me.cel_txt_radimp = New System.Windows.Forms.TextBox()
        Me.cel_txt_radisc = New System.Windows.Forms.TextBox()
        Me.cel_opt_beol_0 = New System.Windows.Forms.RadioButton()
        Me.cel_opt_beol_1 = New System.Windows.Forms.RadioButton()
        Me.zlbl_24 = New System.Windows.Forms.Label()
        Me.zlbl_25 = New System.Windows.Forms.Label()
        Me.zlbl_26 = New System.Windows.Forms.Label()
        Me.zlbl_27 = New System.Windows.Forms.Label()
        Me.zfra_8 = New System.Windows.Forms.GroupBox()
        Me.cel_txt_tref = New System.Windows.Forms.TextBox()
        Me.cel_txt_isc = New System.Windows.Forms.TextBox()
        Me.cel_txt_disc = New System.Windows.Forms.TextBox()
        Me.cel_txt_imp = New System.Windows.Forms.TextBox()
        Me.cel_txt_dimp = New System.Windows.Forms.TextBox()
        Me.cel_txt_voc = New System.Windows.Forms.TextBox()
        Me.cel_txt_dvoc = New System.Windows.Forms.TextBox()
        Me.cel_txt_vmp = New System.Windows.Forms.TextBox()
        Me.cel_txt_dvmp = New System.Windows.Forms.TextBox()
        Me.cel_cmb_type = New System.Windows.Forms.ComboBox()
        Me.zlbl_58 = New System.Windows.Forms.Label()
        Me.zlbl_30 = New System.Windows.Forms.Label()
        Me.zlbl_31 = New System.Windows.Forms.Label()
        Me.zlbl_32 = New System.Windows.Forms.Label()
        Me.zlbl_38 = New System.Windows.Forms.Label()
        Me.zlbl_41 = New System.Windows.Forms.Label()
        Me.zlbl_42 = New System.Windows.Forms.Label()
        Me.zlbl_51 = New System.Windows.Forms.Label()
        Me.zlbl_55 = New System.Windows.Forms.Label()
        Me.zfra_21 = New System.Windows.Forms.GroupBox()
        Me.cel_txt_eff = New System.Windows.Forms.TextBox()
        Me.zlbl_22 = New System.Windows.Forms.Label()
        Me.cel_txt_surf = New System.Windows.Forms.TextBox()
        Me.cel_txt_ns = New System.Windows.Forms.TextBox()
        Me.zlbl_23 = New System.Windows.Forms.Label()
        Me.zlbl_87 = New System.Windows.Forms.Label()
        Me.zlbl_86 = New System.Windows.Forms.Label()
        Me.zfra_23 = New System.Windows.Forms.GroupBox()
        Me.cel_txt_tetad = New System.Windows.Forms.TextBox()
        Me.cel_txt_tetam = New System.Windows.Forms.TextBox()
        Me.zlbl_68 = New System.Windows.Forms.Label()
        Me.zlbl_53 = New System.Windows.Forms.Label()
        Me.zlbl_54 = New System.Windows.Forms.Label()
        Me.Onglet_power_therm = New System.Windows.Forms.TabPage()
        Me.zlbl_93 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.thr_txtBodyAlf_mz = New System.Windows.Forms.TextBox()
        Me.thr_txtBodyEps_mz = New System.Windows.Forms.TextBox()
        Me.thr_txtBodyAlf_pz = New System.Windows.Forms.TextBox()
        Me.thr_txtBodyEps_pz = New System.Windows.Forms.TextBox()
        Me.thr_txtBodyAlf_my = New System.Windows.Forms.TextBox()
        Me.thr_txtBodyEps_my = New System.Windows.Forms.TextBox()
        Me.thr_txtBodyAlf_py = New System.Windows.Forms.TextBox()
        Me.thr_txtBodyEps_py = New System.Windows.Forms.TextBox()
        Me.thr_txtBodyAlf_mx = New System.Windows.Forms.TextBox()
        Me.thr_txtBodyEps_mx = New System.Windows.Forms.TextBox()
        Me.thr_txtBodyAlf_px = New System.Windows.Forms.TextBox()
        Me.thr_txtBodyEps_px = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.thr_txtInitBodyTemp = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.thr_txtBodyCspec = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.zfra_25 = New System.Windows.Forms.GroupBox()
        Me.thr_txtTBat = New System.Windows.Forms.TextBox()
        Me.zlbl_35 = New System.Windows.Forms.Label()
        Me.zlbl_34 = New System.Windows.Forms.Label()
        Me.zfra_24 = New System.Windows.Forms.GroupBox()
        Me.thr_txtCond_8 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackAlf_8 = New System.Windows.Forms.TextBox()
        Me.thr_txtInitTemp = New System.Windows.Forms.TextBox()
        Me.thr_txtCellAlf_8 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackEps_8 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellEps_8 = New System.Windows.Forms.TextBox()
        Me.thr_txtCspec_8 = New System.Windows.Forms.TextBox()
        Me.thr_txtCond_7 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackAlf_7 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellAlf_7 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackEps_7 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellEps_7 = New System.Windows.Forms.TextBox()
        Me.thr_txtCspec_7 = New System.Windows.Forms.TextBox()
        Me.thr_txtCond_6 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackAlf_6 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellAlf_6 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackEps_6 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellEps_6 = New System.Windows.Forms.TextBox()
        Me.thr_txtCspec_6 = New System.Windows.Forms.TextBox()
        Me.thr_txtCond_5 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackAlf_5 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellAlf_5 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackEps_5 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellEps_5 = New System.Windows.Forms.TextBox()
        Me.thr_txtCspec_5 = New System.Windows.Forms.TextBox()
        Me.thr_txtCond_4 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackAlf_4 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellAlf_4 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackEps_4 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellEps_3 = New System.Windows.Forms.TextBox()
        Me.thr_txtCspec_4 = New System.Windows.Forms.TextBox()
        Me.thr_txtCond_3 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackAlf_3 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellAlf_3 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackEps_3 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellEps_2 = New System.Windows.Forms.TextBox()
        Me.thr_txtCspec_3 = New System.Windows.Forms.TextBox()
        Me.thr_txtCond_2 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackAlf_2 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellAlf_2 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackEps_2 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellEps_1 = New System.Windows.Forms.TextBox()
        Me.thr_txtCond_1 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackAlf_1 = New System.Windows.Forms.TextBox()
        Me.thr_txtBackEps_1 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellAlf_1 = New System.Windows.Forms.TextBox()
        Me.thr_txtCellEps_4 = New System.Windows.Forms.TextBox()
        Me.thr_txtCspec_2 = New System.Windows.Forms.TextBox()
        Me.thr_txtCspec_1 = New System.Windows.Forms.TextBox()
        Me.thr_lblPanName_8 = New System.Windows.Forms.Label()
        Me.thr_lblPanName_7 = New System.Windows.Forms.Label()
        Me.thr_lblPanName_6 = New System.Windows.Forms.Label()
        Me.thr_lblPanName_5 = New System.Windows.Forms.Label()
        Me.thr_lblPanName_4 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.zlbl_91 = New System.Windows.Forms.Label()
        Me.thr_lblPanName_3 = New System.Windows.Forms.Label()
        Me.zlbl_89 = New System.Windows.Forms.Label()
        Me.thr_lblPanName_2 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.zlbl_73 = New System.Windows.Forms.Label()
        Me.zlbl_72 = New System.Windows.Forms.Label()
        Me.zlbl_33 = New System.Windows.Forms.Label()
        Me.thr_lblPanName_1 = New System.Windows.Forms.Label()
        Me.Onglet_power_bat = New System.Windows.Forms.TabPage()
        Me.bat_onglet_batterie = New System.Windows.Forms.TabControl()
        Me.bat_onglet_batterie_TabPage0 = New System.Windows.Forms.TabPage()
        Me.bat_charge_graph = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.bat_frm_charge = New System.Windows.Forms.GroupBox()
        Me.bat_txt_2_5 = New System.Windows.Forms.TextBox()
        Me.bat_txt_1_5 = New System.Windows.Forms.TextBox()
        Me.bat_txt_0_5 = New System.Windows.Forms.TextBox()
        Me.bat_txt_och_5 = New System.Windows.Forms.TextBox()
        Me.bat_txt_2_1 = New System.Windows.Forms.TextBox()
        Me.bat_txt_1_1 = New System.Windows.Forms.TextBox()
        Me.bat_txt_0_1 = New System.Windows.Forms.TextBox()
        Me.bat_txt_2_2 = New System.Windows.Forms.TextBox()
        Me.bat_txt_1_2 = New System.Windows.Forms.TextBox()
        Me.bat_txt_0_2 = New System.Windows.Forms.TextBox()
        Me.bat_txt_och_1 = New System.Windows.Forms.TextBox()
        Me.bat_txt_och_2 = New System.Windows.Forms.TextBox()
        Me.bat_txt_och_4 = New System.Windows.Forms.TextBox()
        Me.bat_txt_och_3 = New System.Windows.Forms.TextBox()
        Me.bat_txt_och_0 = New System.Windows.Forms.TextBox()
        Me.bat_txt_0_4 = New System.Windows.Forms.TextBox()
        Me.bat_txt_1_4 = New System.Windows.Forms.TextBox()
        Me.bat_txt_2_4 = New System.Windows.Forms.TextBox()
        Me.bat_txt_0_3 = New System.Windows.Forms.TextBox()
        Me.bat_txt_1_3 = New System.Windows.Forms.TextBox()
        Me.bat_txt_2_3 = New System.Windows.Forms.TextBox()
        Me.bat_txt_0_0 = New System.Windows.Forms.TextBox()
        Me.bat_txt_1_0 = New System.Windows.Forms.TextBox()
        Me.bat_txt_2_0 = New System.Windows.Forms.TextBox()
        Me.zpict_1 = New System.Windows.Forms.Panel()
        Me.zlbl_62 = New System.Windows.Forms.Label()
        Me.zlbl_56 = New System.Windows.Forms.Label()
        Me.zlbl_59 = New System.Windows.Forms.Label()
        Me.zlbl_61 = New System.Windows.Forms.Label()
        Me.zlbl_60 = New System.Windows.Forms.Label()
        Me.zlbl_57 = New System.Windows.Forms.Label()
        Me.zpict_4 = New System.Windows.Forms.Panel()
        Me.bat_ch_opt_temp = New System.Windows.Forms.RadioButton()
        Me.bat_ch_opt_courant = New System.Windows.Forms.RadioButton()
        Me.bat_onglet_batterie_TabPage1 = New System.Windows.Forms.TabPage()
        Me.bat_decharge_graph = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.bat_frm_decharge = New System.Windows.Forms.GroupBox()
        Me.bat_txt_d100_5 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d100_1 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d100_2 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d100_4 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d100_3 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d100_0 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d2_0 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d1_0 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d0_0 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d2_3 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d1_3 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d0_3 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d2_4 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d1_4 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d0_4 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d0_2 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d1_2 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d2_2 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d0_1 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d1_1 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d2_1 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d0_5 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d1_5 = New System.Windows.Forms.TextBox()
        Me.bat_txt_d2_5 = New System.Windows.Forms.TextBox()
        Me.zpict_2 = New System.Windows.Forms.Panel()
        Me.zlbl_7 = New System.Windows.Forms.Label()
        Me.zlbl_9 = New System.Windows.Forms.Label()
        Me.zlbl_18 = New System.Windows.Forms.Label()
        Me.zlbl_19 = New System.Windows.Forms.Label()
        Me.zlbl_20 = New System.Windows.Forms.Label()
        Me.zlbl_21 = New System.Windows.Forms.Label()
        Me.zpict_3 = New System.Windows.Forms.Panel()
        Me.bat_dch_opt_temp = New System.Windows.Forms.RadioButton()
        Me.bat_dch_opt_courant = New System.Windows.Forms.RadioButton()
        Me.bat_onglet_batterie_TabPage2 = New System.Windows.Forms.TabPage()
        Me.bat_auto_graph = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.zfra_2 = New System.Windows.Forms.GroupBox()
        Me.bat_txt_tc0 = New System.Windows.Forms.TextBox()
        Me.bat_txt_tc50 = New System.Windows.Forms.TextBox()
        Me.zlbl_16 = New System.Windows.Forms.Label()
        Me.zlbl_17 = New System.Windows.Forms.Label()
        Me.bat_onglet_batterie_TabPage3 = New System.Windows.Forms.TabPage()
        Me.bat_cdispo_graph = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.zfra_5 = New System.Windows.Forms.GroupBox()
        Me.bat_txt_c10 = New System.Windows.Forms.TextBox()
        Me.bat_txt_cmax = New System.Windows.Forms.TextBox()
        Me.zlbl_12 = New System.Windows.Forms.Label()
        Me.zlbl_11 = New System.Windows.Forms.Label()
        Me.zfra_7 = New System.Windows.Forms.GroupBox()
        Me.bat_txt_t99 = New System.Windows.Forms.TextBox()
        Me.bat_txt_cmin = New System.Windows.Forms.TextBox()
        Me.bat_txt_tmin = New System.Windows.Forms.TextBox()
        Me.zlbl_15 = New System.Windows.Forms.Label()
        Me.zlbl_14 = New System.Windows.Forms.Label()
        Me.zlbl_13 = New System.Windows.Forms.Label()
        Me.zfra_10 = New System.Windows.Forms.GroupBox()
        Me.bat_txt_ns = New System.Windows.Forms.TextBox()
        Me.bat_txt_np = New System.Windows.Forms.TextBox()
        Me.zlbl_10 = New System.Windows.Forms.Label()
        Me.zlbl_4 = New System.Windows.Forms.Label()
        Me.zfra_9 = New System.Windows.Forms.GroupBox()
        Me.bat_cmb_type = New System.Windows.Forms.ComboBox()
        Me.bat_txt_c = New System.Windows.Forms.TextBox()
        Me.zlbl_29 = New System.Windows.Forms.Label()
        Me.zlbl_8 = New System.Windows.Forms.Label()
        Me.Onglet_power_manag = New System.Windows.Forms.TabPage()
        Me.zpict_6 = New System.Windows.Forms.PictureBox()
        Me.zfra_18 = New System.Windows.Forms.GroupBox()
        Me.gst_txt_chini = New System.Windows.Forms.TextBox()
        Me.gst_txt_ichmax = New System.Windows.Forms.TextBox()
        Me.gst_txt_kcharge = New System.Windows.Forms.TextBox()
        Me.gst_txt_chvmax = New System.Windows.Forms.TextBox()
        Me.gst_txt_cour_ent = New System.Windows.Forms.TextBox()
        Me.zlbl_49 = New System.Windows.Forms.Label()
        Me.zlbl_39 = New System.Windows.Forms.Label()
        Me.zlbl_48 = New System.Windows.Forms.Label()
        Me.zlbl_47 = New System.Windows.Forms.Label()
        Me.zlbl_50 = New System.Windows.Forms.Label()
        Me.zfra_16 = New System.Windows.Forms.GroupBox()
        Me.gst_txt_rendgs = New System.Windows.Forms.TextBox()
        Me.gst_txt_rendbat = New System.Windows.Forms.TextBox()
        Me.gst_opt_regul_0 = New System.Windows.Forms.RadioButton()
        Me.gst_opt_regul_1 = New System.Windows.Forms.RadioButton()
        Me.gst_txt_Vregul = New System.Windows.Forms.TextBox()
        Me.zlbl_81 = New System.Windows.Forms.Label()
        Me.zlbl_44 = New System.Windows.Forms.Label()
        Me.zlbl_45 = New System.Windows.Forms.Label()
        Me.zlbl_28 = New System.Windows.Forms.Label()
        Me.zfra_6 = New System.Windows.Forms.GroupBox()
        Me.zfra_15 = New System.Windows.Forms.GroupBox()
        Me.gst_txt_pdem_0 = New System.Windows.Forms.TextBox()
        Me.gst_txt_diss_0 = New System.Windows.Forms.TextBox()
        Me.zfra_17 = New System.Windows.Forms.GroupBox()
        Me.gst_txt_pdem_1 = New System.Windows.Forms.TextBox()
        Me.gst_txt_diss_1 = New System.Windows.Forms.TextBox()
        Me.zlbl_40 = New System.Windows.Forms.Label()
        Me.zlbl_43 = New System.Windows.Forms.Label()
        Me.cmd_quit = New System.Windows.Forms.Button()
        Me.pwr_lblmsg = New System.Windows.Forms.Label()
        Me.tabPower.SuspendLayout()
        Me.Onglet_power_cells.SuspendLayout()
        CType(Me.cel_cosaprox_graph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cel_charac_graph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.zfra_14.SuspendLayout()
        Me.zfra_19.SuspendLayout()
        Me.zfra_8.SuspendLayout()
        Me.zfra_21.SuspendLayout()
        Me.zfra_23.SuspendLayout()
        Me.Onglet_power_therm.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.zfra_25.SuspendLayout()
        Me.zfra_24.SuspendLayout()
        Me.Onglet_power_bat.SuspendLayout()
        Me.bat_onglet_batterie.SuspendLayout()
        Me.bat_onglet_batterie_TabPage0.SuspendLayout()
        CType(Me.bat_charge_graph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bat_frm_charge.SuspendLayout()
        Me.zpict_4.SuspendLayout()
        Me.bat_onglet_batterie_TabPage1.SuspendLayout()
        CType(Me.bat_decharge_graph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bat_frm_decharge.SuspendLayout()
        Me.zpict_3.SuspendLayout()
        Me.bat_onglet_batterie_TabPage2.SuspendLayout()
        CType(Me.bat_auto_graph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.zfra_2.SuspendLayout()
        Me.bat_onglet_batterie_TabPage3.SuspendLayout()
        CType(Me.bat_cdispo_graph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.zfra_5.SuspendLayout()
        Me.zfra_7.SuspendLayout()
        Me.zfra_10.SuspendLayout()
        Me.zfra_9.SuspendLayout()
        Me.Onglet_power_manag.SuspendLayout()
        CType(Me.zpict_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.zfra_18.SuspendLayout()
        Me.zfra_16.SuspendLayout()
        Me.zfra_6.SuspendLayout()
        Me.zfra_15.SuspendLayout()
        Me.zfra_17.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabPower
        '
        Me.tabPower.Controls.Add(Me.Onglet_power_cells)
        Me.tabPower.Controls.Add(Me.Onglet_power_therm)
        Me.tabPower.Controls.Add(Me.Onglet_power_bat)
        Me.tabPower.Controls.Add(Me.Onglet_power_manag)
        Me.tabPower.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPower.ItemSize = New System.Drawing.Size(100, 28)
        Me.tabPower.Location = New System.Drawing.Point(23, 23)
        Me.tabPower.Name = "tabPower"
        Me.tabPower.SelectedIndex = 0
        Me.tabPower.Size = New System.Drawing.Size(1037, 531)
        Me.tabPower.TabIndex = 2
        '
        'Onglet_power_cells
        '
        Me.Onglet_power_cells.BackColor = System.Drawing.Color.Transparent
        Me.Onglet_power_cells.Controls.Add(Me.cel_cosaprox_graph)
        Me.Onglet_power_cells.Controls.Add(Me.cel_charac_graph)
        Me.Onglet_power_cells.Controls.Add(Me.zfra_14)
        Me.Onglet_power_cells.Controls.Add(Me.zfra_19)
        Me.Onglet_power_cells.Controls.Add(Me.zfra_8)
        Me.Onglet_power_cells.Controls.Add(Me.zfra_21)
        Me.Onglet_power_cells.Controls.Add(Me.zfra_23)
        Me.Onglet_power_cells.Location = New System.Drawing.Point(4, 32)
        Me.Onglet_power_cells.Name = "Onglet_power_cells"
        Me.Onglet_power_cells.Size = New System.Drawing.Size(1029, 495)
        Me.Onglet_power_cells.TabIndex = 1
        Me.Onglet_power_cells.Text = "Solar cells"
        Me.Onglet_power_cells.UseVisualStyleBackColor = True
        '
        'cel_cosaprox_graph
        '
        Me.cel_cosaprox_graph.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cel_cosaprox_graph.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cel_cosaprox_graph.BorderlineColor = System.Drawing.Color.Teal
        Me.cel_cosaprox_graph.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.cel_cosaprox_graph.BorderlineWidth = 2
        ChartArea1.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea1.AxisX.Minimum = 0.0R
        ChartArea1.AxisY.Minimum = 0.0R
        ChartArea1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.Name = "ChartArea1"
        Me.cel_cosaprox_graph.ChartAreas.Add(ChartArea1)
        Me.cel_cosaprox_graph.Location = New System.Drawing.Point(709, 193)
        Me.cel_cosaprox_graph.Margin = New System.Windows.Forms.Padding(2)
        Me.cel_cosaprox_graph.Name = "cel_cosaprox_graph"
        Series1.ChartArea = "ChartArea1"
        Series1.Name = "Series1"
        Me.cel_cosaprox_graph.Series.Add(Series1)
        Me.cel_cosaprox_graph.Size = New System.Drawing.Size(292, 282)
        Me.cel_cosaprox_graph.TabIndex = 90
        Me.cel_cosaprox_graph.Text = "Chart1"
        Title1.Name = "Titre"
        Title1.Text = "Effect of solar incidence"
        Me.cel_cosaprox_graph.Titles.Add(Title1)
        '
        'cel_charac_graph
        '
        Me.cel_charac_graph.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cel_charac_graph.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cel_charac_graph.BorderlineColor = System.Drawing.Color.DarkCyan
        Me.cel_charac_graph.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.cel_charac_graph.BorderlineWidth = 2
        ChartArea2.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea2.AxisX.Minimum = 0.0R
        ChartArea2.AxisY.Minimum = 0.0R
        ChartArea2.BackColor = System.Drawing.Color.Transparent
        ChartArea2.Name = "ChartArea1"
        Me.cel_charac_graph.ChartAreas.Add(ChartArea2)
        Legend1.BackColor = System.Drawing.Color.PaleTurquoise
        Legend1.Name = "Legend1"
        Me.cel_charac_graph.Legends.Add(Legend1)
        Me.cel_charac_graph.Location = New System.Drawing.Point(121, 193)
        Me.cel_charac_graph.Margin = New System.Windows.Forms.Padding(2)
        Me.cel_charac_graph.Name = "cel_charac_graph"
        Series2.ChartArea = "ChartArea1"
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.cel_charac_graph.Series.Add(Series2)
        Me.cel_charac_graph.Size = New System.Drawing.Size(568, 282)
        Me.cel_charac_graph.TabIndex = 89
        Me.cel_charac_graph.Text = "Chart1"
        Title2.Name = "Title1"
        Title2.Text = "Electrical characteristics (one string)"
        Me.cel_charac_graph.Titles.Add(Title2)
        '
        'zfra_14
        '
        Me.zfra_14.BackColor = System.Drawing.SystemColors.Control
        Me.zfra_14.Controls.Add(Me.cel_opt_cour)
        Me.zfra_14.Controls.Add(Me.cel_opt_puiss)
        Me.zfra_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zfra_14.Location = New System.Drawing.Point(12, 255)
        Me.zfra_14.Name = "zfra_14"
        Me.zfra_14.Padding = New System.Windows.Forms.Padding(0)
        Me.zfra_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zfra_14.Size = New System.Drawing.Size(98, 65)
        Me.zfra_14.TabIndex = 6
        Me.zfra_14.TabStop = False
        '
        'cel_opt_cour
        '
        Me.cel_opt_cour.BackColor = System.Drawing.SystemColors.Control
        Me.cel_opt_cour.Checked = True
        Me.cel_opt_cour.Cursor = System.Windows.Forms.Cursors.Default
        Me.cel_opt_cour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cel_opt_cour.Location = New System.Drawing.Point(10, 33)
        Me.cel_opt_cour.Name = "cel_opt_cour"
        Me.cel_opt_cour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_opt_cour.Size = New System.Drawing.Size(76, 26)
        Me.cel_opt_cour.TabIndex = 9
        Me.cel_opt_cour.TabStop = True
        Me.cel_opt_cour.Text = "Current"
        Me.cel_opt_cour.UseVisualStyleBackColor = False
        '
        'cel_opt_puiss
        '
        Me.cel_opt_puiss.BackColor = System.Drawing.SystemColors.Control
        Me.cel_opt_puiss.Cursor = System.Windows.Forms.Cursors.Default
        Me.cel_opt_puiss.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cel_opt_puiss.Location = New System.Drawing.Point(10, 10)
        Me.cel_opt_puiss.Name = "cel_opt_puiss"
        Me.cel_opt_puiss.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_opt_puiss.Size = New System.Drawing.Size(76, 26)
        Me.cel_opt_puiss.TabIndex = 7
        Me.cel_opt_puiss.TabStop = True
        Me.cel_opt_puiss.Text = "Power"
        Me.cel_opt_puiss.UseVisualStyleBackColor = False
        '
        'zfra_19
        '
        Me.zfra_19.BackColor = System.Drawing.SystemColors.Control
        Me.zfra_19.Controls.Add(Me.cel_txt_radvmp)
        Me.zfra_19.Controls.Add(Me.cel_txt_radvoc)
        Me.zfra_19.Controls.Add(Me.cel_txt_radimp)
        Me.zfra_19.Controls.Add(Me.cel_txt_radisc)
        Me.zfra_19.Controls.Add(Me.cel_opt_beol_0)
        Me.zfra_19.Controls.Add(Me.cel_opt_beol_1)
        Me.zfra_19.Controls.Add(Me.zlbl_24)
        Me.zfra_19.Controls.Add(Me.zlbl_25)
        Me.zfra_19.Controls.Add(Me.zlbl_26)
        Me.zfra_19.Controls.Add(Me.zlbl_27)
        Me.zfra_19.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_19.ForeColor = System.Drawing.Color.Maroon
        Me.zfra_19.Location = New System.Drawing.Point(383, 23)
        Me.zfra_19.Name = "zfra_19"
        Me.zfra_19.Padding = New System.Windows.Forms.Padding(0)
        Me.zfra_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zfra_19.Size = New System.Drawing.Size(213, 153)
        Me.zfra_19.TabIndex = 20
        Me.zfra_19.TabStop = False
        Me.zfra_19.Text = "Radiations effect"
        '
        'cel_txt_radvmp
        '
        Me.cel_txt_radvmp.AcceptsReturn = True
        Me.cel_txt_radvmp.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_radvmp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_radvmp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_radvmp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_radvmp.Location = New System.Drawing.Point(91, 111)
        Me.cel_txt_radvmp.MaxLength = 0
        Me.cel_txt_radvmp.Name = "cel_txt_radvmp"
        Me.cel_txt_radvmp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_radvmp.Size = New System.Drawing.Size(50, 23)
        Me.cel_txt_radvmp.TabIndex = 26
        Me.cel_txt_radvmp.Tag = "1"
        Me.cel_txt_radvmp.Text = "0.5"
        Me.cel_txt_radvmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cel_txt_radvoc
        '
        Me.cel_txt_radvoc.AcceptsReturn = True
        Me.cel_txt_radvoc.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_radvoc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_radvoc.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_radvoc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_radvoc.Location = New System.Drawing.Point(91, 83)
        Me.cel_txt_radvoc.MaxLength = 0
        Me.cel_txt_radvoc.Name = "cel_txt_radvoc"
        Me.cel_txt_radvoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_radvoc.Size = New System.Drawing.Size(50, 23)
        Me.cel_txt_radvoc.TabIndex = 25
        Me.cel_txt_radvoc.Tag = "1"
        Me.cel_txt_radvoc.Text = "0.5"
        Me.cel_txt_radvoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cel_txt_radimp
        '
        Me.cel_txt_radimp.AcceptsReturn = True
        Me.cel_txt_radimp.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_radimp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_radimp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_radimp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_radimp.Location = New System.Drawing.Point(91, 56)
        Me.cel_txt_radimp.MaxLength = 0
        Me.cel_txt_radimp.Name = "cel_txt_radimp"
        Me.cel_txt_radimp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_radimp.Size = New System.Drawing.Size(50, 23)
        Me.cel_txt_radimp.TabIndex = 24
        Me.cel_txt_radimp.Tag = "1"
        Me.cel_txt_radimp.Text = "0.5"
        Me.cel_txt_radimp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cel_txt_radisc
        '
        Me.cel_txt_radisc.AcceptsReturn = True
        Me.cel_txt_radisc.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_radisc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_radisc.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_radisc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_radisc.Location = New System.Drawing.Point(91, 29)
        Me.cel_txt_radisc.MaxLength = 0
        Me.cel_txt_radisc.Name = "cel_txt_radisc"
        Me.cel_txt_radisc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_radisc.Size = New System.Drawing.Size(50, 23)
        Me.cel_txt_radisc.TabIndex = 23
        Me.cel_txt_radisc.Tag = "1"
        Me.cel_txt_radisc.Text = "0.5"
        Me.cel_txt_radisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cel_opt_beol_0
        '
        Me.cel_opt_beol_0.BackColor = System.Drawing.SystemColors.Control
        Me.cel_opt_beol_0.Checked = True
        Me.cel_opt_beol_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cel_opt_beol_0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_opt_beol_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cel_opt_beol_0.Location = New System.Drawing.Point(159, 55)
        Me.cel_opt_beol_0.Name = "cel_opt_beol_0"
        Me.cel_opt_beol_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_opt_beol_0.Size = New System.Drawing.Size(52, 20)
        Me.cel_opt_beol_0.TabIndex = 22
        Me.cel_opt_beol_0.TabStop = True
        Me.cel_opt_beol_0.Text = "BOL"
        Me.cel_opt_beol_0.UseVisualStyleBackColor = False
        '
        'cel_opt_beol_1
        '
        Me.cel_opt_beol_1.BackColor = System.Drawing.SystemColors.Control
        Me.cel_opt_beol_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cel_opt_beol_1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_opt_beol_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cel_opt_beol_1.Location = New System.Drawing.Point(159, 68)
        Me.cel_opt_beol_1.Name = "cel_opt_beol_1"
        Me.cel_opt_beol_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_opt_beol_1.Size = New System.Drawing.Size(52, 33)
        Me.cel_opt_beol_1.TabIndex = 21
        Me.cel_opt_beol_1.TabStop = True
        Me.cel_opt_beol_1.Text = "EOL"
        Me.cel_opt_beol_1.UseVisualStyleBackColor = False
        '
        'zlbl_24
        '
        Me.zlbl_24.AutoSize = True
        Me.zlbl_24.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_24.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_24.Location = New System.Drawing.Point(7, 114)
        Me.zlbl_24.Name = "zlbl_24"
        Me.zlbl_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_24.Size = New System.Drawing.Size(78, 16)
        Me.zlbl_24.TabIndex = 30
        Me.zlbl_24.Text = "Vmp/Vmpo"
        Me.zlbl_24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zlbl_25
        '
        Me.zlbl_25.AutoSize = True
        Me.zlbl_25.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_25.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_25.Location = New System.Drawing.Point(13, 86)
        Me.zlbl_25.Name = "zlbl_25"
        Me.zlbl_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_25.Size = New System.Drawing.Size(72, 16)
        Me.zlbl_25.TabIndex = 29
        Me.zlbl_25.Text = "Voc/Voco"
        Me.zlbl_25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zlbl_26
        '
        Me.zlbl_26.AutoSize = True
        Me.zlbl_26.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_26.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_26.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_26.Location = New System.Drawing.Point(15, 59)
        Me.zlbl_26.Name = "zlbl_26"
        Me.zlbl_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_26.Size = New System.Drawing.Size(70, 16)
        Me.zlbl_26.TabIndex = 28
        Me.zlbl_26.Text = "Imp/Impo"
        Me.zlbl_26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zlbl_27
        '
        Me.zlbl_27.AutoSize = True
        Me.zlbl_27.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_27.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_27.Location = New System.Drawing.Point(23, 32)
        Me.zlbl_27.Name = "zlbl_27"
        Me.zlbl_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_27.Size = New System.Drawing.Size(62, 16)
        Me.zlbl_27.TabIndex = 27
        Me.zlbl_27.Text = "Isc/Isco"
        Me.zlbl_27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zfra_8
        '
        Me.zfra_8.BackColor = System.Drawing.SystemColors.Control
        Me.zfra_8.Controls.Add(Me.cel_txt_tref)
        Me.zfra_8.Controls.Add(Me.cel_txt_isc)
        Me.zfra_8.Controls.Add(Me.cel_txt_disc)
        Me.zfra_8.Controls.Add(Me.cel_txt_imp)
        Me.zfra_8.Controls.Add(Me.cel_txt_dimp)
        Me.zfra_8.Controls.Add(Me.cel_txt_voc)
        Me.zfra_8.Controls.Add(Me.cel_txt_dvoc)
        Me.zfra_8.Controls.Add(Me.cel_txt_vmp)
        Me.zfra_8.Controls.Add(Me.cel_txt_dvmp)
        Me.zfra_8.Controls.Add(Me.cel_cmb_type)
        Me.zfra_8.Controls.Add(Me.zlbl_58)
        Me.zfra_8.Controls.Add(Me.zlbl_30)
        Me.zfra_8.Controls.Add(Me.zlbl_31)
        Me.zfra_8.Controls.Add(Me.zlbl_32)
        Me.zfra_8.Controls.Add(Me.zlbl_38)
        Me.zfra_8.Controls.Add(Me.zlbl_41)
        Me.zfra_8.Controls.Add(Me.zlbl_42)
        Me.zfra_8.Controls.Add(Me.zlbl_51)
        Me.zfra_8.Controls.Add(Me.zlbl_55)
        Me.zfra_8.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_8.ForeColor = System.Drawing.Color.Maroon
        Me.zfra_8.Location = New System.Drawing.Point(12, 23)
        Me.zfra_8.Name = "zfra_8"
        Me.zfra_8.Padding = New System.Windows.Forms.Padding(0)
        Me.zfra_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zfra_8.Size = New System.Drawing.Size(353, 153)
        Me.zfra_8.TabIndex = 31
        Me.zfra_8.TabStop = False
        Me.zfra_8.Text = "Characteristics"
        '
        'cel_txt_tref
        '
        Me.cel_txt_tref.AcceptsReturn = True
        Me.cel_txt_tref.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_tref.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_tref.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_tref.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_tref.Location = New System.Drawing.Point(33, 97)
        Me.cel_txt_tref.MaxLength = 0
        Me.cel_txt_tref.Name = "cel_txt_tref"
        Me.cel_txt_tref.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_tref.Size = New System.Drawing.Size(41, 23)
        Me.cel_txt_tref.TabIndex = 41
        Me.cel_txt_tref.Tag = "1"
        Me.cel_txt_tref.Text = "28"
        Me.cel_txt_tref.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cel_txt_isc
        '
        Me.cel_txt_isc.AcceptsReturn = True
        Me.cel_txt_isc.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_isc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_isc.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_isc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_isc.Location = New System.Drawing.Point(145, 29)
        Me.cel_txt_isc.MaxLength = 0
        Me.cel_txt_isc.Name = "cel_txt_isc"
        Me.cel_txt_isc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_isc.Size = New System.Drawing.Size(50, 23)
        Me.cel_txt_isc.TabIndex = 40
        Me.cel_txt_isc.Tag = "1"
        Me.cel_txt_isc.Text = "0.5"
        Me.cel_txt_isc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cel_txt_disc
        '
        Me.cel_txt_disc.AcceptsReturn = True
        Me.cel_txt_disc.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_disc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_disc.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_disc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_disc.Location = New System.Drawing.Point(282, 29)
        Me.cel_txt_disc.MaxLength = 0
        Me.cel_txt_disc.Name = "cel_txt_disc"
        Me.cel_txt_disc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_disc.Size = New System.Drawing.Size(50, 23)
        Me.cel_txt_disc.TabIndex = 39
        Me.cel_txt_disc.Tag = "1"
        Me.cel_txt_disc.Text = "0.5"
        Me.cel_txt_disc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cel_txt_imp
        '
        Me.cel_txt_imp.AcceptsReturn = True
        Me.cel_txt_imp.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_imp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_imp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_imp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_imp.Location = New System.Drawing.Point(145, 56)
        Me.cel_txt_imp.MaxLength = 0
        Me.cel_txt_imp.Name = "cel_txt_imp"
        Me.cel_txt_imp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_imp.Size = New System.Drawing.Size(50, 23)
        Me.cel_txt_imp.TabIndex = 38
        Me.cel_txt_imp.Tag = "1"
        Me.cel_txt_imp.Text = "0.5"
        Me.cel_txt_imp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cel_txt_dimp
        '
        Me.cel_txt_dimp.AcceptsReturn = True
        Me.cel_txt_dimp.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_dimp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_dimp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_dimp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_dimp.Location = New System.Drawing.Point(282, 56)
        Me.cel_txt_dimp.MaxLength = 0
        Me.cel_txt_dimp.Name = "cel_txt_dimp"
        Me.cel_txt_dimp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_dimp.Size = New System.Drawing.Size(50, 23)
        Me.cel_txt_dimp.TabIndex = 37
        Me.cel_txt_dimp.Tag = "1"
        Me.cel_txt_dimp.Text = "0.5"
        Me.cel_txt_dimp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cel_txt_voc
        '
        Me.cel_txt_voc.AcceptsReturn = True
        Me.cel_txt_voc.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_voc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_voc.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_voc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_voc.Location = New System.Drawing.Point(145, 83)
        Me.cel_txt_voc.MaxLength = 0
        Me.cel_txt_voc.Name = "cel_txt_voc"
        Me.cel_txt_voc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_voc.Size = New System.Drawing.Size(50, 23)
        Me.cel_txt_voc.TabIndex = 36
        Me.cel_txt_voc.Tag = "1"
        Me.cel_txt_voc.Text = "0.5"
        Me.cel_txt_voc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cel_txt_dvoc
        '
        Me.cel_txt_dvoc.AcceptsReturn = True
        Me.cel_txt_dvoc.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_dvoc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_dvoc.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_dvoc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_dvoc.Location = New System.Drawing.Point(282, 83)
        Me.cel_txt_dvoc.MaxLength = 0
        Me.cel_txt_dvoc.Name = "cel_txt_dvoc"
        Me.cel_txt_dvoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_dvoc.Size = New System.Drawing.Size(50, 23)
        Me.cel_txt_dvoc.TabIndex = 35
        Me.cel_txt_dvoc.Tag = "1"
        Me.cel_txt_dvoc.Text = "0.5"
        Me.cel_txt_dvoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cel_txt_vmp
        '
        Me.cel_txt_vmp.AcceptsReturn = True
        Me.cel_txt_vmp.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_vmp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_vmp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_vmp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_vmp.Location = New System.Drawing.Point(145, 111)
        Me.cel_txt_vmp.MaxLength = 0
        Me.cel_txt_vmp.Name = "cel_txt_vmp"
        Me.cel_txt_vmp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_vmp.Size = New System.Drawing.Size(50, 23)
        Me.cel_txt_vmp.TabIndex = 34
        Me.cel_txt_vmp.Tag = "1"
        Me.cel_txt_vmp.Text = "0.5"
        Me.cel_txt_vmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cel_txt_dvmp
        '
        Me.cel_txt_dvmp.AcceptsReturn = True
        Me.cel_txt_dvmp.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_dvmp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_dvmp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_dvmp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_dvmp.Location = New System.Drawing.Point(282, 111)
        Me.cel_txt_dvmp.MaxLength = 0
        Me.cel_txt_dvmp.Name = "cel_txt_dvmp"
        Me.cel_txt_dvmp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_dvmp.Size = New System.Drawing.Size(50, 23)
        Me.cel_txt_dvmp.TabIndex = 33
        Me.cel_txt_dvmp.Tag = "1"
        Me.cel_txt_dvmp.Text = "0.5"
        Me.cel_txt_dvmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cel_cmb_type
        '
        Me.cel_cmb_type.BackColor = System.Drawing.SystemColors.Window
        Me.cel_cmb_type.Cursor = System.Windows.Forms.Cursors.Default
        Me.cel_cmb_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cel_cmb_type.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_cmb_type.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_cmb_type.Items.AddRange(New Object() {"AsGa", "Silicium", "Other"})
        Me.cel_cmb_type.Location = New System.Drawing.Point(10, 29)
        Me.cel_cmb_type.Name = "cel_cmb_type"
        Me.cel_cmb_type.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_cmb_type.Size = New System.Drawing.Size(88, 24)
        Me.cel_cmb_type.TabIndex = 32
        '
        'zlbl_58
        '
        Me.zlbl_58.AutoSize = True
        Me.zlbl_58.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_58.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_58.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_58.Location = New System.Drawing.Point(18, 74)
        Me.zlbl_58.Name = "zlbl_58"
        Me.zlbl_58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_58.Size = New System.Drawing.Size(68, 16)
        Me.zlbl_58.TabIndex = 50
        Me.zlbl_58.Text = "Tref (°C)"
        '
        'zlbl_30
        '
        Me.zlbl_30.AutoSize = True
        Me.zlbl_30.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_30.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_30.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_30.Location = New System.Drawing.Point(114, 32)
        Me.zlbl_30.Name = "zlbl_30"
        Me.zlbl_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_30.Size = New System.Drawing.Size(28, 16)
        Me.zlbl_30.TabIndex = 49
        Me.zlbl_30.Text = "Isc"
        Me.zlbl_30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zlbl_31
        '
        Me.zlbl_31.AutoSize = True
        Me.zlbl_31.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_31.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_31.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_31.Location = New System.Drawing.Point(217, 32)
        Me.zlbl_31.Name = "zlbl_31"
        Me.zlbl_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_31.Size = New System.Drawing.Size(59, 16)
        Me.zlbl_31.TabIndex = 48
        Me.zlbl_31.Text = "dIsc/dT"
        Me.zlbl_31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zlbl_32
        '
        Me.zlbl_32.AutoSize = True
        Me.zlbl_32.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_32.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_32.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_32.Location = New System.Drawing.Point(110, 59)
        Me.zlbl_32.Name = "zlbl_32"
        Me.zlbl_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_32.Size = New System.Drawing.Size(32, 16)
        Me.zlbl_32.TabIndex = 47
        Me.zlbl_32.Text = "Imp"
        Me.zlbl_32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zlbl_38
        '
        Me.zlbl_38.AutoSize = True
        Me.zlbl_38.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_38.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_38.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_38.Location = New System.Drawing.Point(213, 59)
        Me.zlbl_38.Name = "zlbl_38"
        Me.zlbl_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_38.Size = New System.Drawing.Size(63, 16)
        Me.zlbl_38.TabIndex = 46
        Me.zlbl_38.Text = "dImp/dT"
        Me.zlbl_38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zlbl_41
        '
        Me.zlbl_41.AutoSize = True
        Me.zlbl_41.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_41.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_41.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_41.Location = New System.Drawing.Point(109, 86)
        Me.zlbl_41.Name = "zlbl_41"
        Me.zlbl_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub


End Class
