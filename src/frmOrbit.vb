' Declares the fields and lifetime plumbing of a designer-generated Windows Forms form. The
' constructor calls InitializeComponent, and Dispose releases the components container before
' handing off to the base form. The fields hold the form's radio buttons and text boxes, along
' with private state shared across the class: orbital values, buffers, file and satellite name
' lists, a WebClient and fixed-size string and Double arrays.
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Net
Imports System.ComponentModel.ComponentResourceManager

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmOrbit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any setup added to this constructor should come after the InitializeComponent call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form registers a Dispose of the components being used in this form
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call, so managed components are not
        ' touched during finalization.
        If Disposing Then
            ' The components container can be Nothing, and this check prevents a
            ' NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases, so the form's own resources are released even during
        ' finalization.
        MyBase.Dispose(Disposing)
    End Sub

    'Requise par le concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Public WithEvents optType_Orbit_1 As System.Windows.Forms.RadioButton
    Public WithEvents optType_Orbit_0 As System.Windows.Forms.RadioButton
    Public WithEvents optType_Orbit_2 As System.Windows.Forms.RadioButton
    Public WithEvents optType_Orbit_3 As System.Windows.Forms.RadioButton
    Public WithEvents optType_Orbit_4 As System.Windows.Forms.RadioButton
    Public WithEvents optType_Orbit_5 As System.Windows.Forms.RadioButton
    Public WithEvents optType_Orbit_6 As System.Windows.Forms.RadioButton
    Public WithEvents optType_Orbit_7 As System.Windows.Forms.RadioButton
    Public WithEvents txtSSAltitude As System.Windows.Forms.TextBox
    Public WithEvents txtSSInclination As System.Windows.Forms.TextBox
    Public WithEvents lblSSAlt As System.Windows.Forms.Label
    Public WithEvents lblSSIncl As System.Windows.Forms.Label
    Public WithEvents fraType_Orbit As System.Windows.Forms.GroupBox
    Public WithEvents optMain_0 As System.Windows.Forms.RadioButton
    Public WithEvents optMain_1 As System.Windows.Forms.RadioButton
    Public WithEvents txtName As System.Windows.Forms.TextBox
    Public WithEvents txtA As System.Windows.Forms.TextBox
    Public WithEvents txtE As System.Windows.Forms.TextBox
    Public WithEvents txtI As System.Windows.Forms.TextBox
    Public WithEvents txtRAAN As System.Windows.Forms.TextBox
    Public WithEvents txtMu As System.Windows.Forms.TextBox

    'Propriétés de la classe
    Private intIDData As Short
    Private intFwdTrackSize, intBckTrackSize As Short
    Private period As Double
    Private fin_transfert As Boolean
    Private data_norad As String
    Private RAAN, i, a, e, w, Mu, epoch As Double
    Private listFiles() As String
    Private listSat() As String
    ''' <summary>
    ''' Starts as True before any other code changes it.
    ''' </summary>
    Private indexChange As Boolean = True

    ''' <summary>
    ''' A single WebClient is created with the form and reused for every request.
    ''' </summary>
    Dim webClient1 As New WebClient
    Dim url As String
    Private databuffer() As Byte
    Dim strSatName As String, strDefaultSatName As String
    Dim tempSat As CSatellite
    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so axis(5) holds six strings, indices 0 to 5.
    ''' </summary>
    Dim axis(5) As String
    Dim orientation(7) As String
    Dim prinAxis As String, prinOrient As String, optAxis As String, optOrient As String
    ''' <summary>
    ''' dsun(11) holds twelve Doubles, indices 0 to 11.
    ''' </summary>
    Dim dsun(11) As Double, dmax As Double, dmin As Double
End Class
