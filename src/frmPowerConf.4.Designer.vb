Partial Class frmPowerConf
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        '
        'thr_txtBackAlf_6
        '
        Me.thr_txtBackAlf_6.Name = "thr_txtBackAlf_6"
        Me.thr_txtBackAlf_6.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackAlf_6.TabIndex = 29
        Me.thr_txtBackAlf_6.Text = "0"
        Me.thr_txtBackAlf_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCellAlf_6
        '
        Me.thr_txtCellAlf_6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellAlf_6.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellAlf_6.Location = New System.Drawing.Point(333, 241)
        Me.thr_txtCellAlf_6.Name = "thr_txtCellAlf_6"
        Me.thr_txtCellAlf_6.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellAlf_6.TabIndex = 34
        Me.thr_txtCellAlf_6.Text = "0"
        Me.thr_txtCellAlf_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtBackEps_6
        '
        Me.thr_txtBackEps_6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackEps_6.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackEps_6.Location = New System.Drawing.Point(422, 239)
        Me.thr_txtBackEps_6.Name = "thr_txtBackEps_6"
        Me.thr_txtBackEps_6.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackEps_6.TabIndex = 33
        Me.thr_txtBackEps_6.Text = "0"
        Me.thr_txtBackEps_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCellEps_6
        '
        Me.thr_txtCellEps_6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellEps_6.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellEps_6.Location = New System.Drawing.Point(267, 240)
        Me.thr_txtCellEps_6.Name = "thr_txtCellEps_6"
        Me.thr_txtCellEps_6.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellEps_6.TabIndex = 32
        Me.thr_txtCellEps_6.Text = "0"
        Me.thr_txtCellEps_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCspec_6
        '
        Me.thr_txtCspec_6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCspec_6.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCspec_6.Location = New System.Drawing.Point(162, 240)
        Me.thr_txtCspec_6.Name = "thr_txtCspec_6"
        Me.thr_txtCspec_6.Size = New System.Drawing.Size(80, 23)
        Me.thr_txtCspec_6.TabIndex = 51
        Me.thr_txtCspec_6.Text = "0"
        Me.thr_txtCspec_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCond_5
        '
        Me.thr_txtCond_5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCond_5.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCond_5.Location = New System.Drawing.Point(573, 209)
        Me.thr_txtCond_5.Name = "thr_txtCond_5"
        Me.thr_txtCond_5.Size = New System.Drawing.Size(70, 23)
        Me.thr_txtCond_5.TabIndex = 50
        Me.thr_txtCond_5.Text = "0"
        Me.thr_txtCond_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtBackAlf_5
        '
        Me.thr_txtBackAlf_5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackAlf_5.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackAlf_5.Location = New System.Drawing.Point(488, 209)
        Me.thr_txtBackAlf_5.Name = "thr_txtBackAlf_5"
        Me.thr_txtBackAlf_5.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackAlf_5.TabIndex = 50
        Me.thr_txtBackAlf_5.Text = "0"
        Me.thr_txtBackAlf_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCellAlf_5
        '
        Me.thr_txtCellAlf_5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellAlf_5.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellAlf_5.Location = New System.Drawing.Point(333, 210)
        Me.thr_txtCellAlf_5.Name = "thr_txtCellAlf_5"
        Me.thr_txtCellAlf_5.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellAlf_5.TabIndex = 49
        Me.thr_txtCellAlf_5.Text = "0"
        Me.thr_txtCellAlf_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtBackEps_5
        '
        Me.thr_txtBackEps_5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackEps_5.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackEps_5.Location = New System.Drawing.Point(422, 209)
        Me.thr_txtBackEps_5.Name = "thr_txtBackEps_5"
        Me.thr_txtBackEps_5.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackEps_5.TabIndex = 54
        Me.thr_txtBackEps_5.Text = "0"
        Me.thr_txtBackEps_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCellEps_5
        '
        Me.thr_txtCellEps_5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellEps_5.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellEps_5.Location = New System.Drawing.Point(267, 210)
        Me.thr_txtCellEps_5.Name = "thr_txtCellEps_5"
        Me.thr_txtCellEps_5.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellEps_5.TabIndex = 53
        Me.thr_txtCellEps_5.Text = "0"
        Me.thr_txtCellEps_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCspec_5
        '
        Me.thr_txtCspec_5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCspec_5.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCspec_5.Location = New System.Drawing.Point(162, 210)
        Me.thr_txtCspec_5.Name = "thr_txtCspec_5"
        Me.thr_txtCspec_5.Size = New System.Drawing.Size(80, 23)
        Me.thr_txtCspec_5.TabIndex = 52
        Me.thr_txtCspec_5.Text = "0"
        Me.thr_txtCspec_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCond_4
        '
        Me.thr_txtCond_4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCond_4.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCond_4.Location = New System.Drawing.Point(573, 179)
        Me.thr_txtCond_4.Name = "thr_txtCond_4"
        Me.thr_txtCond_4.Size = New System.Drawing.Size(70, 23)
        Me.thr_txtCond_4.TabIndex = 48
        Me.thr_txtCond_4.Text = "0"
        Me.thr_txtCond_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtBackAlf_4
        '
        Me.thr_txtBackAlf_4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackAlf_4.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackAlf_4.Location = New System.Drawing.Point(488, 179)
        Me.thr_txtBackAlf_4.Name = "thr_txtBackAlf_4"
        Me.thr_txtBackAlf_4.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackAlf_4.TabIndex = 48
        Me.thr_txtBackAlf_4.Text = "0"
        Me.thr_txtBackAlf_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCellAlf_4
        '
        Me.thr_txtCellAlf_4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellAlf_4.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellAlf_4.Location = New System.Drawing.Point(333, 180)
        Me.thr_txtCellAlf_4.Name = "thr_txtCellAlf_4"
        Me.thr_txtCellAlf_4.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellAlf_4.TabIndex = 44
        Me.thr_txtCellAlf_4.Text = "0"
        Me.thr_txtCellAlf_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtBackEps_4
        '
        Me.thr_txtBackEps_4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackEps_4.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackEps_4.Location = New System.Drawing.Point(422, 179)
        Me.thr_txtBackEps_4.Name = "thr_txtBackEps_4"
        Me.thr_txtBackEps_4.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackEps_4.TabIndex = 43
        Me.thr_txtBackEps_4.Text = "0"
        Me.thr_txtBackEps_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCellEps_3
        '
        Me.thr_txtCellEps_3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellEps_3.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellEps_3.Location = New System.Drawing.Point(267, 150)
        Me.thr_txtCellEps_3.Name = "thr_txtCellEps_3"
        Me.thr_txtCellEps_3.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellEps_3.TabIndex = 42
        Me.thr_txtCellEps_3.Text = "0"
        Me.thr_txtCellEps_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCspec_4
        '
        Me.thr_txtCspec_4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCspec_4.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCspec_4.Location = New System.Drawing.Point(162, 180)
        Me.thr_txtCspec_4.Name = "thr_txtCspec_4"
        Me.thr_txtCspec_4.Size = New System.Drawing.Size(80, 23)
        Me.thr_txtCspec_4.TabIndex = 47
        Me.thr_txtCspec_4.Text = "0"
        Me.thr_txtCspec_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCond_3
        '
        Me.thr_txtCond_3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCond_3.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCond_3.Location = New System.Drawing.Point(573, 149)
        Me.thr_txtCond_3.Name = "thr_txtCond_3"
        Me.thr_txtCond_3.Size = New System.Drawing.Size(70, 23)
        Me.thr_txtCond_3.TabIndex = 46
        Me.thr_txtCond_3.Text = "0"
        Me.thr_txtCond_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtBackAlf_3
        '
        Me.thr_txtBackAlf_3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackAlf_3.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackAlf_3.Location = New System.Drawing.Point(488, 149)
        Me.thr_txtBackAlf_3.Name = "thr_txtBackAlf_3"
        Me.thr_txtBackAlf_3.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackAlf_3.TabIndex = 46
        Me.thr_txtBackAlf_3.Text = "0"
        Me.thr_txtBackAlf_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCellAlf_3
        '
        Me.thr_txtCellAlf_3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellAlf_3.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellAlf_3.Location = New System.Drawing.Point(333, 150)
        Me.thr_txtCellAlf_3.Name = "thr_txtCellAlf_3"
        Me.thr_txtCellAlf_3.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellAlf_3.TabIndex = 45
        Me.thr_txtCellAlf_3.Text = "0"
        Me.thr_txtCellAlf_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtBackEps_3
        '
        Me.thr_txtBackEps_3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackEps_3.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackEps_3.Location = New System.Drawing.Point(422, 149)
        Me.thr_txtBackEps_3.Name = "thr_txtBackEps_3"
        Me.thr_txtBackEps_3.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackEps_3.TabIndex = 19
        Me.thr_txtBackEps_3.Text = "0"
        Me.thr_txtBackEps_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCellEps_2
        '
        Me.thr_txtCellEps_2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellEps_2.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellEps_2.Location = New System.Drawing.Point(267, 120)
        Me.thr_txtCellEps_2.Name = "thr_txtCellEps_2"
        Me.thr_txtCellEps_2.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellEps_2.TabIndex = 20
        Me.thr_txtCellEps_2.Text = "0"
        Me.thr_txtCellEps_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCspec_3
        '
        Me.thr_txtCspec_3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCspec_3.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCspec_3.Location = New System.Drawing.Point(162, 150)
        Me.thr_txtCspec_3.Name = "thr_txtCspec_3"
        Me.thr_txtCspec_3.Size = New System.Drawing.Size(80, 23)
        Me.thr_txtCspec_3.TabIndex = 21
        Me.thr_txtCspec_3.Text = "0"
        Me.thr_txtCspec_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCond_2
        '
        Me.thr_txtCond_2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCond_2.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCond_2.Location = New System.Drawing.Point(573, 119)
        Me.thr_txtCond_2.Name = "thr_txtCond_2"
        Me.thr_txtCond_2.Size = New System.Drawing.Size(70, 23)
        Me.thr_txtCond_2.TabIndex = 18
        Me.thr_txtCond_2.Text = "0"
        Me.thr_txtCond_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtBackAlf_2
        '
        Me.thr_txtBackAlf_2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackAlf_2.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackAlf_2.Location = New System.Drawing.Point(488, 119)
        Me.thr_txtBackAlf_2.Name = "thr_txtBackAlf_2"
        Me.thr_txtBackAlf_2.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackAlf_2.TabIndex = 18
        Me.thr_txtBackAlf_2.Text = "0"
        Me.thr_txtBackAlf_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCellAlf_2
        '
        Me.thr_txtCellAlf_2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellAlf_2.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellAlf_2.Location = New System.Drawing.Point(333, 120)
        Me.thr_txtCellAlf_2.Name = "thr_txtCellAlf_2"
        Me.thr_txtCellAlf_2.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellAlf_2.TabIndex = 15
        Me.thr_txtCellAlf_2.Text = "0"
        Me.thr_txtCellAlf_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtBackEps_2
        '
        Me.thr_txtBackEps_2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackEps_2.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackEps_2.Location = New System.Drawing.Point(422, 119)
        Me.thr_txtBackEps_2.Name = "thr_txtBackEps_2"
        Me.thr_txtBackEps_2.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackEps_2.TabIndex = 16
        Me.thr_txtBackEps_2.Text = "0"
        Me.thr_txtBackEps_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCellEps_1
        '
        Me.thr_txtCellEps_1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellEps_1.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellEps_1.Location = New System.Drawing.Point(267, 90)
        Me.thr_txtCellEps_1.Name = "thr_txtCellEps_1"
        Me.thr_txtCellEps_1.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellEps_1.TabIndex = 17
        Me.thr_txtCellEps_1.Text = "0"
        Me.thr_txtCellEps_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCond_1
        '
        Me.thr_txtCond_1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCond_1.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCond_1.Location = New System.Drawing.Point(573, 89)
        Me.thr_txtCond_1.Name = "thr_txtCond_1"
        Me.thr_txtCond_1.Size = New System.Drawing.Size(70, 23)
        Me.thr_txtCond_1.TabIndex = 26
        Me.thr_txtCond_1.Text = "0"
        Me.thr_txtCond_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtBackAlf_1
        '
        Me.thr_txtBackAlf_1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackAlf_1.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackAlf_1.Location = New System.Drawing.Point(488, 89)
        Me.thr_txtBackAlf_1.Name = "thr_txtBackAlf_1"
        Me.thr_txtBackAlf_1.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackAlf_1.TabIndex = 26
        Me.thr_txtBackAlf_1.Text = "0"
        Me.thr_txtBackAlf_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtBackEps_1
        '
        Me.thr_txtBackEps_1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtBackEps_1.ForeColor = System.Drawing.Color.Black
        Me.thr_txtBackEps_1.Location = New System.Drawing.Point(422, 89)
        Me.thr_txtBackEps_1.Name = "thr_txtBackEps_1"
        Me.thr_txtBackEps_1.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtBackEps_1.TabIndex = 27
        Me.thr_txtBackEps_1.Text = "0"
        Me.thr_txtBackEps_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCellAlf_1
        '
        Me.thr_txtCellAlf_1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellAlf_1.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellAlf_1.Location = New System.Drawing.Point(333, 90)
        Me.thr_txtCellAlf_1.Name = "thr_txtCellAlf_1"
        Me.thr_txtCellAlf_1.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellAlf_1.TabIndex = 28
        Me.thr_txtCellAlf_1.Text = "0"
        Me.thr_txtCellAlf_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCellEps_4
        '
        Me.thr_txtCellEps_4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCellEps_4.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCellEps_4.Location = New System.Drawing.Point(267, 180)
        Me.thr_txtCellEps_4.Name = "thr_txtCellEps_4"
        Me.thr_txtCellEps_4.Size = New System.Drawing.Size(60, 23)
        Me.thr_txtCellEps_4.TabIndex = 25
        Me.thr_txtCellEps_4.Text = "0"
        Me.thr_txtCellEps_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCspec_2
        '
        Me.thr_txtCspec_2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCspec_2.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCspec_2.Location = New System.Drawing.Point(162, 120)
        Me.thr_txtCspec_2.Name = "thr_txtCspec_2"
        Me.thr_txtCspec_2.Size = New System.Drawing.Size(80, 23)
        Me.thr_txtCspec_2.TabIndex = 22
        Me.thr_txtCspec_2.Text = "0"
        Me.thr_txtCspec_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_txtCspec_1
        '
        Me.thr_txtCspec_1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_txtCspec_1.ForeColor = System.Drawing.Color.Black
        Me.thr_txtCspec_1.Location = New System.Drawing.Point(162, 89)
        Me.thr_txtCspec_1.Name = "thr_txtCspec_1"
        Me.thr_txtCspec_1.Size = New System.Drawing.Size(80, 23)
        Me.thr_txtCspec_1.TabIndex = 23
        Me.thr_txtCspec_1.Text = "0"
        Me.thr_txtCspec_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'thr_lblPanName_8
        '
        Me.thr_lblPanName_8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_lblPanName_8.ForeColor = System.Drawing.Color.Black
        Me.thr_lblPanName_8.Location = New System.Drawing.Point(3, 301)
        Me.thr_lblPanName_8.Name = "thr_lblPanName_8"
        Me.thr_lblPanName_8.Size = New System.Drawing.Size(150, 24)
        Me.thr_lblPanName_8.TabIndex = 6
        Me.thr_lblPanName_8.Text = "8"
        Me.thr_lblPanName_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'thr_lblPanName_7
        '
        Me.thr_lblPanName_7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_lblPanName_7.ForeColor = System.Drawing.Color.Black
        Me.thr_lblPanName_7.Location = New System.Drawing.Point(3, 270)
        Me.thr_lblPanName_7.Name = "thr_lblPanName_7"
        Me.thr_lblPanName_7.Size = New System.Drawing.Size(150, 24)
        Me.thr_lblPanName_7.TabIndex = 7
        Me.thr_lblPanName_7.Text = "7"
        Me.thr_lblPanName_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'thr_lblPanName_6
        '
        Me.thr_lblPanName_6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_lblPanName_6.ForeColor = System.Drawing.Color.Black
        Me.thr_lblPanName_6.Location = New System.Drawing.Point(3, 240)
        Me.thr_lblPanName_6.Name = "thr_lblPanName_6"
        Me.thr_lblPanName_6.Size = New System.Drawing.Size(150, 24)
        Me.thr_lblPanName_6.TabIndex = 8
        Me.thr_lblPanName_6.Text = "6"
        Me.thr_lblPanName_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'thr_lblPanName_5
        '
        Me.thr_lblPanName_5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_lblPanName_5.ForeColor = System.Drawing.Color.Black
        Me.thr_lblPanName_5.Location = New System.Drawing.Point(3, 211)
        Me.thr_lblPanName_5.Name = "thr_lblPanName_5"
        Me.thr_lblPanName_5.Size = New System.Drawing.Size(150, 24)
        Me.thr_lblPanName_5.TabIndex = 5
        Me.thr_lblPanName_5.Text = "5"
        Me.thr_lblPanName_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'thr_lblPanName_4
        '
        Me.thr_lblPanName_4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_lblPanName_4.ForeColor = System.Drawing.Color.Black
        Me.thr_lblPanName_4.Location = New System.Drawing.Point(3, 182)
        Me.thr_lblPanName_4.Name = "thr_lblPanName_4"
        Me.thr_lblPanName_4.Size = New System.Drawing.Size(150, 24)
        Me.thr_lblPanName_4.TabIndex = 3
        Me.thr_lblPanName_4.Text = "4"
        Me.thr_lblPanName_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(565, 34)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 53)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Conduction" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "factor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with body"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zlbl_91
        '
        Me.zlbl_91.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_91.ForeColor = System.Drawing.Color.Black
        Me.zlbl_91.Location = New System.Drawing.Point(445, 32)
        Me.zlbl_91.Name = "zlbl_91"
        Me.zlbl_91.Size = New System.Drawing.Size(80, 23)
        Me.zlbl_91.TabIndex = 12
        Me.zlbl_91.Text = "Back Face"
        Me.zlbl_91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'thr_lblPanName_3
        '
        Me.thr_lblPanName_3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_lblPanName_3.ForeColor = System.Drawing.Color.Black
        Me.thr_lblPanName_3.Location = New System.Drawing.Point(3, 151)
        Me.thr_lblPanName_3.Name = "thr_lblPanName_3"
        Me.thr_lblPanName_3.Size = New System.Drawing.Size(150, 24)
        Me.thr_lblPanName_3.TabIndex = 13
        Me.thr_lblPanName_3.Text = "3"
        Me.thr_lblPanName_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zlbl_89
        '
        Me.zlbl_89.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_89.ForeColor = System.Drawing.Color.Black
        Me.zlbl_89.Location = New System.Drawing.Point(291, 33)
        Me.zlbl_89.Name = "zlbl_89"
        Me.zlbl_89.Size = New System.Drawing.Size(80, 23)
        Me.zlbl_89.TabIndex = 14
        Me.zlbl_89.Text = "Cell Face"
        Me.zlbl_89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'thr_lblPanName_2
        '
        Me.thr_lblPanName_2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_lblPanName_2.ForeColor = System.Drawing.Color.Black
        Me.thr_lblPanName_2.Location = New System.Drawing.Point(3, 121)
        Me.thr_lblPanName_2.Name = "thr_lblPanName_2"
        Me.thr_lblPanName_2.Size = New System.Drawing.Size(150, 24)
        Me.thr_lblPanName_2.TabIndex = 9
        Me.thr_lblPanName_2.Text = "2"
        Me.thr_lblPanName_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Symbol", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(485, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(68, 27)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "a"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Symbol", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(335, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 27)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "a"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Symbol", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(417, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 26)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "e"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(417, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(126, 24)
        Me.Label9.TabIndex = 10
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Symbol", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(267, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 26)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "e"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(267, 56)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(126, 24)
        Me.Label14.TabIndex = 10
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zlbl_73
        '
        Me.zlbl_73.AutoSize = True
        Me.zlbl_73.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_73.ForeColor = System.Drawing.Color.Black
        Me.zlbl_73.Location = New System.Drawing.Point(454, 341)
        Me.zlbl_73.Name = "zlbl_73"
        Me.zlbl_73.Size = New System.Drawing.Size(24, 16)
        Me.zlbl_73.TabIndex = 10
        Me.zlbl_73.Text = "°C"
        Me.zlbl_73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zlbl_72
        '
        Me.zlbl_72.AutoSize = True
        Me.zlbl_72.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_72.ForeColor = System.Drawing.Color.Black
        Me.zlbl_72.Location = New System.Drawing.Point(172, 341)
        Me.zlbl_72.Name = "zlbl_72"
        Me.zlbl_72.Size = New System.Drawing.Size(208, 16)
        Me.zlbl_72.TabIndex = 10
        Me.zlbl_72.Text = "Initial temperature (all panels)"
        Me.zlbl_72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zlbl_33
        '
        Me.zlbl_33.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zlbl_33.ForeColor = System.Drawing.Color.Black
        Me.zlbl_33.Location = New System.Drawing.Point(157, 37)
        Me.zlbl_33.Name = "zlbl_33"
        Me.zlbl_33.Size = New System.Drawing.Size(91, 50)
        Me.zlbl_33.TabIndex = 10
        Me.zlbl_33.Text = "Heat" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "capacity" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Joules/°K)"
        Me.zlbl_33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'thr_lblPanName_1
        '
        Me.thr_lblPanName_1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thr_lblPanName_1.ForeColor = System.Drawing.Color.Black
        Me.thr_lblPanName_1.Location = New System.Drawing.Point(3, 94)
        Me.thr_lblPanName_1.Name = "thr_lblPanName_1"
        Me.thr_lblPanName_1.Size = New System.Drawing.Size(150, 24)
        Me.thr_lblPanName_1.TabIndex = 11
        Me.thr_lblPanName_1.Text = "SolarPanel2_3"
        Me.thr_lblPanName_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Onglet_power_bat
        '
        Me.Onglet_power_bat.BackColor = System.Drawing.Color.Transparent
        Me.Onglet_power_bat.Controls.Add(Me.bat_onglet_batterie)
        Me.Onglet_power_bat.Controls.Add(Me.zfra_10)
        Me.Onglet_power_bat.Controls.Add(Me.zfra_9)
        Me.Onglet_power_bat.Location = New System.Drawing.Point(4, 32)
        Me.Onglet_power_bat.Name = "Onglet_power_bat"
        Me.Onglet_power_bat.Size = New System.Drawing.Size(1029, 495)
        Me.Onglet_power_bat.TabIndex = 3
        Me.Onglet_power_bat.Text = "Batteries"
        Me.Onglet_power_bat.UseVisualStyleBackColor = True
        '
        'bat_onglet_batterie
        '
        Me.bat_onglet_batterie.Controls.Add(Me.bat_onglet_batterie_TabPage0)
        Me.bat_onglet_batterie.Controls.Add(Me.bat_onglet_batterie_TabPage1)
        Me.bat_onglet_batterie.Controls.Add(Me.bat_onglet_batterie_TabPage2)
        Me.bat_onglet_batterie.Controls.Add(Me.bat_onglet_batterie_TabPage3)
        Me.bat_onglet_batterie.ItemSize = New System.Drawing.Size(42, 18)
        Me.bat_onglet_batterie.Location = New System.Drawing.Point(26, 101)
        Me.bat_onglet_batterie.Name = "bat_onglet_batterie"
        Me.bat_onglet_batterie.SelectedIndex = 3
        Me.bat_onglet_batterie.Size = New System.Drawing.Size(977, 380)
        Me.bat_onglet_batterie.TabIndex = 205
        '
        'bat_onglet_batterie_TabPage0
        '
        Me.bat_onglet_batterie_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me.bat_onglet_batterie_TabPage0.Controls.Add(Me.bat_charge_graph)
        Me.bat_onglet_batterie_TabPage0.Controls.Add(Me.bat_frm_charge)
        Me.bat_onglet_batterie_TabPage0.Controls.Add(Me.zpict_4)
        Me.bat_onglet_batterie_TabPage0.ForeColor = System.Drawing.Color.Maroon
        Me.bat_onglet_batterie_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me.bat_onglet_batterie_TabPage0.Name = "bat_onglet_batterie_TabPage0"
        Me.bat_onglet_batterie_TabPage0.Size = New System.Drawing.Size(969, 354)
        Me.bat_onglet_batterie_TabPage0.TabIndex = 0
        Me.bat_onglet_batterie_TabPage0.Text = "Charge"
        Me.bat_onglet_batterie_TabPage0.UseVisualStyleBackColor = True
        '
        'bat_charge_graph
        '
        Me.bat_charge_graph.BackColor = System.Drawing.Color.PaleTurquoise
        Me.bat_charge_graph.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bat_charge_graph.BorderlineColor = System.Drawing.Color.DarkCyan
        Me.bat_charge_graph.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.bat_charge_graph.BorderlineWidth = 2
        ChartArea2.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea2.AxisX.Minimum = 0.0R
        ChartArea2.AxisY.IsStartedFromZero = False
        ChartArea2.BackColor = System.Drawing.Color.Transparent
        ChartArea2.Name = "ChartArea1"
        Me.bat_charge_graph.ChartAreas.Add(ChartArea2)
        Legend2.BackColor = System.Drawing.Color.PaleTurquoise
        Legend2.Name = "Legend1"
        Me.bat_charge_graph.Legends.Add(Legend2)
        Me.bat_charge_graph.Location = New System.Drawing.Point(369, 67)
        Me.bat_charge_graph.Margin = New System.Windows.Forms.Padding(2)
        Me.bat_charge_graph.Name = "bat_charge_graph"
        Series2.ChartArea = "ChartArea1"
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.bat_charge_graph.Series.Add(Series2)
        Me.bat_charge_graph.Size = New System.Drawing.Size(568, 268)
        Me.bat_charge_graph.TabIndex = 262
        Me.bat_charge_graph.Text = "Chart1"
        Title2.Name = "Title1"
        Me.bat_charge_graph.Titles.Add(Title2)
        '
        'bat_frm_charge
        '
        Me.bat_frm_charge.BackColor = System.Drawing.SystemColors.Control
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_2_5)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_1_5)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_0_5)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_och_5)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_2_1)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_1_1)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_0_1)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_2_2)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_1_2)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_0_2)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_och_1)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_och_2)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_och_4)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_och_3)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_och_0)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_0_4)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_1_4)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_2_4)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_0_3)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_1_3)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_2_3)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_0_0)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_1_0)
        Me.bat_frm_charge.Controls.Add(Me.bat_txt_2_0)
        Me.bat_frm_charge.Controls.Add(Me.zpict_1)
        Me.bat_frm_charge.Controls.Add(Me.zlbl_62)
        Me.bat_frm_charge.Controls.Add(Me.zlbl_56)
        Me.bat_frm_charge.Controls.Add(Me.zlbl_59)
        Me.bat_frm_charge.Controls.Add(Me.zlbl_61)
        Me.bat_frm_charge.Controls.Add(Me.zlbl_60)
        Me.bat_frm_charge.Controls.Add(Me.zlbl_57)
        Me.bat_frm_charge.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bat_frm_charge.Location = New System.Drawing.Point(12, 32)
        Me.bat_frm_charge.Name = "bat_frm_charge"
        Me.bat_frm_charge.Padding = New System.Windows.Forms.Padding(0)
        Me.bat_frm_charge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_frm_charge.Size = New System.Drawing.Size(341, 305)
        Me.bat_frm_charge.TabIndex = 261
        Me.bat_frm_charge.TabStop = False
        Me.bat_frm_charge.Text = "Charge data at 25°C and Cnom"
        '
        'bat_txt_2_5
        '
        Me.bat_txt_2_5.AcceptsReturn = True
        Me.bat_txt_2_5.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_2_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_2_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_2_5.Location = New System.Drawing.Point(224, 270)
        Me.bat_txt_2_5.MaxLength = 0
        Me.bat_txt_2_5.Name = "bat_txt_2_5"
        Me.bat_txt_2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_2_5.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_2_5.TabIndex = 286
        Me.bat_txt_2_5.Tag = "1"
        Me.bat_txt_2_5.Text = "0.001"
        '
        'bat_txt_1_5
        '
        Me.bat_txt_1_5.AcceptsReturn = True
        Me.bat_txt_1_5.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_1_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_1_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_1_5.Location = New System.Drawing.Point(176, 270)
        Me.bat_txt_1_5.MaxLength = 0
        Me.bat_txt_1_5.Name = "bat_txt_1_5"
        Me.bat_txt_1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_1_5.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_1_5.TabIndex = 285
        Me.bat_txt_1_5.Tag = "1"
        Me.bat_txt_1_5.Text = "0.001"
        '
        'bat_txt_0_5
        '
        Me.bat_txt_0_5.AcceptsReturn = True
        Me.bat_txt_0_5.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_0_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_0_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_0_5.Location = New System.Drawing.Point(128, 270)
        Me.bat_txt_0_5.MaxLength = 0
        Me.bat_txt_0_5.Name = "bat_txt_0_5"
        Me.bat_txt_0_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_0_5.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_0_5.TabIndex = 284
        Me.bat_txt_0_5.Tag = "1"
        Me.bat_txt_0_5.Text = "0"
        '
        'bat_txt_och_5
        '
        Me.bat_txt_och_5.AcceptsReturn = True
        Me.bat_txt_och_5.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_och_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_och_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_och_5.Location = New System.Drawing.Point(272, 270)
        Me.bat_txt_och_5.MaxLength = 0
        Me.bat_txt_och_5.Name = "bat_txt_och_5"
        Me.bat_txt_och_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_och_5.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_och_5.TabIndex = 283
        Me.bat_txt_och_5.Tag = "1"
        Me.bat_txt_och_5.Text = "0.002"
        '
        'bat_txt_2_1
        '
        Me.bat_txt_2_1.AcceptsReturn = True
        Me.bat_txt_2_1.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_2_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_2_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_2_1.Location = New System.Drawing.Point(224, 166)
        Me.bat_txt_2_1.MaxLength = 0
        Me.bat_txt_2_1.Name = "bat_txt_2_1"
        Me.bat_txt_2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_2_1.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_2_1.TabIndex = 282
        Me.bat_txt_2_1.Tag = "1"
        Me.bat_txt_2_1.Text = "0.5"
        '
        'bat_txt_1_1
        '
        Me.bat_txt_1_1.AcceptsReturn = True
        Me.bat_txt_1_1.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_1_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_1_1.Location = New System.Drawing.Point(176, 166)
        Me.bat_txt_1_1.MaxLength = 0
        Me.bat_txt_1_1.Name = "bat_txt_1_1"
        Me.bat_txt_1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_1_1.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_1_1.TabIndex = 281
        Me.bat_txt_1_1.Tag = "1"
        Me.bat_txt_1_1.Text = "0.1"
        '
        'bat_txt_0_1
        '
        Me.bat_txt_0_1.AcceptsReturn = True
        Me.bat_txt_0_1.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_0_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_0_1.Enabled = False
        Me.bat_txt_0_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_0_1.Location = New System.Drawing.Point(128, 166)
        Me.bat_txt_0_1.MaxLength = 0
        Me.bat_txt_0_1.Name = "bat_txt_0_1"
        Me.bat_txt_0_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_0_1.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_0_1.TabIndex = 280
        Me.bat_txt_0_1.Tag = "1"
        Me.bat_txt_0_1.Text = "0"
        '
        'bat_txt_2_2
        '
        Me.bat_txt_2_2.AcceptsReturn = True
        Me.bat_txt_2_2.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_2_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_2_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_2_2.Location = New System.Drawing.Point(224, 190)
        Me.bat_txt_2_2.MaxLength = 0
        Me.bat_txt_2_2.Name = "bat_txt_2_2"
        Me.bat_txt_2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_2_2.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_2_2.TabIndex = 279
        Me.bat_txt_2_2.Tag = "1"
        Me.bat_txt_2_2.Text = "0"
        '
        'bat_txt_1_2
        '
        Me.bat_txt_1_2.AcceptsReturn = True
        Me.bat_txt_1_2.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_1_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_1_2.Location = New System.Drawing.Point(176, 190)
        Me.bat_txt_1_2.MaxLength = 0
        Me.bat_txt_1_2.Name = "bat_txt_1_2"
        Me.bat_txt_1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_1_2.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_1_2.TabIndex = 278
        Me.bat_txt_1_2.Tag = "1"
        Me.bat_txt_1_2.Text = "0"
        '
        'bat_txt_0_2
        '
        Me.bat_txt_0_2.AcceptsReturn = True
        Me.bat_txt_0_2.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_0_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_0_2.Enabled = False
        Me.bat_txt_0_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_0_2.Location = New System.Drawing.Point(128, 190)
        Me.bat_txt_0_2.MaxLength = 0
        Me.bat_txt_0_2.Name = "bat_txt_0_2"
        Me.bat_txt_0_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_0_2.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_0_2.TabIndex = 277
        Me.bat_txt_0_2.Tag = "1"
        Me.bat_txt_0_2.Text = "0"
        '
        'bat_txt_och_1
        '
        Me.bat_txt_och_1.AcceptsReturn = True
        Me.bat_txt_och_1.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_och_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_och_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_och_1.Location = New System.Drawing.Point(272, 166)
        Me.bat_txt_och_1.MaxLength = 0
        Me.bat_txt_och_1.Name = "bat_txt_och_1"
        Me.bat_txt_och_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_och_1.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_och_1.TabIndex = 276
        Me.bat_txt_och_1.Tag = "1"
        Me.bat_txt_och_1.Text = "0.1"
        '
        'bat_txt_och_2
        '
        Me.bat_txt_och_2.AcceptsReturn = True
        Me.bat_txt_och_2.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_och_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_och_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_och_2.Location = New System.Drawing.Point(272, 190)
        Me.bat_txt_och_2.MaxLength = 0
        Me.bat_txt_och_2.Name = "bat_txt_och_2"
        Me.bat_txt_och_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_och_2.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_och_2.TabIndex = 275
        Me.bat_txt_och_2.Tag = "1"
        Me.bat_txt_och_2.Text = "0"
        '
        'bat_txt_och_4
        '
        Me.bat_txt_och_4.AcceptsReturn = True
        Me.bat_txt_och_4.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_och_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_och_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_och_4.Location = New System.Drawing.Point(272, 246)
        Me.bat_txt_och_4.MaxLength = 0
        Me.bat_txt_och_4.Name = "bat_txt_och_4"
        Me.bat_txt_och_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_och_4.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_och_4.TabIndex = 274
        Me.bat_txt_och_4.Tag = "1"
        Me.bat_txt_och_4.Text = "-0.002"
        '
        'bat_txt_och_3
        '
        Me.bat_txt_och_3.AcceptsReturn = True
        Me.bat_txt_och_3.BackColor = System.Drawing.SystemColors.Window
        Me.bat_txt_och_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.bat_txt_och_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bat_txt_och_3.Location = New System.Drawing.Point(272, 222)
        Me.bat_txt_och_3.MaxLength = 0
        Me.bat_txt_och_3.Name = "bat_txt_och_3"
        Me.bat_txt_och_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bat_txt_och_3.Size = New System.Drawing.Size(45, 23)
        Me.bat_txt_och_3.TabIndex = 273
        Me.bat_txt_och_3.Tag = "1"
        Me.bat_txt_och_3.Text = "1.590"
        '
        'bat_txt_och_0
        '
        Me.bat_txt_och_0.AcceptsReturn = True
        Me.bat_txt_och_0.BackColor = System.Drawing.SystemColors.Window
    End Sub


End Class
