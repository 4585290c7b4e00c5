' Stand-in for the Tao Framework bindings (Tao.OpenGl.dll: Gl, Glu; Tao.Platform.Windows.dll: Wgl,
' Gdi, User). Only the members Simusat calls. Nothing is rendered: drawing calls and SelectObject
' do nothing, list and texture ids are handed out in increasing order, and the other context and
' device-context calls return non-zero handles or True. Constants carry their real OpenGL / Win32
' values.

Namespace Tao.OpenGl

    ''' <summary>OpenGL entry points (opengl32). Every drawing call does nothing.</summary>
    Public NotInheritable Class Gl

        Private Sub New()
        End Sub

        Private Shared s_nextList As Integer = 1
        Private Shared s_nextTexture As Integer = 1

        ' Primitives
        Public Const GL_POINTS As Integer = &H0
        Public Const GL_LINES As Integer = &H1
        Public Const GL_LINE_LOOP As Integer = &H2
        Public Const GL_LINE_STRIP As Integer = &H3
        Public Const GL_QUADS As Integer = &H7
        Public Const GL_POLYGON As Integer = &H9

        ' Clear masks
        Public Const GL_DEPTH_BUFFER_BIT As Integer = &H100
        Public Const GL_COLOR_BUFFER_BIT As Integer = &H4000

        ' Blending
        Public Const GL_SRC_ALPHA As Integer = &H302
        Public Const GL_ONE_MINUS_SRC_ALPHA As Integer = &H303

        ' Capabilities and hints
        Public Const GL_LINE_SMOOTH As Integer = &HB20
        Public Const GL_CULL_FACE As Integer = &HB44
        Public Const GL_LIGHTING As Integer = &HB50
        Public Const GL_DEPTH_TEST As Integer = &HB71
        Public Const GL_BLEND As Integer = &HBE2
        Public Const GL_PERSPECTIVE_CORRECTION_HINT As Integer = &HC50
        Public Const GL_TEXTURE_2D As Integer = &HDE1
        Public Const GL_NICEST As Integer = &H1102

        ' Data types and pixel formats
        Public Const GL_UNSIGNED_BYTE As Integer = &H1401
        Public Const GL_RGBA As Integer = &H1908
        Public Const GL_BGRA As Integer = &H80E1

        ' Display lists, matrices, shading, textures
        Public Const GL_COMPILE As Integer = &H1300
        Public Const GL_MODELVIEW As Integer = &H1700
        Public Const GL_PROJECTION As Integer = &H1701
        Public Const GL_SMOOTH As Integer = &H1D01
        Public Const GL_LINEAR As Integer = &H2601
        Public Const GL_TEXTURE_MAG_FILTER As Integer = &H2800
        Public Const GL_TEXTURE_MIN_FILTER As Integer = &H2801

        ' --- state ---
        Public Shared Sub glEnable(cap As Integer)
        End Sub
        Public Shared Sub glDisable(cap As Integer)
        End Sub
        Public Shared Sub glBlendFunc(sfactor As Integer, dfactor As Integer)
        End Sub
        Public Shared Sub glShadeModel(mode As Integer)
        End Sub
        Public Shared Sub glHint(target As Integer, mode As Integer)
        End Sub
        Public Shared Sub glClearColor(red As Single, green As Single, blue As Single, alpha As Single)
        End Sub
        Public Shared Sub glClear(mask As Integer)
        End Sub
        Public Shared Sub glViewport(x As Integer, y As Integer, width As Integer, height As Integer)
        End Sub
        Public Shared Sub glPointSize(size As Single)
        End Sub
        Public Shared Sub glLineWidth(width As Single)
        End Sub

        ' --- matrices ---
        Public Shared Sub glMatrixMode(mode As Integer)
        End Sub
        Public Shared Sub glLoadIdentity()
        End Sub
        Public Shared Sub glPushMatrix()
        End Sub
        Public Shared Sub glPopMatrix()
        End Sub
        Public Shared Sub glOrtho(left As Double, right As Double, bottom As Double, top As Double, zNear As Double, zFar As Double)
        End Sub
        Public Shared Sub glTranslated(x As Double, y As Double, z As Double)
        End Sub
        Public Shared Sub glRotated(angle As Double, x As Double, y As Double, z As Double)
        End Sub
        Public Shared Sub glScaled(x As Double, y As Double, z As Double)
        End Sub

        ' --- primitives ---
        Public Shared Sub glBegin(mode As Integer)
        End Sub
        Public Shared Sub glEnd()
        End Sub
        Public Shared Sub glVertex2d(x As Double, y As Double)
        End Sub
        Public Shared Sub glVertex3d(x As Double, y As Double, z As Double)
        End Sub
        Public Shared Sub glVertex3f(x As Single, y As Single, z As Single)
        End Sub
        Public Shared Sub glNormal3f(nx As Single, ny As Single, nz As Single)
        End Sub
        Public Shared Sub glTexCoord2d(s As Double, t As Double)
        End Sub
        Public Shared Sub glTexCoord2f(s As Single, t As Single)
        End Sub
        Public Shared Sub glColor3f(red As Single, green As Single, blue As Single)
        End Sub
        Public Shared Sub glColor4f(red As Single, green As Single, blue As Single, alpha As Single)
        End Sub
        Public Shared Sub glRasterPos3d(x As Double, y As Double, z As Double)
        End Sub

        ' --- display lists ---
        ''' <summary>Hands out a block of <paramref name="range"/> consecutive list ids.</summary>
        Public Shared Function glGenLists(range As Integer) As Integer
            Dim first As Integer = s_nextList
            ' Real glGenLists returns 0 and reserves nothing when range is 0, and raises
            ' GL_INVALID_VALUE when it is negative; this stub still reserves one id and returns a
            ' non-zero one, so a zero or negative range cannot be detected through it.
            s_nextList += Math.Max(range, 1)
            Return first
        End Function
        Public Shared Sub glNewList(list As Integer, mode As Integer)
        End Sub
        Public Shared Sub glEndList()
        End Sub
        Public Shared Sub glCallList(list As Integer)
        End Sub
        Public Shared Sub glListBase(base As Integer)
        End Sub
        Public Shared Sub glCallLists(n As Integer, type As Integer, lists As Byte())
        End Sub

        ' --- textures ---
        ''' <summary>Returns the next texture id in <paramref name="textures"/>; n ids are reserved.</summary>
        Public Shared Sub glGenTextures(n As Integer, ByRef textures As Integer)
            ' Real glGenTextures generates nothing when n is 0 and raises GL_INVALID_VALUE when it
            ' is negative; here one id is always written and reserved, so the texture variable
            ' never stays 0.
            textures = s_nextTexture
            s_nextTexture += Math.Max(n, 1)
        End Sub
        Public Shared Sub glBindTexture(target As Integer, texture As Integer)
        End Sub
        Public Shared Sub glTexImage2D(target As Integer, level As Integer, internalformat As Integer, width As Integer, height As Integer, border As Integer, format As Integer, type As Integer, pixels As IntPtr)
        End Sub
        Public Shared Sub glTexParameteri(target As Integer, pname As Integer, param As Integer)
        End Sub

        ' Display
        Public Const GL_LIGHT0 As Integer = &H4000
        Public Const GL_POSITION As Integer = &H1203
        Public Shared Sub glLightfv(light As Integer, pname As Integer, params As Single())
        End Sub

    End Class

    ''' <summary>GLU entry points (glu32). They do nothing.</summary>
    Public NotInheritable Class Glu

        Private Sub New()
        End Sub

        Public Shared Sub gluPerspective(fovy As Double, aspect As Double, zNear As Double, zFar As Double)
        End Sub
        Public Shared Sub gluLookAt(eyeX As Double, eyeY As Double, eyeZ As Double, centerX As Double, centerY As Double, centerZ As Double, upX As Double, upY As Double, upZ As Double)
        End Sub

    End Class

