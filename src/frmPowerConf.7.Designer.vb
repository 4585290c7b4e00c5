Partial Class frmPowerConf
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPowerConf))
        '
        'zlbl_45
        '
        Me.zlbl_45.Location = New System.Drawing.Point(38, 138)
        Me.zlbl_45.Name = "zlbl_45"
        Me.zlbl_45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_45.Size = New System.Drawing.Size(134, 16)
        Me.zlbl_45.TabIndex = 69
        Me.zlbl_45.Text = "Batteries / Payload"
        '
        'zlbl_28
        '
        Me.zlbl_28.AutoSize = True
        Me.zlbl_28.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_28.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_28.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_28.Location = New System.Drawing.Point(136, 27)
        Me.zlbl_28.Name = "zlbl_28"
        Me.zlbl_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_28.Size = New System.Drawing.Size(58, 16)
        Me.zlbl_28.TabIndex = 68
        Me.zlbl_28.Text = "Voltage"
        Me.zlbl_28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'zfra_6
        '
        Me.zfra_6.BackColor = System.Drawing.SystemColors.Control
        Me.zfra_6.Controls.Add(Me.zfra_15)
        Me.zfra_6.Controls.Add(Me.zfra_17)
        Me.zfra_6.Controls.Add(Me.zlbl_40)
        Me.zfra_6.Controls.Add(Me.zlbl_43)
        Me.zfra_6.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_6.ForeColor = System.Drawing.Color.Maroon
        Me.zfra_6.Location = New System.Drawing.Point(61, 103)
        Me.zfra_6.Name = "zfra_6"
        Me.zfra_6.Padding = New System.Windows.Forms.Padding(0)
        Me.zfra_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zfra_6.Size = New System.Drawing.Size(287, 166)
        Me.zfra_6.TabIndex = 72
        Me.zfra_6.TabStop = False
        Me.zfra_6.Text = "Power"
        '
        'zfra_15
        '
        Me.zfra_15.BackColor = System.Drawing.SystemColors.Control
        Me.zfra_15.Controls.Add(Me.gst_txt_pdem_0)
        Me.zfra_15.Controls.Add(Me.gst_txt_diss_0)
        Me.zfra_15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zfra_15.Location = New System.Drawing.Point(125, 33)
        Me.zfra_15.Name = "zfra_15"
        Me.zfra_15.Padding = New System.Windows.Forms.Padding(0)
        Me.zfra_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zfra_15.Size = New System.Drawing.Size(69, 85)
        Me.zfra_15.TabIndex = 76
        Me.zfra_15.TabStop = False
        Me.zfra_15.Text = "Day"
        '
        'gst_txt_pdem_0
        '
        Me.gst_txt_pdem_0.AcceptsReturn = True
        Me.gst_txt_pdem_0.BackColor = System.Drawing.SystemColors.Window
        Me.gst_txt_pdem_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.gst_txt_pdem_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gst_txt_pdem_0.Location = New System.Drawing.Point(12, 24)
        Me.gst_txt_pdem_0.MaxLength = 0
        Me.gst_txt_pdem_0.Name = "gst_txt_pdem_0"
        Me.gst_txt_pdem_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gst_txt_pdem_0.Size = New System.Drawing.Size(45, 23)
        Me.gst_txt_pdem_0.TabIndex = 78
        Me.gst_txt_pdem_0.Tag = "1"
        Me.gst_txt_pdem_0.Text = "50"
        Me.gst_txt_pdem_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gst_txt_diss_0
        '
        Me.gst_txt_diss_0.AcceptsReturn = True
        Me.gst_txt_diss_0.BackColor = System.Drawing.SystemColors.Window
        Me.gst_txt_diss_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.gst_txt_diss_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gst_txt_diss_0.Location = New System.Drawing.Point(12, 52)
        Me.gst_txt_diss_0.MaxLength = 0
        Me.gst_txt_diss_0.Name = "gst_txt_diss_0"
        Me.gst_txt_diss_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gst_txt_diss_0.Size = New System.Drawing.Size(45, 23)
        Me.gst_txt_diss_0.TabIndex = 77
        Me.gst_txt_diss_0.Tag = "1"
        Me.gst_txt_diss_0.Text = "15"
        Me.gst_txt_diss_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'zfra_17
        '
        Me.zfra_17.BackColor = System.Drawing.SystemColors.Control
        Me.zfra_17.Controls.Add(Me.gst_txt_pdem_1)
        Me.zfra_17.Controls.Add(Me.gst_txt_diss_1)
        Me.zfra_17.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zfra_17.Location = New System.Drawing.Point(202, 33)
        Me.zfra_17.Name = "zfra_17"
        Me.zfra_17.Padding = New System.Windows.Forms.Padding(0)
        Me.zfra_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zfra_17.Size = New System.Drawing.Size(69, 85)
        Me.zfra_17.TabIndex = 73
        Me.zfra_17.TabStop = False
        Me.zfra_17.Text = "Eclipse "
        '
        'gst_txt_pdem_1
        '
        Me.gst_txt_pdem_1.AcceptsReturn = True
        Me.gst_txt_pdem_1.BackColor = System.Drawing.SystemColors.Window
        Me.gst_txt_pdem_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.gst_txt_pdem_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gst_txt_pdem_1.Location = New System.Drawing.Point(12, 24)
        Me.gst_txt_pdem_1.MaxLength = 0
        Me.gst_txt_pdem_1.Name = "gst_txt_pdem_1"
        Me.gst_txt_pdem_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gst_txt_pdem_1.Size = New System.Drawing.Size(45, 23)
        Me.gst_txt_pdem_1.TabIndex = 75
        Me.gst_txt_pdem_1.Tag = "1"
        Me.gst_txt_pdem_1.Text = "50"
        Me.gst_txt_pdem_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gst_txt_diss_1
        '
        Me.gst_txt_diss_1.AcceptsReturn = True
        Me.gst_txt_diss_1.BackColor = System.Drawing.SystemColors.Window
        Me.gst_txt_diss_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.gst_txt_diss_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gst_txt_diss_1.Location = New System.Drawing.Point(12, 52)
        Me.gst_txt_diss_1.MaxLength = 0
        Me.gst_txt_diss_1.Name = "gst_txt_diss_1"
        Me.gst_txt_diss_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gst_txt_diss_1.Size = New System.Drawing.Size(45, 23)
        Me.gst_txt_diss_1.TabIndex = 74
        Me.gst_txt_diss_1.Tag = "1"
        Me.gst_txt_diss_1.Text = "15"
        Me.gst_txt_diss_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'zlbl_40
        '
        Me.zlbl_40.AutoSize = True
        Me.zlbl_40.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_40.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_40.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_40.Location = New System.Drawing.Point(12, 60)
        Me.zlbl_40.Name = "zlbl_40"
        Me.zlbl_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_40.Size = New System.Drawing.Size(107, 16)
        Me.zlbl_40.TabIndex = 80
        Me.zlbl_40.Text = "Requested (W)"
        '
        'zlbl_43
        '
        Me.zlbl_43.AutoSize = True
        Me.zlbl_43.BackColor = System.Drawing.Color.Transparent
        Me.zlbl_43.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl_43.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl_43.Location = New System.Drawing.Point(14, 88)
        Me.zlbl_43.Name = "zlbl_43"
        Me.zlbl_43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl_43.Size = New System.Drawing.Size(105, 16)
        Me.zlbl_43.TabIndex = 79
        Me.zlbl_43.Text = "Dissipated (%)"
        '
        'cmd_quit
        '
        Me.cmd_quit.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_quit.Location = New System.Drawing.Point(482, 560)
        Me.cmd_quit.Name = "cmd_quit"
        Me.cmd_quit.Size = New System.Drawing.Size(108, 36)
        Me.cmd_quit.TabIndex = 3
        Me.cmd_quit.Text = "Close"
        Me.cmd_quit.UseVisualStyleBackColor = True
        '
        'pwr_lblmsg
        '
        Me.pwr_lblmsg.AutoSize = True
        Me.pwr_lblmsg.BackColor = System.Drawing.Color.Red
        Me.pwr_lblmsg.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pwr_lblmsg.Location = New System.Drawing.Point(27, 566)
        Me.pwr_lblmsg.Name = "pwr_lblmsg"
        Me.pwr_lblmsg.Size = New System.Drawing.Size(0, 16)
        Me.pwr_lblmsg.TabIndex = 41
        '
        'frmPowerConf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1079, 607)
        Me.Controls.Add(Me.pwr_lblmsg)
        Me.Controls.Add(Me.cmd_quit)
        Me.Controls.Add(Me.tabPower)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPowerConf"
        Me.Text = "Energy Data"
        Me.tabPower.ResumeLayout(False)
        Me.Onglet_power_cells.ResumeLayout(False)
        CType(Me.cel_cosaprox_graph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cel_charac_graph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zfra_14.ResumeLayout(False)
        Me.zfra_19.ResumeLayout(False)
        Me.zfra_19.PerformLayout()
        Me.zfra_8.ResumeLayout(False)
        Me.zfra_8.PerformLayout()
        Me.zfra_21.ResumeLayout(False)
        Me.zfra_21.PerformLayout()
        Me.zfra_23.ResumeLayout(False)
        Me.zfra_23.PerformLayout()
        Me.Onglet_power_therm.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.zfra_25.ResumeLayout(False)
        Me.zfra_25.PerformLayout()
        Me.zfra_24.ResumeLayout(False)
        Me.zfra_24.PerformLayout()
        Me.Onglet_power_bat.ResumeLayout(False)
        Me.bat_onglet_batterie.ResumeLayout(False)
        Me.bat_onglet_batterie_TabPage0.ResumeLayout(False)
        CType(Me.bat_charge_graph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bat_frm_charge.ResumeLayout(False)
        Me.bat_frm_charge.PerformLayout()
        Me.zpict_4.ResumeLayout(False)
        Me.bat_onglet_batterie_TabPage1.ResumeLayout(False)
        CType(Me.bat_decharge_graph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bat_frm_decharge.ResumeLayout(False)
        Me.bat_frm_decharge.PerformLayout()
        Me.zpict_3.ResumeLayout(False)
        Me.bat_onglet_batterie_TabPage2.ResumeLayout(False)
        CType(Me.bat_auto_graph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zfra_2.ResumeLayout(False)
        Me.zfra_2.PerformLayout()
        Me.bat_onglet_batterie_TabPage3.ResumeLayout(False)
        CType(Me.bat_cdispo_graph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zfra_5.ResumeLayout(False)
        Me.zfra_5.PerformLayout()
        Me.zfra_7.ResumeLayout(False)
        Me.zfra_7.PerformLayout()
        Me.zfra_10.ResumeLayout(False)
        Me.zfra_10.PerformLayout()
        Me.zfra_9.ResumeLayout(False)
        Me.zfra_9.PerformLayout()
        Me.Onglet_power_manag.ResumeLayout(False)
        CType(Me.zpict_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zfra_18.ResumeLayout(False)
        Me.zfra_18.PerformLayout()
        Me.zfra_16.ResumeLayout(False)
        Me.zfra_16.PerformLayout()
        Me.zfra_6.ResumeLayout(False)
        Me.zfra_6.PerformLayout()
        Me.zfra_15.ResumeLayout(False)
        Me.zfra_15.PerformLayout()
        Me.zfra_17.ResumeLayout(False)
        Me.zfra_17.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
