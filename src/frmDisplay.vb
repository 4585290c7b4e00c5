Imports Tao.OpenGl
Imports Tao.Platform.Windows

''' <summary>
''' Display window: picMapView is the one GL surface of the 2D map (view 0), the 3D view (view 1)
''' and the attitude sphere (view 3, drawn by attsph). Its context is frmMain's (m_intptrHdc,
''' hGLRC), made by gl_initialize before this form is first shown.
''' </summary>
Friend Class frmDisplay

    ' The orbit (SatOrbit0) whose points sngTrackTable and dblOrbitTable hold.
    Private trackOrbit As orbit
    ' The 3D eye in the program's inertial frame, Earth radii.
    Private eye As vector

#Region "frmDisplay - Controls"

    ' Called by LoadAttSphere with a boxed 0 as sender, the list shows attsph's value. Changed by
    ' the user, the choice goes to attsph and the view is redrawn.
    Public Sub cmbPrinAxis_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPrinAxis.SelectedIndexChanged
        If Not sender Is cmbPrinAxis Then
            cmbPrinAxis.SelectedItem = attsph.prinAxis
        ElseIf allow_event Then
            attsph.prinAxis = cmbPrinAxis.Text
            frmMain.Sim_update()
        End If
    End Sub
    Public Sub cmbPrinOrient_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPrinOrient.SelectedIndexChanged
        If Not sender Is cmbPrinOrient Then
            cmbPrinOrient.SelectedItem = attsph.prinOrient
        ElseIf allow_event Then
            attsph.prinOrient = cmbPrinOrient.Text
            frmMain.Sim_update()
        End If
    End Sub
    Public Sub cmbOptAxis_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOptAxis.SelectedIndexChanged
        If Not sender Is cmbOptAxis Then
            cmbOptAxis.SelectedItem = attsph.optAxis
        ElseIf allow_event Then
            attsph.optAxis = cmbOptAxis.Text
            frmMain.Sim_update()
        End If
    End Sub
    Public Sub cmbOptOrient_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOptOrient.SelectedIndexChanged
        If Not sender Is cmbOptOrient Then
            cmbOptOrient.SelectedItem = attsph.optOrient
        ElseIf allow_event Then
            attsph.optOrient = cmbOptOrient.Text
            frmMain.Sim_update()
        End If
    End Sub
    Private Sub chkSphere_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSphere.CheckedChanged, chkDayNight.CheckedChanged
        If blnSimulationInitialized Then frmMain.Sim_update()
    End Sub

    ' Sim_update draws the view in use, and only while displayOpened.
    Private Sub picMapView_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles picMapView.Paint
        If blnSimulationInitialized Then frmMain.Sim_update()
    End Sub
    Private Sub picMapView_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles picMapView.Resize
        If blnSimulationInitialized Then
            resizeGLWindow(CSng(picMapView.Width), CSng(picMapView.Height))
            frmMain.Sim_update()
        End If
    End Sub

    Private Sub picMapView_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picMapView.MouseDown
        sngViewFormerX = e.X
        sngViewFormerY = e.Y
        sngZoomFormerY = e.Y
    End Sub
    ' A left drag turns the eye round the centre (psi across, phi up and down, short of the poles
    ' where the view's up would be lost); a drag with another button moves it nearer or farther.
    Private Sub picMapView_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picMapView.MouseMove
        If e.Button = MouseButtons.None Or selectedView = 0 Then Exit Sub
        If e.Button = MouseButtons.Left Then
            psi = psi + (e.X - sngViewFormerX) * 0.01
            phi = Math.Max(-1.5, Math.Min(1.5, phi + (e.Y - sngViewFormerY) * 0.01))
            sngViewFormerX = e.X
            sngViewFormerY = e.Y
        Else
            distance_oeil = Math.Max(1.5, Math.Min(200, distance_oeil * Math.Exp((e.Y - sngZoomFormerY) * 0.01)))
            sngZoomFormerY = e.Y
        End If
        OeilX = CSng(distance_oeil * Math.Cos(phi) * Math.Cos(psi))
        OeilY = CSng(distance_oeil * Math.Sin(phi))
        OeilZ = CSng(distance_oeil * Math.Cos(phi) * Math.Sin(psi))
        frmMain.Sim_update()
    End Sub

    ' Closing only hides the window, so that picMapView keeps its GL context and the lists their
    ' items; a view button shows it again.
    Private Sub frmDisplay_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
            displayOpened = False
        End If
    End Sub

#End Region

#Region "frmDisplay - Drawing"

    ''' <summary>
    ''' The 2D map, longitude -180..180 across and latitude -90..90 up: the Earth, the night side,
    ''' the Sun and the Moon over the points under them, the ground track, the footprint, the
    ''' satellite and the date.
    ''' </summary>
    Public Sub gl_draw_2D()
        Dim i, k As Integer
        Dim sun, moon, sat As Lon_Lat
        Dim d As udtDate
        Dim t1, t2, pole, lambda, la, lat As Double

        Wgl.wglMakeCurrent(m_intptrHdc, hGLRC)
        update_Track()
        Gl.glClear(Gl.GL_COLOR_BUFFER_BIT Or Gl.GL_DEPTH_BUFFER_BIT)
        Gl.glMatrixMode(Gl.GL_PROJECTION)
        Gl.glLoadIdentity()
        Gl.glOrtho(-180, 180, -90, 90, -1, 1)
        Gl.glMatrixMode(Gl.GL_MODELVIEW)
        Gl.glLoadIdentity()
        Gl.glDisable(Gl.GL_DEPTH_TEST)

        ' The map's rows were turned over at loading: v = 0 is its south edge.
        Gl.glColor3f(1, 1, 1)
        drawQuad(earthtexture, vct(0, 0, 0), vct(180, 0, 0), vct(0, 90, 0))

        sun = subPoint(SunPos)
        If chkDayNight.Checked Then
            ' The night side, from the terminator (where the Sun is on the horizon) to the pole the
            ' Sun does not light.
            pole = If(sun.lat > 0, -90, 90)
            Gl.glDisable(Gl.GL_TEXTURE_2D)
            Gl.glColor4f(0, 0, 0, 0.5)
            Gl.glBegin(Gl.GL_QUADS)
            For i = -180 To 178 Step 2
                t1 = Math.Atan(-Math.Cos((i - sun.lon) * rad) / Math.Tan(sun.lat * rad)) * deg
                t2 = Math.Atan(-Math.Cos((i + 2 - sun.lon) * rad) / Math.Tan(sun.lat * rad)) * deg
                Gl.glVertex2d(i, pole)
                Gl.glVertex2d(i + 2, pole)
                Gl.glVertex2d(i + 2, t2)
                Gl.glVertex2d(i, t1)
            Next
            Gl.glEnd()
        End If
        Gl.glColor3f(1, 1, 1)
        drawQuad(tx_soleil, vct(sun.lon, sun.lat, 0), vct(6, 0, 0), vct(0, 6, 0))
        moon = subPoint(MoonPos)
        drawQuad(tx_lune, vct(moon.lon, moon.lat, 0), vct(5, 0, 0), vct(0, 5, 0))

        ' The ground track, behind and ahead of the satellite (sngTrackTable(500)).
        Gl.glDisable(Gl.GL_TEXTURE_2D)
        gl_Color3f((Satellite.satColor))
        Gl.glPointSize(2)
        Gl.glBegin(Gl.GL_POINTS)
        For i = 500 - Satellite.satBTrackSize To 500 + Satellite.satFTrackSize
            Gl.glVertex2d(lon180(sngTrackTable(i).X), sngTrackTable(i).Y)
        Next
        Gl.glEnd()

        sat.lon = lon180(SatGeoPos.lon)
        sat.lat = SatGeoPos.lat
        If Satellite.satFootprint Then
            ' The footprint: the ground the satellite sees, within the Earth angle lambda of the
            ' point under it; drawn a turn west and east as well, to show across the map's edges.
            lambda = Math.Acos(RE / (RE + SatGeoPos.alt))
            la = sat.lat * rad
            For k = -360 To 360 Step 360
                Gl.glBegin(Gl.GL_LINE_LOOP)
                For i = 0 To 355 Step 5
                    lat = Math.Asin(Math.Sin(la) * Math.Cos(lambda) + Math.Cos(la) * Math.Sin(lambda) * Math.Cos(i * rad))
                    Gl.glVertex2d(sat.lon + k + Math.Atan2(Math.Sin(i * rad) * Math.Sin(lambda) * Math.Cos(la), Math.Cos(lambda) - Math.Sin(la) * Math.Sin(lat)) * deg, lat * deg)
                Next
                Gl.glEnd()
            Next
        End If
        drawQuad(If(blnEclipse, sat_nuit, sat_jour), vct(sat.lon, sat.lat, 0), vct(4, 0, 0), vct(0, 4, 0))

        convert_Julian_Gregorian(dblSimulationTime, d)
        gl_DrawTextColored(Format$(d.day, "00/") & Format$(d.month, "00/") & Format$(d.year, "0000 ") & Format$(d.hour, "00:") & Format$(d.minute, "00:") & Format$(d.second, "00"), -176, -86, 0, &HFFFFFF, font2)
        Gl.glEnable(Gl.GL_DEPTH_TEST)
        Gdi.SwapBuffers(m_intptrHdc)
    End Sub

    ''' <summary>
    ''' The 3D view from the eye (OeilX/Y/Z): stars, Sun and Moon behind everything, then the
    ''' Earth turned by sidereal time, the orbit ahead of the satellite and the satellite.
    ''' </summary>
    Public Sub gl_draw_3D()
        Dim i As Integer
        Dim sunDir As vector

        Wgl.wglMakeCurrent(m_intptrHdc, hGLRC)
        update_Track()
        Gl.glClear(Gl.GL_COLOR_BUFFER_BIT Or Gl.GL_DEPTH_BUFFER_BIT)
        Gl.glMatrixMode(Gl.GL_PROJECTION)
        Gl.glLoadIdentity()
        Glu.gluPerspective(30, picMapView.Width / picMapView.Height, 0.05, 2000)
        Gl.glMatrixMode(Gl.GL_MODELVIEW)
        Gl.glLoadIdentity()
        Glu.gluLookAt(OeilX, OeilY, OeilZ, 0, 0, 0, 0, 1, 0)
        ' From here on the program's inertial frame in Earth radii (display list 1 has radius 1):
        ' its (x, y, z) is GL's (y, z, x), as in CSatellite.getOGLPos, so that the pole is up.
        Gl.glRotated(-90, 0, 1, 0)
        Gl.glRotated(-90, 1, 0, 0)
        eye = vct((OeilZ), (OeilX), (OeilY))

        Gl.glDisable(Gl.GL_DEPTH_TEST)
        Gl.glDisable(Gl.GL_TEXTURE_2D)
        Gl.glPointSize(1)
        Gl.glBegin(Gl.GL_POINTS)
        For i = 0 To UBound(stars)
            ' readStars keeps no count: the entries past the file's last line stay Nothing.
            If Not stars(i) Is Nothing Then
                With stars(i)
                    Gl.glColor3f(1 - .Mg / 8, 1 - .Mg / 8, 1 - .Mg / 8)
                    Gl.glVertex3d(900 * .cosDec * .cosAsc, 900 * .cosDec * .sinAsc, 900 * .sinDec)
                End With
            End If
        Next
        Gl.glEnd()
        sunDir = vctToNorm(SunPos)
        Gl.glColor3f(1, 1, 1)
        drawFacing(tx_halo, vctMultScalar(sunDir, 800), 60)
        drawFacing(tx_soleil3D, vctMultScalar(sunDir, 800), 15)
        drawFacing(tx_moon, vctMultScalar(vctToNorm(MoonPos), 700), 6)

        Gl.glEnable(Gl.GL_DEPTH_TEST)
        If chkDayNight.Checked Then
            ' Lit from the Sun's direction, the Earth's night side stays dark.
            Gl.glLightfv(Gl.GL_LIGHT0, Gl.GL_POSITION, New Single() {sunDir.X, sunDir.Y, sunDir.Z, 0})
            Gl.glEnable(Gl.GL_LIGHT0)
            Gl.glEnable(Gl.GL_LIGHTING)
        End If
        Gl.glEnable(Gl.GL_TEXTURE_2D)
        Gl.glBindTexture(Gl.GL_TEXTURE_2D, earthtexture)
        Gl.glPushMatrix()
        ' List 1 has the map's west edge (longitude -180) on its x axis; sidereal time turns
        ' Greenwich away from the vernal point (x).
        Gl.glRotated(temps_sideral(dblSimulationTime) * deg - 180, 0, 0, 1)
        Gl.glCallList(1)
        Gl.glPopMatrix()
        Gl.glDisable(Gl.GL_LIGHTING)

        ' One orbit ahead of the satellite (dblOrbitTable(500) is where it is).
        Gl.glDisable(Gl.GL_TEXTURE_2D)
        gl_Color3f((Satellite.satColor))
        Gl.glBegin(Gl.GL_LINE_STRIP)
        For i = 500 To 1000
            Gl.glVertex3d(dblOrbitTable(i).X / RE, dblOrbitTable(i).Y / RE, dblOrbitTable(i).Z / RE)
        Next
        Gl.glEnd()
        drawFacing(If(blnEclipse, sat_nuit, sat_jour), vctMultScalar(SatPos, 1 / RE), 0.1)
        Gdi.SwapBuffers(m_intptrHdc)
    End Sub

    ''' <summary>
    ''' Keeps in sngTrackTable(i) the ground point (X = lon, Y = lat, degrees) and in
    ''' dblOrbitTable(i) the position (km) of the satellite at dblLastTrackStep + (i - 500) steps
    ''' of 1/500 orbit (the "1 Orbit" track of frmOrbit): one orbit behind, one ahead. As time goes
    ''' on the tables move by whole steps and only the new points are worked out; a new orbit fills
    ''' them again.
    ''' </summary>
    Private Sub update_Track()
        Dim stp As Double
        Dim n, i As Integer

        ' As in Sim_update, the satellite moves only once its orbit has a name.
        If SatOrbit.Name Is Nothing Then Exit Sub
        stp = 2 * pi * Math.Sqrt(SatOrbit.SemiMajor_Axis ^ 3 / myEarth) / 500 / secday
        n = CInt(Math.Max(-1001, Math.Min(1001, Fix((dblSimulationTime - dblLastTrackStep) / stp))))
        If Not trackOrbit.Equals(SatOrbit0) Then n = 1001
        If n = 0 Then Exit Sub
        If Math.Abs(n) <= 1000 Then
            Array.Copy(sngTrackTable, Math.Max(n, 0), sngTrackTable, Math.Max(-n, 0), 1001 - Math.Abs(n))
            Array.Copy(dblOrbitTable, Math.Max(n, 0), dblOrbitTable, Math.Max(-n, 0), 1001 - Math.Abs(n))
            dblLastTrackStep = dblLastTrackStep + n * stp
        Else
            dblLastTrackStep = dblSimulationTime
        End If
        For i = 0 To 1000
            If i + n < 0 Or i + n > 1000 Then
                dblOrbitTable(i) = Satellite.getPos(dblLastTrackStep + (i - 500) * stp)
                sngTrackTable(i).X = CSng(SatGeoPos.lon)
                sngTrackTable(i).Y = CSng(SatGeoPos.lat)
            End If
        Next
        trackOrbit = SatOrbit0
        ' getPos moved the shared satellite state (SatOrbit, SatPos, SatGeoPos): back to now.
        SatOrbit = Satellite.getOrbit(dblSimulationTime)
    End Sub

    ' Longitude (degrees) and latitude of the ground point under an inertial position.
    Private Function subPoint(ByVal p As vector) As Lon_Lat
        subPoint.lat = Math.Asin(p.Z / vctNorme(p)) * deg
        subPoint.lon = lon180((Math.Atan2(p.Y, p.X) - temps_sideral(dblSimulationTime)) * deg)
    End Function

    Private Function lon180(ByVal lon As Double) As Double
        Return lon - 360 * Math.Floor((lon + 180) / 360)
    End Function

    ' A square of half-side r at c (inertial frame) turned towards the eye.
    Private Sub drawFacing(ByVal tex As Integer, ByVal c As vector, ByVal r As Double)
        Dim u As vector
        u = vctMultScalar(vctToNorm(vctCross(vctSub(c, eye), vct(0, 0, 1))), r)
        drawQuad(tex, c, u, vctMultScalar(vctToNorm(vctCross(u, vctSub(c, eye))), r))
    End Sub

    ' The texture tex on the square centred on c with half-sides u and v.
    Private Sub drawQuad(ByVal tex As Integer, ByVal c As vector, ByVal u As vector, ByVal v As vector)
        Dim i, su, sv As Integer
        Gl.glEnable(Gl.GL_TEXTURE_2D)
        Gl.glBindTexture(Gl.GL_TEXTURE_2D, tex)
        Gl.glBegin(Gl.GL_QUADS)
        For i = 0 To 3
            su = If(i = 1 Or i = 2, 1, -1)
            sv = If(i >= 2, 1, -1)
            Gl.glTexCoord2d((su + 1) / 2, (sv + 1) / 2)
            Gl.glVertex3d(c.X + su * u.X + sv * v.X, c.Y + su * u.Y + sv * v.Y, c.Z + su * u.Z + sv * v.Z)
        Next
        Gl.glEnd()
    End Sub

#End Region

End Class
