' Handles edits on the orbit form and writes them into shared program state: the orbital elements
' in SatOrbit0, the attitude, colour and track settings in Satellite, and the environment's solar
' power and monthly albedo and infrared tables. Text box Leave handlers parse the entry and reject
' non-numeric input with a message and refocus. Otherwise they update the state and refresh
' dependent fields, and the environment handlers finish by redrawing through trace_environment.
' The orbit combo boxes only re-express SatOrbit0 in another form and do nothing while allow_event
' is False. The attitude combos also depend on indexChange, which the helpers clear while
' rebuilding the other list so that the handlers stop calling each other.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic

Imports System.Drawing.Color
Imports Tao.Platform.Windows

Partial Friend Class frmOrbit
    Inherits System.Windows.Forms.Form
#Region "TEXTBOX_ENTRY"
	''' <summary>
	''' Parses the epoch text into the Julian date SatOrbit0.epoch and moves the simulation start
	''' and clock to it. The text is a two-digit year followed by the day of year with its fraction.
	''' </summary>
	Private Sub txtNoradEpoch_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNoradEpoch.Leave
        Dim TempYear As Short
        Dim epochText As String
        Dim date0 As udtDate

        epochText = Trim(txtNoradEpoch.Text)

        ' IsNumeric checks the whole trimmed text, so a letter anywhere sends it to the error
        ' branch.
        If IsNumeric(epochText) Then
            ' Years above 50 map to 19xx and 50 or below to 20xx: "51" gives 1951 and "24" gives
            ' 2024.
            TempYear = CShort(Microsoft.VisualBasic.Left(epochText, 2))
            ' Convert into century 20
            If TempYear > 50 Then
                TempYear = 1900 + TempYear
            Else
                TempYear = 2000 + TempYear
            End If
            ' Compute beginning of the years
            SatOrbit0.epoch = 1461 * ((TempYear - 1900) \ 4) - 18264
            ' Deal with leap years
            If (TempYear - 1900) Mod 4 <> 0 Then
                ' For 2023, (2023-1900)\4 is 30, so the first step gives 1461*30-18264 = 25566,
                ' and the remainder 3 adds 365*3+1 = 1096. For 2024 the remainder is 0 and nothing
                ' is added.
                SatOrbit0.epoch = SatOrbit0.epoch + (365 * ((TempYear - 1900) Mod 4)) + 1
            End If
            ' Add the static term
            SatOrbit0.epoch = SatOrbit0.epoch + CDbl(Microsoft.VisualBasic.Right(epochText, Len(epochText) - 2)) + 2433282.5#
        Else
            ' Invalid text is replaced from the unchanged epoch, and execution then falls through
            ' to the date refresh below with that old epoch.
            MsgBox("Please enter a number !")
            convert_Julian_Gregorian(SatOrbit0.epoch, date0)
            ' Rebuilds the text as the two-digit year plus the day of year, which is the epoch
            ' minus the Julian date returned for 1 January, plus 1. An epoch half a day past that
            ' date shows as 001.50000000.
            txtNoradEpoch.Text = Strings.Right(date0.year, 2) & Format(SatOrbit0.epoch - convert_Gregorian_Julian(New udtDate With {.year = date0.year, .month = 1, .day = 1}) + 1, "000.00000000")
            txtNoradEpoch.Focus()
        End If

        convert_Julian_Gregorian(SatOrbit0.epoch, date0)
        ' The date is written as day/month/year hour:minute:second and parsed back by CDate, which
        ' reads it in the current culture's date order.
        frmMain.txt_date_debut.Value = CDate(Format(date0.day, " 00/") + Format(date0.month, "00/") + Format(date0.year, "0000 ") + Format(date0.hour, "00:") + Format(date0.minute, "00:") + Format(date0.second, "00 "))
        ' Simulation start and current time both restart at the new epoch before the displayed
        ' date is refreshed.
        dblSimulationStart = SatOrbit0.epoch
        dblSimulationTime = SatOrbit0.epoch
        update_CurrentDate(dblSimulationTime)
    End Sub
