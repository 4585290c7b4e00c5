' Declares the Windows Forms designer half of the frmAttConf partial class: a tab control with
' four tab pages, group boxes of labels and text boxes, command buttons, a picture box, a combo
' box, two timers, and open and save file dialogs. Every control field is Friend WithEvents, so
' any method of the class can handle its events through a Handles clause, and other code in the
' assembly can read or change it directly. The private fields at the end hold numeric and vector
' state that lives as long as the form instance and is shared by whichever members of the class
' use it. Option Explicit On makes every variable in the class need a declaration before use, and
' importing System.Math lets its members be called without the Math prefix.
Option Explicit On

Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAttConf
    Inherits System.Windows.Forms.Form

    '''<summary>
    '''Variable requise par le Concepteur Windows Form.
    '''</summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field detaches the Handles subscriptions from the
    ''' old instance and attaches them to the new one, so replacing one of these controls at run
    ''' time keeps its handlers wired.
    ''' </summary>
    Friend WithEvents tabPower As System.Windows.Forms.TabControl
    Friend WithEvents Onglet_att_prop As System.Windows.Forms.TabPage
    Friend WithEvents Onglet_att_manag As System.Windows.Forms.TabPage
    Friend WithEvents cmd_quit As System.Windows.Forms.Button
    ''' <summary>
    ''' These are two independent timers, so each can be started, stopped or given its own interval
    ''' without affecting the other; a Windows Forms Timer raises Tick on the UI thread, so its
    ''' handlers can update these controls without marshalling.
    ''' </summary>
    Friend WithEvents tmrAnimate As System.Windows.Forms.Timer
    Friend WithEvents tmrTransition As System.Windows.Forms.Timer
    Friend WithEvents zfra_4 As System.Windows.Forms.GroupBox
    Friend WithEvents mass_cmdModify As System.Windows.Forms.Button
    ''' <summary>
    ''' Each TextBox holds only a string, so any value read from these boxes has to be parsed, and
    ''' an empty or non-numeric entry must be dealt with by whatever code does the parsing.
    ''' </summary>
    Friend WithEvents mass_txtPanelMass As System.Windows.Forms.TextBox
    Friend WithEvents mass_cmdAddPanel As System.Windows.Forms.Button
    Friend WithEvents zlbl_75 As System.Windows.Forms.Label
    Friend WithEvents mass_cmdRemovePanel As System.Windows.Forms.Button
    Friend WithEvents zlbl_64 As System.Windows.Forms.Label
    Friend WithEvents zlbl_63 As System.Windows.Forms.Label
    Friend WithEvents zlbl_69 As System.Windows.Forms.Label
    Friend WithEvents zlbl_1 As System.Windows.Forms.Label
    Friend WithEvents zlbl_5 As System.Windows.Forms.Label
    Friend WithEvents zlbl_6 As System.Windows.Forms.Label
    Friend WithEvents zlbl_3 As System.Windows.Forms.Label
    Friend WithEvents zfra_3 As System.Windows.Forms.GroupBox
    Friend WithEvents zlbl_11 As System.Windows.Forms.Label
    Friend WithEvents mass_txtBodyMass As System.Windows.Forms.TextBox
    Friend WithEvents zlbl_15 As System.Windows.Forms.Label
    Friend WithEvents zfra_7 As System.Windows.Forms.GroupBox
    Friend WithEvents zlbl_74 As System.Windows.Forms.Label
    Friend WithEvents zlbl_83 As System.Windows.Forms.Label
    Friend WithEvents zlbl_78 As System.Windows.Forms.Label
    Friend WithEvents zlbl_82 As System.Windows.Forms.Label
    Friend WithEvents zlbl_79 As System.Windows.Forms.Label
    Friend WithEvents zlbl_80 As System.Windows.Forms.Label
    Friend WithEvents zfra_6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each of the I-named values has its own TextBox field rather than a slot in an array, so any
    ''' code that fills or reads all of them has to name every field separately.
    ''' </summary>
    Friend WithEvents mass_txtIyz As System.Windows.Forms.TextBox
    Friend WithEvents zlbl_85 As System.Windows.Forms.Label
    Friend WithEvents zlbl_86 As System.Windows.Forms.Label
    Friend WithEvents zlbl_14 As System.Windows.Forms.Label
    Friend WithEvents mass_txtIyy As System.Windows.Forms.TextBox
    Friend WithEvents zlbl_13 As System.Windows.Forms.Label
    Friend WithEvents zlbl_84 As System.Windows.Forms.Label
    Friend WithEvents zlbl_12 As System.Windows.Forms.Label
    Friend WithEvents mass_txtIzz As System.Windows.Forms.TextBox
    Friend WithEvents mass_txtIxz As System.Windows.Forms.TextBox
    Friend WithEvents mass_txtIxy As System.Windows.Forms.TextBox
    Friend WithEvents zlbl_87 As System.Windows.Forms.Label
    Friend WithEvents zlbl_10 As System.Windows.Forms.Label
    Friend WithEvents zlbl_88 As System.Windows.Forms.Label
    Friend WithEvents zfra_5 As System.Windows.Forms.GroupBox
    Friend WithEvents zlbl_0 As System.Windows.Forms.Label
    Friend WithEvents zlbl_2 As System.Windows.Forms.Label
    Friend WithEvents zlbl_65 As System.Windows.Forms.Label
    Friend WithEvents zlbl_66 As System.Windows.Forms.Label
    ''' <summary>
    ''' The PictureBox keeps whatever image or drawing is assigned to it until that is replaced or
    ''' cleared.
    ''' </summary>
    Friend WithEvents mass_pictSatellite As System.Windows.Forms.PictureBox
    Friend WithEvents zfra_8 As System.Windows.Forms.GroupBox
    Friend WithEvents zlbl_17 As System.Windows.Forms.Label
    Friend WithEvents zlbl_18 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 while nothing is selected, so code that reads the
    ''' chosen entry has to allow for that value.
    ''' </summary>
    Friend WithEvents mass_cmbBoomFace As System.Windows.Forms.ComboBox
    Friend WithEvents mass_txtBoomMass As System.Windows.Forms.TextBox
    Friend WithEvents mass_txtBoomDist As System.Windows.Forms.TextBox
    Friend WithEvents zlbl_19 As System.Windows.Forms.Label
    Friend WithEvents zlbl_16 As System.Windows.Forms.Label
    Friend WithEvents zlbl_20 As System.Windows.Forms.Label
    Friend WithEvents zfra_1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The CN boxes are six separate fields with suffixes _0 through _5. They are declared out of
    ''' suffix order, which has no effect because each one is reached by its name and not by
    ''' position.
    ''' </summary>
    Friend WithEvents prop_txtCN_4 As System.Windows.Forms.TextBox
    Friend WithEvents zlbl1 As System.Windows.Forms.Label
    Friend WithEvents zlbl2 As System.Windows.Forms.Label
    Friend WithEvents prop_txtCN_3 As System.Windows.Forms.TextBox
    Friend WithEvents zlbl5 As System.Windows.Forms.Label
    Friend WithEvents prop_txtCN_1 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCN_5 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCN_0 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCN_2 As System.Windows.Forms.TextBox
    Friend WithEvents zlbl7 As System.Windows.Forms.Label
    Friend WithEvents zlbl8 As System.Windows.Forms.Label
    Friend WithEvents zlbl9 As System.Windows.Forms.Label
    Friend WithEvents zfra_2 As System.Windows.Forms.GroupBox
    Friend WithEvents zfra_11 As System.Windows.Forms.GroupBox
    Friend WithEvents zfra_12 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The CD boxes follow the same six-suffix pattern as the CN boxes.
    ''' </summary>
    Friend WithEvents prop_txtCD_0 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCD_4 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCD_3 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCD_2 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCD_5 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCD_1 As System.Windows.Forms.TextBox
    Friend WithEvents zfra_13 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The CR boxes repeat the _0 to _5 pattern again.
    ''' </summary>
    Friend WithEvents prop_txtCR_0 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCR_4 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCR_3 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCR_2 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCR_5 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCR_1 As System.Windows.Forms.TextBox
    Friend WithEvents zfra_10 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' With the CT boxes, the four coefficient groups come to 24 text boxes (4 groups × 6
    ''' suffixes), each a separate field.
    ''' </summary>
    Friend WithEvents prop_txtCT_0 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCT_4 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCT_3 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCT_2 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCT_5 As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtCT_1 As System.Windows.Forms.TextBox
    Friend WithEvents zlbl31 As System.Windows.Forms.Label
    Friend WithEvents zlbl34 As System.Windows.Forms.Label
    Friend WithEvents zlbl35 As System.Windows.Forms.Label
    Friend WithEvents zfra_14 As System.Windows.Forms.GroupBox
    Friend WithEvents zlbl146 As System.Windows.Forms.Label
    Friend WithEvents zlbl145 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each act_ group uses one box per axis, with X, Y and Z suffixes; the K, D, M, C and MG
    ''' groups all share this triplet pattern.
    ''' </summary>
    Friend WithEvents act_txtKX As System.Windows.Forms.TextBox
    Friend WithEvents act_txtKY As System.Windows.Forms.TextBox
    Friend WithEvents zlbl143 As System.Windows.Forms.Label
    Friend WithEvents zlbl144 As System.Windows.Forms.Label
    Friend WithEvents zlbl142 As System.Windows.Forms.Label
    Friend WithEvents act_txtKZ As System.Windows.Forms.TextBox
    Friend WithEvents zfra_232 As System.Windows.Forms.GroupBox
    Friend WithEvents zlbl135 As System.Windows.Forms.Label
    Friend WithEvents zlbl134 As System.Windows.Forms.Label
    Friend WithEvents act_txtDX As System.Windows.Forms.TextBox
    Friend WithEvents act_txtDZ As System.Windows.Forms.TextBox
    Friend WithEvents zlbl133 As System.Windows.Forms.Label
    Friend WithEvents zlbl130 As System.Windows.Forms.Label
    Friend WithEvents zlbl132 As System.Windows.Forms.Label
    Friend WithEvents act_txtDY As System.Windows.Forms.TextBox
    Friend WithEvents zlbl131 As System.Windows.Forms.Label
    Friend WithEvents zfra_231 As System.Windows.Forms.GroupBox
    Friend WithEvents zlbl129 As System.Windows.Forms.Label
    Friend WithEvents zlbl128 As System.Windows.Forms.Label
    Friend WithEvents act_txtMX As System.Windows.Forms.TextBox
    Friend WithEvents act_txtMZ As System.Windows.Forms.TextBox
    Friend WithEvents zlbl127 As System.Windows.Forms.Label
    Friend WithEvents zlbl124 As System.Windows.Forms.Label
    Friend WithEvents zlbl126 As System.Windows.Forms.Label
    Friend WithEvents act_txtMY As System.Windows.Forms.TextBox
    Friend WithEvents zlbl125 As System.Windows.Forms.Label
    Friend WithEvents zlbl141 As System.Windows.Forms.Label
    Friend WithEvents zlbl140 As System.Windows.Forms.Label
    Friend WithEvents zlbl139 As System.Windows.Forms.Label
    Friend WithEvents act_txtCX As System.Windows.Forms.TextBox
    Friend WithEvents act_txtCY As System.Windows.Forms.TextBox
    Friend WithEvents zlbl137 As System.Windows.Forms.Label
    Friend WithEvents zlbl138 As System.Windows.Forms.Label
    Friend WithEvents zlbl136 As System.Windows.Forms.Label
    Friend WithEvents act_txtCZ As System.Windows.Forms.TextBox
    Friend WithEvents zfra_22 As System.Windows.Forms.GroupBox
    Friend WithEvents zlbl123 As System.Windows.Forms.Label
    Friend WithEvents zlbl122 As System.Windows.Forms.Label
    Friend WithEvents zlbl121 As System.Windows.Forms.Label
    ''' <summary>
    ''' act_txtMG_X/Y/Z and prop_txtMG_X/Y/Z are distinct TextBox instances with their own Text. A
    ''' value typed into one set appears in the other only if code copies it across.
    ''' </summary>
    Friend WithEvents act_txtMG_X As System.Windows.Forms.TextBox
    Friend WithEvents act_txtMG_Y As System.Windows.Forms.TextBox
    Friend WithEvents zlbl119 As System.Windows.Forms.Label
    Friend WithEvents zlbl120 As System.Windows.Forms.Label
    Friend WithEvents zlbl118 As System.Windows.Forms.Label
    Friend WithEvents act_txtMG_Z As System.Windows.Forms.TextBox
    Friend WithEvents zlbl117 As System.Windows.Forms.Label
    Friend WithEvents zlbl116 As System.Windows.Forms.Label
    Friend WithEvents zlbl115 As System.Windows.Forms.Label
    Friend WithEvents zfra_25 As System.Windows.Forms.GroupBox
    Friend WithEvents Onglet_att_act As System.Windows.Forms.TabPage
    Friend WithEvents Onglet_att_geom As System.Windows.Forms.TabPage
    Friend WithEvents mass_lblmsg As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents prop_txtMG_X As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtMG_Y As System.Windows.Forms.TextBox
    Friend WithEvents prop_txtMG_Z As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Like every control here, the add, remove, modify, open and save buttons do nothing until a
    ''' handler is attached to their Click events.
    ''' </summary>
    Friend WithEvents gest_cmdAdd As System.Windows.Forms.Button
    Friend WithEvents gest_cmdRemove As System.Windows.Forms.Button
    Friend WithEvents gest_cmdModify As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents zlbl201 As System.Windows.Forms.Label
    Friend WithEvents zlbl200 As System.Windows.Forms.Label
    Friend WithEvents gest_cmdOpen As System.Windows.Forms.Button
    Friend WithEvents gest_cmdSave As System.Windows.Forms.Button
    Friend WithEvents zlbl202 As System.Windows.Forms.Label
    ''' <summary>
    ''' ShowDialog on either dialog returns DialogResult.OK only when the user confirms a choice.
    ''' FileName is meaningful only after that result.
    ''' </summary>
    Friend WithEvents dlgScenarioOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgScenarioSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents zlbl154 As System.Windows.Forms.Label
    Friend WithEvents act_cmdModify As System.Windows.Forms.Button

    ''' <summary>
    ''' Both fields use the vector type declared in basDeclaration. As fields rather than locals,
    ''' they keep their values between calls for as long as the form instance exists.
    ''' </summary>
    Private eyePos As basDeclaration.vector
    Private eyeUp As basDeclaration.vector
    ''' <summary>
    ''' The distance and the two angles are Double, so fractional values are kept exactly as
    ''' assigned, with no rounding to whole numbers.
    ''' </summary>
    Private eye_distance As Double
    Private eyeVertAngle As Double
    Private eyeHorAngle As Double
    ''' <summary>
    ''' old_x and old_y are fields, so a value stored in one call can still be read in a later call,
    ''' for example by a later event handler.
    ''' </summary>
    Private old_x As Double
    Private old_y As Double
    ''' <summary>
    ''' The angle and start fields are Double, while transitionStartTime and transitionDuration are
    ''' Integer. VB's / operator still gives a Double result for two Integers, so 250 / 1000
    ''' evaluates to 0.25, whereas \ would truncate it to 0.
    ''' </summary>
    Private transitionHorAngle As Double
    Private transitionVertAngle As Double
    Private transitionHorStart As Double
    Private transitionVertStart As Double
    Private transitionStartTime As Integer
    Private transitionDuration As Integer
    ''' <summary>
    ''' Two Short fields are declared on one line. Short holds values from -32768 to 32767, and
    ''' assigning a larger Integer to them raises an OverflowException when overflow checks are on.
    ''' </summary>
    Private font1 As Short, font2 As Short
    ''' <summary>
    ''' tx_panel and tx_sat are Integer, unlike the Short fields on the lines before and after.
    ''' </summary>
    Private tx_panel As Integer, tx_sat As Integer
    ''' <summary>
    ''' panel1 and panel2 are Short, with the same range limit as font1 and font2.
    ''' </summary>
    Private panel1 As Short, panel2 As Short
End Class
