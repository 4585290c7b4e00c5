' Event handlers of the orbit editor form. They load NORAD element files from disk and refresh
' them from a web address. They also let the user view or edit the orbit held in the shared
' SatOrbit0. Choosing a group fills data_norad and the name list, and choosing a name parses its
' record into SatOrbit0 and fills the element boxes. Each box's Leave handler validates its text,
' clamps it, converts it by the unit chosen in its paired combo and writes SatOrbit0. Selection
' handlers act only while allow_event is True.
Imports System.Net

Partial Friend Class frmOrbit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the chosen group's file through the parallel arrays listSat and listFiles, reads it
    ''' into data_norad and lists one name per record. It then selects the first name so
    ''' lstSatellites_SelectedIndexChanged shows it.
    ''' </summary>
    Private Sub cmbType_Sat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType_Sat.SelectedIndexChanged

        Dim iCompt As Short
        Dim strFileName As String

        Dim s As String

        Dim iIndice As Integer

        If allow_event = True Then
            strFileName = ""
            ' Entries whose text does not start with a space are skipped by moving to the next
            ' index. That assignment raises this event again for the new entry, and the current
            ' call then goes on with the new text as well.
            If cmbType_Sat.Text.Substring(0, 1) <> " " Then
                cmbType_Sat.SelectedIndex = cmbType_Sat.SelectedIndex + 1
            End If

            iCompt = 0
            ' The scan stops at the first Nothing or empty entry of listFiles, or at the first
            ' matching group name; with no match strFileName stays empty.
            Do While listFiles(iCompt) <> Nothing
                If listSat(iCompt) = cmbType_Sat.Text Then
                    strFileName = listFiles(iCompt)
                    Exit Do
                End If
                iCompt = iCompt + 1
            Loop

            data_norad = ""
            FileOpen(1, My.Application.Info.DirectoryPath & "\Data\Norad\" & strFileName, OpenMode.Input)
            Do Until EOF(1)
                s = LineInput(1)
                ' Files saved by cmdUpdateNORAD_Click through WriteLine begin with a double quote,
                ' and dropping it keeps records aligned. Lines are rejoined with CR LF so the
                ' offsets counted below hold.
                If s.Substring(0, 1) = Chr(34) Then s = Mid(s, 2)
                data_norad = data_norad & s & Chr(13) & Chr(10)
            Loop

            FileClose(1)

            lstSatellites.Items.Clear()
            ' Each record is taken as 168 characters: a 24-character name line and two
            ' 69-character element lines, each ending in CR LF. Stopping at Len - 166 keeps only
            ' starts followed by a full record, so a trailing quote or line break adds no entry.
            ' For a 337-character text the starts are 1 and 169.
            For iIndice = 1 To Len(data_norad) - 166 Step 168
                lstSatellites.Items.Add(Mid(data_norad, iIndice, 24))
            Next

            ' Selecting index 0 raises lstSatellites_SelectedIndexChanged, which parses and
            ' displays the first record.
            lstSatellites.SetSelected(0, True)

        End If

    End Sub



    ''' <summary>
    ''' Downloads every named file in listFiles from My.Settings.NoradAddress and overwrites its
    ''' copy in Data\Norad. It reports the names that failed, then reloads the current group from
    ''' disk.
    ''' </summary>
    Private Sub cmdUpdateNORAD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateNORAD.Click

        Dim k As Short
        Dim nom_fichiers As String
        Dim adresse As String = My.Settings.NoradAddress
        Dim failed As String = ""

        ProgressBar1.Value = 0
        ' Maximum and value both use the array index, and the value moves only after a successful
        ' download.
        ProgressBar1.Maximum = UBound(listFiles)
        ProgressBar1.Visible = True
        etat_connex.Text = "Downloading..."

        For k = 0 To UBound(listFiles)
            If listFiles(k) <> Nothing Then
                nom_fichiers = listFiles(k)
                url = adresse & nom_fichiers
                ' DownloadData is synchronous, so the form blocks until each file arrives. A file
                ' that fails to download keeps its old copy, and the next files are still fetched.
                Try
                    databuffer = webClient1.DownloadData(url)
                Catch ex As System.Net.WebException
                    failed = failed & " " & nom_fichiers
                    Continue For
                End Try
                ' data_norad serves here only as a buffer; the reload at the end rebuilds it from
                ' the files.
                data_norad = System.Text.Encoding.ASCII.GetString(databuffer)
                fin_transfert = False
                FileOpen(1, My.Application.Info.DirectoryPath & "\Data\Norad\" & nom_fichiers, OpenMode.Output)
                ' WriteLine writes the text enclosed in double quotes, which is why the loader
                ' strips a leading quote.
                WriteLine(1, data_norad)
                FileClose(1)
                ProgressBar1.Value = k
            End If
        Next k

        ProgressBar1.Visible = False
        If failed = "" Then etat_connex.Text = "Completed !" Else etat_connex.Text = "Failed:" & failed

        ' Reloading through the combo handler refreshes data_norad and the list from the new
        ' files; it does nothing while allow_event is False.
        cmbType_Sat_SelectedIndexChanged(cmbType_Sat, New System.EventArgs())

    End Sub


    ''' <summary>
    ''' Cuts the selected record from data_norad and parses it into SatOrbit0 with norad_to_Orbit.
    ''' It then writes each element to its box after resetting the unit combos, so values appear in
    ''' those units.
    ''' </summary>
    Private Sub lstSatellites_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSatellites.SelectedIndexChanged

        Dim strNoradElement As String
        Dim udtDateLocale As udtDate

        If allow_event = True Then
            strSatName = lstSatellites.SelectedItem
            ' InStr finds the first occurrence of the name. The 166 characters from there cover
            ' the name line and both element lines without the last CR LF, so when two records
            ' share a name the first is always shown.
            strNoradElement = Mid(data_norad, InStr(data_norad, strSatName), 166)
            txtNORAD.Text = strNoradElement
            norad_to_Orbit(strNoradElement, SatOrbit0)
            txtName.Text = SatOrbit0.Name

            convert_Julian_Gregorian(SatOrbit0.epoch, udtDateLocale)

            txtEpochDate.Text = Format(udtDateLocale.day, "00") & "-" & Format(udtDateLocale.month, "00") & "-" & Format(udtDateLocale.year, "0000")
            txtEpochTime.Text = Format(udtDateLocale.hour, "00") & ":" & Format(udtDateLocale.minute, "00") & ":" & Format(udtDateLocale.second, "00")

            ' Two-digit year followed by day of year with fraction, counted as epoch minus the
            ' Julian date of 1 January 00:00, plus 1. An epoch at noon on 1 January 2024 gives 0.5
            ' + 1 and the text 24001.50000000.
            txtNoradEpoch.Text = Strings.Right(udtDateLocale.year, 2) & Format(SatOrbit0.epoch - convert_Gregorian_Julian(New udtDate With {.year = udtDateLocale.year, .month = 1, .day = 1}) + 1, "000.00000000")

            cmbSemiMajor.SelectedIndex = 4
            ' Index 4 of cmbSemiMajor is paired with minday divided by the period, shown with the
            ' eight decimals txtA_Leave uses for Mean Motion.
            txtA.Text = Format(minday / get_period(SatOrbit0), "#0.00000000")

            cmbEccentricity.SelectedIndex = 0
            txtE.Text = Format(SatOrbit0.Eccentricity, "#0.000000")

            cmbRAAN.SelectedIndex = 0
            txtRAAN.Text = Format(SatOrbit0.RAAN, "#0.0000")

            cmbAnomaly.SelectedIndex = 0
            txtMu.Text = Format(SatOrbit0.Mean_Anomaly, "#0.0000")

            txtI.Text = Format(SatOrbit0.Inclination, "#0.0000")

            txtW.Text = Format(SatOrbit0.Argument_Perigee, "#0.0000")
            txtBstar.Text = Format(SatOrbit0.bstar, "#0.000000")
        End If

    End Sub

    ''' <summary>
    ''' Reparses the typed element text into SatOrbit0 and rewrites every box as
    ''' lstSatellites_SelectedIndexChanged does. The epoch boxes are refreshed through
    ''' cmbTime_SelectedIndexChanged, which acts only while allow_event is True.
    ''' </summary>
    Private Sub txtNORAD_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNORAD.Leave
        norad_to_Orbit(Trim(txtNORAD.Text), SatOrbit0)

        cmbSemiMajor.SelectedIndex = 4
        cmbEccentricity.SelectedIndex = 0
        cmbRAAN.SelectedIndex = 0
        cmbAnomaly.SelectedIndex = 0

        txtI.Text = Format(SatOrbit0.Inclination, "#0.0000")
        txtW.Text = Format(SatOrbit0.Argument_Perigee, "#0.0000")
        txtBstar.Text = Format(SatOrbit0.bstar, "#0.000000")
        txtName.Text = SatOrbit0.Name
        txtA.Text = Format(minday / get_period(SatOrbit0), "#0.00000000")
        txtE.Text = Format(SatOrbit0.Eccentricity, "#0.000000")
        txtRAAN.Text = Format(SatOrbit0.RAAN, "#0.0000")
        txtMu.Text = Format(SatOrbit0.Mean_Anomaly, "#0.0000")
        cmbTime_SelectedIndexChanged(cmbTime, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Reads txtA in the unit chosen in cmbSemiMajor, clamps it to that unit's range and updates
    ''' SatOrbit0. An unmatched unit name changes nothing but the box format.
    ''' </summary>
    Private Sub txtA_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtA.Leave
        Dim a As Double

        If IsNumeric(txtA.Text) = True Then
            a = txtA.Text()
            With cmbSemiMajor
                Select Case .Text
                    Case "Semimajor Axis"

                        a = value_limiter2(a, 6478.137, 1.0E+69)
                        SatOrbit0.SemiMajor_Axis = a

                    Case "Apogee Radius"

                        ' Radii are floored at 6478.137 and altitudes at 100. The altitude
                        ' branches add 12756.274, twice 6378.137, so both floors describe the same
                        ' height.
                        a = value_limiter2(a, 6478.137, 1.0E+69)
                        ' txtE is read as the matching perigee value, so cmbEccentricity must be
                        ' on a perigee choice of the same kind. With apogee 7000 and perigee 6800
                        ' the axis is 6900 and the eccentricity 100 / 6900, about 0.0145.
                        SatOrbit0.SemiMajor_Axis = (a + txtE.Text) / 2
                        SatOrbit0.Eccentricity = (a - txtE.Text) / 2 / SatOrbit0.SemiMajor_Axis

                    Case "Apogee Altitude"

                        a = value_limiter2(a, 100, 1.0E+69)
                        ' Adding 12756.274 turns both altitudes into radii before halving; the
                        ' eccentricity numerator is unchanged, since the offsets cancel in the
                        ' difference.
                        SatOrbit0.SemiMajor_Axis = (a + txtE.Text + 12756.274) / 2
                        SatOrbit0.Eccentricity = (a - txtE.Text) / 2 / SatOrbit0.SemiMajor_Axis

                    Case "Period"

                        a = value_limiter2(a, 85, 1.0E+69)
                        ' Kepler's third law: the period in minutes becomes seconds, is divided by
                        ' two pi, squared, multiplied by myEarth and cube-rooted. Eccentricity is
                        ' left as it was.
                        SatOrbit0.SemiMajor_Axis = (myEarth * (a * 60.0 / 6.283185307179586) ^ 2) ^ (1 / 3)

                    Case "Mean Motion"

                        a = value_limiter2(a, 0, 16.93)
                        ' secday / a turns the mean motion into a period in seconds, then the same
                        ' relation as the Period branch applies. The 16.93 ceiling bounds the
                        ' shortest period.
                        SatOrbit0.SemiMajor_Axis = (myEarth * (secday / a / 6.283185307179586) ^ 2) ^ (1 / 3)

                End Select
            End With

            If cmbSemiMajor.Text = "Mean Motion" Then
                txtA.Text = Format(a, "#0.00000000")
            Else
                txtA.Text = Format(a, "#0.000")
            End If

        Else
            MsgBox("Please enter a number !")
            ' On bad input the box is restored from the stored semimajor axis whatever unit is
            ' chosen, and focus returns to it.
            txtA.Text = Format(SatOrbit0.SemiMajor_Axis, "#0.000")
            txtA.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Reads txtE as an eccentricity or as a perigee value paired with the apogee in txtA, as
    ''' cmbEccentricity selects, and updates SatOrbit0.
    ''' </summary>
    Private Sub txtE_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtE.Leave

        Dim e As Double

        If IsNumeric(txtE.Text) = True Then
            e = txtE.Text
            ' In the Eccentricity branch a zero entry becomes 0.0000001, so this path never stores
            ' exactly zero.
            If e = 0 Then e = 0.0000001

            Select Case cmbEccentricity.Text

                Case "Eccentricity"
                    e = value_limiter2(e, 0, 0.9)
                    txtE.Text = Format(e, "#0.0000000")
                    SatOrbit0.Eccentricity = e
                    ' If the perigee a(1 - e) falls below RE, the axis is raised until the perigee
                    ' is 6478.137. With a = 7000 and e = 0.1 the perigee is 6300, and if that is
                    ' below RE, a becomes 6478.137 / 0.9, about 7197.93.
                    If SatOrbit0.SemiMajor_Axis * (1 - SatOrbit0.Eccentricity) < RE Then
                        SatOrbit0.SemiMajor_Axis = 6478.137 / (1 - SatOrbit0.Eccentricity)
                        txtA.Text = Format(SatOrbit0.SemiMajor_Axis, "#0.000")
                    End If

                Case "Perigee Radius"
                    e = value_limiter2(e, 6478.137, 1.0E+69)
                    ' Mirror of the apogee branches of txtA_Leave: half the sum gives the axis and
                    ' half the difference over the axis the eccentricity. txtA must hold an apogee
                    ' of the same kind.
                    SatOrbit0.SemiMajor_Axis = (e + txtA.Text) / 2
                    SatOrbit0.Eccentricity = (txtA.Text - e) / 2 / SatOrbit0.SemiMajor_Axis

                Case "Perigee Altitude"
                    e = value_limiter2(e, 100, 1.0E+69)
                    SatOrbit0.SemiMajor_Axis = (e + txtA.Text + 12756.274) / 2
                    SatOrbit0.Eccentricity = (txtA.Text - e) / 2 / SatOrbit0.SemiMajor_Axis

            End Select


        Else
            MsgBox("Please enter a number !")
            txtE.Text = Format(SatOrbit0.Eccentricity, "#0.0000")
            txtE.Focus()
        End If


    End Sub

    Private Sub txtI_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtI.Leave
        Dim x As Double

        If IsNumeric(txtI.Text) = True Then
            x = txtI.Text()
            x = value_limiter2(x, 0, 179.9999)
            txtI.Text = Format(x, "#0.0000")
            SatOrbit0.Inclination = x
        Else
            MsgBox("Please enter a number !")
            txtI.Text = Format(SatOrbit0.Inclination, "#0.0000")
            txtI.Focus()
        End If
    End Sub

    Private Sub txtRAAN_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRAAN.Leave

        Dim x As Double

        If IsNumeric(txtRAAN.Text) = True Then
            x = txtRAAN.Text
            Select Case cmbRAAN.Text
                Case "RAAN"
                    x = value_limiter2(x, -180, 360)
                    txtRAAN.Text = Format(x, "#0.0000")
                    SatOrbit0.RAAN = x

                Case "Longitude of Asc. Node"

                    x = value_limiter2(x, -180, 360)
                    txtRAAN.Text = Format(x, "#0.0000")
                    ' Stores the entered value plus temps_sideral at the epoch multiplied by deg.
                    ' The box keeps the entered value, and the sum is not wrapped, so it can
                    ' exceed 360.
                    SatOrbit0.RAAN = x + temps_sideral(SatOrbit0.epoch) * deg

            End Select
        Else
            MsgBox("Please enter a number !")
            txtRAAN.Text = Format(SatOrbit0.RAAN, "#0.0000")
            txtRAAN.Focus()
        End If

    End Sub

    Private Sub txtW_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtW.Leave
        Dim x As Double

        If IsNumeric(txtW.Text) = True Then
            x = txtW.Text()
            x = value_limiter2(x, -180, 360)
            txtW.Text = Format(x, "#0.0000")
            SatOrbit0.Argument_Perigee = x
        Else
            MsgBox("Please enter a number !")
            txtW.Text = Format(SatOrbit0.Argument_Perigee, "#0.0000")
            txtW.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Converts the entered angle to a mean anomaly as cmbAnomaly selects. The box keeps the angle
    ''' as entered while SatOrbit0 stores the mean anomaly in degrees.
    ''' </summary>
    Private Sub txtMu_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMu.Leave

        Dim x As Double
        Dim E0 As Double
        Dim mu_local As Double
        Dim nu_local As Double

        If IsNumeric(txtMu.Text) Then
            x = txtMu.Text()

            Select Case cmbAnomaly.Text
                Case "Mean Anomaly"

                    x = value_limiter2(x, -180, 360)
                    SatOrbit0.Mean_Anomaly = x
                    txtMu.Text = Format(x, "#0.0000")

                Case "True Anomaly"

                    x = value_limiter2(x, -180, 360)
                    nu_local = x * rad
                    ' The true anomaly passes through the eccentric anomaly, then Kepler's
                    ' equation M = E - e sin E gives the mean anomaly in radians.
                    E0 = trueAnom_to_eccentricAnom(nu_local, SatOrbit0.Eccentricity)
                    mu_local = E0 - SatOrbit0.Eccentricity * Math.Sin(E0)
                    SatOrbit0.Mean_Anomaly = mu_local * deg
                    txtMu.Text = Format(x, "#0.0000")

                Case "Eccentric Anomaly"

                    x = value_limiter2(x, -180, 360)
                    ' With e = 0.1 and E = 90 degrees, M = 1.5708 - 0.1 = 1.4708 rad, about 84.27
                    ' degrees.
                    mu_local = x * rad - SatOrbit0.Eccentricity * Math.Sin(x * rad)
                    SatOrbit0.Mean_Anomaly = mu_local * deg
                    txtMu.Text = Format(x, "#0.0000")

            End Select

        Else
            MsgBox("Please enter a number !")
            txtMu.Text = Format(SatOrbit0.Mean_Anomaly, "#0.0000")
            txtMu.Focus()
        End If

    End Sub

    Private Sub txtBstar_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBstar.Leave
        Dim x As Double

        If IsNumeric(txtBstar.Text) = True Then
            x = txtBstar.Text()
            x = value_limiter2(x, 0, 1)
            txtBstar.Text = Format(x, "#0.00000")
            SatOrbit0.bstar = x
        Else
            MsgBox("Please enter a number !")
            txtBstar.Text = Format(SatOrbit0.bstar, "#0.00000")
            txtBstar.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Switches between the date and time boxes and the single NORAD epoch box, refilling whichever
    ''' is shown from SatOrbit0.epoch.
    ''' </summary>
    Private Sub cmbTime_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTime.SelectedIndexChanged
        Dim udtDateLocale As udtDate

        If allow_event = True Then

            Select Case Me.cmbTime.Text
                Case "Calendar"
                    Me.txtEpochDate.Visible = True
                    Me.txtEpochTime.Visible = True
                    Me.txtNoradEpoch.Visible = False

                    convert_Julian_Gregorian(SatOrbit0.epoch, udtDateLocale)

                    txtEpochDate.Text = Format(udtDateLocale.day, "00") & "-" & Format(udtDateLocale.month, "00") & "-" & Format(udtDateLocale.year, "0000")
                    txtEpochTime.Text = Format(udtDateLocale.hour, "00") & ":" & Format(udtDateLocale.minute, "00") & ":" & Format(udtDateLocale.second, "00")

                Case "NORAD epoch"

                    Me.txtEpochDate.Visible = False
                    Me.txtEpochTime.Visible = False
                    Me.txtNoradEpoch.Visible = True

                    convert_Julian_Gregorian(SatOrbit0.epoch, udtDateLocale)

                    ' Moving to 1 January 00:00:00 of the epoch year gives the origin of the
                    ' day-of-year count.
                    udtDateLocale.day = "01"
                    udtDateLocale.month = "01"
                    udtDateLocale.hour = "00"
                    udtDateLocale.minute = "00"
                    udtDateLocale.second = "00"
                    txtNoradEpoch.Text = Strings.Right(udtDateLocale.year, 2) & Format(SatOrbit0.epoch - convert_Gregorian_Julian(udtDateLocale) + 1, "000.00000000")

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Sets the epoch from both boxes, then restarts the simulation clock at it and updates the
    ''' start date on frmMain.
    ''' </summary>
    Private Sub txtEpochDate_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEpochDate.Leave
        Dim udtDateLocale As udtDate
        Dim udtEpoch As udtDate



        ' Both boxes must hold valid dates; otherwise focus moves to the bad one and nothing
        ' changes.
        If Not IsDate(txtEpochDate.Text) Then
            txtEpochDate.Focus()
            Exit Sub
        End If

        If Not IsDate(txtEpochTime.Text) Then
            txtEpochTime.Focus()
            Exit Sub
        End If

        ' Fields are cut by position from the converted text: day 1-2, month 4-5, year 7-10, then
        ' hour 1-2, minute 4-5, second 7-8. This relies on the current culture rendering dates and
        ' times in that order.
        udtEpoch.day = Mid$(CStr(DateValue(txtEpochDate.Text)), 1, 2)
        udtEpoch.month = Mid$(CStr(DateValue(txtEpochDate.Text)), 4, 2)
        udtEpoch.year = Mid$(CStr(DateValue(txtEpochDate.Text)), 7, 4)

        udtEpoch.hour = Mid$(CStr(TimeValue(txtEpochTime.Text)), 1, 2)
        udtEpoch.minute = Mid$(CStr(TimeValue(txtEpochTime.Text)), 4, 2)
        udtEpoch.second = Mid$(CStr(TimeValue(txtEpochTime.Text)), 7, 2)

        SatOrbit0.epoch = convert_Gregorian_Julian(udtEpoch)
        ' Converting back yields the normalized date and time sent to frmMain.
        convert_Julian_Gregorian(SatOrbit0.epoch, udtDateLocale)

        frmMain.txt_date_debut.Value = Format$(udtDateLocale.day, " 00/") & _
                                Format$(udtDateLocale.month, "00/") & _
                                Format$(udtDateLocale.year, "0000 ") & _
                                Format$(udtDateLocale.hour, "00:") & _
                                Format$(udtDateLocale.minute, "00:") & _
                                Format$(udtDateLocale.second, "00 ")

        ' Start and current simulation time both become the epoch before update_CurrentDate
        ' refreshes the displayed date.
        dblSimulationStart = SatOrbit0.epoch
        dblSimulationTime = SatOrbit0.epoch
        update_CurrentDate(dblSimulationTime)

    End Sub

    ''' <summary>
    ''' Same parsing as txtEpochDate_Leave, but only SatOrbit0.epoch changes; frmMain and the
    ''' simulation clock are left as they were.
    ''' </summary>
    Private Sub txtEpochTime_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEpochTime.Leave
        Dim udtEpoch As udtDate

        If Not IsDate(txtEpochDate.Text) Then
            txtEpochDate.Focus()
            Exit Sub
        End If

        If Not IsDate(txtEpochTime.Text) Then
            txtEpochTime.Focus()
            Exit Sub
        End If

        udtEpoch.day = Mid(CStr(DateValue(txtEpochDate.Text)), 1, 2)
        udtEpoch.month = Mid(CStr(DateValue(txtEpochDate.Text)), 4, 2)
        udtEpoch.year = Mid(CStr(DateValue(txtEpochDate.Text)), 7, 4)

        udtEpoch.hour = Mid(CStr(TimeValue(txtEpochTime.Text)), 1, 2)
        udtEpoch.minute = Mid(CStr(TimeValue(txtEpochTime.Text)), 4, 2)
        udtEpoch.second = Mid(CStr(TimeValue(txtEpochTime.Text)), 7, 2)

        SatOrbit0.epoch = convert_Gregorian_Julian(udtEpoch)

    End Sub

End Class
