Imports System.IO
Imports System.Linq
Imports System.Reflection

''' <summary>
''' Attitude jobs: project files, the configuration form's tabs, panels, events (editing, .scn
''' files, taking effect during a run), torque curves and report.
''' </summary>
Public Class AttitudeTests
    ''' <summary>
    ''' Scratch folder for every file these tests write (project, scenario, bitmap, report); it is
    ''' created once, when the class is first used, and each test deletes its own file before
    ''' writing it.
    ''' </summary>
    Private Shared ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "simusat_att")).FullName

    ''' <summary>
    ''' Fills the panel fields in the same order a user would, then clicks Add. The radio button
    ''' picks the type, and its index is one below the label in the list: _optPanelType_1 is listed
    ''' as "Type2".
    ''' </summary>
    Private Shared Sub AddPanel(ByVal kind As RadioButton, ByVal face As String, ByVal length As String, ByVal width As String, ByVal mass As String)
        With Forms.frmAttConf
            kind.Checked = True
            .mass_cmbFace.Text = face
            Enter(.mass_txtPanelLength, length)
            Enter(.mass_txtPanelWidth, width)
            Enter(.mass_txtPanelMass, mass)
            Raise(.mass_cmdAddPanel, "OnClick")
        End With
    End Sub

    <Fact>
    Public Sub NewSaveOpenGivesBackTheProject()
        UI.Run(Sub()
                   Dim f = Forms.frmAttConf, m = Forms.frmMain
                   Dim project = Path.Combine(dir, "project.att")
                   File.Delete(project)
                   ' A New first gives every test the same default project, whatever an earlier
                   ' test left in the shared state.
                   ClickAccepting(m.cmdNew)
                   Enter(f.mass_txtBodyMass, "55")
                   Enter(f.mass_txtIxy, "0.25")
                   AddPanel(f.mass_optPanelType_1, "- Y", "1.5", "0.5", "2.5")
                   m.updwTimeStep.SelectedItem = "60 s"
                   ClickAccepting(m.cmdSave, project)
                   Assert.True(File.Exists(project))

                   ClickAccepting(m.cmdNew)
                   Assert.Equal("600 s", m.updwTimeStep.Text)
                   Assert.Equal("50.000", f.mass_txtBodyMass.Text)
                   ' The lower half of the inertia follows the file, not the project before.
                   Assert.Equal(BodyInertia(0, 1), BodyInertia(1, 0))
                   Assert.Equal(0, f.mass_lstPanels.Items.Count)

                   ClickAccepting(m.cmdOpen, project)
                   Assert.Equal("60 s", m.updwTimeStep.Text)
                   ' The time step is held in days, so the 60 s entry becomes 60 / 86400 of a day.
                   Assert.Equal(60 / 86400, dblTimeStep, 15)
                   Assert.Equal("55.000", f.mass_txtBodyMass.Text)
                   Assert.Equal(0.25, BodyInertia(1, 0))
                   ' A list entry is the panel number, its type and its face in brackets; a type 3
                   ' panel also shows its direction, as "[- X : - Z]".
                   Assert.Equal({"1_Type2 [- Y]"}, f.mass_lstPanels.Items.Cast(Of String))
                   Assert.Equal(2.5!, CType(SolarPanels(1), CSolarPanel).PanelMass)
                   ' Ends on a fresh project so the saved values do not leak into the next test.
                   ClickAccepting(m.cmdNew)
               End Sub)
    End Sub

    <Fact>
    Public Sub EachTabStoresItsFieldsAndTheSynthesisFollows()
        UI.Run(Sub()
                   Dim f = Forms.frmAttConf
                   ClickAccepting(Forms.frmMain.cmdNew)
                   For Each t In ("mass_txtBodyMass=40 mass_txtBodyHeigth=1 mass_txtBodyWidth=1 mass_txtGx=0.1 mass_txtGy=0 mass_txtGz=0 mass_txtIxx=2 mass_txtIyy=3 " &
                                  "mass_txtIzz=4 mass_txtIxy=0.5 mass_txtIxz=0 mass_txtIyz=0 mass_txtBoomMass=2 act_txtMX=0 act_txtMY=0 act_txtMZ=0").Split(" "c)
                       ' Each "name=value" pair is split at "=" and the control is found by name
                       ' anywhere on the form, including inside its tabs.
                       Enter(f.Controls.Find(t.Split("="c)(0), True)(0), t.Split("="c)(1))
                   Next
                   f.mass_cmbBoomFace.Text = "+ Z"
                   Enter(f.mass_txtBoomDist, "3")
                   AddPanel(f.mass_optPanelType_0, "+ X", "2", "1", "4")

                   ' Body 40 kg at (0.1, 0, 0), a 2 x 1 m, 4 kg wing centred at (1.5, 0, 0), 2 kg at
                   ' (0, 0, 3); products of inertia off the diagonal.
                   Assert.Equal(46.0, SatMass, 9)
                   Assert.Equal(10 / 46, SatCG.X, 12)
                   Assert.Equal(6 / 46, SatCG.Z, 12)
                   ' No part has both an x and a z offset, so about the origin the xz sum is 0;
                   ' moved to the CG it becomes 0 − 46 × (10/46) × (6/46) = −60/46 = −1.304348.
                   ' All parts have y = 0, so Ixy stays at the 0.5 entered and Iyz stays 0.
                   Dim expected = {19.550725, 0.5, -1.304348, 0.5, 28.776812, 0.0, -1.304348, 0.0, 12.892754}
                   Assert.Equal(expected, SatInertia.Cast(Of Double).Select(Function(x) Math.Round(x, 6)).ToArray())
                   Assert.Equal({"46.00", "0.22", "0.13", "19.55", "-1.30"}, {f.mass_lblSatMass.Text, f.mass_lblSatGx.Text, f.mass_lblSatGz.Text, f.mass_lblSatIxx.Text, f.mass_lblSatIxz.Text})

                   ' The other tabs: coefficients, dipoles and actuators.
                   Dim fields = {"prop_txtCN_2", "prop_txtCT_4", "prop_txtCR_1", "prop_txtCD_5", "prop_txtMG_Y", "act_txtMG_Z", "act_txtDY", "act_txtCZ", "act_txtKX", "act_txtMN_X", "act_txtIRY", "act_txtWRZ"}
                   For Each name In fields
                       Enter(f.Controls.Find(name, True)(0), "0.3")
                   Next
                   ' Suffixes X, Y and Z map to indices 0, 1 and 2 (act_txtDY goes to
                   ' DampersDist(1), act_txtKX to kd(0)), while the _n suffixes keep their number.
                   Assert.All({Cn_aero(2), Ct_aero(4), Cr_solar(1), Cd_solar(5), dipsat_passive.Y, dipsat_active.Z, DampersDist(1), c(2), kd(0), jet(0), JR(1), om(2)}, Sub(x) Assert.Equal(0.3, x))
                   ' A value past its range is held to the range and announced.
                   Enter(f.prop_txtCN_0, "2")
                   ' The entered 2 is stored as 1.0, the highest value these coefficients accept.
                   Assert.Equal(1.0, Cn_aero(0))
                   Assert.StartsWith("WARNING", f.mass_lblmsg.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub PanelsAreAddedModifiedAndRemoved()
        UI.Run(Sub()
                   Dim f = Forms.frmAttConf
                   ClickAccepting(Forms.frmMain.cmdNew)
                   AddPanel(f.mass_optPanelType_1, "+ Z", "1", "1", "1")
                   f.mass_optPanelType_2.Checked = True
                   f.mass_cmbFace.Text = "- X"
                   f.mass_cmbDirection.Text = "- Z"
                   f.mass_cmbPosition.Text = "Middle"
                   Raise(f.mass_cmdAddPanel, "OnClick")
                   Assert.Equal({"1_Type2 [+ Z]", "2_Type3 [- X : - Z]"}, f.mass_lstPanels.Items.Cast(Of String))
                   ' Type 3 panels need a direction and a position as well as a face; their size
                   ' fields were left as the first panel set them.
                   Assert.Equal(2, PanelsNumber)
                   ' With the body axes inertial, a panel on the top face looks along +Z.
                   Satellite.primaryAxis = ""
                   Assert.Equal(0.0!, CType(SolarPanels(1), CSolarPanel).EarthIncidence(dblSimulationTime))
                   ' The "-z" put back here is the default that the attitude sphere view of
                   ' DisplayTests expects to find.
                   Satellite.primaryAxis = "-z"

                   f.mass_lstPanels.SelectedIndex = 0
                   Enter(f.mass_txtPanelMass, "2.5")
                   Raise(f.mass_cmdModify, "OnClick")
                   Assert.Equal(2.5!, CType(SolarPanels(1), CSolarPanel).PanelMass)
                   ' What is left after the body, gravity boom and dampers is the panel mass: 2.5
                   ' for the modified first panel plus 1 for the second gives 3.5.
                   Assert.Equal(3.5, SatMass - BodyMass - GravityMass - DampersMass.Sum(), 6)

                   ' Remove drops the selected first panel, and the remaining one is renumbered
                   ' from 2 to 1.
                   Raise(f.mass_cmdRemovePanel, "OnClick")
                   Assert.Equal({"1_Type3 [- X : - Z]"}, f.mass_lstPanels.Items.Cast(Of String))
                   Assert.Equal(1, PanelsNumber)
               End Sub)
    End Sub

    <Fact>
    Public Sub EventsAreEditedSavedAndOpened()
        UI.Run(Sub()
                   Dim f = Forms.frmAttConf
                   ClickAccepting(Forms.frmMain.cmdNew)
                   ' Events live in shared lists and a counter, so all three are cleared before
                   ' and after, or other tests would see these events.
                   EventsList.Clear() : f.gest_lstEvents.Items.Clear() : EventsNumber = 0
                   Enter(f.act_txtIRX, "1")
                   Enter(f.gest_txtTime, "60")
                   Raise(f.gest_cmdAdd, "OnClick")
                   Enter(f.act_txtIRX, "2")
                   Enter(f.gest_txtTime, "30")
                   Raise(f.gest_cmdAdd, "OnClick")
                   ' The 60 s event was added first, yet the list is ordered by time.
                   Assert.Equal({"Event_30s", "Event_60s"}, f.gest_lstEvents.Items.Cast(Of String))

                   ' Modified to 90 s, the 30 s event moves last; so does the 60 s one at 120 s
                   ' through the actuators tab, with the flywheel value entered there.
                   f.gest_lstEvents.SelectedIndex = 0
                   Enter(f.gest_txtTime, "90")
                   Raise(f.gest_cmdModify, "OnClick")
                   f.gest_lstEvents.SelectedIndex = 0
                   Enter(f.act_txtIRX, "3")
                   Enter(f.gest_txtTime, "120")
                   Raise(f.act_cmdModify, "OnClick")
                   Assert.Equal({"Event_90s", "Event_120s"}, f.gest_lstEvents.Items.Cast(Of String))
                   ' EventsList is indexed from 1 here, so after the reordering index 2 is the 120
                   ' s event.
                   Assert.Equal(3.0, CType(EventsList(2), CEvent).EventJR(0))

                   f.gest_lstEvents.SelectedIndex = 0
                   Raise(f.gest_cmdRemove, "OnClick")
                   f.gest_txtName.Text = Path.Combine(dir, "events.scn")
                   File.Delete(f.gest_txtName.Text)
                   ClickAccepting(f.gest_cmdSave)
                   f.dlgScenarioOpen.FileName = f.gest_txtName.Text
                   ClickAccepting(f.gest_cmdOpen)
                   ' Opening the same scenario twice must leave one event, not two: loading
                   ' replaces the list rather than adding to it.
                   ClickAccepting(f.gest_cmdOpen)
                   ' Nothing is selected after opening: Modify leaves the list as it is.
                   Raise(f.gest_cmdModify, "OnClick")
                   Assert.Equal(1, f.gest_lstEvents.Items.Count)
                   Assert.Equal(1, EventsList.Count)
                   ' After the 90 s event was removed and the file reloaded, what is left is the
                   ' 120 s event with flywheel value 3.
                   Assert.Equal({120.0, 3.0}, {CType(EventsList(1), CEvent).EventTime, CType(EventsList(1), CEvent).EventJR(0)})
                   EventsList.Clear() : f.gest_lstEvents.Items.Clear() : EventsNumber = 0
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEventTakesEffectAtItsTimeDuringARun()
        UI.Run(Sub()
                   Dim f = Forms.frmAttConf
                   ClickAccepting(Forms.frmMain.cmdNew)
                   EventsList.Clear() : f.gest_lstEvents.Items.Clear() : EventsNumber = 0
                   Enter(f.act_txtIRX, "5")
                   Enter(f.gest_txtTime, "60")
                   Raise(f.gest_cmdAdd, "OnClick")
                   ' The flywheel is set to 1 after the event is added, so the run starts at 1 and
                   ' only the event can set it to 5.
                   Enter(f.act_txtIRX, "1")
                   Forms.frmMain.cmdStop_test(Nothing, EventArgs.Empty)
                   Dim stepBefore = dblTimeStep, orbitBefore = SatOrbit0
                   ' One 60 s step per tick of the run, so the 60 s event falls within the first
                   ' steps.
                   dblTimeStep = 60 / 86400

                   ' One simulated minute a second; the run is paused once past 75 s.
                   Dim early As New List(Of Double)
                   Dim t As New Timer With {.Interval = 50}
                   ' The elapsed run time in seconds is the day difference times 86400. Every
                   ' sample taken before 60 s must still read 1. Only this handler pauses the run,
                   ' and it does so past 75 s, which is what lets cmdFwd_Click return.
                   AddHandler t.Tick, Sub()
                                          Dim s = (dblSimulationTime - dblSimulationStart) * 86400
                                          If s < 60 Then early.Add(JR(0))
                                          If s > 75 Then Forms.frmMain.cmdPause_Click(Nothing, EventArgs.Empty)
                                      End Sub
                   t.Start()
                   Forms.frmMain.cmdFwd_Click(Nothing, EventArgs.Empty)
                   t.Stop()
                   Assert.NotEmpty(early)
                   Assert.All(early, Sub(x) Assert.Equal(1.0, x))
                   Assert.Equal(5.0, JR(0))
                   Assert.Equal("5.000", f.act_txtIRX.Text)
                   EventsList.Clear() : f.gest_lstEvents.Items.Clear() : EventsNumber = 0
                   dblTimeStep = stepBefore
                   ' The time step and start orbit are shared globals, so they are restored for
                   ' the tests that follow.
                   SatOrbit0 = orbitBefore
                   Forms.frmMain.cmdStop_test(Nothing, EventArgs.Empty)
               End Sub)
    End Sub
    <Fact>
    Public Sub TorqueCurvesAndReportAreComputedAndSaved()
        UI.Run(Sub()
                   ClickAccepting(Forms.frmMain.cmdNew)
                   ' A product of inertia gives a gravity gradient torque with -z to nadir.
                   Enter(Forms.frmAttConf.mass_txtIxz, "0.5")
                   ' An epoch at 23:30: the default period of the curves ends the next day.
                   Dim epochBefore = SatOrbit0.epoch
                   ' A Julian day ending in .5 falls at midnight, so adding 23.5/24 puts the epoch
                   ' at 23:30.
                   SatOrbit0.epoch = 2457754.5 + 23.5 / 24
                   Dim g = Forms.frmGraphAtt
                   g.Show()
                   ' With the epoch at 23:30, the one-hour default period runs past midnight into
                   ' the next day.
                   Assert.Equal(g.txt_date_debut.Value.AddHours(1), g.txt_date_fin.Value)
                   ' One hour in 600 s steps.
                   g.txt_date_debut.Value = New Date(2017, 1, 1)
                   g.txt_date_fin.Value = New Date(2017, 1, 1, 1, 0, 0)
                   ' Index 2 is the 600 s step: 0 to 3600 s in 600 s steps gives 7 points for each
                   ' curve.
                   g.updwTimeStep.SelectedIndex = 2
                   g.cmbTorqueData.SelectedIndex = 3
                   g.cmbTorqueAxis.SelectedIndex = 3
                   Raise(g.cmdAdd, "OnClick")
                   g.cmbTorqueData.SelectedIndex = 4
                   g.cmbTorqueAxis.SelectedIndex = 0
                   Raise(g.cmdAdd, "OnClick")
                   Raise(g.cmdDraw, "OnClick")
                   Assert.Equal({"T_Gravity gradient Total (N.m)", "T_Total X (N.m)"}, g.Graph.Series.Select(Function(x) x.Name))
                   Assert.All(g.Graph.Series, Sub(x) Assert.Equal(7, x.Points.Count))
                   ' With Ixz at 0.5, the gravity gradient torque is non-zero but small, so it is
                   ' only checked against a range.
                   Assert.InRange(g.Graph.Series(0).Points(0).YValues(0), 0.000000001, 0.001)
                   ' With no project file name set, the save takes the default "Sans titre" name
                   ' in the dialog's initial folder.
                   Dim bmp = Path.Combine(dir, "Sans titre.bmp")
                   File.Delete(bmp)
                   g.dlgGraphSave.InitialDirectory = dir
                   ClickAccepting(g.cmdSave)
                   ' A bitmap file starts with the two bytes "BM".
                   Assert.Equal("BM", File.ReadAllText(bmp).Substring(0, 2))
                   File.Delete(bmp)

                   Dim r = Forms.frmReportAtt
                   r.Show()
                   r.txt_date_debut.Value = New Date(2017, 1, 1)
                   r.txt_date_fin.Value = New Date(2017, 1, 1, 1, 0, 0)
                   r.updwTimeStep.SelectedIndex = 2
                   Raise(r.cmdReport, "OnClick")
                   Dim grid = CType(r.Controls.Find("grdReport", True)(0), DataGridView)
                   Assert.Equal(7, grid.RowCount)
                   ' The last report row (index 6, at 3600 s) must hold the same gravity gradient
                   ' X torque as the global Cgg left by the last computed step.
                   Assert.Equal(Cgg.X, grid.Item(13, 6).Value)
                   Dim csv = Path.Combine(dir, "Sans titre.csv")
                   Dim xlsx = Path.Combine(dir, "report.xlsx")
                   File.Delete(csv)
                   File.Delete(xlsx)
                   r.optText.Checked = True
                   r.dlgReportSave.InitialDirectory = dir
                   ClickAccepting(r.cmdSave)
                   r.optExcel.Checked = True
                   r.dlgReportSave.FileName = xlsx
                   ClickAccepting(r.cmdSave)
                   ' Header and 7 rows of date plus 20 torques, in both files.
                   Assert.All(File.ReadAllLines(csv), Sub(l) Assert.Equal(21, l.Split(","c).Length))
                   Assert.All(File.ReadAllLines(xlsx), Sub(l) Assert.Equal(21, l.Split(vbTab).Length))
                   ' One header line plus the 7 time steps gives 8 lines.
                   Assert.Equal({8, 8}, {File.ReadAllLines(csv).Length, File.ReadAllLines(xlsx).Length})
                   SatOrbit0.epoch = epochBefore
               End Sub)
    End Sub
End Class