#End Region
#Region "COMBOBOX_ENTRY"
	''' <summary>
	''' Shows the stored orbit in the size parameter chosen here and keeps cmbEccentricity on the
	''' matching shape parameter. Apogee radius pairs with index 1, apogee altitude with index 2,
	''' and everything else with eccentricity at index 0. SatOrbit0 is only read.
	''' </summary>
	Private Sub cmbSemiMajor_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSemiMajor.SelectedIndexChanged

        If allow_event Then
            Select Case cmbSemiMajor.Text
                Case "Apogee Radius"
                    ' The other combo is moved only when it is not already on the paired entry, so
                    ' once the pair matches the two handlers stop changing each other.
                    If cmbEccentricity.Text <> "Perigee Radius" Then
                        cmbEccentricity.SelectedIndex = 1
                        txtA.Text = Format(get_apogeeRadius(SatOrbit0), "#0.000")
                        lblAUnits.Text = "km"
                        txtE.Text = Format(get_perigeeRadius(SatOrbit0), "#0.000")
                        lblEUnits.Text = "km"
                    End If
                Case "Apogee Altitude"
                    If cmbEccentricity.Text <> "Perigee Altitude" Then
                        cmbEccentricity.SelectedIndex = 2
                        txtA.Text = Format(get_apogeeAlt(SatOrbit0), "#0.000")
                        lblAUnits.Text = "km"
                        txtE.Text = Format(get_perigeeAlt(SatOrbit0), "#0.000")
                        lblEUnits.Text = "km"
                    End If
                Case "Period"
                    If cmbEccentricity.Text <> "Eccentricity" Then
                        cmbEccentricity.SelectedIndex = 0
                        txtE.Text = Format(SatOrbit0.Eccentricity, "#0.000000")
                        lblEUnits.Text = ""
                    End If
                    txtA.Text = Format(get_period(SatOrbit0), "#0.00")
                    lblAUnits.Text = "min"
                Case "Mean Motion"
                    If cmbEccentricity.Text <> "Eccentricity" Then
                        cmbEccentricity.SelectedIndex = 0
                        txtE.Text = Format(SatOrbit0.Eccentricity, "#0.000000")
                        lblEUnits.Text = ""
                    End If
                    ' Mean motion is minday divided by the period in minutes, shown in revolutions
                    ' per day.
                    txtA.Text = Format(minday / get_period(SatOrbit0), "#0.00000000")
                    lblAUnits.Text = "rev/day"
                Case Else
                    If cmbEccentricity.Text <> "Eccentricity" Then
                        cmbEccentricity.SelectedIndex = 0
                        txtE.Text = Format(SatOrbit0.Eccentricity, "#0.000000")
                        lblEUnits.Text = ""
                    End If
                    txtA.Text = Format(SatOrbit0.SemiMajor_Axis, "#0.000")
                    lblAUnits.Text = "km"
            End Select
        End If
    End Sub
	''' <summary>
	''' Mirrors cmbSemiMajor_SelectedIndexChanged from the shape side. A perigee choice pulls the
	''' size combo to the matching apogee entry, and any other choice pulls it back from an apogee
	''' entry to index 0 with the semi-major axis.
	''' </summary>
	Private Sub cmbEccentricity_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEccentricity.SelectedIndexChanged

        If allow_event Then
            Select Case cmbEccentricity.Text
                Case "Perigee Radius"
                    If cmbSemiMajor.Text <> "Apogee Radius" Then
                        cmbSemiMajor.SelectedIndex = 1
                        txtA.Text = Format(get_apogeeRadius(SatOrbit0), "#0.000")
                        lblAUnits.Text = "km"
                        txtE.Text = Format(get_perigeeRadius(SatOrbit0), "#0.000")
                        lblEUnits.Text = "km"
                    End If
                Case "Perigee Altitude"
                    If cmbSemiMajor.Text <> "Apogee Altitude" Then
                        cmbSemiMajor.SelectedIndex = 2
                        txtA.Text = Format(get_apogeeAlt(SatOrbit0), "#0.000")
                        lblAUnits.Text = "km"
                        txtE.Text = Format(get_perigeeAlt(SatOrbit0), "#0.000")
                        lblEUnits.Text = "km"
                    End If
                Case Else
                    If cmbSemiMajor.Text = "Apogee Radius" Or cmbSemiMajor.Text = "Apogee Altitude" Then
                        cmbSemiMajor.SelectedIndex = 0
                        txtA.Text = Format(SatOrbit0.SemiMajor_Axis, "#0.000")
                        lblAUnits.Text = "km"
                        txtE.Text = Format(SatOrbit0.Eccentricity, "#0.0000000")
                        lblEUnits.Text = ""
                    End If

                    ' Runs for every non-perigee choice, so the eccentricity text is refreshed
                    ' even when the size combo was already compatible.
                    txtE.Text = Format(SatOrbit0.Eccentricity, "#0.0000000")
                    lblEUnits.Text = ""
            End Select
        End If
    End Sub
	''' <summary>
	''' Only the displayed angle changes, and SatOrbit0.RAAN itself is left as stored.
	''' </summary>
	Private Sub cmbRAAN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRAAN.SelectedIndexChanged

        If allow_event Then
            Select Case cmbRAAN.Text
                Case "RAAN"
                    txtRAAN.Text = Format(SatOrbit0.RAAN, "#0.0000")
                Case "Longitude of Asc. Node"
                    ' Subtracts the sidereal angle at the epoch, scaled by deg, from the RAAN. The
                    ' result is not wrapped into a range, so it can be negative.
                    txtRAAN.Text = Format(SatOrbit0.RAAN - temps_sideral(SatOrbit0.epoch) * deg, "#0.0000")
            End Select
        End If
    End Sub
	Private Sub cmbAnomaly_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAnomaly.SelectedIndexChanged

        If allow_event Then
            Select Case cmbAnomaly.Text
                Case "Mean Anomaly"
                    txtMu.Text = Format(SatOrbit0.Mean_Anomaly, "#0.0000")
                Case "True Anomaly"
                    txtMu.Text = Format(get_trueAnom(SatOrbit0), "#0.0000")
                Case "Eccentric Anomaly"
                    txtMu.Text = Format(get_eccentricAnom(SatOrbit0), "#0.0000")
            End Select
        End If
    End Sub
#End Region
#Region "SUN-SYCHRONOUS ORBIT TEXTBOX ENTRY"
    '/***************************** FORMULES *****************************/
    ' Altitude
    '     Semi-major axis =  6378.137 + Sun-Synchronous Altitude in km
    ' Inclination      = acos(-Altitude0^3.5*4.773624117289e-15)*180/Pi
    ' Semi-major axis min=  6546.137 at Inclination  =  96.5092038116
    ' Inclination min = 96.5092038116 at Semi-major axis =   6546.137
    '/********************************************************************/

    Private Sub txtSSAltitude_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSSAltitude.Leave
        Dim tmp_cos, tmp_a As Double
        Dim tmp_i As Double

        If IsNumeric(txtSSAltitude.Text) = True Then
            ' Above this cap the input is rejected. At 5970 km the cosine is about -0.999, just
            ' inside the domain of Acos.
            If CDbl(txtSSAltitude.Text) > 5970 Then
                MsgBox("5970 km is the maximum possible altitude for a circular sun-synchronous orbit", MsgBoxStyle.OkOnly, "Entry error")
                txtSSAltitude.Focus()
            Else
                ' Example with RE as the header's 6378.137 km: 800 km gives a = 7178.137, a^3.5 of
                ' about 3.14e13, a cosine of about -0.150 and an inclination of about 98.6 deg.
                tmp_a = RE + CDbl(txtSSAltitude.Text)
                tmp_cos = -(tmp_a ^ 3.5) * 4.773624117289E-15
                tmp_i = Math.Acos(tmp_cos) * deg
                txtSSInclination.Text = Format(tmp_i, "#0.0000")

                ' Writes only the semi-major axis and inclination into SatOrbit0 and mirrors them
                ' in the main element fields.
                SatOrbit0.SemiMajor_Axis = tmp_a
                SatOrbit0.Inclination = tmp_i

                txtA.Text = Format(SatOrbit0.SemiMajor_Axis, "#0.000")
                txtI.Text = Format(SatOrbit0.Inclination, "#0.0000")
            End If
        Else
            MsgBox("Please enter a number !")
            txtSSAltitude.Focus()
        End If
    End Sub
    Private Sub txtSSInclination_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSSInclination.Leave
        Dim tmp_cos, tmp_a As Double
        Dim tmp_i As Double

        If IsNumeric(txtSSInclination.Text) = True Then
            tmp_i = CDbl(txtSSInclination.Text)
            ' Above 90 deg the cosine is negative, so the base of the fractional power below stays
            ' positive. A negative base would give NaN.
            If tmp_i < 96 Or tmp_i > 180 Then
                MsgBox("The inclination of a circular sun-synchronous orbit must be between 96 and 180 deg", MsgBoxStyle.OkOnly, "Entry error")
                txtSSInclination.Focus()
            Else
                tmp_cos = Math.Cos(tmp_i * rad)
                ' 209484445241100 is the reciprocal of the 4.773624117289E-15 factor in
                ' txtSSAltitude_Leave, and the 2/7 power undoes the 3.5 power, so this solves the
                ' same relation for a. At 96 deg the cosine is about -0.105, giving an a of about
                ' 6480 km, roughly 100 km altitude.
                tmp_a = (-tmp_cos * 209484445241100.0#) ^ (2 / 7)
                txtSSAltitude.Text = Format(tmp_a - RE, "#0.000")
                SatOrbit0.SemiMajor_Axis = tmp_a
                SatOrbit0.Inclination = tmp_i
                txtA.Text = Format(SatOrbit0.SemiMajor_Axis, "#0.000")
                txtI.Text = Format(SatOrbit0.Inclination, "#0.0000")
            End If
        Else
            MsgBox("Please enter a number !")
            txtSSInclination.Focus()
        End If
    End Sub
#End Region
#Region "MODIFICATION DE L'ORIENTATION DU SATELLITE"
    ''' <summary>
    ''' Stores the chosen primary axis, narrows cmbOptAxis so it cannot hold the same axis, then
    ''' passes the choice to Satellite.
    ''' </summary>
    Private Sub cmbPrinAxis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrinAxis.SelectedIndexChanged
        If allow_event And indexChange Then
            prinAxis = cmbPrinAxis.Text
            ComboBoxAxisChanges(cmbPrinAxis, cmbOptAxis)
            ' Re-enables the attitude handlers after the helper left indexChange False.
            indexChange = True
            Satellite.primaryAxis = prinAxis
        End If
    End Sub
    Private Sub cmbPrinOrient_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrinOrient.SelectedIndexChanged
        If allow_event And indexChange Then
            prinOrient = cmbPrinOrient.Text
            ComboBoxOrientChanges(cmbPrinOrient, cmbOptOrient)
            indexChange = True
            Satellite.primaryDir = prinOrient
        End If
    End Sub
    Private Sub cmbOptAxis_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbOptAxis.SelectedIndexChanged
        If allow_event And indexChange Then
            optAxis = cmbOptAxis.Text
            ComboBoxAxisChanges(cmbOptAxis, cmbPrinAxis)
            indexChange = True
            Satellite.secondaryAxis = optAxis
        End If
    End Sub
    Private Sub cmbOptOrient_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbOptOrient.SelectedIndexChanged
        If allow_event And indexChange Then
            optOrient = cmbOptOrient.Text
            ComboBoxOrientChanges(cmbOptOrient, cmbPrinOrient)
            indexChange = True
            Satellite.secondaryDir = optOrient
        End If
    End Sub
    ''' <summary>
    ''' Finds j, the axis picked in cmbDepend, with entries k and k+3 counted as the same axis. It
    ''' also finds i, the current pick in cmbChange, then refills cmbChange without entries j and
    ''' j+3. Example: picking axis(4) gives j = 1, so axis(1) and axis(4) are removed.
    ''' </summary>
    Private Sub ComboBoxAxisChanges(ByRef cmbDepend As System.Windows.Forms.ComboBox, ByRef cmbChange As System.Windows.Forms.ComboBox)
        Dim i, j As Integer
        Dim k As Short
        For k = 0 To UBound(axis)
            If cmbDepend.Text = axis(k) Then
                If k >= 3 Then j = k - 3 _
                Else j = k
            End If
            If cmbChange.Text = axis(k) Then i = k
        Next

        ' Rebuilding cmbChange and keeping its choice raise its own handler. With indexChange False
        ' that handler does nothing, and the calling handler sets it back to True afterwards.
        indexChange = False  'permet de ne pas boucler infiniment !!
        cmbChange.Items.Clear()
        For k = 0 To UBound(axis)
            If (Not j = k) And (Not j + 3 = k) Then cmbChange.Items.Add(axis(k))
        Next
        ' The other combo keeps its current choice if it is still allowed, otherwise it falls back
        ' to its first remaining item through its own handler, which passes it to Satellite. If
        ' its text matched no entry, i stays 0.
        If (i <> j) And (i <> j + 3) Then cmbChange.Text = axis(i) _
        Else indexChange = True : cmbChange.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Works like ComboBoxAxisChanges for orientation entries, except that only the single entry
    ''' matching cmbDepend is removed from cmbChange.
    ''' </summary>
    Private Sub ComboBoxOrientChanges(ByRef cmbDepend As System.Windows.Forms.ComboBox, ByRef cmbChange As System.Windows.Forms.ComboBox)
        Dim i, j As Integer
        Dim k As Short
        For k = 0 To UBound(orientation)
            If cmbDepend.Text = orientation(k) Then j = k
            If cmbChange.Text = orientation(k) Then i = k
        Next

        indexChange = False  'permet de ne pas boucler infiniment !!
        cmbChange.Items.Clear()
        For k = 0 To UBound(orientation)
            If Not j = k Then cmbChange.Items.Add(orientation(k))
        Next

        If i <> j Then cmbChange.Text = orientation(i) _
        Else indexChange = True : cmbChange.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Satellite.satColor is set after the dialog closes whether or not it was confirmed, from the
    ''' colour the dialog holds, converted to an OLE colour integer.
    ''' </summary>
    Private Sub ChangeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeColor.Click
        If ColorBox.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            previewColor.BackColor = ColorBox.Color
        End If
        Satellite.satColor = ColorTranslator.ToOle(ColorBox.Color)
    End Sub
