' Runs the main window of a satellite simulator. Its buttons open the orbit, attitude and power
' configuration forms, load and save configuration files, and start, pause, step or reset the
' simulated clock. Load creates the OpenGL context, textures and sphere display lists, reads the
' star list and fills shared module state with defaults before the first redraw; that state
' includes the satellite, SatOrbit0, the attitude vectors and the cell, battery and environment
' values. Time is kept in the shared values dblSimulationStart, dblSimulationTime and dblTimeStep,
' all in days. The step and stop controls change dblSimulationTime and then call Sim_update, which
' recomputes Sun, Moon, orbit, eclipse and power and redraws the view stored in selectedView.
' simulationloop keeps advancing the clock while the shared flag simloop is True and pumps the
' message queue, so Pause and Stop can clear that flag.
Option Strict Off
Option Explicit On
Imports Tao.OpenGl
Imports Tao.Platform.Windows
Imports VB = Microsoft.VisualBasic

#Region "Imports et NameSpace"

#End Region 'Imports et NameSpace

#Region "Class frmMain - maintitle."

Friend Class frmMain
	Inherits System.Windows.Forms.Form

#Region "frmMain - def vars"

#End Region 'frmMain - def vars

#Region "frmMain - Buttons"

    ''' <summary>
    ''' Replaces the current data with the blank template. When blnIsNewPrj is set, the user is
    ''' first offered a save: Yes saves only if the dialog is confirmed, No goes straight on, and
    ''' Cancel abandons the reset. After the load, the step selectors, start date, clock and
    ''' attitude form are brought in line with the loaded values, in that order.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim answer As Short

        If blnIsNewPrj Then
            answer = MsgBox("You will loose your current data file." & vbNewLine & "Do you want to save it first?", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation, "Warning!")
            Select Case answer
                Case vbYes
                    dlgMainSave.FileName = "Sans titre"
                    If dlgMainSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        save_att_and_pwr_conf(dlgMainSave.FileName)
                    End If
                Case vbCancel
                    Exit Sub
            End Select
        End If
        Dim filename As String

        ' The template path is built from the application directory, not the working directory, so
        ' it is found wherever the program is started from.
        filename = My.Application.Info.DirectoryPath & "\blank_file.att"
        load_att_and_pwr_conf(filename)
        MsgBox("You successfully created a new file.")
        ' selectTimeStepIndex reads the dblTimeStep left by the load. The clock is then reset to
        ' whatever dblSimulationStart holds after the load and update_StartDate, not to the
        ' previous run's time.
        selectTimeStepIndex()
        update_StartDate()

        dblSimulationTime = dblSimulationStart
        update_CurrentDate(dblSimulationTime)
        frmAttConf.update_attitude_conf()
        frmAttConf.update_attitude_data_for_frmMain()
        ' Setting blnIsNewPrj here makes the next New, Open or close ask whether to save first.
        blnIsNewPrj = True
    End Sub
    ''' <summary>
    ''' Uses the same save prompt and resync sequence as cmdNew_Click, but the file comes from
    ''' dlgMainOpen. Cancelling that dialog leaves the current data untouched, even if it was just
    ''' saved. blnIsNewPrj is cleared afterwards, so later New, Open or close requests skip the save
    ''' prompt until New sets it again.
    ''' </summary>
    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Dim answer As Short

        If blnIsNewPrj Then
            answer = MsgBox("You will loose your current data file." & vbNewLine & "Do you want to save it first?", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation, "Warning!")
            Select Case answer
                Case vbYes
                    dlgMainSave.FileName = "Sans titre"
                    If dlgMainSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        save_att_and_pwr_conf(dlgMainSave.FileName)
                    End If
                Case vbCancel
                    Exit Sub
            End Select
        End If

        If dlgMainOpen.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            load_att_and_pwr_conf(dlgMainOpen.FileName)
            selectTimeStepIndex()
            update_StartDate()

            dblSimulationTime = dblSimulationStart
            update_CurrentDate(dblSimulationTime)
            frmAttConf.update_attitude_conf()
            frmAttConf.update_attitude_data_for_frmMain()
            blnIsNewPrj = False
        End If
    End Sub
    ''' <summary>
    ''' blnIsNewPrj is cleared only when the dialog is confirmed; cancelling keeps the save prompts
    ''' active.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        dlgMainSave.FileName = "Sans titre"
        If dlgMainSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            save_att_and_pwr_conf(dlgMainSave.FileName)
            blnIsNewPrj = False
        End If
    End Sub
    ''' <summary>
    ''' Clearing simloop ends a running simulationloop at its next check. cmdFwd is re-enabled
    ''' because a run leaves it disabled. The clock moves back one dblTimeStep.
    ''' </summary>
    Private Sub cmdOneBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOneBack.Click
        simloop = False
        If cmdFwd.Enabled = False Then cmdFwd.Enabled = True
        dblSimulationTime = dblSimulationTime - dblTimeStep
        ' dblTimeStep is passed as a positive elapsed time, so Sim_update also runs the power
        ' computation for this step.
        Sim_update(dblTimeStep)
    End Sub
    ''' <summary>
    ''' Full reset: the loop stops, initialize_power resets the power state and the clock returns to
    ''' dblSimulationStart. Sim_update gets no elapsed time, so the redraw does not step the power
    ''' model. Load also calls this handler for the initial reset.
    ''' </summary>
    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        cmdFwd.Enabled = True
        simloop = False
        initialize_power()
        dblSimulationTime = dblSimulationStart
        Sim_update()
    End Sub
    ''' <summary>
    ''' Only simloop is cleared. Clock and power state stay as they are, so the next cmdFwd resumes
    ''' from the current time.
    ''' </summary>
    Public Sub cmdPause_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPause.Click
        cmdFwd.Enabled = True
        simloop = False
    End Sub
    ''' <summary>
    ''' Starts the real-time run. cmdFwd stays disabled while the run lasts, so a second click
    ''' cannot start a nested loop; Pause, Stop and the one-step buttons enable it again.
    ''' </summary>
    Public Sub cmdFwd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFwd.Click
        ' If no orbit was set (no name and no orbit type), option 6 is forced, so the loop never
        ' runs without an orbit. The run then moves the orbit SatOrbit0 holds.
        If SatOrbit0.Name Is Nothing And Not (frmOrbit.optType_Orbit_0.Checked Or frmOrbit.optType_Orbit_1.Checked Or frmOrbit.optType_Orbit_2.Checked Or frmOrbit.optType_Orbit_3.Checked Or frmOrbit.optType_Orbit_4.Checked Or frmOrbit.optType_Orbit_5.Checked Or frmOrbit.optType_Orbit_6.Checked Or frmOrbit.optType_Orbit_7.Checked) Then
            frmOrbit.optType_Orbit_6.Checked = True
            Sim_update()
        End If
        ' Sim_update advances orbit, eclipse and power only when SatOrbit.Name is set, so copying
        ' the name from SatOrbit0 switches that work on for the run.
        SatOrbit.Name = SatOrbit0.Name

        cmdFwd.Enabled = False
        ' TickLast is reset just before the loop, so the first step measures real time from this
        ' click and not from the end of an earlier run.
        TickLast = GetTickCount()
        ' simulationloop runs on the UI thread and returns only once simloop is cleared, so this
        ' handler stays inside the call for the whole run.
        If Not (simloop) Then
            simloop = True
            simulationloop()
        Else
            simulationloop()
        End If
    End Sub
    ''' <summary>
    ''' Mirror of cmdOneBack_Click: the loop stops and the clock moves forward one dblTimeStep, with
    ''' the power model stepped over that interval.
    ''' </summary>
    Private Sub cmdOneFwd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOneFwd.Click
        simloop = False
        If cmdFwd.Enabled = False Then cmdFwd.Enabled = True
        dblSimulationTime = dblSimulationTime + dblTimeStep
        Sim_update(dblTimeStep)
    End Sub

#End Region 'frmMain - Buttons

#Region "frmMain - CheckBoxes"

    ''' <summary>
    ''' Builds the start instant from the picker's year, month, day, hour, minute and second and
    ''' converts it with convert_Gregorian_Julian. The clock is then moved to it. Only the date
    ''' display is refreshed here; orbit, Sun and view wait for the next Sim_update.
    ''' </summary>
    Private Sub txt_date_debut_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_date_debut.Leave
        Dim date_debut As udtDate

        date_debut.year = VB.Year(txt_date_debut.Value)
        date_debut.month = VB.Month(txt_date_debut.Value)
        date_debut.day = VB.Day(txt_date_debut.Value)
        date_debut.hour = VB.Hour(txt_date_debut.Value)
        date_debut.minute = VB.Minute(txt_date_debut.Value)
        date_debut.second = VB.Second(txt_date_debut.Value)
        dblSimulationStart = convert_Gregorian_Julian(date_debut)
        dblSimulationTime = dblSimulationStart
        update_CurrentDate((dblSimulationTime))
    End Sub
    ''' <summary>
    ''' Turns the step label into days. The label "1 day" gives 1. Any other label loses its last
    ''' two characters, and the remaining number is divided by secday; for example, a number part of
    ''' 300 gives 300 / secday days. CDbl raises an exception if what remains is not a number.
    ''' Setting SelectedIndex from code, as Load and selectTimeStepIndex do, also runs this handler
    ''' and so rewrites dblTimeStep from the label.
    ''' </summary>
    Private Sub updwTimeStep_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles updwTimeStep.SelectedItemChanged

        Dim scrap As String

        scrap = updwTimeStep.Text
        ' Lecture et affectation de la valeur de pas de temps (en jours) :
        If scrap = "1 day" Then
            dblTimeStep = 1
        Else
            scrap = VB.Left(scrap, Len(scrap) - 2)
            ' Affectation du pas de temps dblTimeStep :
            dblTimeStep = CDbl(scrap) / secday
        End If
    End Sub

#End Region 'frmMain - CheckBoxes

#Region "frmMain - Menu Buttons"

    ''' <summary>
    ''' cmdOrbit and cmdEnvir share frmOrbit. The tab index (0 or 1) picks the page before the form
    ''' is shown and focused.
    ''' </summary>
    Private Sub cmdOrbit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOrbit.Click

        frmOrbit.tabOrbit.SelectedIndex = 0
        frmOrbit.Show()
        frmOrbit.Focus()
    End Sub
    Private Sub cmdEnvir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnvir.Click

        frmOrbit.tabOrbit.SelectedIndex = 1
        frmOrbit.Show()
        frmOrbit.Focus()
    End Sub
    ''' <summary>
    ''' Each view button sizes the GL viewport to picMapView and sets displayOpened, without which
    ''' Sim_update draws nothing. It then shows frmDisplay and lets View_Change apply the checked
    ''' option. The Sim_update calls between these steps keep the picture current as the window
    ''' appears.
    ''' </summary>
    Private Sub optView_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optView_0.Click
        Sim_update()

        Dim width As Single
        Dim height As Single

        width = frmDisplay.picMapView.Width
        height = frmDisplay.picMapView.Height
        resizeGLWindow(width, height)

        Sim_update()

        displayOpened = True
        frmDisplay.Show()
        View_Change()
        frmDisplay.Focus()

        Sim_update()
    End Sub
    ''' <summary>
    ''' Same sequence as optView_0_Click without the final redraw, which View_Change already ends
    ''' with.
    ''' </summary>
    Private Sub optView_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optView_1.Click
        Sim_update()

        Dim width As Single
        Dim height As Single

        width = frmDisplay.picMapView.Width
        height = frmDisplay.picMapView.Height
        resizeGLWindow(width, height)

        Sim_update()

        displayOpened = True
        frmDisplay.Show()
        View_Change()
        frmDisplay.Focus()
    End Sub
    ''' <summary>
    ''' Same sequence for view 3, the only view for which View_Change enables the sphere axis and
    ''' orientation selectors.
    ''' </summary>
    Private Sub optView_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optView_3.Click
        Sim_update()

        Dim width As Single
        Dim height As Single

        width = frmDisplay.picMapView.Width
        height = frmDisplay.picMapView.Height
        resizeGLWindow(width, height)

        Sim_update()

        displayOpened = True
        frmDisplay.Show()
        View_Change()
        frmDisplay.Focus()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.Show()
        frmAbout.Focus()
    End Sub

    ''' <summary>
    ''' The four attitude buttons open frmAttConf and differ only in the tab, 0 to 3, that they
    ''' select on its tabPower control.
    ''' </summary>
    Private Sub cmdMassGeo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMassGeo.Click
        frmAttConf.tabPower.SelectedIndex = 0
        frmAttConf.Show()
        frmAttConf.Focus()
    End Sub
    Private Sub cmdProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProperties.Click
        frmAttConf.tabPower.SelectedIndex = 1
        frmAttConf.Show()
        frmAttConf.Focus()
    End Sub
    Private Sub cmdActuactors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAct.Click
        frmAttConf.tabPower.SelectedIndex = 2
        frmAttConf.Show()
        frmAttConf.Focus()
    End Sub
    Private Sub cmdGestAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGestAtt.Click
        frmAttConf.tabPower.SelectedIndex = 3
        frmAttConf.Show()
        frmAttConf.Focus()
    End Sub
    Private Sub cmdCurvesAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCurvesAtt.Click
        frmGraphAtt.Show()
        frmGraphAtt.Focus()
    End Sub
    Private Sub cmdReportAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReportAtt.Click
        frmReportAtt.Show()
        frmReportAtt.Focus()
    End Sub

    ''' <summary>
    ''' The four power buttons do the same on frmPowerConf, tabs 0 to 3.
    ''' </summary>
    Private Sub cmdCells_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCells.Click
        frmPowerConf.tabPower.SelectedIndex = 0
        frmPowerConf.Show()
        frmPowerConf.Focus()
    End Sub
    Private Sub cmdTherm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTherm.Click
        frmPowerConf.tabPower.SelectedIndex = 1
        frmPowerConf.Show()
        frmPowerConf.Focus()
    End Sub
    Private Sub cmdBat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBat.Click
        frmPowerConf.tabPower.SelectedIndex = 2
        frmPowerConf.Show()
        frmPowerConf.Focus()
    End Sub
    Private Sub cmdGestPwr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGestPwr.Click
        frmPowerConf.tabPower.SelectedIndex = 3
        frmPowerConf.Show()
        frmPowerConf.Focus()
    End Sub
    Private Sub cmdCurvesPwr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCurvesPwr.Click
        frmGraphPwr.Show()
        frmGraphPwr.Focus()
    End Sub
    Private Sub cmdReportPwr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReportPwr.Click
        frmReportPwr.Show()
        frmReportPwr.Focus()
    End Sub
    ''' <summary>
    ''' update_panels runs before Show so the diagram opens with current values. After that,
    ''' Sim_update refreshes it whenever it is Visible.
    ''' </summary>
    Private Sub cmdPowerDiagram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerDiagram.Click
        frmPowerDiagram.update_panels()
        frmPowerDiagram.Show()
        frmPowerDiagram.Focus()
    End Sub

