' Loads the orbit-editing form and keeps its fields in step with the shared orbit record SatOrbit0
' and the shared Satellite settings. On load it reads a text list of satellites into a combo box
' and two parallel arrays, calls Update_OrbitWindow, then overwrites the orbit text boxes with raw
' values, fills the attitude combos and the distance table, and refreshes the environment display.
' Update_OrbitWindow either applies a preset orbit type or parses the selected database entry from
' data_norad, then rewrites every orbit field and the period. allow_event stays False while the
' fields are filled and becomes True only at the very end. Closing is always cancelled, so OK only
' hides the form, and orbit_checked records which orbit-type option to restore.
Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel

Partial Friend Class frmOrbit
	Inherits System.Windows.Forms.Form

#Region "Fenêtre Windows Form Designer generated code "
#End Region

#Region "distances"
#End Region
	
	Private Sub frmOrbit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        
        Dim fileNumber As Integer
        Dim i As Short
        Dim strData As String
        Dim last_date As udtDate
		
		' ReDim without Preserve clears both arrays and gives them indices 0 to 40.
		ReDim listFiles(40)
		ReDim listSat(40)
		
		allow_event = False
		
		' FreeFile returns a file number not yet open, so this read cannot clash with another open
		' file.
		fileNumber = FreeFile
        FileOpen(fileNumber, My.Application.Info.DirectoryPath & "\Data\Norad\lst_norad.txt", OpenMode.Input)
		
		i = 0
		Do Until EOF(fileNumber)
            strData = LineInput(fileNumber)
            ' A line starting with a space is a satellite entry: the first 49 characters hold the
            ' name and the rest holds the file name. Other lines go only into the combo, so i
            ' counts entries only and array indices differ from combo indices. Each line must be
            ' non-empty and each entry line at least 49 characters long, or Substring throws.
            If strData.Substring(0, 1) = " " Then
                cmbType_Sat.Items.Add(RTrim(strData.Substring(0, 49)))
                listFiles(i) = RTrim(strData.Substring(49))
                listSat(i) = RTrim(strData.Substring(0, 49))
                i = i + 1
            Else
                cmbType_Sat.Items.Add(RTrim(strData.Substring(0)))
            End If
        Loop 
		
		FileClose(fileNumber)
		
		' Runs before the text boxes below are set, so the CStr values written further down
		' replace its formatted text.
		Update_OrbitWindow()
		
		txtName.Text = SatOrbit0.Name

        ColorBox.Color = ColorTranslator.FromOle(Satellite.satColor)
        previewColor.BackColor = ColorBox.Color
		
		cmbFwdTrack.Text = TrackName(Satellite.satFTrackSize, SatOrbit0.SemiMajor_Axis)

        cmbBckTrack.Text = TrackName(Satellite.satBTrackSize, SatOrbit0.SemiMajor_Axis)

		If Satellite.satFootprint Then
			chkFootprint.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			chkFootprint.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		
		'************CALCUL DE LA PERIODE ET LA FREQUENCE
		period = 2 * Math.PI * (SatOrbit0.SemiMajor_Axis ^ 3 / myEarth) ^ 0.5
		' Kepler's third law, T = 2π√(a³/μ), with myEarth as μ, then divided by 60. For example, a
		' = 7000 and μ = 398600 give about 5828, or about 97.1 after the division.
		period = period / 60
		
		cmbTime.SelectedIndex = 0
		
		txtEpochDate.Visible = True
		txtEpochTime.Visible = True
		
		txtNoradEpoch.Visible = False
		
		' Splits the Julian epoch into calendar fields for the two epoch text boxes.
		Call convert_Julian_Gregorian(SatOrbit0.epoch, last_date)
        txtEpochDate.Text = VB.Format(last_date.day, "00") & "-" & VB.Format(last_date.month, "00") & "-" & VB.Format(last_date.year, "0000")
        txtEpochTime.Text = VB.Format(last_date.hour, "00") & ":" & VB.Format(last_date.minute, "00") & ":" & VB.Format(last_date.second, "00")
		
		'******normalement ok pour la date GMT
		last_date.day = "01" 'OKOK pour FORTRAN feb
		last_date.month = "01" 'OKOK pour FORTRAN
		last_date.hour = "00"
		last_date.minute = "00"
		last_date.second = "00"
		
		' The epoch minus the start of its year, plus 1, gives the day of the year with a
		' fractional part, prefixed by the two-digit year. For example, noon on 2 February 2024
		' gives 32.5 + 1, shown as "24033.50000000".
		txtNoradEpoch.Text = VB.Right(CStr(last_date.year), 2) & Format(SatOrbit0.epoch - convert_Gregorian_Julian(last_date) + 1, "000.00000000")
		
		txtA.Text = CStr(SatOrbit0.SemiMajor_Axis)
		txtE.Text = CStr(SatOrbit0.Eccentricity)
		txtI.Text = CStr(SatOrbit0.Inclination)
		txtW.Text = CStr(SatOrbit0.Argument_Perigee)
		txtRAAN.Text = CStr(SatOrbit0.RAAN)
		txtMu.Text = CStr(SatOrbit0.Mean_Anomaly)
		txtBstar.Text = CStr(SatOrbit0.bstar)
		
		' Each unit combo is shown and reset to its first entry.
		cmbSemiMajor.Visible = True
		cmbSemiMajor.SelectedIndex = 0
		cmbEccentricity.Visible = True
		cmbEccentricity.SelectedIndex = 0
		cmbRAAN.Visible = True
		cmbRAAN.SelectedIndex = 0
		cmbAnomaly.Visible = True
		cmbAnomaly.SelectedIndex = 0
		
		'************DATABASE
		cmbType_Sat.SelectedIndex = 0
		
		
		'************COMBOS EVOLVED ATTITUDE
		axis(0) = "x"
		axis(1) = "y"
		axis(2) = "z"
		axis(3) = "-x"
		axis(4) = "-y"
		axis(5) = "-z"
		
		orientation(0) = "nadir"
		orientation(1) = "sun-pointing"
		orientation(2) = "moon-pointing"
		orientation(3) = "velocity"
		orientation(4) = "inertial x"
		orientation(5) = "inertial y"
		orientation(6) = "inertial z"
		orientation(7) = "ground speed"
		
		' Both axis combos and both orientation combos are filled from the same arrays, so a combo
		' index equals the array index.
		For i = 0 To UBound(axis)
			cmbPrinAxis.Items.Add((axis(i)))
			cmbOptAxis.Items.Add((axis(i)))
		Next i
        For i = 0 To UBound(orientation)
            cmbPrinOrient.Items.Add((orientation(i)))
            cmbOptOrient.Items.Add((orientation(i)))
        Next i
		' Defaults are -z toward nadir and x toward velocity. They are replaced below only when
		' the stored string matches a list entry exactly, so any other value keeps the default.
		cmbPrinAxis.SelectedIndex = 5
		cmbPrinOrient.SelectedIndex = 0
		cmbOptAxis.SelectedIndex = 0
		cmbOptOrient.SelectedIndex = 3
		' A Nothing and an empty string both compare equal to vbNullString here, so either one
		' leaves the default in place.
		If Satellite.primaryAxis <> vbNullString Then
			prinAxis = Satellite.primaryAxis
			Select Case prinAxis
				Case "x"
					cmbPrinAxis.SelectedIndex = 0
				Case "y"
					cmbPrinAxis.SelectedIndex = 1
				Case "z"
					cmbPrinAxis.SelectedIndex = 2
				Case "-x"
					cmbPrinAxis.SelectedIndex = 3
				Case "-y"
					cmbPrinAxis.SelectedIndex = 4
				Case "-z"
					cmbPrinAxis.SelectedIndex = 5
			End Select
		End If
		If Satellite.primaryDir <> vbNullString Then
			prinOrient = Satellite.primaryDir
			Select Case prinOrient
				Case "nadir"
					cmbPrinOrient.SelectedIndex = 0
				Case "sun-pointing"
					cmbPrinOrient.SelectedIndex = 1
				Case "moon-pointing"
					cmbPrinOrient.SelectedIndex = 2
				Case "velocity"
					cmbPrinOrient.SelectedIndex = 3
				Case "inertial x"
					cmbPrinOrient.SelectedIndex = 4
				Case "inertial y"
					cmbPrinOrient.SelectedIndex = 5
				Case "inertial z"
					cmbPrinOrient.SelectedIndex = 6
				Case "ground speed"
					cmbPrinOrient.SelectedIndex = 7
			End Select
		End If
		If Satellite.secondaryAxis <> vbNullString Then
			optAxis = Satellite.secondaryAxis
			Select Case optAxis
				Case "x"
					cmbOptAxis.SelectedIndex = 0
				Case "y"
					cmbOptAxis.SelectedIndex = 1
				Case "z"
					cmbOptAxis.SelectedIndex = 2
				Case "-x"
					cmbOptAxis.SelectedIndex = 3
				Case "-y"
					cmbOptAxis.SelectedIndex = 4
				Case "-z"
					cmbOptAxis.SelectedIndex = 5
			End Select
		End If
        If Satellite.secondaryDir <> vbNullString Then
            optOrient = Satellite.secondaryDir
            Select Case optOrient
                Case "nadir"
                    cmbOptOrient.SelectedIndex = 0
                Case "sun-pointing"
                    cmbOptOrient.SelectedIndex = 1
                Case "moon-pointing"
                    cmbOptOrient.SelectedIndex = 2
                Case "velocity"
                    cmbOptOrient.SelectedIndex = 3
                Case "inertial x"
                    cmbOptOrient.SelectedIndex = 4
                Case "inertial y"
                    cmbOptOrient.SelectedIndex = 5
                Case "inertial z"
                    cmbOptOrient.SelectedIndex = 6
                Case "ground speed"
                    cmbOptOrient.SelectedIndex = 7
            End Select
        End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
		' Twelve entries, indices 0 to 11, are filled. dmax lies above and dmin below every one of
		' them.
		dsun(0) = 1.47136383585747E+08
		dsun(1) = 1.47734283137167E+08
		dsun(2) = 1.4877460347896E+08
		dsun(3) = 1.50094009236035E+08
		dsun(4) = 1.51234136704803E+08
		dsun(5) = 1.51964678668876E+08
		dsun(6) = 1.52063368430357E+08
		dsun(7) = 1.51511718826698E+08
		dsun(8) = 1.50436237556895E+08
		dsun(9) = 1.49163195894725E+08
		dsun(10) = 1.47961188654898E+08
		dsun(11) = 1.47231119143355E+08
		
		dmax = 1.52101686718472E+08
		dmin = 1.47090267044645E+08
		
		'************LAND / WATER
		
		Call env_update_texts()
		
		Call trace_environment()
		
		' Set only after every field and combo has been filled.
		allow_event = True
	
	End Sub
	
	''' <summary>
	''' Fills the orbit fields from SatOrbit0 for the selected source. With optMain_0 it shows the
	''' orbit-type frame, restores the saved orbit type and may apply preset elements. With
	''' optMain_1 it parses the database record of the selected satellite into SatOrbit0. In both
	''' cases it then rewrites the epoch, every element box and the period from SatOrbit0.
	''' </summary>
	Public Sub Update_OrbitWindow()
		
		If optMain_0.Checked Then
			fraType_Orbit.Visible = True
			fraDatabase.Visible = False
            orbit_checked_loading()
		Else
			fraType_Orbit.Visible = False
			fraDatabase.Visible = True
		End If
		
		
		txtName.Text = SatOrbit0.Name
		
		If optMain_0.Checked Then
            ' This type fixes inclination at 63.4 and argument of perigee at 270 in SatOrbit0, and
            ' makes those two boxes read-only.
            If optType_Orbit_1.Checked Then

                SatOrbit0.Inclination = 63.4
                txtI.ReadOnly = True
                lblI.Enabled = False

                SatOrbit0.Argument_Perigee = 270
                txtW.ReadOnly = True
                lblW.Enabled = False

                SatOrbit0.epoch = 18500 + 2433282.5

                txtA.Text = CStr(500)
                txtE.Text = CStr(0.74096938)
                txtRAAN.Text = CStr(100)
                txtMu.Text = CStr(0)
            End If
            ' Re-enables the two labels but does not clear the ReadOnly flags set for type 1.
            If optType_Orbit_7.Checked Then

                lblI.Enabled = True
                lblW.Enabled = True

                cmbSemiMajor.Visible = True
                cmbSemiMajor.SelectedIndex = 0
                cmbEccentricity.Visible = True
                cmbEccentricity.SelectedIndex = 0
                cmbRAAN.Visible = True
                cmbRAAN.SelectedIndex = 0
                cmbAnomaly.Visible = True
                cmbAnomaly.SelectedIndex = 0

            End If
		ElseIf optMain_1.Checked Then
			' The selected name is searched for in data_norad. The 166 characters
			' starting at its first match are parsed as the record.
			strSatName = lstSatellites.SelectedItem
            ' If the name is absent, InStr returns 0 and Mid raises an error, so the selected item
            ' must occur in data_norad.
            norad_to_Orbit(Mid(data_norad, InStr(data_norad, strSatName), 166), SatOrbit0)

            txtName.Text = SatOrbit0.Name
        End If
        Dim last_date As udtDate
		Call convert_Julian_Gregorian(SatOrbit0.epoch, last_date)
        txtEpochDate.Text = VB.Format(last_date.day, "00") & "-" & VB.Format(last_date.month, "00") & "-" & VB.Format(last_date.year, "0000")
        txtEpochTime.Text = VB.Format(last_date.hour, "00") & ":" & VB.Format(last_date.minute, "00") & ":" & VB.Format(last_date.second, "00")
		' Same day-of-year form as on load, built from a new date whose hour, minute and second
		' default to 0.
		txtNoradEpoch.Text = VB.Right(CStr(last_date.year), 2) & Format(SatOrbit0.epoch - convert_Gregorian_Julian(New udtDate With {.year = last_date.year, .month = 1, .day = 1}) + 1, "000.00000000")
		txtA.Text = Format(SatOrbit0.SemiMajor_Axis, "#0.000")
		txtE.Text = Format(SatOrbit0.Eccentricity, "#0.00000")
		txtI.Text = Format(SatOrbit0.Inclination, "#0.000")
		txtRAAN.Text = Format(SatOrbit0.RAAN, "#0.000")
		txtW.Text = Format(SatOrbit0.Argument_Perigee, "#0.0000")
		txtMu.Text = Format(SatOrbit0.Mean_Anomaly, "#0.000")
		txtBstar.Text = Format(SatOrbit0.bstar, "#0.0000")
		' Recomputed so period matches the SatOrbit0 values just shown.
		period = 2 * Math.PI * ((SatOrbit0.SemiMajor_Axis ^ 3) / myEarth) ^ 0.5
		period = period / 60
		
	End Sub
	
	
	'************KEEP RETURN OK
	
	Private Sub frmOrbit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		' The shortcuts apply only on the first tab. KeyData must equal the whole combination, so
		' Ctrl+Shift+O does not match.
		If tabOrbit.SelectedIndex = 0 Then
            Select Case e.KeyData
                Case Keys.Control Or Keys.O
                    cmdOpen_Click(cmdOpen, New System.EventArgs())
                    e.SuppressKeyPress = True
                Case Keys.Control Or Keys.S
                    cmdSave_Click(cmdSave, New System.EventArgs())
                    e.SuppressKeyPress = True
                Case Keys.Enter
                    ' Moves focus off the edited box onto orbit_lblmsg, and the Enter key itself
                    ' is suppressed.
                    orbit_lblmsg.Focus()
                    e.SuppressKeyPress = True
            End Select
		End If
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		' Hides rather than closes, so the form and its values persist. DoEvents lets pending
		' window messages run before returning.
		Me.Hide()
		System.Windows.Forms.Application.DoEvents()
	End Sub


    Private Sub FermetureForm_closing2(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        ' Every close request is cancelled, so the form is never disposed this way.
        e.Cancel = True
    End Sub

    Private Sub orbit_checked_saving(ByRef i As Integer)
        ' Resets all eight flags and then marks one. An i outside 0 to 7 throws an index error
        ' after the reset.
        orbit_checked = {0, 0, 0, 0, 0, 0, 0, 0}
        orbit_checked(i) = 1
    End Sub

    Private Sub orbit_checked_loading()

        ' The flags are tested from 0 to 7, so the first one set wins. If all are zero, the
        ' current option stays unchanged.
        If orbit_checked(0) = 1 Then
            optType_Orbit_0.Checked = True
        ElseIf orbit_checked(1) = 1 Then
            optType_Orbit_1.Checked = True
        ElseIf orbit_checked(2) = 1 Then
            optType_Orbit_2.Checked = True
        ElseIf orbit_checked(3) = 1 Then
            optType_Orbit_3.Checked = True
        ElseIf orbit_checked(4) = 1 Then
            optType_Orbit_4.Checked = True
        ElseIf orbit_checked(5) = 1 Then
            optType_Orbit_5.Checked = True
        ElseIf orbit_checked(6) = 1 Then
            optType_Orbit_6.Checked = True
        ElseIf orbit_checked(7) = 1 Then
            optType_Orbit_7.Checked = True
        End If
    End Sub
End Class