#End Region
    ''' <summary>
    ''' Shared by both track combos, so each change recomputes both the forward and backward sizes.
    ''' Text outside the four listed choices leaves the size unchanged.
    ''' </summary>
    Private Sub cmbFwdTrack_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFwdTrack.SelectedIndexChanged, cmbBckTrack.SelectedIndexChanged
        Select Case cmbFwdTrack.Text
            Case "1 Orbit"
                Satellite.satFTrackSize = 500
            Case "1/2 Orbit"
                Satellite.satFTrackSize = 250
            Case "1/4 Orbit"
                Satellite.satFTrackSize = 120
            Case "None"
                Satellite.satFTrackSize = 0
        End Select
        Select Case cmbBckTrack.Text
            Case "1 Orbit"
                Satellite.satBTrackSize = 500
            Case "1/2 Orbit"
                Satellite.satBTrackSize = 250
            Case "1/4 Orbit"
                Satellite.satBTrackSize = 120
            Case "None"
                Satellite.satBTrackSize = 0
        End Select
    End Sub
    Private Sub chkfootprint_change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFootprint.CheckStateChanged
        If chkFootprint.CheckState = CheckState.Checked Then
            Satellite.satFootprint = True
        Else
            Satellite.satFootprint = False
        End If

    End Sub
