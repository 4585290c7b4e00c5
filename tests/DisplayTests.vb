''' <summary>
''' Opens frmDisplay through the main form's view buttons and checks which controls each view
''' enables, along with the ground track, the 3D camera and the attitude sphere lists. The Mouse
''' helper finds the form's non-public instance handler by name and invokes it, with picMapView as
''' sender and a single-click MouseEventArgs, as a real mouse event would. The views, camera angles
''' and track are shared globals, so each test relies on the state that frmMain and the start-up
''' loading left. Each test runs its body inside UI.Run.
''' </summary>
Public Class DisplayTests
    ' The user's mouse on picMapView: raises the form's (private) mouse handler.
    Private Shared Sub Mouse(ByVal handler As String, ByVal button As MouseButtons, ByVal x As Integer, ByVal y As Integer)
        GetType(frmDisplay).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forms.frmDisplay, New Object() {Forms.frmDisplay.picMapView, New MouseEventArgs(button, 1, x, y, 0)})
    End Sub

    <Fact>
    Public Sub MapViewOpensAndKeepsTheGroundTrack()
        UI.Run(Sub()
                   Forms.frmMain.optView_0.PerformClick()
                   With Forms.frmDisplay
                       Assert.True(.Visible And displayOpened)
                       Assert.Equal(0, CInt(selectedView))
                       Assert.True(.chkDayNight.Enabled)
                       Assert.False(.chkSphere.Enabled Or .cmbPrinAxis.Enabled Or .lblSphereOrient.Enabled)
                   End With
                   ' The "Other" preset (the start-up elements) names the orbit: the satellite then moves.
                   Forms.frmOrbit.optType_Orbit_7.Checked = True
                   Forms.frmMain.cmdOneFwd_test(Nothing, Nothing)
                   Dim last As Double = dblLastTrackStep
                   Forms.frmMain.cmdOneFwd_test(Nothing, Nothing)
                   ' One track step is the orbital period 2π√(a³/μ) in seconds, split into 500
                   ' samples and divided by secday to give days; the newest sample must lag the
                   ' simulation time by at most this much.
                   Dim stp As Double = 2 * pi * Math.Sqrt(SatOrbit.SemiMajor_Axis ^ 3 / myEarth) / 500 / secday
                   Assert.True(dblLastTrackStep > last)
                   Assert.InRange(dblSimulationTime - dblLastTrackStep, 0, stp)
                   Satellite.getPos(dblLastTrackStep)
                   ' Index 500 holds the newest track point, which must match the longitude and
                   ' latitude at the time of the last track step.
                   Assert.Equal(SatGeoPos.lon, sngTrackTable(500).X, 3)
                   Assert.Equal(SatGeoPos.lat, sngTrackTable(500).Y, 3)
                   Forms.frmMain.Sim_update()
                   ' Closing only hides it; the view button shows it again.
                   Forms.frmDisplay.Close()
                   ' Closing only hides the form: it stays undisposed and displayOpened is reset.
                   Assert.False(Forms.frmDisplay.Visible Or displayOpened Or Forms.frmDisplay.IsDisposed)
                   Forms.frmMain.optView_0.PerformClick()
                   Assert.True(Forms.frmDisplay.Visible And displayOpened)
               End Sub)
    End Sub

    <Fact>
    Public Sub ThreeDViewOpensAndTheMouseTurnsAndZooms()
        UI.Run(Sub()
                   Forms.frmMain.optView_1.PerformClick()
                   With Forms.frmDisplay
                       Assert.Equal(1, CInt(selectedView))
                       Assert.True(.chkDayNight.Enabled)
                       Assert.False(.chkSphere.Enabled Or .cmbOptOrient.Enabled)
                   End With
                   ' The stars of star.txt, read at start
                   Assert.Equal(50, stars.Count(Function(s) s IsNot Nothing))
                   Dim psi0 As Double = psi, d0 As Double = distance_oeil
                   Mouse("picMapView_MouseDown", MouseButtons.Left, 100, 100)
                   Mouse("picMapView_MouseMove", MouseButtons.Left, 150, 100)
                   ' A 50-pixel drag to the right with the left button turns psi by 0.5, which is
                   ' 0.01 radian per pixel.
                   Assert.Equal(psi0 + 0.5, psi, 6)
                   Assert.Equal(distance_oeil * Math.Cos(phi) * Math.Cos(psi), OeilX, 4)
                   Mouse("picMapView_MouseDown", MouseButtons.Right, 100, 100)
                   ' Dragging down 50 pixels with the right button zooms out. The eye position is
                   ' then recomputed on a sphere of radius distance_oeil, from phi and psi.
                   Mouse("picMapView_MouseMove", MouseButtons.Right, 100, 150)
                   Assert.True(distance_oeil > d0)
                   Assert.Equal(distance_oeil * Math.Sin(phi), OeilY, 4)
               End Sub)
    End Sub

    <Fact>
    Public Sub AttitudeSphereViewListsAndChoice()
        UI.Run(Sub()
                   Forms.frmMain.optView_3.PerformClick()
                   With Forms.frmDisplay
                       Assert.Equal(3, CInt(selectedView))
                       Assert.True(.chkSphere.Enabled And .lblSphereOrient.Enabled And .cmbPrinAxis.Enabled And .cmbOptOrient.Enabled)
                       Assert.False(.chkDayNight.Enabled)
                       ' LoadAttSphere filled the lists at start and selected the satellite's pointing.
                       Assert.Equal({6, 8, 6, 8}, {.cmbPrinAxis.Items.Count, .cmbPrinOrient.Items.Count, .cmbOptAxis.Items.Count, .cmbOptOrient.Items.Count})
                       Assert.Equal({"-z", "nadir", "x", "velocity"}, {.cmbPrinAxis.Text, .cmbPrinOrient.Text, .cmbOptAxis.Text, .cmbOptOrient.Text})
                       .cmbPrinAxis.SelectedItem = "y"
                       Assert.Equal("y", attsph.prinAxis)
                       .cmbPrinAxis.SelectedItem = "-z"
                   End With
               End Sub)
    End Sub
End Class
