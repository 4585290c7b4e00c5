Partial Class frmPowerConf
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.zlbl_41.Size = New System.Drawing.Size(33, 16)
        Me.zlbl_41.TabIndex = 45
        Me.zlbl_41.Text = "Voc"
        Me.zlbl_41.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.zlbl_42.AutoSize = True
        Me.zlbl_42.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_42.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_42.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_42.Location = New System.Drawing.Point(212, 86)
        Me.zlbl_42.Name = "zlbl_42"
        Me.zlbl_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_42.Size = New System.Drawing.Size(64, 16)
        Me.zlbl_42.TabIndex = 44
        Me.zlbl_42.Text = "dVoc/dT"
        Me.zlbl_42.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.zlbl_51.AutoSize = True
        Me.zlbl_51.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_51.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_51.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_51.Location = New System.Drawing.Point(106, 114)
        Me.zlbl_51.Name = "zlbl_51"
        Me.zlbl_51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_51.Size = New System.Drawing.Size(36, 16)
        Me.zlbl_51.TabIndex = 43
        Me.zlbl_51.Text = "Vmp"
        Me.zlbl_51.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.zlbl_55.AutoSize = True
        Me.zlbl_55.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_55.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_55.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_55.Location = New System.Drawing.Point(212, 114)
        Me.zlbl_55.Name = "zlbl_55"
        Me.zlbl_55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_55.Size = New System.Drawing.Size(67, 16)
        Me.zlbl_55.TabIndex = 42
        Me.zlbl_55.Text = "dVmp/dT"
        Me.zlbl_55.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.zfra_21.BackColor = System.Drawing.SystemColors.Control
        Me.zfra_21.Controls.Add(Me.cel_txt_eff)
        Me.zfra_21.Controls.Add(Me.zlbl_22)
        Me.zfra_21.Controls.Add(Me.cel_txt_surf)
        Me.zfra_21.Controls.Add(Me.cel_txt_ns)
        Me.zfra_21.Controls.Add(Me.zlbl_23)
        Me.zfra_21.Controls.Add(Me.zlbl_87)
        Me.zfra_21.Controls.Add(Me.zlbl_86)
        Me.zfra_21.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_21.ForeColor = System.Drawing.Color.Maroon
        Me.zfra_21.Location = New System.Drawing.Point(613, 23)
        Me.zfra_21.Name = "zfra_21"
        Me.zfra_21.Padding = New System.Windows.Forms.Padding(0)
        Me.zfra_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zfra_21.Size = New System.Drawing.Size(178, 153)
        Me.zfra_21.TabIndex = 81
        Me.zfra_21.TabStop = False
        Me.zfra_21.Text = "Setting"
        Me.cel_txt_eff.AcceptsReturn = True
        Me.cel_txt_eff.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_eff.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_eff.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_eff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_eff.Location = New System.Drawing.Point(118, 52)
        Me.cel_txt_eff.MaxLength = 0
        Me.cel_txt_eff.Name = "cel_txt_eff"
        Me.cel_txt_eff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_eff.Size = New System.Drawing.Size(49, 23)
        Me.cel_txt_eff.TabIndex = 88
        Me.cel_txt_eff.Tag = "1"
        Me.cel_txt_eff.Text = "0.14"
        Me.cel_txt_eff.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.zlbl_22.AutoSize = True
        Me.zlbl_22.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_22.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_22.Location = New System.Drawing.Point(14, 54)
        Me.zlbl_22.Name = "zlbl_22"
        Me.zlbl_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_22.Size = New System.Drawing.Size(102, 16)
        Me.zlbl_22.TabIndex = 4
        Me.zlbl_22.Text = "Efficiency (%)"
        Me.zlbl_22.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.cel_txt_surf.AcceptsReturn = True
        Me.cel_txt_surf.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_surf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_surf.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_surf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_surf.Location = New System.Drawing.Point(118, 24)
        Me.cel_txt_surf.MaxLength = 0
        Me.cel_txt_surf.Name = "cel_txt_surf"
        Me.cel_txt_surf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_surf.Size = New System.Drawing.Size(49, 23)
        Me.cel_txt_surf.TabIndex = 84
        Me.cel_txt_surf.Tag = "1"
        Me.cel_txt_surf.Text = "0.14"
        Me.cel_txt_surf.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.cel_txt_ns.AcceptsReturn = True
        Me.cel_txt_ns.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_ns.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_ns.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_ns.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_ns.Location = New System.Drawing.Point(118, 82)
        Me.cel_txt_ns.MaxLength = 0
        Me.cel_txt_ns.Name = "cel_txt_ns"
        Me.cel_txt_ns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_ns.Size = New System.Drawing.Size(49, 23)
        Me.cel_txt_ns.TabIndex = 82
        Me.cel_txt_ns.Tag = "1"
        Me.cel_txt_ns.Text = "0.5"
        Me.cel_txt_ns.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.zlbl_23.AutoSize = True
        Me.zlbl_23.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_23.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_23.Location = New System.Drawing.Point(8, 27)
        Me.zlbl_23.Name = "zlbl_23"
        Me.zlbl_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_23.Size = New System.Drawing.Size(108, 16)
        Me.zlbl_23.TabIndex = 87
        Me.zlbl_23.Text = "Cell area (cm²)"
        Me.zlbl_23.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.zlbl_87.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_87.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_87.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_87.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_87.Location = New System.Drawing.Point(16, 114)
        Me.zlbl_87.Name = "zlbl_87"
        Me.zlbl_87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_87.Size = New System.Drawing.Size(151, 39)
        Me.zlbl_87.TabIndex = 86
        Me.zlbl_87.Text = "String number is defined in Mount panels tab"
        Me.zlbl_87.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.zlbl_86.AutoSize = True
        Me.zlbl_86.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_86.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_86.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_86.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_86.Location = New System.Drawing.Point(10, 85)
        Me.zlbl_86.Name = "zlbl_86"
        Me.zlbl_86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_86.Size = New System.Drawing.Size(106, 16)
        Me.zlbl_86.TabIndex = 85
        Me.zlbl_86.Text = "Cells per string"
        Me.zlbl_86.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.zfra_23.BackColor = System.Drawing.SystemColors.Control
        Me.zfra_23.Controls.Add(Me.cel_txt_tetad)
        Me.zfra_23.Controls.Add(Me.cel_txt_tetam)
        Me.zfra_23.Controls.Add(Me.zlbl_68)
        Me.zfra_23.Controls.Add(Me.zlbl_53)
        Me.zfra_23.Controls.Add(Me.zlbl_54)
        Me.zfra_23.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_23.ForeColor = System.Drawing.Color.Maroon
        Me.zfra_23.Location = New System.Drawing.Point(809, 23)
        Me.zfra_23.Name = "zfra_23"
        Me.zfra_23.Padding = New System.Windows.Forms.Padding(0)
        Me.zfra_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zfra_23.Size = New System.Drawing.Size(192, 153)
        Me.zfra_23.TabIndex = 88
        Me.zfra_23.TabStop = False
        Me.zfra_23.Text = "Effect of incidence"
        Me.cel_txt_tetad.AcceptsReturn = True
        Me.cel_txt_tetad.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_tetad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_tetad.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_tetad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_tetad.Location = New System.Drawing.Point(143, 61)
        Me.cel_txt_tetad.MaxLength = 0
        Me.cel_txt_tetad.Name = "cel_txt_tetad"
        Me.cel_txt_tetad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_tetad.Size = New System.Drawing.Size(38, 23)
        Me.cel_txt_tetad.TabIndex = 90
        Me.cel_txt_tetad.Tag = "1"
        Me.cel_txt_tetad.Text = "50"
        Me.cel_txt_tetad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.cel_txt_tetam.AcceptsReturn = True
        Me.cel_txt_tetam.BackColor = System.Drawing.SystemColors.Window
        Me.cel_txt_tetam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel_txt_tetam.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cel_txt_tetam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cel_txt_tetam.Location = New System.Drawing.Point(143, 32)
        Me.cel_txt_tetam.MaxLength = 0
        Me.cel_txt_tetam.Name = "cel_txt_tetam"
        Me.cel_txt_tetam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cel_txt_tetam.Size = New System.Drawing.Size(38, 23)
        Me.cel_txt_tetam.TabIndex = 89
        Me.cel_txt_tetam.Tag = "1"
        Me.cel_txt_tetam.Text = "75"
        Me.cel_txt_tetam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.zlbl_68.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_68.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_68.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_68.Location = New System.Drawing.Point(8, 97)
        Me.zlbl_68.Name = "zlbl_68"
        Me.zlbl_68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_68.Size = New System.Drawing.Size(171, 37)
        Me.zlbl_68.TabIndex = 92
        Me.zlbl_68.Text = "(the incidence at which the curve leaves the cosine law)"
        Me.zlbl_53.AutoSize = True
        Me.zlbl_53.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_53.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_53.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_53.Location = New System.Drawing.Point(8, 65)
        Me.zlbl_53.Name = "zlbl_53"
        Me.zlbl_53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_53.Size = New System.Drawing.Size(134, 16)
        Me.zlbl_53.TabIndex = 92
        Me.zlbl_53.Text = "Divergence inc. (°)"
        Me.zlbl_54.AutoSize = True
        Me.zlbl_54.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_54.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_54.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_54.Location = New System.Drawing.Point(18, 35)
        Me.zlbl_54.Name = "zlbl_54"
        Me.zlbl_54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_54.Size = New System.Drawing.Size(125, 16)
        Me.zlbl_54.TabIndex = 91
        Me.zlbl_54.Text = "Max incidence (°)"
        Me.Onglet_power_therm.BackColor = System.Drawing.Color.Transparent
        Me.Onglet_power_therm.Controls.Add(Me.zlbl_93)
        Me.Onglet_power_therm.Controls.Add(Me.GroupBox1)
        Me.Onglet_power_therm.Controls.Add(Me.zfra_25)
        Me.Onglet_power_therm.Controls.Add(Me.zfra_24)
        Me.Onglet_power_therm.Location = New System.Drawing.Point(4, 32)
        Me.Onglet_power_therm.Name = "Onglet_power_therm"
        Me.Onglet_power_therm.Size = New System.Drawing.Size(1029, 495)
        Me.Onglet_power_therm.TabIndex = 5
        Me.Onglet_power_therm.Text = "Thermical data"
        Me.Onglet_power_therm.UseVisualStyleBackColor = True
        Me.zlbl_93.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_93.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_93.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_93.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_93.Location = New System.Drawing.Point(352, 430)
        Me.zlbl_93.Name = "zlbl_93"
        Me.zlbl_93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_93.Size = New System.Drawing.Size(644, 52)
        Me.zlbl_93.TabIndex = 87
        Me.zlbl_93.Text = "A simplified thermal simulation is made to obtain the temperatures of the solar p" & _
    "anels. Each panel is assumed to be alone (no radiative or conductive transferts " & _
    "between parts of the satellite)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.zlbl_93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GroupBox1.Controls.Add(Me.thr_txtBodyAlf_mz)
        Me.GroupBox1.Controls.Add(Me.thr_txtBodyEps_mz)
        Me.GroupBox1.Controls.Add(Me.thr_txtBodyAlf_pz)
        Me.GroupBox1.Controls.Add(Me.thr_txtBodyEps_pz)
        Me.GroupBox1.Controls.Add(Me.thr_txtBodyAlf_my)
        Me.GroupBox1.Controls.Add(Me.thr_txtBodyEps_my)
        Me.GroupBox1.Controls.Add(Me.thr_txtBodyAlf_py)
        Me.GroupBox1.Controls.Add(Me.thr_txtBodyEps_py)
        Me.GroupBox1.Controls.Add(Me.thr_txtBodyAlf_mx)
        Me.GroupBox1.Controls.Add(Me.thr_txtBodyEps_mx)
        Me.GroupBox1.Controls.Add(Me.thr_txtBodyAlf_px)
        Me.GroupBox1.Controls.Add(Me.thr_txtBodyEps_px)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.thr_txtInitBodyTemp)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.thr_txtBodyCspec)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Location = New System.Drawing.Point(733, 31)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(263, 381)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Central body"
        Me.thr_txtBodyAlf_mz.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBodyAlf_mz.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBodyAlf_mz.Location = New System.Drawing.Point(154, 239)
        Me.thr_txtBodyAlf_mz.Name = "thr_txtBodyAlf_mz"
        Me.thr_txtBodyAlf_mz.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBodyAlf_mz.TabIndex = 65
        Me.thr_txtBodyAlf_mz.Text = "0"
        Me.thr_txtBodyAlf_mz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBodyEps_mz.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBodyEps_mz.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBodyEps_mz.Location = New System.Drawing.Point(75, 239)
        Me.thr_txtBodyEps_mz.Name = "thr_txtBodyEps_mz"
        Me.thr_txtBodyEps_mz.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBodyEps_mz.TabIndex = 66
        Me.thr_txtBodyEps_mz.Text = "0"
        Me.thr_txtBodyEps_mz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBodyAlf_pz.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBodyAlf_pz.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBodyAlf_pz.Location = New System.Drawing.Point(154, 209)
        Me.thr_txtBodyAlf_pz.Name = "thr_txtBodyAlf_pz"
        Me.thr_txtBodyAlf_pz.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBodyAlf_pz.TabIndex = 70
        Me.thr_txtBodyAlf_pz.Text = "0"
        Me.thr_txtBodyAlf_pz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBodyEps_pz.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBodyEps_pz.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBodyEps_pz.Location = New System.Drawing.Point(75, 209)
        Me.thr_txtBodyEps_pz.Name = "thr_txtBodyEps_pz"
        Me.thr_txtBodyEps_pz.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBodyEps_pz.TabIndex = 71
        Me.thr_txtBodyEps_pz.Text = "0"
        Me.thr_txtBodyEps_pz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBodyAlf_my.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBodyAlf_my.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBodyAlf_my.Location = New System.Drawing.Point(154, 179)
        Me.thr_txtBodyAlf_my.Name = "thr_txtBodyAlf_my"
        Me.thr_txtBodyAlf_my.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBodyAlf_my.TabIndex = 69
        Me.thr_txtBodyAlf_my.Text = "0"
        Me.thr_txtBodyAlf_my.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBodyEps_my.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBodyEps_my.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBodyEps_my.Location = New System.Drawing.Point(75, 179)
        Me.thr_txtBodyEps_my.Name = "thr_txtBodyEps_my"
        Me.thr_txtBodyEps_my.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBodyEps_my.TabIndex = 67
        Me.thr_txtBodyEps_my.Text = "0"
        Me.thr_txtBodyEps_my.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBodyAlf_py.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBodyAlf_py.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBodyAlf_py.Location = New System.Drawing.Point(154, 149)
        Me.thr_txtBodyAlf_py.Name = "thr_txtBodyAlf_py"
        Me.thr_txtBodyAlf_py.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBodyAlf_py.TabIndex = 68
        Me.thr_txtBodyAlf_py.Text = "0"
        Me.thr_txtBodyAlf_py.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBodyEps_py.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBodyEps_py.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBodyEps_py.Location = New System.Drawing.Point(75, 149)
        Me.thr_txtBodyEps_py.Name = "thr_txtBodyEps_py"
        Me.thr_txtBodyEps_py.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBodyEps_py.TabIndex = 62
        Me.thr_txtBodyEps_py.Text = "0"
        Me.thr_txtBodyEps_py.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBodyAlf_mx.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBodyAlf_mx.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBodyAlf_mx.Location = New System.Drawing.Point(154, 119)
        Me.thr_txtBodyAlf_mx.Name = "thr_txtBodyAlf_mx"
        Me.thr_txtBodyAlf_mx.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBodyAlf_mx.TabIndex = 61
        Me.thr_txtBodyAlf_mx.Text = "0"
        Me.thr_txtBodyAlf_mx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBodyEps_mx.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBodyEps_mx.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBodyEps_mx.Location = New System.Drawing.Point(75, 119)
        Me.thr_txtBodyEps_mx.Name = "thr_txtBodyEps_mx"
        Me.thr_txtBodyEps_mx.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBodyEps_mx.TabIndex = 60
        Me.thr_txtBodyEps_mx.Text = "0"
        Me.thr_txtBodyEps_mx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBodyAlf_px.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBodyAlf_px.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBodyAlf_px.Location = New System.Drawing.Point(154, 89)
        Me.thr_txtBodyAlf_px.Name = "thr_txtBodyAlf_px"
        Me.thr_txtBodyAlf_px.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBodyAlf_px.TabIndex = 63
        Me.thr_txtBodyAlf_px.Text = "0"
        Me.thr_txtBodyAlf_px.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBodyEps_px.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBodyEps_px.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBodyEps_px.Location = New System.Drawing.Point(75, 89)
        Me.thr_txtBodyEps_px.Name = "thr_txtBodyEps_px"
        Me.thr_txtBodyEps_px.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBodyEps_px.TabIndex = 64
        Me.thr_txtBodyEps_px.Text = "0"
        Me.thr_txtBodyEps_px.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label8.Font = New System.Drawing.Font("Symbol", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(151, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 27)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "a"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label11.Font = New System.Drawing.Font("Symbol", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(70, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 26)
        Me.Label11.TabIndex = 58
        Me.Label11.Text = "e"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.thr_txtInitBodyTemp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtInitBodyTemp.ForeColor = System.Drawing.Color.Black
        Me.thr_txtInitBodyTemp.Location = New System.Drawing.Point(154, 336)
        Me.thr_txtInitBodyTemp.Name = "thr_txtInitBodyTemp"
        Me.thr_txtInitBodyTemp.Size = New System.Drawing.Size(59, 23)
        Me.thr_txtInitBodyTemp.TabIndex = 56
        Me.thr_txtInitBodyTemp.Text = "0"
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(216, 337)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 28)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "°C"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(19, 343)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 16)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Initial temperature"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.thr_txtBodyCspec.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBodyCspec.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBodyCspec.Location = New System.Drawing.Point(154, 295)
        Me.thr_txtBodyCspec.Name = "thr_txtBodyCspec"
        Me.thr_txtBodyCspec.Size = New System.Drawing.Size(80, 23)
        Me.thr_txtBodyCspec.TabIndex = 23
        Me.thr_txtBodyCspec.Text = "100"
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(26, 242)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "- Z"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(29, 212)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "+Z"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(31, 183)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 16)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "-Y"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(24, 153)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 16)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "+ Y"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(26, 123)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 16)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "- X"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(6, 291)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(143, 31)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Body heat capacity" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Joules/°K)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(24, 92)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 16)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "+ X"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(6, 66)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 23)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Face"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.zfra_25.Controls.Add(Me.thr_txtTBat)
        Me.zfra_25.Controls.Add(Me.zlbl_35)
        Me.zfra_25.Controls.Add(Me.zlbl_34)
        Me.zfra_25.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_25.ForeColor = System.Drawing.Color.Maroon
        Me.zfra_25.Location = New System.Drawing.Point(55, 418)
        Me.zfra_25.Name = "zfra_25"
        Me.zfra_25.Size = New System.Drawing.Size(249, 64)
        Me.zfra_25.TabIndex = 3
        Me.zfra_25.TabStop = False
        Me.zfra_25.Text = "Battery"
        Me.thr_txtTBat.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtTBat.ForeColor = System.Drawing.Color.Black
        Me.thr_txtTBat.Location = New System.Drawing.Point(126, 26)
        Me.thr_txtTBat.Name = "thr_txtTBat"
        Me.thr_txtTBat.Size = New System.Drawing.Size(66, 23)
        Me.thr_txtTBat.TabIndex = 23
        Me.thr_txtTBat.Text = "0"
        Me.zlbl_35.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_35.ForeColor = System.Drawing.Color.Black
        Me.zlbl_35.Location = New System.Drawing.Point(198, 26)
        Me.zlbl_35.Name = "zlbl_35"
        Me.zlbl_35.Size = New System.Drawing.Size(29, 22)
        Me.zlbl_35.TabIndex = 22
        Me.zlbl_35.Text = "°C"
        Me.zlbl_35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.zlbl_34.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_34.ForeColor = System.Drawing.Color.Black
        Me.zlbl_34.Location = New System.Drawing.Point(15, 26)
        Me.zlbl_34.Name = "zlbl_34"
        Me.zlbl_34.Size = New System.Drawing.Size(106, 22)
        Me.zlbl_34.TabIndex = 22
        Me.zlbl_34.Text = "Temperature"
        Me.zlbl_34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.zfra_24.Controls.Add(Me.thr_txtCond_8)
        Me.zfra_24.Controls.Add(Me.thr_txtBackAlf_8)
        Me.zfra_24.Controls.Add(Me.thr_txtInitTemp)
        Me.zfra_24.Controls.Add(Me.thr_txtCellAlf_8)
        Me.zfra_24.Controls.Add(Me.thr_txtBackEps_8)
        Me.zfra_24.Controls.Add(Me.thr_txtCellEps_8)
        Me.zfra_24.Controls.Add(Me.thr_txtCspec_8)
        Me.zfra_24.Controls.Add(Me.thr_txtCond_7)
        Me.zfra_24.Controls.Add(Me.thr_txtBackAlf_7)
        Me.zfra_24.Controls.Add(Me.thr_txtCellAlf_7)
        Me.zfra_24.Controls.Add(Me.thr_txtBackEps_7)
        Me.zfra_24.Controls.Add(Me.thr_txtCellEps_7)
        Me.zfra_24.Controls.Add(Me.thr_txtCspec_7)
        Me.zfra_24.Controls.Add(Me.thr_txtCond_6)
        Me.zfra_24.Controls.Add(Me.thr_txtBackAlf_6)
        Me.zfra_24.Controls.Add(Me.thr_txtCellAlf_6)
        Me.zfra_24.Controls.Add(Me.thr_txtBackEps_6)
        Me.zfra_24.Controls.Add(Me.thr_txtCellEps_6)
        Me.zfra_24.Controls.Add(Me.thr_txtCspec_6)
        Me.zfra_24.Controls.Add(Me.thr_txtCond_5)
        Me.zfra_24.Controls.Add(Me.thr_txtBackAlf_5)
        Me.zfra_24.Controls.Add(Me.thr_txtCellAlf_5)
        Me.zfra_24.Controls.Add(Me.thr_txtBackEps_5)
        Me.zfra_24.Controls.Add(Me.thr_txtCellEps_5)
        Me.zfra_24.Controls.Add(Me.thr_txtCspec_5)
        Me.zfra_24.Controls.Add(Me.thr_txtCond_4)
        Me.zfra_24.Controls.Add(Me.thr_txtBackAlf_4)
        Me.zfra_24.Controls.Add(Me.thr_txtCellAlf_4)
        Me.zfra_24.Controls.Add(Me.thr_txtBackEps_4)
        Me.zfra_24.Controls.Add(Me.thr_txtCellEps_3)
        Me.zfra_24.Controls.Add(Me.thr_txtCspec_4)
        Me.zfra_24.Controls.Add(Me.thr_txtCond_3)
        Me.zfra_24.Controls.Add(Me.thr_txtBackAlf_3)
        Me.zfra_24.Controls.Add(Me.thr_txtCellAlf_3)
        Me.zfra_24.Controls.Add(Me.thr_txtBackEps_3)
        Me.zfra_24.Controls.Add(Me.thr_txtCellEps_2)
        Me.zfra_24.Controls.Add(Me.thr_txtCspec_3)
        Me.zfra_24.Controls.Add(Me.thr_txtCond_2)
        Me.zfra_24.Controls.Add(Me.thr_txtBackAlf_2)
        Me.zfra_24.Controls.Add(Me.thr_txtCellAlf_2)
        Me.zfra_24.Controls.Add(Me.thr_txtBackEps_2)
        Me.zfra_24.Controls.Add(Me.thr_txtCellEps_1)
        Me.zfra_24.Controls.Add(Me.thr_txtCond_1)
        Me.zfra_24.Controls.Add(Me.thr_txtBackAlf_1)
        Me.zfra_24.Controls.Add(Me.thr_txtBackEps_1)
        Me.zfra_24.Controls.Add(Me.thr_txtCellAlf_1)
        Me.zfra_24.Controls.Add(Me.thr_txtCellEps_4)
        Me.zfra_24.Controls.Add(Me.thr_txtCspec_2)
        Me.zfra_24.Controls.Add(Me.thr_txtCspec_1)
        Me.zfra_24.Controls.Add(Me.thr_lblPanName_8)
        Me.zfra_24.Controls.Add(Me.thr_lblPanName_7)
        Me.zfra_24.Controls.Add(Me.thr_lblPanName_6)
        Me.zfra_24.Controls.Add(Me.thr_lblPanName_5)
        Me.zfra_24.Controls.Add(Me.thr_lblPanName_4)
        Me.zfra_24.Controls.Add(Me.Label18)
        Me.zfra_24.Controls.Add(Me.zlbl_91)
        Me.zfra_24.Controls.Add(Me.thr_lblPanName_3)
        Me.zfra_24.Controls.Add(Me.zlbl_89)
        Me.zfra_24.Controls.Add(Me.thr_lblPanName_2)
        Me.zfra_24.Controls.Add(Me.Label17)
        Me.zfra_24.Controls.Add(Me.Label6)
        Me.zfra_24.Controls.Add(Me.Label13)
        Me.zfra_24.Controls.Add(Me.Label9)
        Me.zfra_24.Controls.Add(Me.Label3)
        Me.zfra_24.Controls.Add(Me.Label14)
        Me.zfra_24.Controls.Add(Me.zlbl_73)
        Me.zfra_24.Controls.Add(Me.zlbl_72)
        Me.zfra_24.Controls.Add(Me.zlbl_33)
        Me.zfra_24.Controls.Add(Me.thr_lblPanName_1)
        Me.zfra_24.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_24.ForeColor = System.Drawing.Color.Maroon
        Me.zfra_24.Location = New System.Drawing.Point(30, 31)
        Me.zfra_24.Name = "zfra_24"
        Me.zfra_24.Size = New System.Drawing.Size(675, 381)
        Me.zfra_24.TabIndex = 2
        Me.zfra_24.TabStop = False
        Me.zfra_24.Text = "Solar panels"
        Me.thr_txtCond_8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCond_8.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCond_8.Location = New System.Drawing.Point(573, 299)
        Me.thr_txtCond_8.Name = "thr_txtCond_8"
        Me.thr_txtCond_8.Size = New System.Drawing.Size(70, 23)
        Me.thr_txtCond_8.TabIndex = 24
        Me.thr_txtCond_8.Text = "0"
        Me.thr_txtCond_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBackAlf_8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackAlf_8.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackAlf_8.Location = New System.Drawing.Point(488, 299)
        Me.thr_txtBackAlf_8.Name = "thr_txtBackAlf_8"
        Me.thr_txtBackAlf_8.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackAlf_8.TabIndex = 24
        Me.thr_txtBackAlf_8.Text = "0"
        Me.thr_txtBackAlf_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtInitTemp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtInitTemp.ForeColor = System.Drawing.Color.Black
        Me.thr_txtInitTemp.Location = New System.Drawing.Point(389, 338)
        Me.thr_txtInitTemp.Name = "thr_txtInitTemp"
        Me.thr_txtInitTemp.Size = New System.Drawing.Size(59, 23)
        Me.thr_txtInitTemp.TabIndex = 38
        Me.thr_txtInitTemp.Text = "0"
        Me.thr_txtCellAlf_8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellAlf_8.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellAlf_8.Location = New System.Drawing.Point(333, 300)
        Me.thr_txtCellAlf_8.Name = "thr_txtCellAlf_8"
        Me.thr_txtCellAlf_8.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellAlf_8.TabIndex = 38
        Me.thr_txtCellAlf_8.Text = "0"
        Me.thr_txtCellAlf_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBackEps_8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackEps_8.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackEps_8.Location = New System.Drawing.Point(422, 299)
        Me.thr_txtBackEps_8.Name = "thr_txtBackEps_8"
        Me.thr_txtBackEps_8.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackEps_8.TabIndex = 37
        Me.thr_txtBackEps_8.Text = "0"
        Me.thr_txtBackEps_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtCellEps_8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellEps_8.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellEps_8.Location = New System.Drawing.Point(267, 300)
        Me.thr_txtCellEps_8.Name = "thr_txtCellEps_8"
        Me.thr_txtCellEps_8.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellEps_8.TabIndex = 36
        Me.thr_txtCellEps_8.Text = "0"
        Me.thr_txtCellEps_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtCspec_8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCspec_8.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCspec_8.Location = New System.Drawing.Point(162, 300)
        Me.thr_txtCspec_8.Name = "thr_txtCspec_8"
        Me.thr_txtCspec_8.Size = New System.Drawing.Size(80, 23)
        Me.thr_txtCspec_8.TabIndex = 41
        Me.thr_txtCspec_8.Text = "0"
        Me.thr_txtCspec_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtCond_7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCond_7.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCond_7.Location = New System.Drawing.Point(573, 269)
        Me.thr_txtCond_7.Name = "thr_txtCond_7"
        Me.thr_txtCond_7.Size = New System.Drawing.Size(70, 23)
        Me.thr_txtCond_7.TabIndex = 40
        Me.thr_txtCond_7.Text = "0"
        Me.thr_txtCond_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBackAlf_7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackAlf_7.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackAlf_7.Location = New System.Drawing.Point(488, 269)
        Me.thr_txtBackAlf_7.Name = "thr_txtBackAlf_7"
        Me.thr_txtBackAlf_7.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackAlf_7.TabIndex = 40
        Me.thr_txtBackAlf_7.Text = "0"
        Me.thr_txtBackAlf_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtCellAlf_7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellAlf_7.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellAlf_7.Location = New System.Drawing.Point(333, 270)
        Me.thr_txtCellAlf_7.Name = "thr_txtCellAlf_7"
        Me.thr_txtCellAlf_7.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellAlf_7.TabIndex = 39
        Me.thr_txtCellAlf_7.Text = "0"
        Me.thr_txtCellAlf_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBackEps_7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackEps_7.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackEps_7.Location = New System.Drawing.Point(422, 269)
        Me.thr_txtBackEps_7.Name = "thr_txtBackEps_7"
        Me.thr_txtBackEps_7.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackEps_7.TabIndex = 35
        Me.thr_txtBackEps_7.Text = "0"
        Me.thr_txtBackEps_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtCellEps_7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellEps_7.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellEps_7.Location = New System.Drawing.Point(267, 270)
        Me.thr_txtCellEps_7.Name = "thr_txtCellEps_7"
        Me.thr_txtCellEps_7.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellEps_7.TabIndex = 31
        Me.thr_txtCellEps_7.Text = "0"
        Me.thr_txtCellEps_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtCspec_7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCspec_7.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCspec_7.Location = New System.Drawing.Point(162, 270)
        Me.thr_txtCspec_7.Name = "thr_txtCspec_7"
        Me.thr_txtCspec_7.Size = New System.Drawing.Size(80, 23)
        Me.thr_txtCspec_7.TabIndex = 30
        Me.thr_txtCspec_7.Text = "0"
        Me.thr_txtCspec_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtCond_6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCond_6.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCond_6.Location = New System.Drawing.Point(573, 239)
        Me.thr_txtCond_6.Name = "thr_txtCond_6"
        Me.thr_txtCond_6.Size = New System.Drawing.Size(70, 23)
        Me.thr_txtCond_6.TabIndex = 29
        Me.thr_txtCond_6.Text = "0"
        Me.thr_txtCond_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.thr_txtBackAlf_6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackAlf_6.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackAlf_6.Location = New System.Drawing.Point(488, 239)
    End Sub

End Class
