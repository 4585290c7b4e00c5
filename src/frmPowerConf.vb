Option Strict Off
Option Explicit On
Partial Public Class frmPowerConf
    Inherits System.Windows.Forms.Form
#Region "Thermic"
    ''' <summary>
    ''' WithEvents lets methods subscribe to this label's events through Handles clauses.
    ''' </summary>
    Public WithEvents zlbl_93 As System.Windows.Forms.Label
#End Region
End Class
