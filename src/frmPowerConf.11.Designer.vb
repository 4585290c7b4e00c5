Partial Class frmPowerConf
    Inherits System.Windows.Forms.Form

    Public WithEvents gst_opt_regul_1 As System.Windows.Forms.RadioButton
    Public WithEvents gst_txt_Vregul As System.Windows.Forms.TextBox
    Public WithEvents zlbl_44 As System.Windows.Forms.Label
    Public WithEvents zlbl_45 As System.Windows.Forms.Label
    Public WithEvents zlbl_28 As System.Windows.Forms.Label
    Public WithEvents zfra_6 As System.Windows.Forms.GroupBox
    Public WithEvents zfra_15 As System.Windows.Forms.GroupBox
    Public WithEvents gst_txt_pdem_0 As System.Windows.Forms.TextBox
    Public WithEvents gst_txt_diss_0 As System.Windows.Forms.TextBox
    Public WithEvents zfra_17 As System.Windows.Forms.GroupBox
    Public WithEvents gst_txt_pdem_1 As System.Windows.Forms.TextBox
    Public WithEvents gst_txt_diss_1 As System.Windows.Forms.TextBox
    Public WithEvents zlbl_40 As System.Windows.Forms.Label
    Public WithEvents zlbl_43 As System.Windows.Forms.Label
    Public WithEvents zlbl_22 As System.Windows.Forms.Label
    Public WithEvents zlbl_68 As System.Windows.Forms.Label
    Public WithEvents zlbl_81 As System.Windows.Forms.Label
End Class
