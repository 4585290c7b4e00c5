''' <summary>
''' Drives the power windows the way a user does, checking that typed or picked values reach the
''' power globals and that battery charge, available power and the live diagram behave consistently
''' over short runs from the project epoch. Tests open a configuration, chart or report window
''' through the main window's buttons, often after OnePanelProject builds a single-panel project,
''' and read results back from chart series, grid cells or saved files.
''' AssertChargesInSunAndDischargesInEclipse is the shared check, fed from chart series, from grid
''' rows coloured LightGray for eclipse, or from samples taken during a live run. The constructor
''' and Dispose bracket every test.
''' </summary>
Public Class PowerTests
    Implements IDisposable
    ''' <summary>
    ''' Captured per test, since xUnit creates a new instance for each test and disposes it
    ''' afterwards.
    ''' </summary>
    Private state As Object()

    ''' <summary>Each test finds the start-up state; the orbit, panels, time step and clock are put back after it.</summary>
    Public Sub New()
        UI.Run(Sub() state = {SatOrbit0, SatOrbit, Forms.frmMain.updwTimeStep.SelectedItem})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Run(Sub()
                   ' Panels are emptied rather than restored, so each test that needs one builds
                   ' it through OnePanelProject.
                   SatOrbit0 = state(0) : SatOrbit = state(1) : SolarPanels.Clear()
                   Forms.frmMain.updwTimeStep.SelectedItem = state(2)
                   Forms.frmMain.cmdStop.PerformClick()
               End Sub)
    End Sub

    ''' <summary>Picks a combo item as the user does.</summary>
    Private Shared Sub Pick(ByVal combo As ComboBox, ByVal index As Integer)
        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, which WinForms
        ' raises only for user changes, so it is raised here to run the handlers a real pick
        ' would.
        combo.SelectedIndex = index
        Raise(combo, "OnSelectionChangeCommitted")
    End Sub

    ''' <summary>A new project (the blank template) with one Sun-tracking panel, battery at 60 %.</summary>
    Private Shared Sub OnePanelProject()
        ' The new-project prompt is accepted, then the template's panels are replaced by the
        ' single panel below so results depend only on it.
        ClickAccepting(Forms.frmMain.cmdNew)
        SolarPanels.Clear()
        SolarPanels.Add(New CSolarPanel With {.PanelType = "Type1", .PanelName = "wing", .PanelFace = "+ Y", .PanelLength = 1, .PanelWidth = 0.5,
                                              .PanelSurf = 0.5, .PanelNbString = 8, .PanelCellAlf = 0.8, .PanelCellEps = 0.8, .PanelBackAlf = 0.2,
                                              .PanelBackEps = 0.8, .PanelSpecHeat = 5000, .PanelConduction = 1})
        chini = 60
    End Sub

    ''' <summary>Between two steps in the same light, battery charge rises in sunlight (or stays full) and falls in eclipse.</summary>
    Private Shared Sub AssertChargesInSunAndDischargesInEclipse(ByVal charge As IList(Of Double), ByVal eclipse As IList(Of Boolean))
        ' Pairs where the light changes between steps are skipped, since such a step is partly lit
        ' and partly dark; in sunlight exactly 100 passes because a full battery cannot rise.
        ' Worked: charges 60, 61, 60.5 with eclipse False, False, True check only the first pair,
        ' so checkedEclipse stays 0 and the final assertion fails, which keeps a run with no
        ' eclipse from passing.
        Dim checkedSun = 0, checkedEclipse = 0
        For i = 1 To charge.Count - 1
            If eclipse(i) <> eclipse(i - 1) Then Continue For
            If eclipse(i) Then checkedEclipse += 1 : Assert.True(charge(i) < charge(i - 1), "discharge at step " & i)
            If Not eclipse(i) Then checkedSun += 1 : Assert.True(charge(i) > charge(i - 1) OrElse charge(i) = 100, "charge at step " & i)
        Next
        Assert.True(checkedSun > 0 AndAlso checkedEclipse > 0, "sunlight and eclipse steps")
    End Sub

    ''' <summary>The power report from the epoch over the given minutes, in 60 s steps.</summary>
    Private Shared Function PowerReport(ByVal minutes As Integer) As DataGridView
        Forms.frmMain.cmdReportPwr.PerformClick()
        Dim f = Forms.frmReportPwr
        f.txt_date_fin.Value = f.txt_date_debut.Value.AddMinutes(minutes)
        f.updwTimeStep.SelectedItem = "60 s"
        f.cmdReport.PerformClick()
        ' The grid is looked up by name through all child controls.
        Return CType(f.Controls.Find("grdReport", True)(0), DataGridView)
    End Function

    <Fact>
    Public Sub CellPresetAndTypedCharacteristicChangeTheIVCurve()
        UI.Run(Sub()
                   Forms.frmMain.cmdCells.PerformClick()
                   Dim f = Forms.frmPowerConf
                   ' Preset 1's reference-temperature curve starts at 1.0 at zero voltage, and its
                   ' point 100 has voltage 0.54 × cell_ns.
                   Pick(f.cel_cmb_type, 1)
                   Dim pts = f.cel_charac_graph.Series("Tref").Points
                   Assert.Equal(1.0, pts(0).YValues(0), 4)
                   Assert.Equal(0.54 * cell_ns, pts(100).XValue, 3)
                   Pick(f.cel_cmb_type, 2)
                   Enter(f.cel_txt_isc, "1.2")
                   Enter(f.cel_txt_disc, "0.0003")
                   ' Entering the box's own text again stores the value as displayed, so cell_disc
                   ' is the Single 0.0003F, while the curve's first point follows the typed isc of
                   ' 1.2.
                   Enter(f.cel_txt_disc, f.cel_txt_disc.Text)
                   Assert.Equal(1.2, f.cel_charac_graph.Series("Tref").Points(0).YValues(0), 4)
                   Assert.Equal(0.0003F, cell_disc)
               End Sub)
    End Sub

    <Fact>
    Public Sub ThermalAndManagementFieldsStoreIntoTheGlobals()
        UI.Run(Sub()
                   Forms.frmMain.cmdTherm.PerformClick()
                   Dim f = Forms.frmPowerConf
                   Enter(f.thr_txtBodyCspec, "30000")
                   Enter(f.thr_txtTBat, "15")
                   Enter(f.thr_txtBodyAlf_px, "0.3")
                   Enter(f.thr_txtBodyEps_mz, "0.7")
                   ' Each box writes its own global: the _px box goes to BodyAlf index 0 and the
                   ' _mz box to BodyEps index 5.
                   Assert.Equal(30000.0F, BodySpecHeat)
                   Assert.Equal(15.0, T_battery)
                   Assert.Equal(0.3F, BodyAlf(0))
                   Assert.Equal(0.7F, BodyEps(5))
                   Forms.frmMain.cmdGestPwr.PerformClick()
                   ' The gst_opt_regul_1 option stores gst_type 0.
                   f.gst_opt_regul_1.PerformClick()
                   Enter(f.gst_txt_pdem_1, "60")
                   Enter(f.gst_txt_cour_ent, "0.001")
                   Enter(f.gst_txt_kcharge, "1.05")
                   ' Tabbing through again stores what the boxes show.
                   Enter(f.gst_txt_cour_ent, f.gst_txt_cour_ent.Text)
                   Enter(f.gst_txt_kcharge, f.gst_txt_kcharge.Text)
                   Assert.Equal(0, gst_type)
                   Assert.Equal(60.0F, pdem(1))
                   Assert.Equal(0.001F, bat_courant_entretien)
                   Assert.Equal(1.05F, kcharge)
               End Sub)
    End Sub

    <Fact>
    Public Sub BatteryTypeAndItsCurves()
        UI.Run(Sub()
                   Forms.frmMain.cmdBat.PerformClick()
                   Dim f = Forms.frmPowerConf
                   ' Filling the form (as on opening it) keeps the project's values and locks preset curves.
                   bat_type = 0 : chvmax = 1.5F
                   ' Because the combo was cleared, update_power_conf selects the entry from
                   ' bat_type alone.
                   f.bat_cmb_type.SelectedIndex = -1
                   f.update_power_conf()
                   Assert.Equal(0, f.bat_cmb_type.SelectedIndex)
                   Assert.Equal(1.5F, chvmax)
                   Assert.False(f.bat_frm_charge.Enabled)
                   ' A user pick, unlike the refill, loads preset 2's values: chvmax becomes 4.0
                   ' and the C curve starts near 3.3.
                   Pick(f.bat_cmb_type, 2)
                   Assert.Equal(4.0F, chvmax)
                   Assert.Equal(3.3, f.bat_charge_graph.Series("C").Points(0).YValues(0), 2)
                   ' The temperature option draws four charge curves.
                   f.bat_ch_opt_temp.Checked = True
                   Assert.Equal(4, f.bat_charge_graph.Series.Count)
                   Assert.True(f.bat_decharge_graph.Series(0).Points.Count > 0)
                   ' No power asked of the battery: its current falls to about zero
                   Assert.Equal(0, current_discharge_ctpower(0.5, 0, 0.1, 20), 4)
               End Sub)
    End Sub

    <Fact>
    Public Sub PowerCurvesOverAShortPeriodAndSavedImage()
        ' A new name per run keeps files from parallel or earlier runs from clashing.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "power_curves_" & Guid.NewGuid().ToString("N") & ".bmp")
        UI.Run(Sub()
                   OnePanelProject()
                   Forms.frmMain.cmdCurvesPwr.PerformClick()
                   Dim f = Forms.frmGraphPwr
                   ' Two hours at 60 s steps give 7200 / 60 + 1 = 121 points, both ends included.
                   f.txt_date_fin.Value = f.txt_date_debut.Value.AddHours(2)
                   f.updwTimeStep.SelectedItem = "60 s"
                   ' General entry 1 adds the battery charge series and panel entry 7 the first
                   ' panel's power, both read below by series name.
                   f.cmbGeneral.SelectedIndex = 1
                   f.cmdAdd.PerformClick()
                   f.optParPan.Checked = True
                   f.cmbPanelData.SelectedIndex = 7
                   f.cmdAdd.PerformClick()
                   f.cmdDraw.PerformClick()
                   Dim charge = f.Graph.Series("Battery charge (%)").Points.Select(Function(p) p.YValues(0)).ToList()
                   Dim power = f.Graph.Series("P1_Power (W)").Points.Select(Function(p) p.YValues(0)).ToList()
                   Assert.Equal(121, charge.Count)
                   ' Eclipse steps are taken as those where the panel gives zero power.
                   AssertChargesInSunAndDischargesInEclipse(charge, power.Select(Function(p) p = 0).ToList())
                   ClickAccepting(f.cmdSave, path)
                   Using b As New Bitmap(path)
                       ' The saved bitmap has the chart's width.
                       Assert.Equal(f.Graph.Width, b.Width)
                   End Using
                   IO.File.Delete(path)
               End Sub)
    End Sub

    <Fact>
    Public Sub PowerReportOverAShortPeriodSavedAsTextAndThroughExcel()
        Dim txt = IO.Path.Combine(IO.Path.GetTempPath(), "power_report_" & Guid.NewGuid().ToString("N") & ".txt")
        Dim xls = IO.Path.ChangeExtension(txt, ".xls")
        UI.Run(Sub()
                   OnePanelProject()
                   Dim f = Forms.frmReportPwr
                   Dim g = PowerReport(120)
                   Dim rows = Enumerable.Range(0, g.RowCount)
                   ' Column 2 is battery charge; rows whose first cell is LightGray are eclipse
                   ' steps.
                   AssertChargesInSunAndDischargesInEclipse(rows.Select(Function(r) CDbl(g.Item(2, r).Value)).ToList(),
                                                            rows.Select(Function(r) g.Item(0, r).Style.BackColor = Color.LightGray).ToList())
                   f.optText.Checked = True
                   ClickAccepting(f.cmdSave, txt)
                   Dim lines = IO.File.ReadAllLines(txt)
                   Assert.Equal(g.RowCount + 2, lines.Length)
                   Assert.Equal(Format(g.Item(2, 5).Value, "#0.000"), lines(7).Split(vbTab)(2))
                   f.optExcel.Checked = True
                   ClickAccepting(f.cmdSave, xls)
                   lines = IO.File.ReadAllLines(xls)
                   Assert.Equal("Battery charge (%)", lines(0).Split(vbTab)(2))
                   Assert.Equal(CDbl(g.Item(2, 5).Value), Double.Parse(lines(6).Split(vbTab)(2), Globalization.CultureInfo.InvariantCulture), 6)

                   ' A full battery in sunlight takes no more charging power.
                   chini = 100
                   g = PowerReport(120)
                   ' Sunlit rows whose previous row already showed 100; column 4 must be zero for
                   ' each.
                   Dim full = Enumerable.Range(1, g.RowCount - 1).Where(Function(r) CDbl(g.Item(2, r - 1).Value) = 100 AndAlso g.Item(0, r).Style.BackColor <> Color.LightGray).ToList()
                   Assert.NotEmpty(full)
                   Assert.All(full, Sub(r) Assert.Equal(0.0, CDbl(g.Item(4, r).Value)))

                   ' Nothing used in eclipse: the battery neither charges nor gives power there.
                   chini = 60
                   Forms.frmMain.cmdGestPwr.PerformClick()
                   ' Typed through the configuration window so the value reaches pdem(1), as
                   ' ThermalAndManagementFieldsStoreIntoTheGlobals checks.
                   Enter(Forms.frmPowerConf.gst_txt_pdem_1, "0")
                   g = PowerReport(120)
                   Dim dark = Enumerable.Range(0, g.RowCount).Where(Function(r) g.Item(0, r).Style.BackColor = Color.LightGray).ToList()
                   Assert.NotEmpty(dark)
                   Assert.All(dark, Sub(r) Assert.Equal(0.0, CDbl(g.Item(4, r).Value), 3))
               End Sub)
    End Sub

    <Fact>
    Public Sub InADeficitAvailablePowerIsWhatTheSourcesDeliver()
        UI.Run(Sub()
                   OnePanelProject()
                   ' At 5 % charge with 400 in both demand boxes the sources cannot cover the
                   ' load, so column 7 ends negative.
                   chini = 5
                   Forms.frmMain.cmdGestPwr.PerformClick()
                   Enter(Forms.frmPowerConf.gst_txt_pdem_0, "400")
                   Enter(Forms.frmPowerConf.gst_txt_pdem_1, "400")
                   Dim g = PowerReport(30)
                   Assert.True(CDbl(g.Item(7, g.RowCount - 1).Value) < 0)
                   For row = 0 To g.RowCount - 1
                       ' Column 6 is column 7 plus the 400 demanded, and never below zero:
                       ' available power is what the sources deliver, not the demand.
                       Assert.Equal(CDbl(g.Item(7, row).Value) + 400, CDbl(g.Item(6, row).Value), 3)
                       Assert.True(CDbl(g.Item(6, row).Value) >= 0)
                   Next

                   Forms.frmMain.cmdCurvesPwr.PerformClick()
                   Dim c = Forms.frmGraphPwr
                   c.txt_date_fin.Value = c.txt_date_debut.Value.AddMinutes(30)
                   c.updwTimeStep.SelectedItem = "60 s"
                   c.cmbGeneral.SelectedIndex = 5
                   c.cmdAdd.PerformClick()
                   c.cmdDraw.PerformClick()
                   Dim available = c.Graph.Series("Available power (W)").Points.Select(Function(p) p.YValues(0))
                   ' The chart's available-power series must match column 6 row for row, to three
                   ' decimals.
                   Assert.Equal(Enumerable.Range(0, g.RowCount).Select(Function(row) Math.Round(CDbl(g.Item(6, row).Value), 3)), available.Select(Function(p) Math.Round(p, 3)))
               End Sub)
    End Sub

    <Fact>
    Public Sub DuringARunTheDiagramShowsTheComputedState()
        UI.Run(Sub()
                   OnePanelProject()
                   Dim m = Forms.frmMain, d = Forms.frmPowerDiagram
                   Dim charge As New List(Of Double), eclipse As New List(Of Boolean), shown As New List(Of Boolean)
                   ' One-hour steps make the 40 samples below cover 40 hours of simulated time.
                   m.updwTimeStep.SelectedItem = "3600 s"
                   ' The circular orbit, chosen afresh: an earlier test may have left it checked.
                   Forms.frmOrbit.optType_Orbit_6.Checked = False
                   ' Unchecking first makes the second assignment a real change, so its handler
                   ' runs.
                   Forms.frmOrbit.optType_Orbit_6.Checked = True
                   m.cmdPowerDiagram.PerformClick()
                   m.cmdStop.PerformClick()
                   ' Looks at the diagram ten times a second while the run goes on (each time it has
                   ' moved on), then pauses it.
                   Dim t As New Timer With {.Interval = 100}
                   Dim seen As Double
                   AddHandler t.Tick, Sub()
                                          ' Ticks that find the same simulation time add nothing,
                                          ' so the 40 samples are 40 distinct steps; pausing at 40
                                          ' is what lets cmdFwd below return.
                                          If dblSimulationTime = seen Then Exit Sub
                                          seen = dblSimulationTime
                                          charge.Add(batch * 100) : eclipse.Add(blnEclipse)
                                          ' Records whether the charge label, the panel power text
                                          ' and the eclipse picture all match the globals at that
                                          ' moment.
                                          shown.Add(d.Label3.Text = Format(batch, "#0.0%") AndAlso d.lab_pgs.Text = Format(panels_power, "0.00 ") AndAlso d.img_pan_eclipse.Visible = blnEclipse)
                                          If charge.Count = 40 Then t.Stop() : m.cmdPause.PerformClick()
                                      End Sub
                   t.Start()
                   m.cmdFwd.PerformClick()
                   d.cmd_close.PerformClick()
                   ' No sample may show a mismatch.
                   Assert.DoesNotContain(False, shown)
                   AssertChargesInSunAndDischargesInEclipse(charge, eclipse)
               End Sub)
    End Sub

    <Fact>
    Public Sub SunTrackingPanelIncidenceIsFiniteWhenTheCosineRoundsAboveOne()
        UI.Run(Sub()
                   ' Satellite and SunPos are replaced for this check and put back in Finally.
                   Dim sat = Satellite, sun = SunPos
                   Satellite = New CSatellite
                   Satellite.construct("inertial", 0, 0, 0, False)
                   ' A Sun-tracking panel on an inertial satellite has an incidence cosine of 1 in
                   ' theory, but with the Sun at (0, 2, 3) it can round just above 1; Math.Acos of
                   ' such a value gives NaN, which would fail the comparison with 0.
                   SunPos = vct(0, 2, 3)
                   Try
                       Dim panel As New CSolarPanel With {.PanelType = "Type1", .PanelFace = "+ X"}
                       Assert.Equal(0.0, panel.SunIncidence(0), 3)
                   Finally
                       Satellite = sat : SunPos = sun
                   End Try
               End Sub)
    End Sub
End Class