End Namespace

Namespace Tao.Platform.Windows

    ''' <summary>Source of the non-zero handles returned by the stand-in Wgl, Gdi and User calls.</summary>
    Friend NotInheritable Class HandleSource

        Private Sub New()
        End Sub

        Private Shared s_next As Integer = &H1000

        Friend Shared Function NextHandle() As IntPtr
            s_next += 4
            Return New IntPtr(s_next)
        End Function

    End Class

    ''' <summary>WGL entry points (opengl32): contexts are handles, nothing is rendered.</summary>
    Public NotInheritable Class Wgl

        Private Sub New()
        End Sub

        Public Shared Function wglCreateContext(hdc As IntPtr) As IntPtr
            Return HandleSource.NextHandle()
        End Function

        Public Shared Function wglMakeCurrent(hdc As IntPtr, hglrc As IntPtr) As Boolean
            Return True
        End Function

        Public Shared Function wglUseFontBitmapsA(hdc As IntPtr, first As Integer, count As Integer, listBase As Integer) As Boolean
            ' No glyph display lists are built, so later glCallLists calls on listBase find
            ' nothing; the real wglUseFontBitmaps fills count lists starting at listBase from the
            ' selected font and returns False on failure.
            Return True
        End Function

    End Class

    ''' <summary>GDI entry points (gdi32).</summary>
    Public NotInheritable Class Gdi

        Private Sub New()
        End Sub

        Public Const PFD_TYPE_RGBA As Integer = 0
        Public Const PFD_MAIN_PLANE As Integer = 0
        Public Const PFD_DOUBLEBUFFER As Integer = &H1
        Public Const PFD_DRAW_TO_WINDOW As Integer = &H4
        Public Const PFD_SUPPORT_OPENGL As Integer = &H20
        Public Const FW_NORMAL As Integer = 400
        Public Const FW_BOLD As Integer = 700

        ''' <summary>The Win32 PIXELFORMATDESCRIPTOR fields Simusat sets.</summary>
        Public Structure PIXELFORMATDESCRIPTOR
            Public nSize As Short
            Public nVersion As Short
            Public dwFlags As Integer
            Public iPixelType As Byte
            Public cColorBits As Byte
            Public cDepthBits As Byte
            Public iLayerType As Byte
        End Structure

        ''' <summary>Always finds pixel format 1.</summary>
        Public Shared Function ChoosePixelFormat(hdc As IntPtr, ByRef pfd As PIXELFORMATDESCRIPTOR) As Integer
            ' The descriptor is never read, so any flag or bit-depth combination is accepted; the
            ' real ChoosePixelFormat returns the closest format the device offers, or 0 when none
            ' fits.
            Return 1
        End Function

        Public Shared Function SetPixelFormat(hdc As IntPtr, format As Integer, ByRef pfd As PIXELFORMATDESCRIPTOR) As Boolean
            Return True
        End Function

        Public Shared Function SwapBuffers(hdc As IntPtr) As Boolean
            Return True
        End Function

        Public Shared Function CreateFont(height As Integer, width As Integer, escapement As Integer, orientation As Integer, weight As Integer, italic As Boolean, underline As Boolean, strikeOut As Boolean, charSet As Integer, outputPrecision As Integer, clipPrecision As Integer, quality As Integer, pitchAndFamily As Integer, faceName As String) As IntPtr
            Return HandleSource.NextHandle()
        End Function

        ''' <summary>
        ''' Real SelectObject returns the object it replaces, which a caller can restore; this stub
        ''' returns nothing.
        ''' </summary>
        Public Shared Sub SelectObject(hdc As IntPtr, obj As IntPtr)
        End Sub

    End Class

    ''' <summary>USER entry points (user32).</summary>
    Public NotInheritable Class User

        Private Sub New()
        End Sub

        Public Shared Function GetDC(hWnd As IntPtr) As IntPtr
            Return HandleSource.NextHandle()
        End Function

    End Class

End Namespace
