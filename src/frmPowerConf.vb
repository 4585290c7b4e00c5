Option Strict Off
Option Explicit On
Partial Public Class frmPowerConf
    Inherits System.Windows.Forms.Form
#Region "Thermic"
    ''' <summary>
    ''' This is the only Public member in this list; every other control is Friend. Making it Friend
    ''' hides it from other assemblies.
    ''' </summary>
    Public WithEvents zlbl_93 As System.Windows.Forms.Label
#End Region
End Class
