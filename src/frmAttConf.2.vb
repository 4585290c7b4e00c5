Option Strict Off
Option Explicit On
Partial Public Class frmAttConf
	Inherits System.Windows.Forms.Form
	
	Public WithEvents mass_lstPanels As System.Windows.Forms.ListBox
	Public WithEvents mass_cmbFace As System.Windows.Forms.ComboBox
	Public WithEvents mass_txtPanelLength As System.Windows.Forms.TextBox
	Public WithEvents mass_txtPanelWidth As System.Windows.Forms.TextBox
	Public WithEvents mass_cmbDirection As System.Windows.Forms.ComboBox
	Public WithEvents mass_cmbPosition As System.Windows.Forms.ComboBox
	Public WithEvents mass_optPanelType_0 As System.Windows.Forms.RadioButton
	Public WithEvents mass_optPanelType_1 As System.Windows.Forms.RadioButton
	Public WithEvents mass_optPanelType_2 As System.Windows.Forms.RadioButton
	Public WithEvents mass_lblPanelOrient As System.Windows.Forms.Label
	Public WithEvents mass_lblPanelPos As System.Windows.Forms.Label
	Public WithEvents zpict_5 As System.Windows.Forms.PictureBox
	Public WithEvents mass_txtGy As System.Windows.Forms.TextBox
	Public WithEvents mass_txtGx As System.Windows.Forms.TextBox
	Public WithEvents mass_txtGz As System.Windows.Forms.TextBox
	Public WithEvents mass_txtIxx As System.Windows.Forms.TextBox
	Public WithEvents mass_txtBodyWidth As System.Windows.Forms.TextBox
	Public WithEvents mass_txtBodyHeigth As System.Windows.Forms.TextBox
	
	Private Sub mass_cmdRemovePanel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mass_cmdRemovePanel.Click
		
		'---REMOVE A SELECTED PANEL
		Dim i As Short
		Dim ind As Short
		Dim tm As Object
		
		If mass_lstPanels.SelectedIndex <> -1 Then
			
			' The list is 0-based and SolarPanels is read from 1, so list row n is panel n + 1.
			ind = mass_lstPanels.SelectedIndex + 1
			
			SolarPanels.Remove(ind)
			mass_lstPanels.Items.Clear()
			
			' The remaining panels are renamed so each name's number prefix matches the panel's
			' new position. For example, removing panel 2 of 4 turns the old "3_..." into "2_...".
			PanelsNumber = SolarPanels.Count
			
			'---update panels list
			For i = 1 To PanelsNumber
				tm = SolarPanels.Item(i)
				If tm.PanelType = "Type3" Then
					tm.PanelName = CStr(i) & "_" & tm.PanelType & " [" & tm.PanelFace & " : " & tm.paneldir & "]"
				Else
					tm.PanelName = CStr(i) & "_" & tm.PanelType & " [" & tm.PanelFace & "]"
				End If
				
				mass_lstPanels.Items.Add((tm.PanelName))
				tm = Nothing
				
			Next 
			
		End If
		
		' The last row is selected after a removal. With no panels left, Count - 1 is -1, which
		' clears the selection.
		mass_lstPanels.SelectedIndex = mass_lstPanels.Items.Count - 1
		
		update_attitude_data()
		blnIsNewPrj = True
		
		' The camera only moves when a panel remains, and it looks at the face of the last panel,
		' which matches the row just selected.
		If mass_lstPanels.Items.Count <> 0 Then
			CameraTransition(SolarPanels.Item(mass_lstPanels.Items.Count).PanelFace)
		End If
		
	End Sub
	
	
	Private Sub mass_cmdModify_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mass_cmdModify.Click
		
		'---MODIFY A SELECTED PANEL
		Dim sp As Object
		
		If SolarPanels.Count = 0 Then Exit Sub
		
		' This writes into the panel under the selected row, using the same 0-to-1 index shift as
		' the list.
		sp = SolarPanels.Item(mass_lstPanels.SelectedIndex + 1)
		
		If mass_optPanelType_0.Checked = True Then
			sp.PanelType = "Type1"
		End If
		If mass_optPanelType_1.Checked = True Then
			sp.PanelType = "Type2"
		End If
		If mass_optPanelType_2.Checked = True Then
			sp.PanelType = "Type3"
		End If
		
		' Panel length and width are copied here from the text boxes. Their Leave handlers only
		' limit the text, so a panel changes only through Modify.
		sp.PanelLength = mass_txtPanelLength.Text
		sp.PanelWidth = mass_txtPanelWidth.Text
		' Mass is stored as a whole number. CInt rounds half to even, so 2.5 becomes 2 and 3.5
		' becomes 4.
		sp.PanelMass = CInt(mass_txtPanelMass.Text)
		sp.PanelFace = mass_cmbFace.Text
		sp.PanelDir = mass_cmbDirection.Text
		sp.PanelHpos = mass_cmbPosition.Text
		
		' Names follow "<position>_<type> [<face>]", and Type3 adds " : <direction>". For example,
		' row 0 holding Type3 on "+ X" pointing "+ Z" gives "1_Type3 [+ X : + Z]".
		If sp.PanelType = "Type3" Then
			sp.PanelName = CStr(mass_lstPanels.SelectedIndex + 1) & "_" & sp.PanelType & " [" & sp.PanelFace & " : " & sp.PanelDir & "]"
			' Replacing the row text in place keeps the list order and the current selection.
			mass_lstPanels.Items.Item(mass_lstPanels.SelectedIndex) = sp.PanelName
		Else
			sp.PanelName = CStr(mass_lstPanels.SelectedIndex + 1) & "_" & sp.PanelType & " [" & sp.PanelFace & "]"
			mass_lstPanels.Items.Item(mass_lstPanels.SelectedIndex) = sp.PanelName
		End If
		sp = Nothing
		
		update_attitude_data()
		blnIsNewPrj = True
		
		CameraTransition(SolarPanels.Item(mass_lstPanels.SelectedIndex + 1).PanelFace)
		
	End Sub
	
	Private Sub mass_lstPanels_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mass_lstPanels.SelectedIndexChanged
		
		'---DISPLAY PANEL CHARACTERISTICS WHEN SELECTING A PANEL IN THE LIST
		Dim sp As CSolarPanel
		Dim tmp2 As String
		If mass_lstPanels.SelectedIndex >= 0 Then
			sp = SolarPanels.Item(mass_lstPanels.SelectedIndex + 1)
		Else
			Exit Sub
		End If
		' Type1 is checked first so that a type matching no case below is shown as Type1.
		mass_optPanelType_0.Checked = True
		
		tmp2 = sp.PanelType
		Select Case tmp2
			Case "Type1"
				mass_optPanelType_0.Checked = True
				mass_optPanelType_1.Checked = False
				mass_optPanelType_2.Checked = False
				' Type1 and Type3 allow only the four side faces, while Type2 also allows ± Z. The
				' Type1 face order differs from the other types.
				With mass_cmbFace
					.Items.Clear()
					.Items.Add("+ X")
					.Items.Add("+ Y")
					.Items.Add("- X")
					.Items.Add("- Y")
					.Text = sp.PanelFace
				End With
				With mass_cmbDirection
					.Items.Clear()
					.Enabled = False
				End With
				With mass_cmbPosition
					.Items.Clear()
					.Enabled = False
				End With
				
			Case "Type2"
				mass_optPanelType_0.Checked = False
				mass_optPanelType_1.Checked = True
				mass_optPanelType_2.Checked = False
				With mass_cmbFace
					.Enabled = True
					.Items.Clear()
					.Items.Add("+ X")
					.Items.Add("- X")
					.Items.Add("+ Y")
					.Items.Add("- Y")
					.Items.Add("+ Z")
					.Items.Add("- Z")
					.Text = sp.PanelFace
				End With
				With mass_cmbDirection
					.Items.Clear()
					.Enabled = False
				End With
				With mass_cmbPosition
					.Items.Clear()
					.Enabled = False
				End With
				
			Case "Type3"
				mass_optPanelType_0.Checked = False
				mass_optPanelType_1.Checked = False
				mass_optPanelType_2.Checked = True
				With mass_cmbFace
					.Enabled = True
					.Items.Clear()
					.Items.Add("+ X")
					.Items.Add("- X")
					.Items.Add("+ Y")
					.Items.Add("- Y")
					.Text = sp.PanelFace
				End With
				' Only Type3 uses direction and position. The other types clear and disable these
				' boxes.
				With mass_cmbDirection
					.Items.Clear()
					.Enabled = True
					.Items.Add("+ Z")
					.Items.Add("- Z")
					.Text = sp.PanelDir
				End With
				With mass_cmbPosition
					.Items.Clear()
					.Enabled = True
					.Items.Add("Upper")
					.Items.Add("Middle")
					.Items.Add("Lower")
					.Text = sp.PanelHpos
				End With
		End Select
		' Size and mass are filled after the Select so they show for every type.
		mass_txtPanelWidth.Text = CStr(sp.PanelWidth)
		mass_txtPanelLength.Text = CStr(sp.PanelLength)
		mass_txtPanelMass.Text = CStr(sp.PanelMass)
		CameraTransition(sp.PanelFace)
		
	End Sub
	
	''' <summary>
	''' This fills the body fields and the panel list, then sets up and draws the 3D preview.
	''' </summary>
	Private Sub frmMountPanels_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'---UPDATE FORM COMPLETLY BEFORE LOADING IT
		'UPGRADE_ISSUE: Le caractère & dans les éléments GDI+ n'est pas traité. Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="E86DD7CC-276B-4AD9-B068-9B9CF934F2D3"'
		
		'UPGRADE_WARNING: Couldn't resolve default property of object Application.Info.DirectoryPath. Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Dim image As New System.Drawing.Bitmap((My.Application.Info.DirectoryPath & "\Data\Textures\Pan1.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
		' Red pixels in the panel picture become transparent.
		image.MakeTransparent(System.Drawing.Color.Red)
		
		zpict_5.Image = image
		
		' "0.0#" shows one or two decimals (1.5 as "1.5", 1.456 as "1.46"). The Leave handlers
		' later reformat with three decimals ("1.500").
		mass_txtBodyHeigth.Text = Format(Satellite.satBodyHeight, "0.0#")
		mass_txtBodyWidth.Text = Format(Satellite.satBodyWidth, "0.0#")
		mass_optPanelType_0.Checked = True
		
		'---PANEL FACE SELECTION
		With mass_cmbFace
			.Enabled = True
			.Items.Clear()
			.Items.Add("+ X")
			.Items.Add("+ Y")
			.Items.Add("- X")
			.Items.Add("- Y")
			.SelectedIndex = 0
		End With
		With mass_cmbDirection
			.Items.Clear()
			.Enabled = False
		End With
		mass_lblPanelOrient.Enabled = False
		With mass_cmbPosition
			.Items.Clear()
			.Enabled = False
		End With
		mass_lblPanelPos.Enabled = False
		
		'---FILLING SOLAR PANELS LIST
		Dim i As Short
		Dim sp As CSolarPanel
		mass_lstPanels.Items.Clear()
		If SolarPanels.Count > 0 Then
			' Rows are added in collection order, so row i - 1 holds panel i.
			For i = 1 To SolarPanels.Count
				sp = SolarPanels.Item(i)
				mass_lstPanels.Items.Add(sp.PanelName)
			Next i
			mass_lstPanels.SelectedIndex = 0
		End If
		
		'---DRAW SATELLITE BASIC BODY
		glInitialize()
		
		'---DRAW SATELLITE'S SOLAR PANELS
		CameraTransition("+ X")
		' glInitialize runs before the camera is set and the satellite is drawn.
		gl_DrawSatellite()
		
		
	End Sub
	
	Private Sub mass_txtBodyHeigth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mass_txtBodyHeigth.Leave
		'---SATELLITE BODY HEIGHT VALUE CHECKING
		Dim bh As Double
		
		If IsNumeric(mass_txtBodyHeigth.Text) Then
			'leave with a Console Input
			bh = CDbl(mass_txtBodyHeigth.Text)
			' Height is limited by BodyHeigth_min and BodyHeigth_max. It is stored before the CG
			' test because the Gz check reads satBodyHeight for its bounds.
			bh = value_limiter(bh, BodyHeigth_min, BodyHeigth_max)
			mass_txtBodyHeigth.Text = Format(bh, "#0.000")
			Satellite.satBodyHeight = bh
			
			'---testing body inertial frame coordinates
			
			'UPGRADE_WARNING: Couldn't resolve default property of object BodyCG.Z. Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If System.Math.Abs(BodyCG.Z) > bh / 2 Then
				' The CG Z must stay within ± half the height. For example, a height of 2.0 allows
				' -1.0 to 1.0, so a CG Z of 1.3 is re-limited by rerunning the Gz check on the Gz
				' text box value.
				mass_txtGz_Leave(mass_txtGz, New System.EventArgs())
				MsgBox("CG position changed because it was not longer inside the body" & vbCrLf _
				 & "Please check new values.")
			End If
		Else
			MsgBox("Please enter a number !")
			' Text that is not a number is replaced by the last stored height, and focus returns
			' to the box.
			mass_txtBodyHeigth.Text = Format(Satellite.satBodyHeight, "#0.000")
			mass_txtBodyHeigth.Focus()
		End If
		update_attitude_data()
		blnIsNewPrj = True
	End Sub
	
	Private Sub mass_txtBodyWidth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mass_txtBodyWidth.Leave
		'--SATELLITE BODY WIDTH VALUE CHECKING
		
		Dim bw As Double
		
		If IsNumeric(mass_txtBodyWidth.Text) Then
			'leave with a Console Input
			bw = CDbl(mass_txtBodyWidth.Text)
			bw = value_limiter(bw, BodyWidth_min, BodyWidth_max)
			mass_txtBodyWidth.Text = Format(bw, "#0.000")
			' Width is stored as Single, before the CG test, because the Gx and Gy limits read
			' satBodyWidth.
			Satellite.satBodyWidth = CSng(bw)
			
			'---testing body inertial frame coordinates
			
			'UPGRADE_WARNING: Couldn't resolve default property of object BodyCG.Y. Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			'UPGRADE_WARNING: Couldn't resolve default property of object BodyCG.X. Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If (System.Math.Abs(BodyCG.X) > bw / 2) Or (System.Math.Abs(BodyCG.Y) > bw / 2) Then
				' Both X and Y are bounded by half the width, so either one falling outside reruns
				' both checks.
				mass_txtGx_Leave(mass_txtGx, New System.EventArgs())
				mass_txtGy_Leave(mass_txtGy, New System.EventArgs())
				MsgBox("CG position changed because it was not longer inside the body" & vbCrLf _
				 & "Please check new values.")
			End If
		Else
			MsgBox("Please enter a number !")
			mass_txtBodyWidth.Text = Format(Satellite.satBodyWidth, "#0.000")
			mass_txtBodyWidth.Focus()
		End If
		
		update_attitude_data()
		blnIsNewPrj = True
	End Sub
	
	Private Sub mass_txtPanelLength_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mass_txtPanelLength.Leave
		'---SOLAR PANEL LENGTH VALUE CHECKING
		Dim length As Double
		
		If IsNumeric(mass_txtPanelLength.Text) Then
			'leave with a Console Input
			length = CDbl(mass_txtPanelLength.Text)
			length = value_limiter(length, PanelLength_min, PanelLength_max)
			mass_txtPanelLength.Text = Format(length, "#0.000")
			
			
		Else
			MsgBox("Please enter a number !")
			' Unlike the body fields, which restore the stored value, bad panel sizes fall back to
			' 1.
			mass_txtPanelLength.Text = CStr(1)
			mass_txtPanelLength.Focus()
		End If
	End Sub
	
	Private Sub mass_txtPanelWidth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mass_txtPanelWidth.Leave
		'---SOLAR PANEL WIDTH VALUE CHECKING
		
		Dim width As Double
		
		If IsNumeric(mass_txtPanelWidth.Text) Then
			'leave with a Console Input
			width = CDbl(mass_txtPanelWidth.Text)
			width = value_limiter(width, PanelWidth_min, PanelWidth_max)
			mass_txtPanelWidth.Text = Format(width, "#0.000")
			
		Else
			MsgBox("Please enter a number !")
			mass_txtPanelWidth.Text = CStr(1)
			mass_txtPanelWidth.Focus()
		End If
	End Sub
	
	
	''' <summary>
	''' Switching type resets face to "+ X", and for Type3 also direction to "+ Z" and position to
	''' "Upper". Any earlier selection is lost.
	''' </summary>
	Private Sub mass_optPanelType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mass_optPanelType_0.CheckedChanged, mass_optPanelType_1.CheckedChanged, mass_optPanelType_2.CheckedChanged
		
		'---ADAPT THE FORM (PANEL FACE SELECTION BOXES) ACCORDING TO THE PANEL TYPE
		If mass_optPanelType_0.Checked = True Then
			mass_optPanelType_0.Checked = True
			mass_optPanelType_1.Checked = False
			mass_optPanelType_2.Checked = False
			With mass_cmbFace
				.Items.Clear()
				.Items.Add("+ X")
				.Items.Add("+ Y")
				.Items.Add("- X")
				.Items.Add("- Y")
				.Text = "+ X"
			End With
			With mass_cmbDirection
				.Items.Clear()
				.Enabled = False
			End With
			With mass_cmbPosition
				.Items.Clear()
				.Enabled = False
			End With
			mass_lblPanelOrient.Enabled = False
			mass_lblPanelPos.Enabled = False
			
		ElseIf mass_optPanelType_1.Checked = True Then
			mass_optPanelType_0.Checked = False
			mass_optPanelType_1.Checked = True
			mass_optPanelType_2.Checked = False
			With mass_cmbFace
				.Enabled = True
				.Items.Clear()
				.Items.Add("+ X")
				.Items.Add("- X")
				.Items.Add("+ Y")
				.Items.Add("- Y")
				.Items.Add("+ Z")
				.Items.Add("- Z")
				.Text = "+ X"
			End With
			With mass_cmbDirection
				.Items.Clear()
				.Enabled = False
			End With
			With mass_cmbPosition
				.Items.Clear()
				.Enabled = False
			End With
			mass_lblPanelOrient.Enabled = False
			mass_lblPanelPos.Enabled = False
			
		Else
			mass_optPanelType_0.Checked = False
			mass_optPanelType_1.Checked = False
			mass_optPanelType_2.Checked = True
			With mass_cmbFace
				.Enabled = True
				.Items.Clear()
				.Items.Add("+ X")
				.Items.Add("- X")
				.Items.Add("+ Y")
				.Items.Add("- Y")
				.Text = "+ X"
			End With
			With mass_cmbDirection
				.Items.Clear()
				.Enabled = True
				.Items.Add("+ Z")
				.Items.Add("- Z")
				.Text = "+ Z"
			End With
			mass_lblPanelOrient.Enabled = True
			mass_lblPanelPos.Enabled = True
			With mass_cmbPosition
				.Items.Clear()
				.Enabled = True
				.Items.Add("Upper")
				.Items.Add("Middle")
				.Items.Add("Lower")
				.Text = "Upper"
			End With
			
		End If
	End Sub
	
	Private Sub mass_txtGx_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mass_txtGx.Leave
		
		'---satellite CG abcissa coordinate value checking
		Dim cgx As Double
		
		If IsNumeric(mass_txtGx.Text) Then
			'leave with a Console Input
			cgx = CDbl(mass_txtGx.Text)
			' CG X is limited to ± half the body width. For example, a width of 1.2 allows -0.6 to
			' 0.6.
			cgx = value_limiter(cgx, -Satellite.satBodyWidth / 2, Satellite.satBodyWidth / 2)
			mass_txtGx.Text = Format(cgx, "#0.000")
			
			'UPGRADE_WARNING: Couldn't resolve default property of object BodyCG.X. Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			BodyCG.X = cgx
			
		Else
			MsgBox("Please enter a number !")
			'UPGRADE_WARNING: Couldn't resolve default property of object BodyCG.X. Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			mass_txtGx.Text = Format(BodyCG.X, "#0.000")
			mass_txtGx.Focus()
		End If
		update_attitude_data()
		blnIsNewPrj = True
	End Sub
	'UPGRADE_WARNING: Gestionnaire d'événements mass_txtGy.Leave a changé pour s'exécuter lors du clic sur un objet connexe. Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mass_txtGy_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mass_txtGy.Leave
		
		'---satellite CG ordinate coordinate value checking
		Dim cgy As Double
		
		If IsNumeric(mass_txtGy.Text) Then
			'leave with a Console Input
			cgy = CDbl(mass_txtGy.Text)
			' CG Y uses the same ± half-width range as X.
			cgy = value_limiter(cgy, -Satellite.satBodyWidth / 2, Satellite.satBodyWidth / 2)
			mass_txtGy.Text = Format(cgy, "#0.000")
			
			'UPGRADE_WARNING: Couldn't resolve default property of object BodyCG.Y. Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			BodyCG.Y = cgy
			
		Else
			MsgBox("Please enter a number !")
			'UPGRADE_WARNING: Couldn't resolve default property of object BodyCG.Y. Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			mass_txtGy.Text = Format(BodyCG.Y, "#0.000")
			mass_txtGy.Focus()
		End If
		update_attitude_data()
		blnIsNewPrj = True
	End Sub
	'UPGRADE_WARNING: Gestionnaire d'événements mass_txtGz.Leave a changé pour s'exécuter lors du clic sur un objet connexe. Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mass_txtGz_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mass_txtGz.Leave
		
		'---satellite cg heigth coordinate coordinate value checking
		Dim cgz As Double
		
		If IsNumeric(mass_txtGz.Text) Then
			'leave with a Console Input
			cgz = CDbl(mass_txtGz.Text)
			' CG Z is limited to ± half the body height.
			cgz = value_limiter(cgz, -Satellite.satBodyHeight / 2, Satellite.satBodyHeight / 2)
			mass_txtGz.Text = Format(cgz, "#0.000")
			
			'UPGRADE_WARNING: Couldn't resolve default property of object BodyCG.Z. Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			BodyCG.Z = cgz
			
		Else
			MsgBox("Please enter a number !")
			'UPGRADE_WARNING: Couldn't resolve default property of object BodyCG.Z. Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			mass_txtGz.Text = Format(BodyCG.Z, "#0.000")
			mass_txtGz.Focus()
		End If
		update_attitude_data()
		blnIsNewPrj = True
	End Sub
	
	Private Sub mass_txtIxx_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mass_txtIxx.Leave
		
		'---satellite body inertia Ixx value checking
		Dim ixx As Double
		
		If IsNumeric(mass_txtIxx.Text) Then
			'leave with a Console Input
			ixx = CDbl(mass_txtIxx.Text)
			' Only Ixx, element (0, 0) of BodyInertia, is edited here, within BodyInertia_min and
			' BodyInertia_max.
			ixx = value_limiter(ixx, BodyInertia_min, BodyInertia_max)
			mass_txtIxx.Text = Format(ixx, "#0.000")
			
			'UPGRADE_WARNING: Couldn't resolve default property of object BodyInertia(). Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			BodyInertia(0, 0) = ixx
		Else
			MsgBox("Please enter a number !")
			'UPGRADE_WARNING: Couldn't resolve default property of object BodyInertia(). Cliquez ici pour en savoir plus : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			mass_txtIxx.Text = Format(BodyInertia(0, 0), "#0.000")
			mass_txtIxx.Focus()
		End If
		update_attitude_data()
		blnIsNewPrj = True
	End Sub
	' TODO Attitude: the configuration form's missing members and wiring, project files, attitude curves and report
	Private Sub update_attitude_data()
	End Sub

	Public Sub update_attitude_conf()
	End Sub

	Private Sub CameraTransition(ByVal face As String)
	End Sub

	Private Sub glInitialize()
	End Sub

	Private Sub gl_DrawSatellite()
	End Sub
End Class