#Region "ENVIRONMENT"
    ''' <summary>
    ''' Takes the flux at distance dmin and multiplies it by the sphere area 4*pi*dmin^2 and by 1e6
    ''' to get the total power SunPow. The flux at dmax is then recomputed from SunPow, so the two
    ''' fields stay consistent.
    ''' </summary>
    Private Sub env_txt_flux_0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles env_txt_flux_0.Leave
        Dim solar_flux0 As Double

        If IsNumeric(env_txt_flux_0.Text) = True Then
            solar_flux0 = CDbl(env_txt_flux_0.Text)
            solar_flux0 = value_down2(solar_flux0, 0, False)
            SunPow = solar_flux0 * 4 * Math.PI * dmin * dmin * 1000000.0#
            env_txt_flux_0.Text = Format(solar_flux0, "#0.00")
            env_txt_flux_1.Text = Format(solar_flux(dmax), "0.00")
            trace_environment()
        Else
            MsgBox("Please enter a number !")
            ' Restores the text by inverting the formula above from the unchanged SunPow.
            solar_flux0 = SunPow / (4 * Math.PI * dmin * dmin) / 1000000.0#
            env_txt_flux_0.Text = Format(solar_flux0, "#0.00")
            env_txt_flux_0.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same as env_txt_flux_0_Leave, with dmax as the reference distance and the dmin field
    ''' recomputed.
    ''' </summary>
    Private Sub env_txt_flux_1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles env_txt_flux_1.Leave
        Dim solar_flux1 As Double

        If IsNumeric(env_txt_flux_1.Text) = True Then
            solar_flux1 = CDbl(env_txt_flux_1.Text)
            solar_flux1 = value_down2(solar_flux1, 0, False)
            SunPow = solar_flux1 * 4 * Math.PI * dmax * dmax * 1000000.0#
            env_txt_flux_1.Text = Format(solar_flux1, "#0.00")
            env_txt_flux_0.Text = Format(solar_flux(dmin), "0.00")
            trace_environment()
        Else
            MsgBox("Please enter a number !")
            solar_flux1 = SunPow / (4 * Math.PI * dmax * dmax) / 1000000.0#
            env_txt_flux_1.Text = Format(solar_flux1, "#0.00")
            env_txt_flux_1.Focus()
        End If
    End Sub
    Private Sub env_list_months_alb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles env_list_months_alb.SelectedIndexChanged
        ' Loads the selected month's albedo for editing, and env_txt_albedo_Leave writes the edit
        ' back to the same index.
        env_txt_albedo.Text = CStr(Albedo_month(env_list_months_alb.SelectedIndex))
    End Sub
    Private Sub env_txt_albedo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles env_txt_albedo.Leave
        Dim index As Integer
        Dim albedo As Double

        index = env_list_months_alb.SelectedIndex

        If IsNumeric(env_txt_albedo.Text) = True Then
            albedo = CDbl(env_txt_albedo.Text)
            ' value_limiter2 is called with 0 and 1, the bounds of an albedo.
            albedo = value_limiter2(albedo, 0, 1)
            Albedo_month(index) = albedo
            env_txt_albedo.Text = Format(Albedo_month(index), "#0.00")
            trace_environment()
        Else
            MsgBox("Please enter a number !")
            env_txt_albedo.Text = Format(Albedo_month(index), "#0.00")
            env_txt_albedo.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Replaces all twelve monthly albedos with a 12-month sinusoid that equals the current albedo
    ''' at the selected month and peaks three months later. Example: albedo 0.3, month 0 and
    ''' amplitude 0.1 give 0.40 at month 3, 0.30 at month 6 and 0.20 at month 9.
    ''' </summary>
    Private Sub env_cmd_sin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles env_cmd_sin.Click
        Dim index, i As Integer
        Dim albedo, var0, var1 As Single

        index = env_list_months_alb.SelectedIndex


        If IsNumeric(env_txt_var.Text) = True Then
            var1 = CDbl(env_txt_var.Text)
            albedo = CDbl(env_txt_albedo.Text)
            ' The amplitude goes through value_up2 together with the distance from the albedo to
            ' the nearer of 0 and 1, which is the room the curve has on both sides.
            If albedo > 0.5 Then var0 = value_up2(System.Math.Abs(var1), 1 - albedo, True) _
            Else var0 = value_up2(System.Math.Abs(var1), albedo, True)
            env_txt_var.Text = Format(var0, "#0.00")
            For i = 0 To 11
                ' Each value is rounded to two decimals by Format, and the string is converted
                ' back to a number on assignment, which Option Strict Off allows.
                Albedo_month(i) = Format(albedo + var0 * Math.Sin(Math.PI / 6 * (i - index)), "#0.00")
            Next
            trace_environment()
        Else
            MsgBox("Please enter a number !")
            env_txt_var.Text = Format(0, "#0.00")
            env_txt_var.Focus()
        End If
    End Sub
    Private Sub env_list_months_ir_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles env_list_months_ir.SelectedIndexChanged
        env_txt_ir.Text = CStr(IR_month(env_list_months_ir.SelectedIndex))
    End Sub
    ''' <summary>
    ''' Saves the edited infrared value into the selected month after value_down2 with 0, then
    ''' redraws.
    ''' </summary>
    Private Sub env_txt_ir_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles env_txt_ir.Leave
        Dim index As Integer
        Dim IR As Double

        index = env_list_months_ir.SelectedIndex

        If IsNumeric(env_txt_ir.Text) = True Then
            IR = CDbl(env_txt_ir.Text)
            IR = value_down2(IR, 0, True)
            IR_month(index) = IR
            env_txt_ir.Text = Format(IR_month(index), "#0.00")
            trace_environment()
        Else
            MsgBox("Please enter a number !")
            env_txt_ir.Text = Format(IR_month(index), "#0.00")
            env_txt_ir.Focus()
        End If
    End Sub
    Private Sub env_cmd_isoterre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles env_cmd_isoterre.Click
        Dim i As Integer
        For i = 0 To 11
            ' Each month's infrared value is the absorbed solar flux averaged over a sphere: the
            ' flux at that month's distance times (1 - albedo), divided by 4. Example: a flux of
            ' 1361 and an albedo of 0.3 give 238.18.
            IR_month(i) = Format(solar_flux(dsun(i)) * (1 - Albedo_month(i)) / 4, "0.00")
        Next
        ' Refreshes the text only for the month currently selected in the infrared list.
        env_txt_ir.Text = CStr(IR_month(env_list_months_ir.SelectedIndex))
        trace_environment()
    End Sub
#End Region
    ''' <summary>
    ''' Any size other than 0, 120, 250 or 500 returns an empty string.
    ''' </summary>
    Private Function TrackName(ByRef tracksize As Int16, ByRef a As Double) As String
        Dim name As String = ""
        ' Inverse of the text-to-size mapping in cmbFwdTrack_SelectedIndexChanged.
        Select Case tracksize
            Case 0
                name = "None"
            Case 120
                name = "1/4 Orbit"
            Case 250
                name = "1/2 Orbit"
            Case 500
                name = "1 Orbit"
        End Select
        Return (name)
    End Function
    ''' <summary>
    ''' Selecting month 0 in each list raises that list's handler, which already loads the month-0
    ''' value, and the last two lines then set the same fields again.
    ''' </summary>
    Private Sub env_update_texts()
        env_list_months_alb.SelectedIndex = 0
        env_list_months_ir.SelectedIndex = 0
        env_txt_flux_0.Text = Format(solar_flux(dmin), "0.00")
        env_txt_flux_1.Text = Format(solar_flux(dmax), "0.00")
        env_txt_albedo.Text = CStr(Albedo_month(0))
        env_txt_ir.Text = CStr(IR_month(0))
    End Sub
End Class
