' Calls update_power_conf once when the form loads, then again every time the form becomes the
' active window.
Option Strict Off
Option Explicit On
Partial Public Class frmPowerConf
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public WithEvents cel_txt_eff As System.Windows.Forms.TextBox
#End Region 

	Public Sub power_conf_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        update_power_conf()

    End Sub

    ''' <summary>
    ''' Activated also fires each time focus returns, so the update can run many times after the
    ''' single Load call.
    ''' </summary>
    Private Sub frmPowerConf_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Call update_power_conf()

    End Sub
End Class
