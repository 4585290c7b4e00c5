Imports System.IO
Imports System.Linq
Imports System.Reflection

''' <summary>
''' Orbit window jobs (presets, elements, catalogue, TLE, .orb files, pointing, environment) and the
''' rules of the orbit module they rest on.
''' </summary>
Public Class OrbitTests
    Implements IClassFixture(Of OrbitTests.Restore)

    ''' <summary>The program's state as the orbit tests find it, put back after them for the other tests.</summary>
    Public Class Restore
        Implements IDisposable
        ''' <summary>
        ''' Holds the captured globals in a fixed order that Dispose reads back by index, so a value
        ''' added here must take the same position in both places. The two month arrays are cloned
        ''' because tests write into their elements, which would otherwise change the snapshot as
        ''' well.
        ''' </summary>
        Private state As Object()

        Public Sub New()
            ' As an xUnit class fixture this runs once, before the first test of the class, and
            ' Dispose runs once after the last, so tests in between can see each other's changes
            ' to these globals.
            UI.Run(Sub() state = {SatOrbit0, SatOrbit, dblSimulationStart, dblSimulationTime, SunPow, Albedo_month.Clone(), IR_month.Clone(),
                                  Satellite.primaryAxis, Satellite.primaryDir, Satellite.secondaryAxis, Satellite.secondaryDir})
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            UI.Run(Sub()
                       SatOrbit0 = state(0) : SatOrbit = state(1) : dblSimulationStart = state(2) : dblSimulationTime = state(3) : SunPow = state(4)
                       Albedo_month = state(5) : IR_month = state(6)
                       Satellite.primaryAxis = state(7) : Satellite.primaryDir = state(8) : Satellite.secondaryAxis = state(9) : Satellite.secondaryDir = state(10)
                       ' Replaces orbit_checked with a new array of eight zeros, indices 0 to 7.
                       orbit_checked = New Double(7) {}
                       ' A new orbit window, as at start
                       Forms.frmOrbit = Nothing
                       ' Reading Forms.frmOrbit after it was set to Nothing gives a new window,
                       ' which PointingMovesThePartnerChoiceToo also relies on. Update_OrbitWindow
                       ' runs only after every global above is back, so whatever it reads is the
                       ' restored state.
                       Forms.frmOrbit.Update_OrbitWindow()
                       ' Brings the main window's date back in line with the restored simulation
                       ' time, since entering an epoch in the orbit window changes that label.
                       update_CurrentDate(dblSimulationTime)
                   End Sub)
        End Sub
    End Class

    ''' <summary>
    ''' A three-line TLE with the name line first; TleElementsAndEpoch uses it without the name by
    ''' cutting from "1 25544". Its second line gives the inclination 51.6416, the eccentricity
    ''' field 0006703 read with an implied leading point as 0.0006703, the mean anomaly 325.0288 and
    ''' the mean motion 15.72125391 that PastedTleGivesItsElements expects.
    ''' </summary>
    Private Const Iss As String = "ISS (ZARYA)" & vbCrLf &
        "1 25544U 98067A   08264.51782528 -.00002182  00000-0 -11606-4 0  2927" & vbCrLf &
        "2 25544  51.6416 247.4627 0006703 130.5360 325.0288 15.72125391563537"

    ''' <summary>The orbit window, opened from the main window on its orbit page.</summary>
    Private Shared Function OrbitWindow() As Simusat.frmOrbit
        ' The orbit page is chosen explicitly because an earlier test may have left the same
        ' window on the catalogue or another page.
        Raise(Forms.frmMain.cmdOrbit, "OnClick")
        Forms.frmOrbit.optMain_0.Checked = True
        Return Forms.frmOrbit
    End Function

    ''' <summary>
    ''' Picking a preset writes SatOrbit0 and the name box together. The sun-synchronous preset ties
    ''' the axis to the inclination: typing 100 in place of 98.6 must lengthen the axis past
    ''' 7178.137, and the altitude box must follow as the axis minus RE.
    ''' </summary>
    <Fact>
    Public Sub PresetsSetTheOrbitAndItsName()
        UI.Run(Sub()
                   Dim f = OrbitWindow()
                   f.optType_Orbit_2.Checked = True
                   Assert.Equal("Sun synchronus", SatOrbit0.Name)
                   Assert.Equal("Sun synchronus", f.txtName.Text)
                   Assert.Equal(7178.137, SatOrbit0.SemiMajor_Axis, 6)
                   Assert.Equal(98.6, SatOrbit0.Inclination, 1)
                   Enter(f.txtSSInclination, "100")
                   ' Compared as text in the window's own three-decimal format, so rounding in the
                   ' box cannot make the check fail.
                   Assert.Equal(Format(SatOrbit0.SemiMajor_Axis - RE, "#0.000"), f.txtSSAltitude.Text)
                   Assert.True(SatOrbit0.SemiMajor_Axis > 7178.137)

                   ' A .orb opened under the Molniya preset gets the preset's epoch (26 August 2000);
                   ' "Other" then frees the inclination and argument of perigee it locked.
                   f.optType_Orbit_1.Checked = True
                   ' Refreshing the whole window, as opening a file does, must leave the preset's
                   ' axis and epoch in place.
                   f.Update_OrbitWindow()
                   Assert.Equal("Molnyia", SatOrbit0.Name)
                   Assert.Equal(26562.0, SatOrbit0.SemiMajor_Axis)
                   Assert.Equal(2451782.5, SatOrbit0.epoch)
                   f.optType_Orbit_7.Checked = True
                   ' Or evaluates both sides, so this holds only when neither box is read-only.
                   Assert.False(f.txtI.ReadOnly Or f.txtW.ReadOnly)
               End Sub)
    End Sub

    ''' <summary>
    ''' Each element can be typed in another representation and the window converts it into
    ''' SatOrbit0; switching a combo afterwards redisplays the stored element converted, not the
    ''' typed text.
    ''' </summary>
    <Fact>
    Public Sub ElementsEnteredInOtherRepresentations()
        UI.Run(Sub()
                   Dim f = OrbitWindow()
                   f.optType_Orbit_7.Checked = True
                   f.cmbSemiMajor.SelectedItem = "Apogee Altitude"
                   ' Choosing apogee altitude for the first box switches the second box to perigee
                   ' altitude on its own.
                   Assert.Equal("Perigee Altitude", f.cmbEccentricity.Text)
                   Enter(f.txtE, "500")
                   Enter(f.txtA, "1500")
                   ' Worked: perigee altitude 500 and apogee altitude 1500 give a = RE + (1500 +
                   ' 500) / 2 = RE + 1000 and e = (1500 - 500) / (2 (RE + 1000)) = 500 / (RE +
                   ' 1000).
                   Assert.Equal(RE + 1000, SatOrbit0.SemiMajor_Axis, 6)
                   Assert.Equal(500 / (RE + 1000), SatOrbit0.Eccentricity, 9)

                   f.cmbSemiMajor.SelectedItem = "Period"
                   Enter(f.txtA, "100")
                   ' A period typed in the axis box must come back unchanged from get_period to
                   ' nine decimals, so the window's inversion agrees with get_period.
                   Assert.Equal(100, get_period(SatOrbit0), 9)

                   f.cmbAnomaly.SelectedItem = "True Anomaly"
                   Enter(f.txtMu, "120")
                   Assert.Equal(120, get_trueAnom(SatOrbit0), 6)
                   f.cmbAnomaly.SelectedItem = "Eccentric Anomaly"
                   ' After 120 is stored as the true anomaly, switching the combo shows
                   ' get_eccentricAnom of the stored orbit at four decimals.
                   Assert.Equal(Format(get_eccentricAnom(SatOrbit0), "#0.0000"), f.txtMu.Text)

                   f.cmbTime.SelectedItem = "NORAD epoch"
                   ' CStr writes the number with the current culture's decimal separator, as a
                   ' user in that culture would type it.
                   Enter(f.txtNoradEpoch, CStr(12024.75077558))
                   ' 12024.75077558 is year 12, day 24.75077558; its fraction 0.75077558 day is
                   ' 18.0186 h, that is 18 h 1 min 7.0 s, the time the main window's label and the
                   ' calendar time box show.
                   Assert.Equal(2455951.25077558, SatOrbit0.epoch, 8)
                   Assert.Equal("24/01/2012 18:01:07", Forms.frmMain.lblDate.Text)
                   f.cmbTime.SelectedItem = "Calendar"
                   Assert.Equal("24-01-2012", f.txtEpochDate.Text)
                   Assert.Equal("18:01:07", f.txtEpochTime.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Selecting a catalogue entry loads its TLE into SatOrbit0, and starting a run copies it into
    ''' SatOrbit, the orbit the run moves forward.
    ''' </summary>
    <Fact>
    Public Sub CatalogueSatelliteIsTheOneTheRunMoves()
        UI.Run(Sub()
                   Dim f = OrbitWindow()
                   f.optMain_1.Checked = True
                   ' The combo's items begin with a space, so the exact text is needed to select
                   ' the group.
                   f.cmbType_Sat.SelectedItem = " Geostationary"
                   ' Filling the list selects its first entry, which is why the name box already
                   ' shows AMC-4 before any pick.
                   Assert.Equal(6, f.lstSatellites.Items.Count)
                   Assert.Equal("AMC-4", f.txtName.Text)
                   ' List items are padded to 24 characters, so the selection must use the padded
                   ' text.
                   f.lstSatellites.SelectedItem = "COMS 1".PadRight(24)
                   Assert.Equal("COMS 1", f.txtName.Text)
                   Assert.Equal(42164.92, SatOrbit0.SemiMajor_Axis, 2)
                   Assert.Equal(2455951.25077558, SatOrbit0.epoch, 8)
                   ' Replace lets the check hold in cultures that write a comma as the decimal
                   ' separator.
                   Assert.Equal("12024.75077558", f.txtNoradEpoch.Text.Replace(",", "."))
                   ' Leaving the box parses its displayed text again; the epoch must come out the
                   ' same, so the round trip through the display loses nothing at eight decimals.
                   Raise(f.txtNoradEpoch, "OnLeave")
                   Assert.Equal(2455951.25077558, SatOrbit0.epoch, 8)

                   Dim start = Forms.frmMain.lblDate.Text
                   ' Raising cmdFwd below does not return while the run goes on; this timer,
                   ' started first, pauses the run from its Tick 300 ms later, which is what
                   ' brings control back to the assertions.
                   Dim t As New Timer With {.Interval = 300}
                   AddHandler t.Tick, Sub()
                                          t.Stop()
                                          Forms.frmMain.cmdPause_Click(Nothing, EventArgs.Empty)
                                      End Sub
                   t.Start()
                   Raise(Forms.frmMain.cmdFwd, "OnClick")
                   ' After the run the moving orbit SatOrbit carries the catalogue satellite's
                   ' name and axis, and the main window's date has moved on from where it started.
                   Assert.Equal("COMS 1", SatOrbit.Name)
                   Assert.Equal(42164.92, SatOrbit.SemiMajor_Axis, 2)
                   Assert.NotEqual(start, Forms.frmMain.lblDate.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' The update downloads each catalogue file from the address in the NoradAddress setting and
    ''' rewrites the files and the list; on failure it keeps the old files and names the failed
    ''' ones.
    ''' </summary>
    <Fact>
    Public Sub CatalogueUpdateFromTheStandInServer()
        ' The stand-in catalogue server on a free loopback port, and the setting pointing at it
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim address = "http://127.0.0.1:" & CType(listener.LocalEndpoint, Net.IPEndPoint).Port & "/"
        listener.Stop()
        Dim here = AppDomain.CurrentDomain.BaseDirectory
        Dim server = Process.Start(New ProcessStartInfo("bash", """" & Path.GetFullPath(Path.Combine(here, "../../../../stubs/norad-server.sh")) & """ " & address.Split(":"c)(2).TrimEnd("/"c)) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim norad = Path.Combine(here, "Data", "Norad")
        ' Every catalogue file's bytes are kept before the update overwrites them, so Finally can
        ' write them back.
        Dim shipped = Directory.GetFiles(norad).ToDictionary(Function(f) f, Function(f) IO.File.ReadAllBytes(f))
        Dim setting = Simusat.My.Settings.NoradAddress
        Try
            ' Waits up to 50 tries of 100 ms, about five seconds, until the server answers for
            ' geo.txt; a WebException means it is not listening yet. If it never answers, the loop
            ' just ends and the assertions below fail.
            For i = 1 To 50
                Try
                    Call New Net.WebClient().DownloadString(address & "geo.txt")
                    Exit For
                Catch ex As Net.WebException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            ' Written through the settings indexer by name; the original value is put back in
            ' Finally.
            Simusat.My.Settings("NoradAddress") = address
            UI.Run(Sub()
                       Dim f = OrbitWindow()
                       f.optMain_1.Checked = True
                       f.cmbType_Sat.SelectedItem = " Geostationary"
                       Raise(f.cmdUpdateNORAD, "OnClick")
                       Assert.Equal("Completed !", f.etat_connex.Text)
                       ' Names are trimmed because list items are padded.
                       Assert.Equal({"AMC-4", "INTELSAT 902", "ITALSAT 2", "XM-3"}, f.lstSatellites.Items.Cast(Of String).Select(Function(s) s.Trim()))
                       ' The leading quote shows that molniya.txt was rewritten by the update.
                       Assert.StartsWith("""MOLNIYA 1-83", IO.File.ReadAllText(Path.Combine(norad, "molniya.txt")))
                   End Sub)
            ' With the server gone, every file fails and is kept, and the update says so
            server.Kill()
            ' Waiting for exit makes sure nothing is serving when the second update starts.
            server.WaitForExit()
            UI.Run(Sub()
                       Dim f = Forms.frmOrbit
                       Raise(f.cmdUpdateNORAD, "OnClick")
                       ' The six names follow "Failed:" separated by spaces, and the progress bar
                       ' is hidden again once the update ends.
                       Assert.Equal("Failed: stations.txt science.txt resource.txt geo.txt molniya.txt gps-ops.txt", f.etat_connex.Text)
                       Assert.False(f.ProgressBar1.Visible)
                       Assert.StartsWith("""MOLNIYA 1-83", IO.File.ReadAllText(Path.Combine(norad, "molniya.txt")))
                   End Sub)
        Finally
            ' Runs even when an assertion fails, so the server process, the setting and the
            ' catalogue files are put back.
            If Not server.HasExited Then server.Kill()
            Simusat.My.Settings("NoradAddress") = setting
            For Each f In shipped
                IO.File.WriteAllBytes(f.Key, f.Value)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub PastedTleGivesItsElements()
        UI.Run(Sub()
                   Dim f = OrbitWindow()
                   f.optMain_1.Checked = True
                   ' Entering the three lines into the TLE box parses them into SatOrbit0 and the
                   ' name box; this page shows the TLE's own fields, so txtA holds the mean motion
                   ' rather than an axis.
                   Enter(f.txtNORAD, Iss)
                   Assert.Equal("ISS (ZARYA)", f.txtName.Text)
                   Assert.Equal(51.6416, SatOrbit0.Inclination)
                   Assert.Equal(Format(15.72125391, "#0.00000000"), f.txtA.Text)
                   Assert.Equal(Format(0.0006703, "#0.000000"), f.txtE.Text)
                   Assert.Equal(Format(325.0288, "#0.0000"), f.txtMu.Text)
                   ' The epoch date box shows the TLE epoch in day-month-year order.
                   Assert.Equal("20-09-2008", f.txtEpochDate.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportedOrbitOpensBack()
        UI.Run(Sub()
                   Dim f = OrbitWindow()
                   ' Deleted first so that Exists below proves the save wrote it.
                   Dim file = Path.Combine(Path.GetTempPath(), "simusat_orbit.orb")
                   IO.File.Delete(file)
                   f.optType_Orbit_0.Checked = True
                   Dim saved = {Satellite.primaryAxis, Satellite.primaryDir, Satellite.secondaryAxis, Satellite.secondaryDir}
                   ' The save takes its file name from the name box.
                   f.txtName.Text = file
                   ClickAccepting(f.cmdSave)
                   Assert.True(IO.File.Exists(file))

                   f.optType_Orbit_6.Checked = True
                   ' Picks a primary axis unlike both saved axes, ignoring the minus sign that
                   ' Trim("-"c) strips, and below an orientation unlike both saved ones, so
                   ' opening the file must really change the pointing back. And evaluates both
                   ' sides.
                   f.cmbPrinAxis.SelectedItem = f.cmbPrinAxis.Items.Cast(Of String).First(Function(a) a.Trim("-"c) <> saved(0).Trim("-"c) And a.Trim("-"c) <> saved(2).Trim("-"c))
                   f.cmbPrinOrient.SelectedItem = f.cmbPrinOrient.Items.Cast(Of String).Last(Function(o) o <> saved(1) And o <> saved(3))
                   f.dlgOrbitOpen.FileName = file
                   ClickAccepting(f.cmdOpen)
                   ' The circular preset chosen before opening is replaced by the saved orbit;
                   ' Trim allows for padding around the name.
                   Assert.Equal("Geostationnary", Trim(SatOrbit0.Name))
                   Assert.Equal(42164.0, SatOrbit0.SemiMajor_Axis)
                   ' Both the globals and the four combos must show the saved pointing.
                   Assert.Equal(saved, {Satellite.primaryAxis, Satellite.primaryDir, Satellite.secondaryAxis, Satellite.secondaryDir})
                   Assert.Equal(saved, {f.cmbPrinAxis.Text, f.cmbPrinOrient.Text, f.cmbOptAxis.Text, f.cmbOptOrient.Text})
               End Sub)
    End Sub

    ''' <summary>
    ''' Display settings go straight into the Satellite fields that the views read.
    ''' </summary>
    <Fact>
    Public Sub DisplayOptionsReachTheSatelliteTheViewsDraw()
        UI.Run(Sub()
                   Dim f = OrbitWindow()
                   f.ColorBox.Color = Color.Red
                   ClickAccepting(f.ChangeColor)
                   f.cmbFwdTrack.SelectedItem = "1/4 Orbit"
                   f.cmbBckTrack.SelectedItem = "None"
                   Raise(f.chkFootprint, "OnClick")
                   Assert.Equal(Color.Red.ToArgb(), f.previewColor.BackColor.ToArgb())
                   ' The colour is stored as its OLE value from ColorTranslator.ToOle, the "1/4
                   ' Orbit" forward track as 120, "None" as 0, and one click on the footprint box
                   ' turned it off.
                   Assert.Equal({ColorTranslator.ToOle(Color.Red), 120, 0, 0}, {Satellite.satColor, Satellite.satFTrackSize, Satellite.satBTrackSize, Satellite.satFootprint})
                   Raise(f.chkFootprint, "OnClick")
                   ' A second click turns it on again, so each click toggles the stored value.
                   Assert.True(CBool(Satellite.satFootprint))
               End Sub)
    End Sub

    <Fact>
    Public Sub PointingMovesThePartnerChoiceToo()
        UI.Run(Sub()
                   ' A new orbit window, as a new user sees it: -z to nadir, x along the velocity
                   With Satellite
                       ' Set before the window is dropped, so the new window fills its combos from
                       ' these values.
                       .primaryAxis = "-z" : .primaryDir = "nadir" : .secondaryAxis = "x" : .secondaryDir = "velocity"
                   End With
                   Forms.frmOrbit = Nothing
                   Dim f = OrbitWindow()
                   ' Choosing x, the current secondary axis, as primary moves the secondary to y,
                   ' and its combo shows the same axis as the global.
                   f.cmbPrinAxis.SelectedItem = "x"
                   Assert.Equal("x", Satellite.primaryAxis)
                   Assert.Equal(f.cmbOptAxis.Text, Satellite.secondaryAxis)
                   Assert.Equal("y", Satellite.secondaryAxis)
                   ' Giving nadir to the secondary moves the primary direction off nadir to
                   ' sun-pointing and removes nadir from the primary's list, so the two directions
                   ' cannot coincide.
                   f.cmbOptOrient.SelectedItem = "nadir"
                   Assert.Equal("nadir", Satellite.secondaryDir)
                   Assert.Equal("sun-pointing", Satellite.primaryDir)
                   Assert.DoesNotContain("nadir", f.cmbPrinOrient.Items.Cast(Of String))

                   ' z to the Sun and y towards inertial x, 11 degrees apart: the body axes stay right-handed.
                   Dim sun = SunPos
                   SunPos = vct(100000000.0, 20000000.0, 0)
                   Satellite.primaryAxis = "z" : Satellite.primaryDir = "sun-pointing" : Satellite.secondaryAxis = "y" : Satellite.secondaryDir = "inertial x"
                   ' (X × Y) · Z is positive only for a right-handed frame; a mirrored frame gives
                   ' a negative value.
                   Assert.True(vctDot(vctCross(Satellite.getX(dblSimulationTime), Satellite.getY(dblSimulationTime)), Satellite.getZ(dblSimulationTime)) > 0)
                   SunPos = sun
               End Sub)
    End Sub

    <Fact>
    Public Sub EnvironmentValues()
        UI.Run(Sub()
                   ' The environment button opens the same orbit window on its environment page,
                   ' which is why Forms.frmOrbit is used directly.
                   Raise(Forms.frmMain.cmdEnvir, "OnClick")
                   Dim f = Forms.frmOrbit
                   Enter(f.env_txt_flux_0, "1400")
                   ' The first flux box sets the flux at the first distance, so solar_flux there
                   ' returns the typed 1400.
                   Assert.Equal(1400, f.solar_flux(147090267.044645), 2)
                   ' The second box shows that flux scaled by the inverse square of the distance:
                   ' 1400 × (147090267.04 / 152101686.72)² ≈ 1400 × 0.9352 ≈ 1309.27.
                   Assert.Equal(Format(1400 * (147090267.044645 / 152101686.718472) ^ 2, "0.00"), f.env_txt_flux_1.Text)
                   f.env_list_months_alb.SelectedIndex = 2
                   Enter(f.env_txt_albedo, CStr(0.4))
                   ' Albedo_month holds Singles, hence the 0.4! literal.
                   Assert.Equal(0.4!, Albedo_month(2))
                   f.env_txt_var.Text = CStr(0.1)
                   Raise(f.env_cmd_sin, "OnClick")
                   ' With a variation of 0.1, the sine button fills the months so that index 5
                   ' holds 0.5, the 0.4 entered at index 2 plus 0.1.
                   Assert.Equal(0.5!, Albedo_month(5))
                   f.env_list_months_ir.SelectedIndex = 6
                   Enter(f.env_txt_ir, "250")
                   Assert.Equal(250.0!, IR_month(6))
                   Assert.Equal(3, f.env_graph.Series.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub DatesRoundTripToTheSecond()
        Dim d As udtDate
        ' The Julian days include one 0.3 s before midnight, a small one (18500) and some with
        ' many decimals. Each must come back to the same second, and the seconds field must stay
        ' in 0 to 59 rather than reading 60 after rounding.
        For Each jd In {2451545.0, 2455951.2507755789, 2457754.5 + 86399.7 / 86400, 18500.0, 2460000.123456}
            convert_Julian_Gregorian(jd, d)
            Assert.InRange(d.second, 0, 59)
            Assert.Equal(Math.Round(jd * 86400), Math.Round(convert_Gregorian_Julian(d) * 86400))
        Next
        convert_Julian_Gregorian(2457754.5 + 86399.7 / 86400, d)
        ' 86399.7 s into the day rounds to 86400, so the conversion carries into the next day with
        ' hour, minute and second all zero.
        Assert.Equal({2017S, 1S, 2S, 0S, 0S, 0S}, {d.year, d.month, d.day, d.hour, d.minute, d.second})
        ' A month and day of zero are still converted, stepping back before the start of the year
        ' rather than being rejected.
        d = New udtDate With {.year = 2015, .month = 0, .day = 0}
        Assert.Equal(2456991.5, convert_Gregorian_Julian(d))
    End Sub

    <Fact>
    Public Sub TleElementsAndEpoch()
        Dim o As orbit
        ' The name line is padded to 24 characters; the name comes back trimmed.
        norad_to_Orbit("COMS 1                  " & vbCrLf &
                       "1 36744U 10032A   12024.75077558 -.00000356  00000-0  10000-3 0  3008" & vbCrLf &
                       "2 36744   0.0150  79.7669 0001099 251.3913 190.7496  1.00271143  5931", o)
        Assert.Equal("COMS 1", o.Name)
        Assert.Equal(2455951.25077558, o.epoch, 8)
        ' The axis follows from the mean motion of 1.00271143 revolutions a day through Kepler's
        ' third law.
        Assert.Equal(42164.92, o.SemiMajor_Axis, 2)
        ' The B* field "10000-3" is 0.10000 × 10^-3 = 0.0001; the first-derivative field is read
        ' as written, and "00000-0" gives zero for the second.
        Assert.Equal({0.015, 79.7669, 0.0001099, 251.3913, 190.7496, 0.0001, -0.00000356, 0},
                     {o.Inclination, o.RAAN, o.Eccentricity, o.Argument_Perigee, o.Mean_Anomaly, o.bstar, o.dec1, o.dec2})
        ' Two lines keep the name; text that is no TLE changes nothing
        norad_to_Orbit(Iss.Substring(Iss.IndexOf("1 25544")), o)
        Assert.Equal("COMS 1", o.Name)
        ' The field "-11606-4" in the Iss lines reads as -0.11606 × 10^-4 = -0.000011606.
        Assert.Equal(-0.000011606, o.bstar, 12)
        norad_to_Orbit("not a TLE", o)
        Assert.Equal(51.6416, o.Inclination)
    End Sub

    <Fact>
    Public Sub CircularOrbitPositionVelocityAndJ2Drift()
        Dim pos, vel As vector
        ' With i = 90, RAAN = 90 and the satellite 90° past the node, r = a (cosΩ cos u − sinΩ sin
        ' u cos i, sinΩ cos u + cosΩ sin u cos i, sin u sin i) = (0, 0, 7000), and the velocity
        ' points along −y at the circular speed √(μ / a).
        Dim o As New orbit With {.Name = "Circular", .SemiMajor_Axis = 7000, .Inclination = 90, .RAAN = 90, .Mean_Anomaly = 90}
        Kepler_to_PosVel(o, pos, vel)
        Assert.Equal({0, 0, 7000.0}, {Math.Round(pos.X, 9), Math.Round(pos.Y, 9), pos.Z})
        Assert.Equal(-Math.Sqrt(myEarth / 7000), vel.Y, 12)
        ' On a circular orbit the velocity is perpendicular to the position.
        Assert.Equal(0, vctDot(pos, vel), 9)

        ' The sun-synchronous sizing of the orbit window turns the node 360 deg a year
        SatOrbit0 = New orbit With {.SemiMajor_Axis = 7178.137, .Inclination = Math.Acos(-7178.137 ^ 3.5 * 4.773624117289E-15) * deg, .epoch = 2457754.5}
        update_Orbit(2457755.5, o)
        Assert.Equal(360 / 365.25, o.RAAN, 5)
        Assert.Equal("Circular", o.Name)
        ' At the critical inclination the perigee stays
        SatOrbit0.Inclination = Math.Acos(Math.Sqrt(0.2)) * deg
        update_Orbit(2457764.5, o)
        Assert.Equal(0, Math.Min(o.Argument_Perigee, 360 - o.Argument_Perigee), 9)
    End Sub

    <Fact>
    Public Sub SunDistanceAndEclipse()
        Dim sun As vector
        update_Sun(2451545.0, sun)
        ' The Sun is near 147.1 million km on the first date and 152.1 million half a year later,
        ' within 100000 km.
        Assert.Equal(147100000.0, vctNorme(sun), 100000.0)
        update_Sun(2451545.0 + 183, sun)
        Assert.Equal(152100000.0, vctNorme(sun), 100000.0)
        Dim u = vctToNorm(sun)
        ' 7000 km straight behind Earth from the Sun is in shadow, the same distance towards the
        ' Sun is lit, and moving the shadowed point 7000 km along z takes it out of the shadow.
        Assert.True(Eclipse(vctMultScalar(u, -7000), sun))
        Assert.False(Eclipse(vctMultScalar(u, 7000), sun))
        Assert.False(Eclipse(vctAdd(vctMultScalar(u, -7000), vct(0, 0, 7000)), sun))
    End Sub

    <Fact>
    Public Sub GeodeticLatitudeAndAltitude()
        Dim geo As Lon_Lat
        Dim jd = 2457754.5
        Dim th = temps_sideral(jd)
        ' temps_sideral returns radians; multiplied by deg, its value at Julian day 2451545.0 must
        ' be 280.46061837 degrees.
        Assert.Equal(280.46061837, temps_sideral(2451545.0) * deg, 6)
        ' A point in the equator plane at the sidereal angle lies on the prime meridian, so
        ' longitude 0, latitude 0 and altitude 500 above RE.
        coord_gamma_geodetic(jd, vct((RE + 500) * Math.Cos(th), (RE + 500) * Math.Sin(th), 0), geo)
        Assert.Equal({0, 0, 500.0}, {Math.Round(geo.lon, 9), geo.lat, Math.Round(geo.alt, 9)})
        ' A point 45 deg north on the WGS84 ellipsoid, 90 deg east
        Dim e2 = 1 / 298.257223563 * (2 - 1 / 298.257223563)
        ' The prime vertical radius at 45° is N = a / √(1 − e² sin² 45°) = a / √(1 − e² / 2); the
        ' point is N cos φ from the axis at sidereal angle + 90° and N (1 − e²) sin φ along z,
        ' which puts it exactly on the ellipsoid.
        Dim n = WGS84_a / Math.Sqrt(1 - e2 / 2)
        coord_gamma_geodetic(jd, vct(-n * Math.Sqrt(0.5) * Math.Sin(th), n * Math.Sqrt(0.5) * Math.Cos(th), n * (1 - e2) * Math.Sqrt(0.5)), geo)
        Assert.Equal({90, 45, 0.0}, {Math.Round(geo.lon, 6), Math.Round(geo.lat, 6), Math.Round(geo.alt, 6)})
    End Sub

    <Fact>
    Public Sub StarBetweenMinusOneAndZeroDegreesStaysSouth()
        UI.Run(Sub()
                   Dim star As New CStar
                   ' The declination degrees are 00, so only the minus sign makes it south; −0°30'
                   ' must read as −0.5° in radians, compared as a Single.
                   star.initStarFromLine("    9 2.00A0V  1200  0.00-0030  0.0")
                   Assert.Equal(CSng(-0.5 * rad), star.Dec, 6)
               End Sub)
    End Sub
End Class
