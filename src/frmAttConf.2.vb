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
		Dim sp As Object
		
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
				sp = SolarPanels.Item(i)
				If sp.PanelType = "Type3" Then
					sp.PanelName = CStr(i) & "_" & sp.PanelType & " [" & sp.PanelFace & " : " & sp.paneldir & "]"
				Else
					sp.PanelName = CStr(i) & "_" & sp.PanelType & " [" & sp.PanelFace & "]"
				End If
				
				mass_lstPanels.Items.Add((sp.PanelName))
				sp = Nothing
				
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
		sp.PanelMass = CSng(mass_txtPanelMass.Text)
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
		If mass_lstPanels.SelectedIndex >= 0 Then
			sp = SolarPanels.Item(mass_lstPanels.SelectedIndex + 1)
		Else
			Exit Sub
		End If
		' Type1 is checked first so that a type matching no case below is shown as Type1.
		mass_optPanelType_0.Checked = True
		
		Select Case sp.PanelType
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
			bh = CDbl(mass_txtBodyHeigth.Text)
			' Height is limited by BodyHeigth_min and BodyHeigth_max. It is stored before the CG
			' test because the Gz check reads satBodyHeight for its bounds.
			bh = value_limiter(bh, BodyHeigth_min, BodyHeigth_max)
			mass_txtBodyHeigth.Text = Format(bh, "#0.000")
			Satellite.satBodyHeight = bh
			
			'---testing body inertial frame coordinates
			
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
			bw = CDbl(mass_txtBodyWidth.Text)
			bw = value_limiter(bw, BodyWidth_min, BodyWidth_max)
			mass_txtBodyWidth.Text = Format(bw, "#0.000")
			' Width is stored as Single, before the CG test, because the Gx and Gy limits read
			' satBodyWidth.
			Satellite.satBodyWidth = CSng(bw)
			
			'---testing body inertial frame coordinates
			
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
			cgx = CDbl(mass_txtGx.Text)
			' CG X is limited to ± half the body width. For example, a width of 1.2 allows -0.6 to
			' 0.6.
			cgx = value_limiter(cgx, -Satellite.satBodyWidth / 2, Satellite.satBodyWidth / 2)
			mass_txtGx.Text = Format(cgx, "#0.000")
			
			BodyCG.X = cgx
			
		Else
			MsgBox("Please enter a number !")
			mass_txtGx.Text = Format(BodyCG.X, "#0.000")
			mass_txtGx.Focus()
		End If
		update_attitude_data()
		blnIsNewPrj = True
	End Sub
	Private Sub mass_txtGy_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mass_txtGy.Leave
		
		'---satellite CG ordinate coordinate value checking
		Dim cgy As Double
		
		If IsNumeric(mass_txtGy.Text) Then
			cgy = CDbl(mass_txtGy.Text)
			' CG Y uses the same ± half-width range as X.
			cgy = value_limiter(cgy, -Satellite.satBodyWidth / 2, Satellite.satBodyWidth / 2)
			mass_txtGy.Text = Format(cgy, "#0.000")
			
			BodyCG.Y = cgy
			
		Else
			MsgBox("Please enter a number !")
			mass_txtGy.Text = Format(BodyCG.Y, "#0.000")
			mass_txtGy.Focus()
		End If
		update_attitude_data()
		blnIsNewPrj = True
	End Sub
	Private Sub mass_txtGz_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mass_txtGz.Leave
		
		'---satellite cg heigth coordinate coordinate value checking
		Dim cgz As Double
		
		If IsNumeric(mass_txtGz.Text) Then
			cgz = CDbl(mass_txtGz.Text)
			' CG Z is limited to ± half the body height.
			cgz = value_limiter(cgz, -Satellite.satBodyHeight / 2, Satellite.satBodyHeight / 2)
			mass_txtGz.Text = Format(cgz, "#0.000")
			
			BodyCG.Z = cgz
			
		Else
			MsgBox("Please enter a number !")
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
			ixx = CDbl(mass_txtIxx.Text)
			' Only Ixx, element (0, 0) of BodyInertia, is edited here, within BodyInertia_min and
			' BodyInertia_max.
			ixx = value_limiter(ixx, BodyInertia_min, BodyInertia_max)
			mass_txtIxx.Text = Format(ixx, "#0.000")
			
			BodyInertia(0, 0) = ixx
		Else
			MsgBox("Please enter a number !")
			mass_txtIxx.Text = Format(BodyInertia(0, 0), "#0.000")
			mass_txtIxx.Focus()
		End If
		update_attitude_data()
		blnIsNewPrj = True
	End Sub
	''' <summary>
	''' "Add >>": a new panel built from the panel boxes, as mass_cmdModify_Click builds one, put
	''' at the end of SolarPanels and of the list.
	''' </summary>
	Private Sub mass_cmdAddPanel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mass_cmdAddPanel.Click
		
		'---ADD A PANEL
		Dim sp As New CSolarPanel
		
		' The power form names 8 panels at most.
		If SolarPanels.Count = 8 Then
			MsgBox("You cannot create more than 8 panels")
			Exit Sub
		End If
		
		If mass_optPanelType_0.Checked = True Then sp.PanelType = "Type1"
		If mass_optPanelType_1.Checked = True Then sp.PanelType = "Type2"
		If mass_optPanelType_2.Checked = True Then sp.PanelType = "Type3"
		sp.PanelLength = CSng(mass_txtPanelLength.Text)
		sp.PanelWidth = CSng(mass_txtPanelWidth.Text)
		sp.PanelMass = CSng(mass_txtPanelMass.Text)
		sp.PanelFace = mass_cmbFace.Text
		sp.PanelDir = mass_cmbDirection.Text
		sp.PanelHpos = mass_cmbPosition.Text
		sp.PanelSurf = sp.PanelLength * sp.PanelWidth
		' The cells cover the panel; the thermal values can be changed on the power form.
		sp.PanelNbString = Int(sp.PanelSurf * 10000 / (cell_ns * cell_surf))
		sp.PanelCellAlf = 0.8
		sp.PanelCellEps = 0.8
		sp.PanelBackAlf = 0.2
		sp.PanelBackEps = 0.8
		sp.PanelSpecHeat = 1000 * sp.PanelMass
		
		SolarPanels.Add(sp)
		' save_att_and_pwr_conf writes PanelsNumber panels.
		PanelsNumber = SolarPanels.Count
		If sp.PanelType = "Type3" Then
			sp.PanelName = CStr(PanelsNumber) & "_" & sp.PanelType & " [" & sp.PanelFace & " : " & sp.PanelDir & "]"
		Else
			sp.PanelName = CStr(PanelsNumber) & "_" & sp.PanelType & " [" & sp.PanelFace & "]"
		End If
		mass_lstPanels.Items.Add(sp.PanelName)
		' Selecting the new row shows it and moves the camera to its face.
		mass_lstPanels.SelectedIndex = PanelsNumber - 1
		
		update_attitude_data()
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' Centre r of a panel and its length (u) and width (v) directions, in body axes from the
	''' body centre. Type2 lies on its face (length upright, or along X on a Z face). Type1 and
	''' Type3 are wings out of their side face, flat in the XY plane (a Type1 wing shown at rest);
	''' Type3 sits at the top, middle or bottom of the face.
	''' </summary>
	Private Sub PanelGeometry(ByVal sp As CSolarPanel, ByRef r As basDeclaration.vector, ByRef u As basDeclaration.vector, ByRef v As basDeclaration.vector)
		Dim f As basDeclaration.vector = vect_face(InStr("XYZ", Microsoft.VisualBasic.Right(sp.PanelFace, 1)) - 1 + IIf(Microsoft.VisualBasic.Left(sp.PanelFace, 1) = "-", 3, 0))
		v.X = System.Math.Abs(f.Y) : v.Y = System.Math.Abs(f.X) : v.Z = 0
		If sp.PanelType = "Type2" Then
			r = vctMultScalar(f, IIf(f.Z = 0, Satellite.satBodyWidth, Satellite.satBodyHeight) / 2)
			u.X = System.Math.Abs(f.Z) : u.Y = 0 : u.Z = 1 - System.Math.Abs(f.Z)
			v.Y = v.Y + System.Math.Abs(f.Z)
		Else
			r = vctMultScalar(f, (Satellite.satBodyWidth + sp.PanelLength) / 2)
			u = f
			If sp.PanelType = "Type3" Then r.Z = Satellite.satBodyHeight / 2 * IIf(sp.PanelHpos = "Upper", 1, IIf(sp.PanelHpos = "Middle", 0, -1))
		End If
	End Sub
	
	''' <summary>
	''' Synthesis: SatMass, SatCG and SatInertia of the body, the panels, the boom tip mass
	''' (GravityMass at GravityDist) and the dampers (DampersMass(i) at DampersDist(i) on axis i),
	''' shown in the Synthesis labels. SatInertia keeps the convention of BodyInertia: products of
	''' inertia off the diagonal, which couple_gravite turns into the tensor.
	''' </summary>
	Private Sub update_attitude_data()
		Dim i, j As Short
		Dim sp As CSolarPanel
		Dim r, u, v As basDeclaration.vector
		Dim T(2, 2), P(2, 2) As Double
		
		SatMass = BodyMass + GravityMass
		SatCG = vctAdd(vctMultScalar(BodyCG, BodyMass), vctMultScalar(GravityDist, GravityMass))
		For i = 0 To 2
			SatMass = SatMass + DampersMass(i)
			SatCG = vctAdd(SatCG, vctMultScalar(vect_face(i), DampersMass(i) * DampersDist(i)))
		Next
		For Each sp In SolarPanels
			sp.PanelSurf = sp.PanelLength * sp.PanelWidth
			PanelGeometry(sp, r, u, v)
			SatMass = SatMass + sp.PanelMass
			SatCG = vctAdd(SatCG, vctMultScalar(r, sp.PanelMass))
		Next
		If SatMass > 0 Then SatCG = vctMultScalar(SatCG, 1 / SatMass)
		
		' Huygens works on the tensor: products of inertia with their sign changed.
		For i = 0 To 2
			For j = 0 To 2
				T(i, j) = IIf(i = j, 1, -1) * BodyInertia(i, j)
			Next
		Next
		T = Huygens(T, BodyMass, SatCG, BodyCG)
		T = MatrixAdd(T, Huygens(P, GravityMass, SatCG, GravityDist))
		For i = 0 To 2
			T = MatrixAdd(T, Huygens(P, DampersMass(i), SatCG, vctMultScalar(vect_face(i), DampersDist(i))))
		Next
		' A thin plate: m.W²/12 about its length, m.L²/12 about its width, m.(L²+W²)/12 about its
		' normal.
		For Each sp In SolarPanels
			PanelGeometry(sp, r, u, v)
			P(0, 0) = sp.PanelMass / 12 * (sp.PanelWidth ^ 2 * u.X ^ 2 + sp.PanelLength ^ 2 * v.X ^ 2 + (sp.PanelLength ^ 2 + sp.PanelWidth ^ 2) * (1 - u.X ^ 2 - v.X ^ 2))
			P(1, 1) = sp.PanelMass / 12 * (sp.PanelWidth ^ 2 * u.Y ^ 2 + sp.PanelLength ^ 2 * v.Y ^ 2 + (sp.PanelLength ^ 2 + sp.PanelWidth ^ 2) * (1 - u.Y ^ 2 - v.Y ^ 2))
			P(2, 2) = sp.PanelMass / 12 * (sp.PanelWidth ^ 2 * u.Z ^ 2 + sp.PanelLength ^ 2 * v.Z ^ 2 + (sp.PanelLength ^ 2 + sp.PanelWidth ^ 2) * (1 - u.Z ^ 2 - v.Z ^ 2))
			T = MatrixAdd(T, Huygens(P, sp.PanelMass, SatCG, r))
		Next
		For i = 0 To 2
			For j = 0 To 2
				SatInertia(i, j) = IIf(i = j, 1, -1) * T(i, j)
			Next
		Next
		
		mass_lblSatMass.Text = Format(SatMass, "0.00")
		mass_lblSatGx.Text = Format(SatCG.X, "0.00")
		mass_lblSatGy.Text = Format(SatCG.Y, "0.00")
		mass_lblSatGz.Text = Format(SatCG.Z, "0.00")
		mass_lblSatIxx.Text = Format(SatInertia(0, 0), "0.00")
		mass_lblSatIyy.Text = Format(SatInertia(1, 1), "0.00")
		mass_lblSatIzz.Text = Format(SatInertia(2, 2), "0.00")
		mass_lblSatIxy.Text = Format(SatInertia(0, 1), "0.00")
		mass_lblSatIxz.Text = Format(SatInertia(0, 2), "0.00")
		mass_lblSatIyz.Text = Format(SatInertia(1, 2), "0.00")
		
		gl_DrawSatellite()
	End Sub
	
	''' <summary>
	''' Shows in the form the attitude data the program holds, in the format of the Leave
	''' handlers, and refills the panel list (the power form reads the panel names from it). The
	''' event list is left alone: its own handler calls this.
	''' </summary>
	Public Sub update_attitude_conf()
		Dim i As Short
		Dim sp As CSolarPanel
		Dim xyz As String
		
		mass_txtBodyMass.Text = Format(BodyMass, "#0.000")
		mass_txtBodyHeigth.Text = Format(Satellite.satBodyHeight, "#0.000")
		mass_txtBodyWidth.Text = Format(Satellite.satBodyWidth, "#0.000")
		mass_txtGx.Text = Format(BodyCG.X, "#0.000")
		mass_txtGy.Text = Format(BodyCG.Y, "#0.000")
		mass_txtGz.Text = Format(BodyCG.Z, "#0.000")
		mass_txtIxx.Text = Format(BodyInertia(0, 0), "#0.000")
		mass_txtIyy.Text = Format(BodyInertia(1, 1), "#0.000")
		mass_txtIzz.Text = Format(BodyInertia(2, 2), "#0.000")
		mass_txtIxy.Text = Format(BodyInertia(0, 1), "#0.000")
		mass_txtIxz.Text = Format(BodyInertia(0, 2), "#0.000")
		mass_txtIyz.Text = Format(BodyInertia(1, 2), "#0.000")
		mass_txtBoomMass.Text = Format(GravityMass, "#0.000")
		mass_txtBoomDist.Text = Format(vctNorme(GravityDist), "#0.000")
		' The boom face is the axis and sign of GravityDist; the items are "+ X", "- X", "+ Y",
		' "- Y", "+ Z", "- Z".
		With GravityDist
			If System.Math.Abs(.Y) > System.Math.Abs(.X) And System.Math.Abs(.Y) >= System.Math.Abs(.Z) Then
				mass_cmbBoomFace.SelectedIndex = IIf(.Y < 0, 3, 2)
			ElseIf System.Math.Abs(.Z) > System.Math.Abs(.X) Then
				mass_cmbBoomFace.SelectedIndex = IIf(.Z < 0, 5, 4)
			Else
				mass_cmbBoomFace.SelectedIndex = IIf(.X < 0, 1, 0)
			End If
		End With
		
		For i = 0 To 5
			Controls.Find("prop_txtCN_" & i, True)(0).Text = Format(Cn_aero(i), "#0.000")
			Controls.Find("prop_txtCT_" & i, True)(0).Text = Format(Ct_aero(i), "#0.000")
			Controls.Find("prop_txtCR_" & i, True)(0).Text = Format(Cr_solar(i), "#0.000")
			Controls.Find("prop_txtCD_" & i, True)(0).Text = Format(Cd_solar(i), "#0.000")
		Next
		prop_txtMG_X.Text = Format(dipsat_passive.X, "#0.000")
		prop_txtMG_Y.Text = Format(dipsat_passive.Y, "#0.000")
		prop_txtMG_Z.Text = Format(dipsat_passive.Z, "#0.000")
		act_txtMG_X.Text = Format(dipsat_active.X, "#0.000")
		act_txtMG_Y.Text = Format(dipsat_active.Y, "#0.000")
		act_txtMG_Z.Text = Format(dipsat_active.Z, "#0.000")
		For i = 0 To 2
			xyz = Mid("XYZ", i + 1, 1)
			Controls.Find("act_txtM" & xyz, True)(0).Text = Format(DampersMass(i), "#0.000")
			Controls.Find("act_txtD" & xyz, True)(0).Text = Format(DampersDist(i), "#0.000")
			Controls.Find("act_txtC" & xyz, True)(0).Text = Format(c(i), "#0.000")
			Controls.Find("act_txtK" & xyz, True)(0).Text = Format(kd(i), "#0.000")
			Controls.Find("act_txtMN_" & xyz, True)(0).Text = Format(jet(i), "#0.000")
			Controls.Find("act_txtIR" & xyz, True)(0).Text = Format(JR(i), "#0.000")
			Controls.Find("act_txtWR" & xyz, True)(0).Text = Format(om(i), "#0.000")
		Next
		
		mass_lstPanels.Items.Clear()
		For Each sp In SolarPanels
			mass_lstPanels.Items.Add(sp.PanelName)
		Next
		If mass_lstPanels.Items.Count > 0 Then mass_lstPanels.SelectedIndex = 0
	End Sub
	
	''' <summary>
	''' Starts moving the eye, in transitionDuration ms, to look at a face ("+ X" ... "- Z"):
	''' from the side and a little above for a side face, from above or below for a Z face, the
	''' shorter way round. tmrTransition_Tick moves it and draws.
	''' </summary>
	Private Sub CameraTransition(ByVal face As String)
		transitionHorStart = eyeHorAngle
		transitionVertStart = eyeVertAngle
		transitionHorAngle = eyeHorAngle
		transitionVertAngle = 20
		Select Case face
			Case "+ X" : transitionHorAngle = 0
			Case "+ Y" : transitionHorAngle = 90
			Case "- X" : transitionHorAngle = 180
			Case "- Y" : transitionHorAngle = 270
			Case "+ Z" : transitionVertAngle = 80
			Case "- Z" : transitionVertAngle = -80
		End Select
		transitionHorAngle = transitionHorStart + ((transitionHorAngle - transitionHorStart) Mod 360 + 540) Mod 360 - 180
		transitionStartTime = GetTickCount()
		transitionDuration = 1000
		tmrTransition.Enabled = True
	End Sub
	
	Private Sub tmrTransition_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrTransition.Tick
		Dim f As Double = (GetTickCount() - transitionStartTime) / transitionDuration
		If f >= 1 Then
			f = 1
			tmrTransition.Enabled = False
		End If
		eyeHorAngle = transitionHorStart + (transitionHorAngle - transitionHorStart) * f
		eyeVertAngle = transitionVertStart + (transitionVertAngle - transitionVertStart) * f
		gl_DrawSatellite()
	End Sub
	
	''' <summary>
	''' Mouse on the preview, as Label1 says: a left drag turns the eye around the satellite, a
	''' right drag brings it closer or further.
	''' </summary>
	Private Sub mass_pictSatellite_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mass_pictSatellite.MouseDown
		tmrTransition.Enabled = False
		old_x = e.X
		old_y = e.Y
	End Sub
	
	Private Sub mass_pictSatellite_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mass_pictSatellite.MouseMove
		If e.Button = MouseButtons.Left Then
			eyeHorAngle = eyeHorAngle - (e.X - old_x) / 2
			eyeVertAngle = System.Math.Max(-89, System.Math.Min(89, eyeVertAngle + (e.Y - old_y) / 2))
		ElseIf e.Button = MouseButtons.Right Then
			eye_distance = System.Math.Max(1, eye_distance * (1 + (e.Y - old_y) / 100))
		Else
			Exit Sub
		End If
		old_x = e.X
		old_y = e.Y
		gl_DrawSatellite()
	End Sub
	
	''' <summary>
	''' A second GL context, on mass_pictSatellite, with its own fonts; frmMain's context is made
	''' current again afterwards.
	''' </summary>
	Private Sub glInitialize()
		m_intptrHdc_sat = User.GetDC(mass_pictSatellite.Handle)
		setupPixelFormat(CType(m_intptrHdc_sat, Integer))
		hGLRC_sat = Wgl.wglCreateContext(m_intptrHdc_sat)
		Wgl.wglMakeCurrent(m_intptrHdc_sat, hGLRC_sat)
		
		Gl.glEnable(Gl.GL_DEPTH_TEST)
		Gl.glEnable(Gl.GL_BLEND)
		Gl.glBlendFunc(Gl.GL_SRC_ALPHA, Gl.GL_ONE_MINUS_SRC_ALPHA)
		Gl.glEnable(Gl.GL_LINE_SMOOTH)
		Gl.glClearColor(0.0#, 0.0#, 0.0#, 0.0#)
		Gl.glViewport(0, 0, mass_pictSatellite.Width, mass_pictSatellite.Height)
		Gl.glMatrixMode(Gl.GL_PROJECTION)
		Gl.glLoadIdentity()
		Glu.gluPerspective(30.0, mass_pictSatellite.Width / mass_pictSatellite.Height, 0.1, 1000)
		Gl.glMatrixMode(Gl.GL_MODELVIEW)
		gl_BuildFont2D(mass_pictSatellite, font1, font2)
		
		eye_distance = 10
		eyeUp.Z = 1
		
		Wgl.wglMakeCurrent(m_intptrHdc, hGLRC)
	End Sub
	
	''' <summary>
	''' Draws the body (width x width x height), the panels where update_attitude_data places
	''' them, the boom, the body and satellite CGs and the body axes, seen from the eye.
	''' </summary>
	Private Sub gl_DrawSatellite()
		Dim i As Short
		Dim sp As CSolarPanel
		Dim n, r, u, v As basDeclaration.vector
		Dim W As Double = Satellite.satBodyWidth / 2
		Dim H As Double = Satellite.satBodyHeight / 2
		
		If hGLRC_sat = 0 Then Exit Sub
		Wgl.wglMakeCurrent(m_intptrHdc_sat, hGLRC_sat)
		Gl.glClear(Gl.GL_COLOR_BUFFER_BIT Or Gl.GL_DEPTH_BUFFER_BIT)
		Gl.glLoadIdentity()
		eyePos.X = eye_distance * System.Math.Cos(eyeVertAngle * rad) * System.Math.Cos(eyeHorAngle * rad)
		eyePos.Y = eye_distance * System.Math.Cos(eyeVertAngle * rad) * System.Math.Sin(eyeHorAngle * rad)
		eyePos.Z = eye_distance * System.Math.Sin(eyeVertAngle * rad)
		Glu.gluLookAt(eyePos.X, eyePos.Y, eyePos.Z, 0, 0, 0, eyeUp.X, eyeUp.Y, eyeUp.Z)
		
		' Body: face i has centre n.(W, W, H) and half sides u = (W.|ny| + W.|nz|, W.|nx|, 0) and
		' v = (0, W.|nz|, H.(1 - |nz|)).
		Gl.glBegin(Gl.GL_QUADS)
		For i = 0 To 5
			n = vect_face(i)
			Gl.glColor3f(0.5 + 0.07 * i, 0.5 + 0.07 * i, 0.5)
			u.X = W * (System.Math.Abs(n.Y) + System.Math.Abs(n.Z)) : u.Y = W * System.Math.Abs(n.X) : u.Z = 0
			v.X = 0 : v.Y = W * System.Math.Abs(n.Z) : v.Z = H * (1 - System.Math.Abs(n.Z))
			Gl.glVertex3d(n.X * W - u.X - v.X, n.Y * W - u.Y - v.Y, n.Z * H - u.Z - v.Z)
			Gl.glVertex3d(n.X * W + u.X - v.X, n.Y * W + u.Y - v.Y, n.Z * H + u.Z - v.Z)
			Gl.glVertex3d(n.X * W + u.X + v.X, n.Y * W + u.Y + v.Y, n.Z * H + u.Z + v.Z)
			Gl.glVertex3d(n.X * W - u.X + v.X, n.Y * W - u.Y + v.Y, n.Z * H - u.Z + v.Z)
		Next
		' Panels in blue; one lying on a face is drawn just off it.
		Gl.glColor3f(0.2, 0.3, 0.9)
		For Each sp In SolarPanels
			PanelGeometry(sp, r, u, v)
			If sp.PanelType = "Type2" Then r = vctAdd(r, vctMultScalar(vctToNorm(r), 0.01))
			u = vctMultScalar(u, sp.PanelLength / 2)
			v = vctMultScalar(v, sp.PanelWidth / 2)
			Gl.glVertex3d(r.X - u.X - v.X, r.Y - u.Y - v.Y, r.Z - u.Z - v.Z)
			Gl.glVertex3d(r.X + u.X - v.X, r.Y + u.Y - v.Y, r.Z + u.Z - v.Z)
			Gl.glVertex3d(r.X + u.X + v.X, r.Y + u.Y + v.Y, r.Z + u.Z + v.Z)
			Gl.glVertex3d(r.X - u.X + v.X, r.Y - u.Y + v.Y, r.Z - u.Z + v.Z)
		Next
		Gl.glEnd()
		
		' Boom from the body centre to its tip mass, and the axes X red, Y green, Z blue.
		Gl.glLineWidth(2)
		Gl.glBegin(Gl.GL_LINES)
		Gl.glColor3f(1, 1, 1)
		Gl.glVertex3d(0, 0, 0)
		Gl.glVertex3d(GravityDist.X, GravityDist.Y, GravityDist.Z)
		For i = 0 To 2
			Gl.glColor3f(IIf(i = 0, 1, 0), IIf(i = 1, 1, 0), IIf(i = 2, 1, 0))
			Gl.glVertex3d(0, 0, 0)
			Gl.glVertex3d(vect_face(i).X * (W + 1), vect_face(i).Y * (W + 1), vect_face(i).Z * (H + 1))
		Next
		Gl.glEnd()
		' Boom tip mass (white), body CG (yellow), satellite CG (magenta).
		Gl.glPointSize(8)
		Gl.glBegin(Gl.GL_POINTS)
		Gl.glColor3f(1, 1, 1)
		Gl.glVertex3d(GravityDist.X, GravityDist.Y, GravityDist.Z)
		Gl.glColor3f(1, 1, 0)
		Gl.glVertex3d(BodyCG.X, BodyCG.Y, BodyCG.Z)
		Gl.glColor3f(1, 0, 1)
		Gl.glVertex3d(SatCG.X, SatCG.Y, SatCG.Z)
		Gl.glEnd()
		Gl.glColor3f(1, 1, 1)
		gl_DrawText("X", W + 1.1, 0, 0, font1)
		gl_DrawText("Y", 0, W + 1.1, 0, font1)
		gl_DrawText("Z", 0, 0, H + 1.1, font1)
		
		Gdi.SwapBuffers(m_intptrHdc_sat)
		Wgl.wglMakeCurrent(m_intptrHdc, hGLRC)
	End Sub
End Class
