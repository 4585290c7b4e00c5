<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisplay
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picMapView = New System.Windows.Forms.PictureBox()
        Me.cmbPrinAxis = New System.Windows.Forms.ComboBox()
        Me.cmbPrinOrient = New System.Windows.Forms.ComboBox()
        Me.cmbOptAxis = New System.Windows.Forms.ComboBox()
        Me.cmbOptOrient = New System.Windows.Forms.ComboBox()
        Me.chkSphere = New System.Windows.Forms.CheckBox()
        Me.chkDayNight = New System.Windows.Forms.CheckBox()
        Me.lblSphereOrient = New System.Windows.Forms.Label()
        CType(Me.picMapView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picMapView
        '
        Me.picMapView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMapView.BackColor = System.Drawing.Color.Black
        Me.picMapView.Location = New System.Drawing.Point(0, 0)
        Me.picMapView.Name = "picMapView"
        Me.picMapView.Size = New System.Drawing.Size(800, 400)
        Me.picMapView.TabIndex = 0
        Me.picMapView.TabStop = False
        '
        'lblSphereOrient
        '
        Me.lblSphereOrient.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSphereOrient.AutoSize = True
        Me.lblSphereOrient.Location = New System.Drawing.Point(8, 406)
        Me.lblSphereOrient.Name = "lblSphereOrient"
        Me.lblSphereOrient.Size = New System.Drawing.Size(400, 13)
        Me.lblSphereOrient.TabIndex = 1
        Me.lblSphereOrient.Text = "Sphere orientation: principal axis and direction, optional axis and direction"
        '
        'cmbPrinAxis
        '
        Me.cmbPrinAxis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPrinAxis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrinAxis.Location = New System.Drawing.Point(8, 424)
        Me.cmbPrinAxis.Name = "cmbPrinAxis"
        Me.cmbPrinAxis.Size = New System.Drawing.Size(60, 21)
        Me.cmbPrinAxis.TabIndex = 2
        '
        'cmbPrinOrient
        '
        Me.cmbPrinOrient.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPrinOrient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrinOrient.Location = New System.Drawing.Point(74, 424)
        Me.cmbPrinOrient.Name = "cmbPrinOrient"
        Me.cmbPrinOrient.Size = New System.Drawing.Size(110, 21)
        Me.cmbPrinOrient.TabIndex = 3
        '
        'cmbOptAxis
        '
        Me.cmbOptAxis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbOptAxis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOptAxis.Location = New System.Drawing.Point(204, 424)
        Me.cmbOptAxis.Name = "cmbOptAxis"
        Me.cmbOptAxis.Size = New System.Drawing.Size(60, 21)
        Me.cmbOptAxis.TabIndex = 4
        '
        'cmbOptOrient
        '
        Me.cmbOptOrient.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbOptOrient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOptOrient.Location = New System.Drawing.Point(270, 424)
        Me.cmbOptOrient.Name = "cmbOptOrient"
        Me.cmbOptOrient.Size = New System.Drawing.Size(110, 21)
        Me.cmbOptOrient.TabIndex = 5
        '
        'chkSphere
        '
        Me.chkSphere.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSphere.AutoSize = True
        Me.chkSphere.Checked = True
        Me.chkSphere.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSphere.Location = New System.Drawing.Point(400, 426)
        Me.chkSphere.Name = "chkSphere"
        Me.chkSphere.Size = New System.Drawing.Size(60, 17)
        Me.chkSphere.TabIndex = 6
        Me.chkSphere.Text = "Sphere"
        '
        'chkDayNight
        '
        Me.chkDayNight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDayNight.AutoSize = True
        Me.chkDayNight.Checked = True
        Me.chkDayNight.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDayNight.Location = New System.Drawing.Point(480, 426)
        Me.chkDayNight.Name = "chkDayNight"
        Me.chkDayNight.Size = New System.Drawing.Size(80, 17)
        Me.chkDayNight.TabIndex = 7
        Me.chkDayNight.Text = "Day / night"
        '
        'frmDisplay
        '
        Me.ClientSize = New System.Drawing.Size(800, 452)
        Me.Controls.Add(Me.picMapView)
        Me.Controls.Add(Me.lblSphereOrient)
        Me.Controls.Add(Me.cmbPrinAxis)
        Me.Controls.Add(Me.cmbPrinOrient)
        Me.Controls.Add(Me.cmbOptAxis)
        Me.Controls.Add(Me.cmbOptOrient)
        Me.Controls.Add(Me.chkSphere)
        Me.Controls.Add(Me.chkDayNight)
        Me.MinimumSize = New System.Drawing.Size(600, 300)
        Me.Name = "frmDisplay"
        Me.Text = "Display"
        CType(Me.picMapView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picMapView As System.Windows.Forms.PictureBox
    Friend WithEvents cmbPrinAxis As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPrinOrient As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOptAxis As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOptOrient As System.Windows.Forms.ComboBox
    Friend WithEvents chkSphere As System.Windows.Forms.CheckBox
    Friend WithEvents chkDayNight As System.Windows.Forms.CheckBox
    Friend WithEvents lblSphereOrient As System.Windows.Forms.Label
End Class