#End Region 'frmMain - Menu Buttons

#Region "frmMain - Misc"

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Mono raises Shown inside Show, while frmFirst is still loading, so the hide is posted.
        frmFirst.BeginInvoke(New MethodInvoker(AddressOf frmFirst.Hide))
    End Sub
    ''' <summary>
    ''' Redraws whenever the main window regains focus, so the views are current when the user comes
    ''' back from another form.
    ''' </summary>
    Private Sub frmMain_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.GotFocus
        Sim_update()
    End Sub
    ''' <summary>
    ''' Startup sequence. The GL context has to exist before textures, display lists and the
    ''' attitude sphere are built. All shared state gets its defaults before the Stop handler resets
    ''' clock and power and Sim_update runs. displayOpened is cleared at the end, so nothing is
    ''' drawn until a view button opens frmDisplay.
    ''' </summary>
    Public Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Cursor.Current = Cursors.Default


        gl_initialize()
        readStars("Data\Stars\star.txt")
        Satellite = New CSatellite
        Satellite.construct("New_Sat", 65535, 0, 0, True)
        With Satellite
            .satBodyHeight = 1
            .satBodyWidth = 1
            .primaryAxis = "-z"
            .primaryDir = "nadir"
            .secondaryAxis = "x"
            .secondaryDir = "velocity"
        End With
        ' Valeurs de l'orbite (issue de TLE par exemple) pour l'initialisation
        SatOrbit0.SemiMajor_Axis = 8000.0#
        SatOrbit0.Eccentricity = 0.0#
        SatOrbit0.Inclination = 0.0#
        SatOrbit0.Argument_Perigee = 0.0#
        SatOrbit0.RAAN = 0.0#
        SatOrbit0.Mean_Anomaly = 0.0#
        SatOrbit0.epoch = 2457754.5#
        SatOrbit0.dec1 = 0.0#
        SatOrbit0.dec2 = 0.0#
        SatOrbit0.bstar = 0.0#
        ' SatOrbit takes SatOrbit0's values. No Name is assigned here, so Sim_update skips orbit,
        ' eclipse and power work while SatOrbit.Name stays Nothing.
        SatOrbit = SatOrbit0

        ' dblTimeStep is in days. The SelectedIndex assignment that follows raises
        ' SelectedItemChanged, which replaces this value with the one parsed from item 3's label.
        dblTimeStep = 1 / minday
        updwTimeStep.SelectedIndex = 3
        ' The clock starts at the orbit epoch, and the start picker shows that Julian value
        ' converted back to calendar fields.
        dblSimulationStart = SatOrbit0.epoch
        dblSimulationTime = dblSimulationStart
        Dim current_date As udtDate
        convert_Julian_Gregorian(dblSimulationStart, current_date)
        txt_date_debut.Value = Format$(current_date.day, " 00/") & Format$(current_date.month, "00/") & Format$(current_date.year, "0000 ") & Format$(current_date.hour, "00:") & Format$(current_date.minute, "00:") & Format$(current_date.second, "00 ")

        ' The orbit form and the attitude sphere are set up only once orbit and time are known.
        ' LoadAttSphere needs attsph to be constructed first.
        frmOrbit.Update_OrbitWindow()
        attsph = New CAttitudeSphere
        LoadAttSphere()

        load_default_att_values()

        ' The attitude state vectors zd, zdp, zdpp, OMp, OMin and OMin0 start at zero.
        zd(0) = 0.0#
        zd(1) = 0.0#
        zd(2) = 0.0#
        zdp(0) = 0.0#
        zdp(1) = 0.0#
        zdp(2) = 0.0#
        zdpp(0) = 0.0#
        zdpp(1) = 0.0#
        zdpp(2) = 0.0#
        OMp(0) = 0.0#
        OMp(1) = 0.0#
        OMp(2) = 0.0#
        OMin(0) = 0.0#
        OMin(1) = 0.0#
        OMin(2) = 0.0#
        OMin0(0) = 0.0#
        OMin0(1) = 0.0#
        OMin0(1) = 0.0#

        ' vect_face holds six unit vectors, one per body face, in index order +x, +y, +z, -x, -y,
        ' -z; for example, index 4 ends as (0, -1, 0).
        Dim i As Integer
        For i = 0 To 5
            vect_face(i).X = 0.0#
            vect_face(i).Y = 0.0#
            vect_face(i).Z = 0.0#
        Next
        vect_face(0).X = 1.0#
        vect_face(1).Y = 1.0#
        vect_face(2).Z = 1.0#
        vect_face(3).X = -1.0#
        vect_face(4).Y = -1.0#
        vect_face(5).Z = -1.0#
        ' The attitude form shows the defaults just loaded, and the synthesis (which places the
        ' dampers along vect_face) is computed from them.
        frmAttConf.update_attitude_conf()
        frmAttConf.update_attitude_data_for_frmMain()

        ' yi and yi0 start at zero on all six entries. dipsat_control and jet_control start at 1
        ' on each of the three axes.
        For i = 0 To 5
            yi0(i) = 0.0#
            yi(i) = 0.0#
        Next
        dipsat_control.X = 1.0#
        dipsat_control.Y = 1.0#
        dipsat_control.Z = 1.0#
        jet_control(0) = 1
        jet_control(1) = 1
        jet_control(2) = 1


        cell_type = 0
        cell_Isc = 0.53
        cell_Imp = 0.5
        cell_Voc = 1.0
        cell_Vmp = 0.86
        cell_dIsc = 0.0003
        cell_dImp = 0.00025
        cell_dVoc = -0.002
        cell_dVmp = -0.002
        cell_radIsc = 1.0
        cell_radImp = 1.0
        cell_radVoc = 1.0
        cell_radVmp = 1.0
        cell_Ns = 1
        cell_Surf = 16.0
        cell_Tref = 28
        cell_Tetad = 50
        cell_Tetam = 75
        cell_eff = 0.18

        ' Pdem and diss each get two entries. The efficiencies rendgs and rendbat are written as
        ' 90, not 0.9.
        Pdem(0) = 50
        diss(0) = 15
        Pdem(1) = 50
        diss(1) = 15
        rendgs = 90
        rendbat = 90
        BodySpecHeat = 45000

        Cnom = 10.0
        bat_Ns = 10
        bat_Np = 1
        bat_type = 0
        Chvmax = 1.5
        Ichmax = 100
        Kcharge = 1.05
        Chini = 100
        bat_courant_entretien = 0.001

        ' Ch0, Ch1, Ch2, Och, De0, De1, De2 and De100 are six-value rows with the same layout.
        ' Their first value rises from row to row: 0, 15, 65, 120 for the charge rows and 0, 15,
        ' 95, 100 for the De rows.
        Ch0(0) = 0.0
        Ch0(1) = 0.0
        Ch0(2) = 0.0
        Ch0(3) = 1.3
        Ch0(4) = 0.0
        Ch0(5) = 0.0

        Ch1(0) = 15.0
        Ch1(1) = 0.1
        Ch1(2) = -5.0
        Ch1(3) = 1.4
        Ch1(4) = -0.001
        Ch1(5) = 0.01

        Ch2(0) = 65.0
        Ch2(1) = 0.5
        Ch2(2) = -5.0
        Ch2(3) = 1.41
        Ch2(4) = -0.001
        Ch2(5) = 0.01

        Och(0) = 120.0
        Och(1) = 0.1
        Och(2) = -5.0
        Och(3) = 1.59
        Och(4) = -0.002
        Och(5) = 0.02

        De0(0) = 0.0
        De0(1) = 0.0
        De0(2) = 0.0
        De0(3) = 1.3
        De0(4) = 0.0
        De0(5) = 0.0

        De1(0) = 15.0
        De1(1) = 0.1
        De1(2) = -5.0
        De1(3) = 1.21
        De1(4) = 0.001
        De1(5) = -0.01

        De2(0) = 95.0
        De2(1) = 0.1
        De2(2) = -2.0
        De2(3) = 1.2
        De2(4) = 0.001
        De2(5) = -0.01

        De100(0) = 100.0
        De100(1) = 0.0
        De100(2) = 0.0
        De100(3) = 1.0
        De100(4) = 0.0
        De100(5) = 0.0

        Cmax_cnom = 1.2
        C10_Cnom = 0.6
        tbatmin = -50.0
        Cmin100 = 30.0
        tbat99 = 50.0
        tc0 = 100.0
        tc50 = 15.0

        SunPow = 3.8 * 10 ^ 26
        ' One albedo and one IR value per month, indices 0 to 11, all equal by default.
        For i = 0 To 11
            Albedo_month(i) = 0.38
            IR_month(i) = 237.0
        Next


        load_data_range()

        ' Showing the form from inside Load puts the window up before the initial reset and
        ' redraw.
        Me.Show()

        ' Calling the Stop handler directly performs the initial reset: power is initialised and
        ' the clock is set to dblSimulationStart.
        cmdStop_Click(cmdStop, New System.EventArgs())
        View_Change()

        blnSimulationInitialized = True
        displayOpened = False

        ' Aligns the step selectors of this and the graph and report forms with the dblTimeStep in
        ' effect after the SelectedIndex change above.
        selectTimeStepIndex()

        Sim_update()
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts call the button handlers directly: Ctrl+O opens, Ctrl+S saves, Ctrl+A
    ''' opens attitude tab 0 and Ctrl+E opens power tab 0. KeyData must equal exactly Control plus
    ''' the letter, so Ctrl+Shift+O does not match. SuppressKeyPress keeps the key from reaching the
    ''' focused control.
    ''' </summary>
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = (Keys.Control Or Keys.O) Then
            cmdOpen_Click(cmdOpen, New System.EventArgs())
            e.SuppressKeyPress = True
        ElseIf e.KeyData = (Keys.Control Or Keys.S) Then
            cmdSave_Click(cmdSave, New System.EventArgs())
            e.SuppressKeyPress = True
        ElseIf e.KeyData = (Keys.Control Or Keys.A) Then
            cmdMassGeo_Click(cmdMassGeo, New System.EventArgs())
            e.SuppressKeyPress = True
        ElseIf e.KeyData = (Keys.Control Or Keys.E) Then
            cmdCells_Click(cmdCells, New System.EventArgs())
            e.SuppressKeyPress = True
        End If

    End Sub
    ''' <summary>
    ''' Fills frmDisplay's four axis and orientation combo boxes from attsph, with bounds up to the
    ''' Ubound getters inclusive. It then picks the defaults (principal axis 5, principal
    ''' orientation 0, optional axis 0, optional orientation 3). Items are appended, not replaced,
    ''' so a second call would list each entry twice.
    ''' </summary>
    Public Sub LoadAttSphere()

        Dim i As Short
        Dim prevent_eventLoop As Object = 0
        Dim EventArgs As System.EventArgs = Nothing
        With frmDisplay
            For i = 0 To attsph.getAxisUbound()
                .cmbPrinAxis.Items.Add(attsph.getAxis(i))
                .cmbOptAxis.Items.Add(attsph.getAxis(i))
            Next
            For i = 0 To attsph.getOrientationUbound()
                .cmbPrinOrient.Items.Add(attsph.getOrientation(i))
                .cmbOptOrient.Items.Add(attsph.getOrientation(i))
            Next
            attsph.prinAxis = attsph.getAxis(5)
            attsph.prinOrient = attsph.getOrientation(0)
            attsph.optAxis = attsph.getAxis(0)
            attsph.optOrient = attsph.getOrientation(3)

            ' frmDisplay's SelectedIndexChanged handlers are called directly with a boxed 0 as
            ' sender and a Nothing EventArgs so that they apply the choices just stored in attsph.
            .cmbPrinAxis_SelectedIndexChanged(prevent_eventLoop, EventArgs)
            .cmbPrinOrient_SelectedIndexChanged(prevent_eventLoop, EventArgs)
            .cmbOptAxis_SelectedIndexChanged(prevent_eventLoop, EventArgs)
            .cmbOptOrient_SelectedIndexChanged(prevent_eventLoop, EventArgs)
        End With
    End Sub
    ''' <summary>
    ''' Reads one star per line into stars, from index 0 upward, through CStar.initStarFromLine.
    ''' Backslashes become the platform separator so the same relative path works where "/"
    ''' separates directories. The path is relative, so it resolves against the working directory,
    ''' unlike the texture paths built from the application directory. A missing file leaves stars
    ''' untouched.
    ''' </summary>
    Public Sub readStars(ByVal sPath As String)

        Dim i As Integer
        Dim fs As System.IO.StreamReader
        sPath = sPath.Replace("\", IO.Path.DirectorySeparatorChar)
        Dim currentline As String
        i = 0
        Dim currentstar As CStar

        If System.IO.File.Exists(sPath) Then
            fs = New System.IO.StreamReader(sPath)

            While Not (fs.EndOfStream)

                currentline = fs.ReadLine
                currentstar = New CStar
                currentstar.initStarFromLine(currentline)
                stars(i) = currentstar
                i = i + 1
            End While
        End If
    End Sub
    ''' <summary>
    ''' Creates a WGL context on frmDisplay.picMapView and makes it current. It sets global GL state
    ''' (depth test, 2D textures, alpha blending, line smoothing), loads the textures into their
    ''' shared handles, compiles display lists 1 and 2, builds the fonts and places the eye. All
    ''' later drawing into picMapView depends on this context being current, which is why Load calls
    ''' this first.
    ''' </summary>
    Public Sub gl_initialize()

        Dim texture_path As String

        ' Creates the rendering context of the current device.
        m_intptrHdc = User.GetDC(frmDisplay.picMapView.Handle)
        Dim gr As Graphics = frmDisplay.picMapView.CreateGraphics()
        ' The pixel format has to be set on the window's device context before wglCreateContext,
        ' so setupPixelFormat runs first.
        setupPixelFormat(CType(gr.GetHdc(), Integer))
        gr.ReleaseHdc()
        hGLRC = Wgl.wglCreateContext(m_intptrHdc)
        Wgl.wglMakeCurrent(m_intptrHdc, hGLRC)

        Gl.glEnable(Gl.GL_DEPTH_TEST)
        Gl.glEnable(Gl.GL_TEXTURE_2D)
        Gl.glMatrixMode(Gl.GL_PROJECTION)
        Gl.glMatrixMode(Gl.GL_MODELVIEW)
        Gl.glEnable(Gl.GL_BLEND)
        Gl.glBlendFunc(Gl.GL_SRC_ALPHA, Gl.GL_ONE_MINUS_SRC_ALPHA)
        Gl.glEnable(Gl.GL_LINE_SMOOTH)

        ' Load "earthtexture"
        texture_path = My.Application.Info.DirectoryPath & "\Data\Maps\earth_natural_2048.jpg"
        LoadTextureFromFile(texture_path, earthtexture)

        ' Load the solartexture
        texture_path = My.Application.Info.DirectoryPath & "\Data\Textures\soleil.bmp"

        LoadTextureFromFile(texture_path, tx_soleil)

        ' Load "satjour texture"
        texture_path = My.Application.Info.DirectoryPath & "\Data\Textures\sat_jour.bmp"
        LoadTextureFromFile(texture_path, sat_jour)

        ' Load "satnuit" texture
        texture_path = My.Application.Info.DirectoryPath & "\Data\Textures\sat_nuit.bmp"
        LoadTextureFromFile(texture_path, sat_nuit)

        Gl.glClearColor(0.0#, 0.0#, 0.2#, 0.0#)

        texture_path = My.Application.Info.DirectoryPath & "\Data\Textures\lune.bmp"
        LoadTextureFromFile(texture_path, tx_lune)
        texture_path = My.Application.Info.DirectoryPath & "\Data\Textures\moon.jpg"
        LoadTextureFromFile(texture_path, tx_moon)
        texture_path = My.Application.Info.DirectoryPath & "\Data\Textures\halo.jpg"
        LoadTextureFromFile(texture_path, tx_halo)

        ' Load Sun's texture
        texture_path = My.Application.Info.DirectoryPath & "\Data\Textures\soleil_3D.jpg"
        LoadTextureFromFile(texture_path, tx_soleil3D)

        ' Create Sphere List
        Gl.glNewList(1, Gl.GL_COMPILE)
        Dim dimx As Int16
        Dim elem_x As Int16
        Dim elem_y As Int16

        dimx = 200
        'sphère simple facette
        For elem_x = 0 To dimx - 1
            For elem_y = -dimx / 4 To dimx / 4 - 1

                Gl.glBegin(Gl.GL_QUADS)
                Gl.glNormal3f(Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Cos(elem_x * Math.PI / dimx * 2), Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Sin(elem_x * Math.PI / dimx * 2), Math.Sin(elem_y * Math.PI / dimx * 2))
                ' "/" divides as Double even between Int16 values, so s = elem_x / dimx runs 0 to
                ' 1 around the sphere. t = 0.5 + elem_y × 2 / dimx gives 0 at elem_y = -50 and 1
                ' at elem_y + 1 = 50, pole to pole.
                Gl.glTexCoord2f(elem_x / dimx, 0.5 + (elem_y / dimx * 2))
                Gl.glVertex3f(Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Cos(elem_x * Math.PI / dimx * 2), Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Sin(elem_x * Math.PI / dimx * 2), Math.Sin(elem_y * Math.PI / dimx * 2))
                Gl.glNormal3f(Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Cos(elem_x * Math.PI / dimx * 2), Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Sin(elem_x * Math.PI / dimx * 2), Math.Sin((elem_y + 1) * Math.PI / dimx * 2))
                Gl.glTexCoord2f(elem_x / dimx, 0.5 + ((elem_y + 1) / dimx * 2))
                Gl.glVertex3f(Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Cos(elem_x * Math.PI / dimx * 2), Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Sin(elem_x * Math.PI / dimx * 2), Math.Sin((elem_y + 1) * Math.PI / dimx * 2))
                Gl.glNormal3f(Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Cos((elem_x + 1) * Math.PI / dimx * 2), Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Sin((elem_x + 1) * Math.PI / dimx * 2), Math.Sin((elem_y + 1) * Math.PI / dimx * 2))
                Gl.glTexCoord2f((elem_x + 1) / dimx, 0.5 + ((elem_y + 1) / dimx * 2))
                Gl.glVertex3f(Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Cos((elem_x + 1) * Math.PI / dimx * 2), Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Sin((elem_x + 1) * Math.PI / dimx * 2), Math.Sin((elem_y + 1) * Math.PI / dimx * 2))
                Gl.glNormal3f(Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Cos((elem_x + 1) * Math.PI / dimx * 2), Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Sin((elem_x + 1) * Math.PI / dimx * 2), Math.Sin(elem_y * Math.PI / dimx * 2))
                Gl.glTexCoord2f((elem_x + 1) / dimx, 0.5 + (elem_y / dimx * 2))
                Gl.glVertex3f(Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Cos((elem_x + 1) * Math.PI / dimx * 2), Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Sin((elem_x + 1) * Math.PI / dimx * 2), Math.Sin(elem_y * Math.PI / dimx * 2))
                Gl.glEnd()
            Next
        Next
        Gl.glEndList()

        ' Create RainbowSphere List
        Gl.glNewList(2, Gl.GL_COMPILE)
        dimx = 8
        Dim avgradius As Double
        avgradius = 0.02
        'rainbow sphere simple facette
        For elem_x = 0 To dimx - 1
            For elem_y = 0 To dimx / 4 - 1
                Gl.glBegin(Gl.GL_QUADS)
                Gl.glNormal3f(Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Cos(elem_x * Math.PI / dimx * 2), Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Sin(elem_x * Math.PI / dimx * 2), Math.Sin(elem_y * Math.PI / dimx * 2))
                Gl.glTexCoord2f(elem_x / dimx, 0.5 + (elem_y / dimx * 2))
                Gl.glVertex3f(avgradius * Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Cos(elem_x * Math.PI / dimx * 2), avgradius * Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Sin(elem_x * Math.PI / dimx * 2), avgradius * Math.Sin(elem_y * Math.PI / dimx * 2))
                Gl.glNormal3f(Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Cos(elem_x * Math.PI / dimx * 2), Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Sin(elem_x * Math.PI / dimx * 2), Math.Sin((elem_y + 1) * Math.PI / dimx * 2))
                Gl.glTexCoord2f(elem_x / dimx, 0.5 + ((elem_y + 1) / dimx * 2))
                Gl.glVertex3f(avgradius * Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Cos(elem_x * Math.PI / dimx * 2), avgradius * Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Sin(elem_x * Math.PI / dimx * 2), avgradius * Math.Sin((elem_y + 1) * Math.PI / dimx * 2))
                Gl.glNormal3f(Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Cos((elem_x + 1) * Math.PI / dimx * 2), Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Sin((elem_x + 1) * Math.PI / dimx * 2), Math.Sin((elem_y + 1) * Math.PI / dimx * 2))
                Gl.glTexCoord2f((elem_x + 1) / dimx, 0.5 + ((elem_y + 1) / dimx * 2))
                Gl.glVertex3f(avgradius * Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Cos((elem_x + 1) * Math.PI / dimx * 2), avgradius * Math.Cos((elem_y + 1) * Math.PI / dimx * 2) * Math.Sin((elem_x + 1) * Math.PI / dimx * 2), avgradius * Math.Sin((elem_y + 1) * Math.PI / dimx * 2))
                Gl.glNormal3f(Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Cos((elem_x + 1) * Math.PI / dimx * 2), Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Sin((elem_x + 1) * Math.PI / dimx * 2), Math.Sin(elem_y * Math.PI / dimx * 2))
                Gl.glTexCoord2f((elem_x + 1) / dimx, 0.5 + (elem_y / dimx * 2))
                Gl.glVertex3f(avgradius * Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Cos((elem_x + 1) * Math.PI / dimx * 2), avgradius * Math.Cos(elem_y * Math.PI / dimx * 2) * Math.Sin((elem_x + 1) * Math.PI / dimx * 2), avgradius * Math.Sin(elem_y * Math.PI / dimx * 2))
                Gl.glEnd()
            Next
        Next
        Gl.glEndList()

        ' Create and FontHandle font
        With frmDisplay
            gl_BuildFont2D(.picMapView, font1, font2)
            ' Background in black
            Gl.glClearColor(0.0#, 0.0#, 0.0#, 0.0#)
            distance_oeil = 5.0#
            ' Azimutal (!)
            psi = Math.PI / 2
            ' Zenith (!)
            phi = 0.0#
            ' Position de l'oeil.
            OeilX = CSng(distance_oeil * Math.Cos(phi) * Math.Cos(psi))
            OeilY = CSng(distance_oeil * Math.Sin(phi))
            OeilZ = CSng(distance_oeil * Math.Cos(phi) * Math.Sin(psi))

        End With
    End Sub
    Private Sub Form_Initialize_Renamed()
        blnSimulationInitialized = False
    End Sub
    ''' <summary>
    ''' Maps dblTimeStep back to preset entries. The step is converted to seconds and compared with
    ''' each preset through almostEqual, with timeStepSeconds / 1000 as the tolerance argument. Both
    ''' 1 day and 3600 s select index 0 on the four graph and report forms, so from 1800 s on their
    ''' index is one below the main selector's. For example, 300 / secday days gives 300 s, index 4
    ''' here and 3 there. A step matching no preset leaves every selector unchanged.
    ''' </summary>
    Private Sub selectTimeStepIndex()
        Dim timeStepSeconds As Double = dblTimeStep * secday

        If almostEqual(timeStepSeconds, secday, (timeStepSeconds / 1000)) Then
            updwTimeStep.SelectedIndex = 0
            frmGraphAtt.updwTimeStep.SelectedIndex = 0
            frmReportAtt.updwTimeStep.SelectedIndex = 0
            frmGraphPwr.updwTimeStep.SelectedIndex = 0
            frmReportPwr.updwTimeStep.SelectedIndex = 0
        ElseIf almostEqual(timeStepSeconds, 3600.0#, (timeStepSeconds / 1000)) Then
            updwTimeStep.SelectedIndex = 1
            frmGraphAtt.updwTimeStep.SelectedIndex = 0
            frmReportAtt.updwTimeStep.SelectedIndex = 0
            frmGraphPwr.updwTimeStep.SelectedIndex = 0
            frmReportPwr.updwTimeStep.SelectedIndex = 0
        ElseIf almostEqual(timeStepSeconds, 1800.0#, (timeStepSeconds / 1000)) Then
            updwTimeStep.SelectedIndex = 2
            frmGraphAtt.updwTimeStep.SelectedIndex = 1
            frmReportAtt.updwTimeStep.SelectedIndex = 1
            frmGraphPwr.updwTimeStep.SelectedIndex = 1
            frmReportPwr.updwTimeStep.SelectedIndex = 1
        ElseIf almostEqual(timeStepSeconds, 600.0#, (timeStepSeconds / 1000)) Then
            updwTimeStep.SelectedIndex = 3
            frmGraphAtt.updwTimeStep.SelectedIndex = 2
            frmReportAtt.updwTimeStep.SelectedIndex = 2
            frmGraphPwr.updwTimeStep.SelectedIndex = 2
            frmReportPwr.updwTimeStep.SelectedIndex = 2
        ElseIf almostEqual(timeStepSeconds, 300.0#, (timeStepSeconds / 1000)) Then
            updwTimeStep.SelectedIndex = 4
            frmGraphAtt.updwTimeStep.SelectedIndex = 3
            frmReportAtt.updwTimeStep.SelectedIndex = 3
            frmGraphPwr.updwTimeStep.SelectedIndex = 3
            frmReportPwr.updwTimeStep.SelectedIndex = 3
        ElseIf almostEqual(timeStepSeconds, 180.0#, (timeStepSeconds / 1000)) Then
            updwTimeStep.SelectedIndex = 5
            frmGraphAtt.updwTimeStep.SelectedIndex = 4
            frmReportAtt.updwTimeStep.SelectedIndex = 4
            frmGraphPwr.updwTimeStep.SelectedIndex = 4
            frmReportPwr.updwTimeStep.SelectedIndex = 4
        ElseIf almostEqual(timeStepSeconds, 60.0#, (timeStepSeconds / 1000)) Then
            updwTimeStep.SelectedIndex = 6
            frmGraphAtt.updwTimeStep.SelectedIndex = 5
            frmReportAtt.updwTimeStep.SelectedIndex = 5
            frmGraphPwr.updwTimeStep.SelectedIndex = 5
            frmReportPwr.updwTimeStep.SelectedIndex = 5
        ElseIf almostEqual(timeStepSeconds, 10.0#, (timeStepSeconds / 1000)) Then
            updwTimeStep.SelectedIndex = 7
            frmGraphAtt.updwTimeStep.SelectedIndex = 6
            frmReportAtt.updwTimeStep.SelectedIndex = 6
            frmGraphPwr.updwTimeStep.SelectedIndex = 6
            frmReportPwr.updwTimeStep.SelectedIndex = 6
        ElseIf almostEqual(timeStepSeconds, 5.0#, (timeStepSeconds / 1000)) Then
            updwTimeStep.SelectedIndex = 8
            frmGraphAtt.updwTimeStep.SelectedIndex = 7
            frmReportAtt.updwTimeStep.SelectedIndex = 7
            frmGraphPwr.updwTimeStep.SelectedIndex = 7
            frmReportPwr.updwTimeStep.SelectedIndex = 7
        ElseIf almostEqual(timeStepSeconds, 1.0#, (timeStepSeconds / 1000)) Then
            updwTimeStep.SelectedIndex = 9
            frmGraphAtt.updwTimeStep.SelectedIndex = 8
            frmReportAtt.updwTimeStep.SelectedIndex = 8
            frmGraphPwr.updwTimeStep.SelectedIndex = 8
            frmReportPwr.updwTimeStep.SelectedIndex = 8
        End If
    End Sub
    ''' <summary>
    ''' Applies the checked view option. It sets the matching menu check, enables the sphere
    ''' controls only for view 3 and the day/night box only for views 0 and 1, and stores
    ''' selectedView (0, 1 or 3), the value Sim_update dispatches on. It then resizes the GL
    ''' viewport to picMapView. Nothing happens while allow_event is False. If no option is checked,
    ''' selectedView keeps its old value, but the resize and redraws still run.
    ''' </summary>
    Private Sub View_Change()
        With frmDisplay
            If allow_event Then 'Permet switcher d'environnement ou rester en isométrique
                Cursor.Current = Cursors.WaitCursor
                ' View 1 = 2D
                If optView_0.Checked Then
                    mnu2DView.Checked = True
                    mnu3DView.Checked = False
                    mnuAttitudeSphere.Checked = False
                    .chkSphere.Enabled = False
                    .chkDayNight.Enabled = True
                    .lblSphereOrient.Enabled = False
                    .cmbOptAxis.Enabled = False
                    .cmbOptOrient.Enabled = False
                    .cmbPrinOrient.Enabled = False
                    .cmbPrinAxis.Enabled = False
                    selectedView = 0

                    Sim_update()
                ElseIf optView_1.Checked Then
                    mnu2DView.Checked = False
                    mnu3DView.Checked = True
                    mnuAttitudeSphere.Checked = False
                    .chkSphere.Enabled = False
                    .chkDayNight.Enabled = True
                    .lblSphereOrient.Enabled = False
                    .cmbOptAxis.Enabled = False
                    .cmbOptOrient.Enabled = False
                    .cmbPrinOrient.Enabled = False
                    .cmbPrinAxis.Enabled = False
                    selectedView = 1

                    Sim_update()
                ElseIf optView_3.Checked Then
                    mnu2DView.Checked = False
                    mnu3DView.Checked = False
                    mnuAttitudeSphere.Checked = True
                    .chkSphere.Enabled = True
                    .chkDayNight.Enabled = False
                    .lblSphereOrient.Enabled = True
                    .cmbOptAxis.Enabled = True
                    .cmbOptOrient.Enabled = True
                    .cmbPrinOrient.Enabled = True
                    .cmbPrinAxis.Enabled = True
                    selectedView = 3

                    Sim_update()
                End If

                Sim_update()

                With .picMapView
                    resizeGLWindow(.Width, .Height)
                End With

                Sim_update()

                Cursor.Current = Cursors.Default

                Sim_update()

            End If
        End With
    End Sub

#End Region 'frmMain - Misc

#Region "frmMain - simulations routines"

    ''' <summary>
    ''' Recomputes the date, Sun, Moon, orbit and eclipse state for dblSimulationTime, then redraws
    ''' the active view. A run or a one-step move passes the simulated time elapsed (days), over
    ''' which the power state is computed; the power diagram shows it while it is open.
    ''' </summary>
    Sub Sim_update(Optional ByVal dblElapsed As Double = 0)

        Call update_CurrentDate(dblSimulationTime)
        Call update_Sun(dblSimulationTime, SunPos)
        Call update_Moon(dblSimulationTime, MoonPos)
        ' Sun and Moon are updated on every call; orbit, eclipse and power are updated only once
        ' SatOrbit.Name is set.
        If Not (SatOrbit.Name) Is Nothing Then
            SatOrbit = Satellite.getOrbit(dblSimulationTime)
            blnEclipse = Eclipse(SatPos, SunPos)
            ' Only a positive elapsed time steps the power model. Stop, focus and view redraws
            ' pass 0 and leave the power state unchanged.
            If dblElapsed > 0 Then compute_power(dblSimulationTime, dblElapsed)
        End If
        If frmPowerDiagram.Visible Then frmPowerDiagram.update_panels()
        If displayOpened Then
            Select Case selectedView
                Case 3
                    attsph.gl_Paint()
                Case 0
                    frmDisplay.gl_draw_2D()
                Case 1
                    frmDisplay.gl_draw_3D()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. Each pass measures the real milliseconds since TickLast with
    ''' GetTickCount and advances the clock by dblTimeStep per real second. For example, 500 ms of
    ''' real time adds half a step, and that same interval goes to Sim_update for the power model.
    ''' DoEvents lets Pause, Stop and the step buttons clear simloop, which ends the loop.
    ''' </summary>
    Private Sub simulationloop()
        Dim i As Integer = 1
        Dim eventelem As CEvent = New CEvent
        cmdStop.Focus()
        ' With events, the clock runs until the time since start reaches the next event's
        ' EventTime (in seconds), then that event is loaded. After the last event, the clock keeps
        ' running with that configuration.
        If EventsNumber > 0 Then
            While (simloop)
                While (simloop) And (i <= EventsNumber)
                    ' EventsList is read from index 1 up to EventsNumber, in order. Each call of
                    ' simulationloop starts again at i = 1, so after a pause, events whose
                    ' EventTime has already passed load at once, one after another.
                    eventelem = CType(EventsList.Item(i), CEvent)
                    ' EventTime is compared with the seconds since start, (dblSimulationTime -
                    ' dblSimulationStart) × secday.
                    While (simloop) And (dblSimulationTime - dblSimulationStart) * secday < eventelem.EventTime
                        TickNow = GetTickCount
                        ticks = TickNow - TickLast
                        dblSimulationTime = dblSimulationTime + dblTimeStep * ticks / 1000
                        Sim_update(dblTimeStep * ticks / 1000)
                        TickLast = TickNow
                        System.Windows.Forms.Application.DoEvents()
                    End While
                    ' If simloop was cleared while waiting, the event is not loaded and both loops
                    ' end. Otherwise the event's configuration is loaded and the attitude form and
                    ' data are refreshed before the next event is awaited.
                    If simloop Then
                        eventelem.loadEvent()
                        frmAttConf.update_attitude_conf()
                        frmAttConf.update_attitude_data_for_frmMain()
                    End If
                    i = i + 1
                End While
                ' From here on i is past EventsNumber, so each outer pass takes one time step with
                ' the configuration of the last event.
                TickNow = GetTickCount
                ticks = TickNow - TickLast
                dblSimulationTime = dblSimulationTime + dblTimeStep * ticks / 1000
                Sim_update(dblTimeStep * ticks / 1000)
                TickLast = TickNow
                System.Windows.Forms.Application.DoEvents()
            End While
        Else
            While (simloop)
                TickNow = GetTickCount
                ticks = TickNow - TickLast
                dblSimulationTime = dblSimulationTime + dblTimeStep * ticks / 1000
                Sim_update(dblTimeStep * ticks / 1000)
                TickLast = TickNow
                System.Windows.Forms.Application.DoEvents()
            End While
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation; any answer other than Yes cancels the close. When blnIsNewPrj is set,
    ''' a second prompt offers to save. Cancel on that prompt or in the save dialog keeps the window
    ''' open, and any other outcome reaches End. The End statement stops the whole process at once,
    ''' without the normal form shutdown.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim answer As Short
        Dim saveResult As System.Windows.Forms.DialogResult

        answer = MsgBox("Are you sure that you want to close Simusat?", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation, "Warning!")
        If answer = vbYes Then
            If blnIsNewPrj Then
                answer = MsgBox("You may loose your current data file." & vbNewLine & "Do you want to save it first?", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation, "Warning!")
                Select Case answer
                    Case vbYes
                        dlgMainSave.FileName = "Sans titre"
                        saveResult = dlgMainSave.ShowDialog()
                        If Not (saveResult = Windows.Forms.DialogResult.Cancel Or saveResult = Windows.Forms.DialogResult.Abort) Then
                            save_att_and_pwr_conf(dlgMainSave.FileName)
                        ElseIf saveResult = Windows.Forms.DialogResult.Cancel Then
                            e.Cancel = True
                            Exit Sub
                        End If
                        End
                    Case vbCancel
                        e.Cancel = True
                        Exit Sub
                    Case Else
                        End
                End Select
            Else
                End
            End If

        Else
            e.Cancel = True
        End If


    End Sub
    ''' <summary>
    ''' Comparison binds before And, so this reads as Control held and Q released. Me.Close goes
    ''' through FormClosing, so the confirmation prompts still appear.
    ''' </summary>
    Private Sub frmMain_CtrlQ(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.Control And e.KeyCode = Keys.Q Then
            Me.Close()
        End If
    End Sub

#End Region 'frmMain - simulations routines

#Region "frmMain - Tests"
    ''' <summary>
    ''' Public entry points that call the private Stop, one-step-back and one-step-forward handlers
    ''' directly, with whatever sender and arguments the caller passes.
    ''' </summary>
    Public Sub cmdStop_test(ByVal sender As Object, ByVal e As System.EventArgs)
        cmdStop_Click(sender, e)
    End Sub
    Public Sub cmdOneBack_test(ByVal sender As Object, ByVal e As System.EventArgs)
        cmdOneBack_Click(sender, e)
    End Sub
    Public Sub cmdOneFwd_test(ByVal sender As Object, ByVal e As System.EventArgs)
        cmdOneFwd_Click(sender, e)
    End Sub
#End Region 'frmMain - Tests

End Class
#End Region 'Class frmMain - maintitle.
