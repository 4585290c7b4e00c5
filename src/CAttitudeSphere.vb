Imports Tao.OpenGl
Imports Tao.Platform.Windows

''' <summary>
''' The attitude sphere (view 3): the directions the satellite can point at (the orientations of
''' frmOrbit and CSatellite.getVectTo), seen in the frame that puts prinAxis on prinOrient and
''' optAxis towards optOrient, with the satellite's body axes.
''' </summary>
Friend Class CAttitudeSphere
    Private axes() As String = {"x", "y", "z", "-x", "-y", "-z"}
    Private orientations() As String = {"nadir", "sun-pointing", "moon-pointing", "velocity", "inertial x", "inertial y", "inertial z", "ground speed"}
    ' Marker colours (&HBBGGRR) of the orientations, then of the body axes x, y, z.
    Private colors() As Integer = {&HFF00&, &HFFFF&, &HC0C0C0, &H80FF&, &HFF8080, &H80FF80, &H8080FF, &HFF00FF}
    Private axisColors() As Integer = {&HFF, &HFF00&, &HFF0000}
    ' The frame, built as CSatellite.axis_calculation builds the satellite's axes.
    Private frame As New CSatellite
    Public prinAxis, prinOrient, optAxis, optOrient As String

    Public Function getAxis(ByVal i As Integer) As String
        Return axes(i)
    End Function
    Public Function getAxisUbound() As Integer
        Return UBound(axes)
    End Function
    Public Function getOrientation(ByVal i As Integer) As String
        Return orientations(i)
    End Function
    Public Function getOrientationUbound() As Integer
        Return UBound(orientations)
    End Function

    ''' <summary>
    ''' Draws, in frmMain's context and seen from the 3D view's eye direction: each orientation's
    ''' direction at dblSimulationTime as a marker (display list 2 and its mirror) with its name,
    ''' the satellite's body axes, and the unit sphere (display list 1) if frmDisplay.chkSphere is
    ''' checked.
    ''' </summary>
    Public Sub gl_Paint()
        Dim i As Integer
        Dim t As Double = dblSimulationTime
        Dim p As vector
        Dim body() As vector = {Satellite.getX(t), Satellite.getY(t), Satellite.getZ(t)}

        Wgl.wglMakeCurrent(m_intptrHdc, hGLRC)
        frame.primaryAxis = prinAxis
        frame.primaryDir = prinOrient
        frame.secondaryAxis = optAxis
        frame.secondaryDir = optOrient
        Gl.glClear(Gl.GL_COLOR_BUFFER_BIT Or Gl.GL_DEPTH_BUFFER_BIT)
        Gl.glMatrixMode(Gl.GL_PROJECTION)
        Gl.glLoadIdentity()
        Glu.gluPerspective(30, frmDisplay.picMapView.Width / frmDisplay.picMapView.Height, 0.5, 30)
        Gl.glMatrixMode(Gl.GL_MODELVIEW)
        Gl.glLoadIdentity()
        Glu.gluLookAt(6 * OeilX / distance_oeil, 6 * OeilY / distance_oeil, 6 * OeilZ / distance_oeil, 0, 0, 0, 0, 1, 0)
        Gl.glDisable(Gl.GL_TEXTURE_2D)

        For i = 0 To UBound(orientations)
            p = frame.getSatCOSCoords(t, frame.getVectTo(t, orientations(i)))
            gl_Color3f(colors(i))
            Gl.glPushMatrix()
            Gl.glTranslated(p.X, p.Y, p.Z)
            Gl.glScaled(2, 2, 2)
            Gl.glCallList(2)
            Gl.glRotated(180, 1, 0, 0)
            Gl.glCallList(2)
            Gl.glPopMatrix()
            gl_DrawTextColored(orientations(i), 1.1 * p.X, 1.1 * p.Y, 1.1 * p.Z, colors(i), font1)
        Next
        For i = 0 To 2
            p = frame.getSatCOSCoords(t, body(i))
            gl_Color3f(axisColors(i))
            Gl.glDisable(Gl.GL_TEXTURE_2D)
            Gl.glBegin(Gl.GL_LINES)
            Gl.glVertex3d(0, 0, 0)
            Gl.glVertex3d(1.3 * p.X, 1.3 * p.Y, 1.3 * p.Z)
            Gl.glEnd()
            gl_DrawTextColored(axes(i).ToUpper(), 1.35 * p.X, 1.35 * p.Y, 1.35 * p.Z, axisColors(i), font2)
        Next
        If frmDisplay.chkSphere.Checked Then
            ' See-through and drawn last: the markers behind it show dimmed, those before it not.
            Gl.glDisable(Gl.GL_TEXTURE_2D)
            Gl.glColor4f(0.3, 0.5, 1, 0.25)
            Gl.glCallList(1)
        End If
        Gdi.SwapBuffers(m_intptrHdc)
    End Sub
End Class
