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
        Me.Controls.Add(Me.picMapView)
        Me.Controls.Add(Me.cmbPrinAxis)
        Me.Controls.Add(Me.cmbPrinOrient)
        Me.Controls.Add(Me.cmbOptAxis)
        Me.Controls.Add(Me.cmbOptOrient)
        Me.Controls.Add(Me.chkSphere)
        Me.Controls.Add(Me.chkDayNight)
        Me.Controls.Add(Me.lblSphereOrient)
        Me.Text = "Display"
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
