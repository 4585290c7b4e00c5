Partial Class frmAttConf
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form. 
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttConf))
        Me.gest_cmdRemove.Size = New System.Drawing.Size(114, 37)
        Me.gest_cmdRemove.TabIndex = 24
        Me.gest_cmdRemove.Text = "Remove"
        Me.gest_cmdRemove.UseVisualStyleBackColor = False
        '
        'gest_cmdModify
        '
        Me.gest_cmdModify.BackColor = System.Drawing.SystemColors.Control
        Me.gest_cmdModify.Cursor = System.Windows.Forms.Cursors.Default
        Me.gest_cmdModify.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gest_cmdModify.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gest_cmdModify.Location = New System.Drawing.Point(355, 404)
        Me.gest_cmdModify.Name = "gest_cmdModify"
        Me.gest_cmdModify.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gest_cmdModify.Size = New System.Drawing.Size(114, 37)
        Me.gest_cmdModify.TabIndex = 23
        Me.gest_cmdModify.Text = "Modify"
        Me.gest_cmdModify.UseVisualStyleBackColor = False
        '
        'gest_lstEvents
        '
        Me.gest_lstEvents.BackColor = System.Drawing.SystemColors.Window
        Me.gest_lstEvents.Cursor = System.Windows.Forms.Cursors.Default
        Me.gest_lstEvents.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gest_lstEvents.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gest_lstEvents.ItemHeight = 16
        Me.gest_lstEvents.Location = New System.Drawing.Point(22, 29)
        Me.gest_lstEvents.Name = "gest_lstEvents"
        Me.gest_lstEvents.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gest_lstEvents.Size = New System.Drawing.Size(163, 356)
        Me.gest_lstEvents.TabIndex = 22
        '
        'zfra_9
        '
        Me.zfra_9.BackColor = System.Drawing.Color.LightGray
        Me.zfra_9.Controls.Add(Me.mass_lblSatMass)
        Me.zfra_9.Controls.Add(Me.zlbl30)
        Me.zfra_9.Controls.Add(Me.zlbl28)
        Me.zfra_9.Controls.Add(Me.zfra_15)
        Me.zfra_9.Controls.Add(Me.zfra_16)
        Me.zfra_9.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_9.ForeColor = System.Drawing.Color.Maroon
        Me.zfra_9.Location = New System.Drawing.Point(678, 427)
        Me.zfra_9.Name = "zfra_9"
        Me.zfra_9.Size = New System.Drawing.Size(350, 152)
        Me.zfra_9.TabIndex = 38
        Me.zfra_9.TabStop = False
        Me.zfra_9.Text = "Synthesis"
        '
        'mass_lblSatMass
        '
        Me.mass_lblSatMass.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lblSatMass.ForeColor = System.Drawing.Color.Black
        Me.mass_lblSatMass.Location = New System.Drawing.Point(153, 27)
        Me.mass_lblSatMass.Name = "mass_lblSatMass"
        Me.mass_lblSatMass.Size = New System.Drawing.Size(43, 17)
        Me.mass_lblSatMass.TabIndex = 41
        Me.mass_lblSatMass.Text = "0"
        '
        'zlbl30
        '
        Me.zlbl30.AutoSize = True
        Me.zlbl30.BackColor = System.Drawing.Color.Transparent
        Me.zlbl30.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl30.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl30.Location = New System.Drawing.Point(197, 25)
        Me.zlbl30.Name = "zlbl30"
        Me.zlbl30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl30.Size = New System.Drawing.Size(23, 16)
        Me.zlbl30.TabIndex = 40
        Me.zlbl30.Text = "kg"
        Me.zlbl30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zlbl28
        '
        Me.zlbl28.AutoSize = True
        Me.zlbl28.BackColor = System.Drawing.Color.Transparent
        Me.zlbl28.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl28.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl28.Location = New System.Drawing.Point(110, 25)
        Me.zlbl28.Name = "zlbl28"
        Me.zlbl28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl28.Size = New System.Drawing.Size(41, 16)
        Me.zlbl28.TabIndex = 40
        Me.zlbl28.Text = "Mass"
        Me.zlbl28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zfra_15
        '
        Me.zfra_15.Controls.Add(Me.mass_lblSatGz)
        Me.zfra_15.Controls.Add(Me.mass_lblSatGy)
        Me.zfra_15.Controls.Add(Me.mass_lblSatGx)
        Me.zfra_15.Controls.Add(Me.zlbl37)
        Me.zfra_15.Controls.Add(Me.zlbl38)
        Me.zfra_15.Controls.Add(Me.zlbl40)
        Me.zfra_15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_15.ForeColor = System.Drawing.Color.Black
        Me.zfra_15.Location = New System.Drawing.Point(16, 49)
        Me.zfra_15.Name = "zfra_15"
        Me.zfra_15.Size = New System.Drawing.Size(105, 91)
        Me.zfra_15.TabIndex = 36
        Me.zfra_15.TabStop = False
        Me.zfra_15.Text = "C.G (m)"
        '
        'mass_lblSatGz
        '
        Me.mass_lblSatGz.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lblSatGz.Location = New System.Drawing.Point(45, 65)
        Me.mass_lblSatGz.Name = "mass_lblSatGz"
        Me.mass_lblSatGz.Size = New System.Drawing.Size(43, 16)
        Me.mass_lblSatGz.TabIndex = 39
        Me.mass_lblSatGz.Text = "0"
        Me.mass_lblSatGz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mass_lblSatGy
        '
        Me.mass_lblSatGy.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lblSatGy.Location = New System.Drawing.Point(45, 45)
        Me.mass_lblSatGy.Name = "mass_lblSatGy"
        Me.mass_lblSatGy.Size = New System.Drawing.Size(43, 16)
        Me.mass_lblSatGy.TabIndex = 39
        Me.mass_lblSatGy.Text = "0"
        Me.mass_lblSatGy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mass_lblSatGx
        '
        Me.mass_lblSatGx.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lblSatGx.Location = New System.Drawing.Point(45, 25)
        Me.mass_lblSatGx.Name = "mass_lblSatGx"
        Me.mass_lblSatGx.Size = New System.Drawing.Size(43, 16)
        Me.mass_lblSatGx.TabIndex = 39
        Me.mass_lblSatGx.Text = "0"
        Me.mass_lblSatGx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zlbl37
        '
        Me.zlbl37.BackColor = System.Drawing.Color.Transparent
        Me.zlbl37.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl37.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl37.Location = New System.Drawing.Point(15, 25)
        Me.zlbl37.Name = "zlbl37"
        Me.zlbl37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl37.Size = New System.Drawing.Size(24, 16)
        Me.zlbl37.TabIndex = 27
        Me.zlbl37.Text = "Gx"
        Me.zlbl37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zlbl38
        '
        Me.zlbl38.BackColor = System.Drawing.Color.Transparent
        Me.zlbl38.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl38.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl38.Location = New System.Drawing.Point(15, 45)
        Me.zlbl38.Name = "zlbl38"
        Me.zlbl38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl38.Size = New System.Drawing.Size(25, 16)
        Me.zlbl38.TabIndex = 29
        Me.zlbl38.Text = "Gy"
        Me.zlbl38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zlbl40
        '
        Me.zlbl40.BackColor = System.Drawing.Color.Transparent
        Me.zlbl40.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl40.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl40.Location = New System.Drawing.Point(15, 65)
        Me.zlbl40.Name = "zlbl40"
        Me.zlbl40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl40.Size = New System.Drawing.Size(24, 16)
        Me.zlbl40.TabIndex = 28
        Me.zlbl40.Text = "Gz"
        Me.zlbl40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zfra_16
        '
        Me.zfra_16.Controls.Add(Me.mass_lblSatIxz)
        Me.zfra_16.Controls.Add(Me.mass_lblSatIxy)
        Me.zfra_16.Controls.Add(Me.mass_lblSatIyz)
        Me.zfra_16.Controls.Add(Me.mass_lblSatIxx)
        Me.zfra_16.Controls.Add(Me.mass_lblSatIyy)
        Me.zfra_16.Controls.Add(Me.mass_lblSatIzz)
        Me.zfra_16.Controls.Add(Me.zlbl25)
        Me.zfra_16.Controls.Add(Me.zlbl26)
        Me.zfra_16.Controls.Add(Me.zlbl29)
        Me.zfra_16.Controls.Add(Me.zlbl32)
        Me.zfra_16.Controls.Add(Me.zlbl33)
        Me.zfra_16.Controls.Add(Me.zlbl36)
        Me.zfra_16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zfra_16.ForeColor = System.Drawing.Color.Black
        Me.zfra_16.Location = New System.Drawing.Point(133, 49)
        Me.zfra_16.Name = "zfra_16"
        Me.zfra_16.Size = New System.Drawing.Size(203, 91)
        Me.zfra_16.TabIndex = 37
        Me.zfra_16.TabStop = False
        Me.zfra_16.Text = "Inertias (kg.m²)"
        '
        'mass_lblSatIxz
        '
        Me.mass_lblSatIxz.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lblSatIxz.Location = New System.Drawing.Point(131, 44)
        Me.mass_lblSatIxz.Name = "mass_lblSatIxz"
        Me.mass_lblSatIxz.Size = New System.Drawing.Size(48, 16)
        Me.mass_lblSatIxz.TabIndex = 39
        Me.mass_lblSatIxz.Text = "0"
        Me.mass_lblSatIxz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mass_lblSatIxy
        '
        Me.mass_lblSatIxy.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lblSatIxy.Location = New System.Drawing.Point(131, 25)
        Me.mass_lblSatIxy.Name = "mass_lblSatIxy"
        Me.mass_lblSatIxy.Size = New System.Drawing.Size(48, 16)
        Me.mass_lblSatIxy.TabIndex = 39
        Me.mass_lblSatIxy.Text = "0"
        Me.mass_lblSatIxy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mass_lblSatIyz
        '
        Me.mass_lblSatIyz.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lblSatIyz.Location = New System.Drawing.Point(131, 64)
        Me.mass_lblSatIyz.Name = "mass_lblSatIyz"
        Me.mass_lblSatIyz.Size = New System.Drawing.Size(48, 16)
        Me.mass_lblSatIyz.TabIndex = 39
        Me.mass_lblSatIyz.Text = "0"
        Me.mass_lblSatIyz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mass_lblSatIxx
        '
        Me.mass_lblSatIxx.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lblSatIxx.Location = New System.Drawing.Point(45, 25)
        Me.mass_lblSatIxx.Name = "mass_lblSatIxx"
        Me.mass_lblSatIxx.Size = New System.Drawing.Size(48, 16)
        Me.mass_lblSatIxx.TabIndex = 39
        Me.mass_lblSatIxx.Text = "0"
        Me.mass_lblSatIxx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mass_lblSatIyy
        '
        Me.mass_lblSatIyy.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lblSatIyy.Location = New System.Drawing.Point(45, 45)
        Me.mass_lblSatIyy.Name = "mass_lblSatIyy"
        Me.mass_lblSatIyy.Size = New System.Drawing.Size(48, 16)
        Me.mass_lblSatIyy.TabIndex = 39
        Me.mass_lblSatIyy.Text = "0"
        Me.mass_lblSatIyy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mass_lblSatIzz
        '
        Me.mass_lblSatIzz.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lblSatIzz.Location = New System.Drawing.Point(45, 65)
        Me.mass_lblSatIzz.Name = "mass_lblSatIzz"
        Me.mass_lblSatIzz.Size = New System.Drawing.Size(48, 16)
        Me.mass_lblSatIzz.TabIndex = 39
        Me.mass_lblSatIzz.Text = "0"
        Me.mass_lblSatIzz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zlbl25
        '
        Me.zlbl25.BackColor = System.Drawing.Color.Transparent
        Me.zlbl25.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl25.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl25.Location = New System.Drawing.Point(15, 45)
        Me.zlbl25.Name = "zlbl25"
        Me.zlbl25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl25.Size = New System.Drawing.Size(29, 16)
        Me.zlbl25.TabIndex = 5
        Me.zlbl25.Text = "Iyy"
        Me.zlbl25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zlbl26
        '
        Me.zlbl26.BackColor = System.Drawing.Color.Transparent
        Me.zlbl26.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl26.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl26.Location = New System.Drawing.Point(15, 65)
        Me.zlbl26.Name = "zlbl26"
        Me.zlbl26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl26.Size = New System.Drawing.Size(27, 16)
        Me.zlbl26.TabIndex = 6
        Me.zlbl26.Text = "Izz"
        Me.zlbl26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zlbl29
        '
        Me.zlbl29.BackColor = System.Drawing.Color.Transparent
        Me.zlbl29.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl29.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl29.Location = New System.Drawing.Point(15, 25)
        Me.zlbl29.Name = "zlbl29"
        Me.zlbl29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl29.Size = New System.Drawing.Size(27, 16)
        Me.zlbl29.TabIndex = 6
        Me.zlbl29.Text = "Ixx"
        Me.zlbl29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zlbl32
        '
        Me.zlbl32.BackColor = System.Drawing.Color.Transparent
        Me.zlbl32.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl32.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl32.Location = New System.Drawing.Point(98, 64)
        Me.zlbl32.Name = "zlbl32"
        Me.zlbl32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl32.Size = New System.Drawing.Size(28, 16)
        Me.zlbl32.TabIndex = 27
        Me.zlbl32.Text = "Iyz"
        Me.zlbl32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zlbl33
        '
        Me.zlbl33.BackColor = System.Drawing.Color.Transparent
        Me.zlbl33.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl33.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl33.Location = New System.Drawing.Point(98, 45)
        Me.zlbl33.Name = "zlbl33"
        Me.zlbl33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl33.Size = New System.Drawing.Size(27, 16)
        Me.zlbl33.TabIndex = 28
        Me.zlbl33.Text = "Ixz"
        Me.zlbl33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zlbl36
        '
        Me.zlbl36.BackColor = System.Drawing.Color.Transparent
        Me.zlbl36.Cursor = System.Windows.Forms.Cursors.Default
        Me.zlbl36.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zlbl36.Location = New System.Drawing.Point(98, 25)
        Me.zlbl36.Name = "zlbl36"
        Me.zlbl36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zlbl36.Size = New System.Drawing.Size(28, 16)
        Me.zlbl36.TabIndex = 29
        Me.zlbl36.Text = "Ixy"
        Me.zlbl36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mass_pictSatellite
        '
        Me.mass_pictSatellite.BackColor = System.Drawing.SystemColors.Control
        Me.mass_pictSatellite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mass_pictSatellite.Cursor = System.Windows.Forms.Cursors.Default
        Me.mass_pictSatellite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mass_pictSatellite.Location = New System.Drawing.Point(678, 55)
        Me.mass_pictSatellite.Name = "mass_pictSatellite"
        Me.mass_pictSatellite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mass_pictSatellite.Size = New System.Drawing.Size(350, 350)
        Me.mass_pictSatellite.TabIndex = 10
        Me.mass_pictSatellite.TabStop = False
        '
        'cmd_quit
        '
        Me.cmd_quit.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_quit.Location = New System.Drawing.Point(550, 585)
        Me.cmd_quit.Name = "cmd_quit"
        Me.cmd_quit.Size = New System.Drawing.Size(108, 36)
        Me.cmd_quit.TabIndex = 3
        Me.cmd_quit.Text = "Close"
        Me.cmd_quit.UseVisualStyleBackColor = True
        '
        'tmrAnimate
        '
        Me.tmrAnimate.Enabled = True
        '
        'tmrTransition
        '
        Me.tmrTransition.Interval = 10
        '
        'mass_lblmsg
        '
        Me.mass_lblmsg.AutoSize = True
        Me.mass_lblmsg.BackColor = System.Drawing.Color.Red
        Me.mass_lblmsg.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mass_lblmsg.Location = New System.Drawing.Point(26, 596)
        Me.mass_lblmsg.Name = "mass_lblmsg"
        Me.mass_lblmsg.Size = New System.Drawing.Size(0, 16)
        Me.mass_lblmsg.TabIndex = 39
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(682, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(343, 14)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Mouse Control: Rotation (Left Click) / Zoom (Right Click)"
        '
        'dlgScenarioOpen
        '
        Me.dlgScenarioOpen.FileName = "OpenFileDialog1"
        Me.dlgScenarioOpen.Filter = "(*.scn)|*.scn"
        '
        'dlgScenarioSave
        '
        Me.dlgScenarioSave.Filter = "(*.scn)|*.scn"
        '
        'frmAttConf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1049, 632)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.mass_lblmsg)
        Me.Controls.Add(Me.zfra_9)
        Me.Controls.Add(Me.cmd_quit)
        Me.Controls.Add(Me.tabPower)
        Me.Controls.Add(Me.mass_pictSatellite)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmAttConf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Attitude Control Data"
        Me.tabPower.ResumeLayout(False)
        Me.Onglet_att_geom.ResumeLayout(False)
        Me.zfra_8.ResumeLayout(False)
        Me.zfra_8.PerformLayout()
        Me.zfra_4.ResumeLayout(False)
        Me.zfra_4.PerformLayout()
        CType(Me.zpict_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zfra_3.ResumeLayout(False)
        Me.zfra_3.PerformLayout()
        Me.zfra_7.ResumeLayout(False)
        Me.zfra_7.PerformLayout()
        Me.zfra_6.ResumeLayout(False)
        Me.zfra_6.PerformLayout()
        Me.zfra_5.ResumeLayout(False)
        Me.zfra_5.PerformLayout()
        Me.Onglet_att_prop.ResumeLayout(False)
        Me.zfra_14.ResumeLayout(False)
        Me.zfra_14.PerformLayout()
        Me.zfra_11.ResumeLayout(False)
        Me.zfra_12.ResumeLayout(False)
        Me.zfra_12.PerformLayout()
        Me.zfra_13.ResumeLayout(False)
        Me.zfra_13.PerformLayout()
        Me.zfra_1.ResumeLayout(False)
        Me.zfra_10.ResumeLayout(False)
        Me.zfra_10.PerformLayout()
        Me.zfra_2.ResumeLayout(False)
        Me.zfra_2.PerformLayout()
        Me.Onglet_att_act.ResumeLayout(False)
        Me.Onglet_att_act.PerformLayout()
        Me.zfra_24.ResumeLayout(False)
        Me.zfra_24.PerformLayout()
        Me.zfra_23.ResumeLayout(False)
        Me.zfra_23.PerformLayout()
        Me.zfra_232.ResumeLayout(False)
        Me.zfra_232.PerformLayout()
        Me.zfra_231.ResumeLayout(False)
        Me.zfra_231.PerformLayout()
        Me.zfra_22.ResumeLayout(False)
        Me.zfra_22.PerformLayout()
        Me.zfra_21.ResumeLayout(False)
        Me.zfra_21.PerformLayout()
        Me.Onglet_att_manag.ResumeLayout(False)
        Me.zfra_25.ResumeLayout(False)
        Me.zfra_25.PerformLayout()
        Me.zfra_9.ResumeLayout(False)
        Me.zfra_9.PerformLayout()
        Me.zfra_15.ResumeLayout(False)
        Me.zfra_16.ResumeLayout(False)
        CType(Me.mass_pictSatellite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
