Partial Class frmOrbit
    Inherits System.Windows.Forms.Form

    Public WithEvents txtW As System.Windows.Forms.TextBox
    Public WithEvents cmbSemiMajor As System.Windows.Forms.ComboBox
    Public WithEvents cmbEccentricity As System.Windows.Forms.ComboBox
    Public WithEvents txtNoradEpoch As System.Windows.Forms.TextBox
    Public WithEvents cmbAnomaly As System.Windows.Forms.ComboBox
    Public WithEvents txtBstar As System.Windows.Forms.TextBox
    Public WithEvents cmbRAAN As System.Windows.Forms.ComboBox
    Public WithEvents cmbTime As System.Windows.Forms.ComboBox
    Public WithEvents txtEpochDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents txtEpochTime As System.Windows.Forms.MaskedTextBox
    Public WithEvents lblI As System.Windows.Forms.Label
    Public WithEvents lblW As System.Windows.Forms.Label
    Public WithEvents lblEpoch As System.Windows.Forms.Label
    Public WithEvents lblAUnits As System.Windows.Forms.Label
    Public WithEvents lblEUnits As System.Windows.Forms.Label
    Public WithEvents lblIUnits As System.Windows.Forms.Label
    Public WithEvents lblWUnits As System.Windows.Forms.Label
    Public WithEvents lblRAANUnits As System.Windows.Forms.Label
    Public WithEvents lblAnomUnits As System.Windows.Forms.Label
    Public WithEvents lblBstar As System.Windows.Forms.Label
    Public WithEvents fraElements As System.Windows.Forms.GroupBox
    Public WithEvents zlbl_4 As System.Windows.Forms.Label
    Public WithEvents zfra As System.Windows.Forms.GroupBox
    Public WithEvents cmbPrinAxis As System.Windows.Forms.ComboBox
    Public WithEvents cmbPrinOrient As System.Windows.Forms.ComboBox
    Public WithEvents cmbOptAxis As System.Windows.Forms.ComboBox
    Public WithEvents cmbOptOrient As System.Windows.Forms.ComboBox
    Public WithEvents zlbl_8 As System.Windows.Forms.Label
    Public WithEvents zlbl_7 As System.Windows.Forms.Label
    Public WithEvents zlbl_0 As System.Windows.Forms.Label
    Public WithEvents fraAttitude As System.Windows.Forms.GroupBox
    Public WithEvents cmbFwdTrack As System.Windows.Forms.ComboBox
    Public WithEvents cmbBckTrack As System.Windows.Forms.ComboBox
    Public WithEvents chkFootprint As System.Windows.Forms.CheckBox
    Public WithEvents lblFwdTrack As System.Windows.Forms.Label
    Public WithEvents lblBckTrack As System.Windows.Forms.Label
    Public WithEvents zfrm_2 As System.Windows.Forms.GroupBox
End Class
