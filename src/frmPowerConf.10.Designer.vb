Partial Class frmPowerConf
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents bat_txt_d1_1 As System.Windows.Forms.TextBox
	Public WithEvents bat_txt_d2_1 As System.Windows.Forms.TextBox
	Public WithEvents bat_txt_d0_5 As System.Windows.Forms.TextBox
	Public WithEvents bat_txt_d1_5 As System.Windows.Forms.TextBox
	Public WithEvents bat_txt_d2_5 As System.Windows.Forms.TextBox
    Public WithEvents zpict_2 As System.Windows.Forms.Panel
    Public WithEvents zlbl_7 As System.Windows.Forms.Label
    Public WithEvents zlbl_9 As System.Windows.Forms.Label
    Public WithEvents zlbl_18 As System.Windows.Forms.Label
    Public WithEvents zlbl_19 As System.Windows.Forms.Label
    Public WithEvents zlbl_20 As System.Windows.Forms.Label
    Public WithEvents zlbl_21 As System.Windows.Forms.Label
	Public WithEvents zpict_3 As System.Windows.Forms.Panel
	Public WithEvents bat_dch_opt_temp As System.Windows.Forms.RadioButton
    Public WithEvents bat_dch_opt_courant As System.Windows.Forms.RadioButton
    Public WithEvents bat_onglet_batterie_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents zfra_2 As System.Windows.Forms.GroupBox
	Public WithEvents bat_txt_tc0 As System.Windows.Forms.TextBox
	Public WithEvents bat_txt_tc50 As System.Windows.Forms.TextBox
    Public WithEvents zlbl_16 As System.Windows.Forms.Label
    Public WithEvents zlbl_17 As System.Windows.Forms.Label
    Public WithEvents bat_onglet_batterie_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents zfra_5 As System.Windows.Forms.GroupBox
    Public WithEvents bat_txt_c10 As System.Windows.Forms.TextBox
    Public WithEvents bat_txt_cmax As System.Windows.Forms.TextBox
    Public WithEvents zlbl_12 As System.Windows.Forms.Label
    Public WithEvents zlbl_11 As System.Windows.Forms.Label
    Public WithEvents zfra_7 As System.Windows.Forms.GroupBox
    Public WithEvents bat_txt_t99 As System.Windows.Forms.TextBox
    Public WithEvents bat_txt_cmin As System.Windows.Forms.TextBox
    Public WithEvents bat_txt_tmin As System.Windows.Forms.TextBox
    Public WithEvents zlbl_15 As System.Windows.Forms.Label
    Public WithEvents zlbl_14 As System.Windows.Forms.Label
    Public WithEvents zlbl_13 As System.Windows.Forms.Label
    Public WithEvents zfra_10 As System.Windows.Forms.GroupBox
    Public WithEvents bat_txt_ns As System.Windows.Forms.TextBox
    Public WithEvents bat_txt_np As System.Windows.Forms.TextBox
    Public WithEvents zlbl_10 As System.Windows.Forms.Label
    Public WithEvents zlbl_4 As System.Windows.Forms.Label
    Public WithEvents zfra_9 As System.Windows.Forms.GroupBox
    Public WithEvents bat_cmb_type As System.Windows.Forms.ComboBox
	Public WithEvents bat_txt_c As System.Windows.Forms.TextBox
	Public WithEvents zlbl_29 As System.Windows.Forms.Label
	Public WithEvents zlbl_8 As System.Windows.Forms.Label
	Public WithEvents Onglet_power_manag As System.Windows.Forms.TabPage
	Public WithEvents zfra_18 As System.Windows.Forms.GroupBox
	Public WithEvents gst_txt_chini As System.Windows.Forms.TextBox
	Public WithEvents gst_txt_ichmax As System.Windows.Forms.TextBox
	Public WithEvents gst_txt_kcharge As System.Windows.Forms.TextBox
	Public WithEvents gst_txt_chvmax As System.Windows.Forms.TextBox
	Public WithEvents gst_txt_cour_ent As System.Windows.Forms.TextBox
	Public WithEvents zlbl_49 As System.Windows.Forms.Label
	Public WithEvents zlbl_39 As System.Windows.Forms.Label
	Public WithEvents zlbl_48 As System.Windows.Forms.Label
	Public WithEvents zlbl_47 As System.Windows.Forms.Label
	Public WithEvents zlbl_50 As System.Windows.Forms.Label
	Public WithEvents zfra_16 As System.Windows.Forms.GroupBox
	Public WithEvents gst_txt_rendgs As System.Windows.Forms.TextBox
	Public WithEvents gst_txt_rendbat As System.Windows.Forms.TextBox
    Public WithEvents gst_opt_regul_0 As System.Windows.Forms.RadioButton

#End Region
End Class
