' Sets up OpenGL drawing on a Windows Forms PictureBox through the Tao bindings. It picks a 24-bit
' RGBA, double-buffered pixel format with a 24-bit depth buffer, sets default GL state and a
' perspective camera, builds bitmap font display lists, draws text with them, and loads bitmap
' files as textures. The GL calls here act on whatever rendering context is current on the thread,
' so one must be current before gl_InitializeWindow, gl_BuildFont2D or LoadTextureFromFile run.
' gl_BuildFont2D fills the list bases that gl_DrawText and gl_DrawTextColored later take, and
' colors here are packed integers with red in the low byte.
Imports Tao.OpenGl
Imports Tao.Platform.Windows

Module basGraphics

    ''' <summary>
    ''' Asks Windows for the closest supported format to the descriptor and applies it; a window's
    ''' pixel format can be set only once, so a later call on the same window leaves it unchanged.
    ''' </summary>
    Sub setupPixelFormat(ByVal hDC As Integer)
        Dim pfd As Gdi.PIXELFORMATDESCRIPTOR
        Dim pixelFormat As Int16

        pfd.nSize = Len(pfd)
        pfd.nVersion = 1
        pfd.dwFlags = Gdi.PFD_DRAW_TO_WINDOW _
                      Or Gdi.PFD_SUPPORT_OPENGL _
                      Or Gdi.PFD_DOUBLEBUFFER
        pfd.iPixelType = Gdi.PFD_TYPE_RGBA
        pfd.cColorBits = 24
        pfd.cDepthBits = 24
        pfd.iLayerType = Gdi.PFD_MAIN_PLANE

        pixelFormat = Gdi.ChoosePixelFormat(hDC, pfd)
        Gdi.SetPixelFormat(hDC, pixelFormat, pfd)

    End Sub

    ''' <summary>
    ''' Returns True only after the format is set and the GL state configured; if no format matches
    ''' it shows a message and returns the default False.
    ''' </summary>
    Function gl_InitializeWindow(ByRef PictureBox As PictureBox, ByRef hGLRC As Integer) As Boolean
        Dim pfd As Gdi.PIXELFORMATDESCRIPTOR
        Dim nPixelFormat As Int32
        Dim gr As Graphics = PictureBox.CreateGraphics()


        'Initialize the PIXELFORMATDESCRIPTOR data structure
        pfd.nSize = Len(pfd)
        pfd.nVersion = 1
        pfd.dwFlags = Gdi.PFD_DRAW_TO_WINDOW Or Gdi.PFD_SUPPORT_OPENGL Or Gdi.PFD_DOUBLEBUFFER
        pfd.iPixelType = Gdi.PFD_TYPE_RGBA
        pfd.cColorBits = 24
        pfd.cDepthBits = 24
        pfd.iLayerType = Gdi.PFD_MAIN_PLANE

        'Find a pixel format that matches the one the user requested
        nPixelFormat = Gdi.ChoosePixelFormat(gr.GetHdc, pfd)
        ' Each GetHdc is paired with ReleaseHdc at once, since the Graphics object cannot be used
        ' while its handle is held.
        gr.ReleaseHdc()

        If nPixelFormat = 0 Then
            MsgBox("ChoosePixelFormat failed")
            Exit Function
        End If

        'Set the pixel format of the device context to the format we just found
        Gdi.SetPixelFormat(gr.GetHdc, nPixelFormat, pfd)
        gr.ReleaseHdc()

        'Enable Depth testing
        Gl.glEnable(Gl.GL_DEPTH_TEST)

        ' State calls from here on affect the rendering context current on this thread.
        Gl.glMatrixMode(Gl.GL_MODELVIEW)
        Gl.glLoadIdentity()

        Gl.glEnable(Gl.GL_CULL_FACE)
        Gl.glEnable(Gl.GL_POLYGON)
        Gl.glShadeModel(Gl.GL_SMOOTH)
        Gl.glHint(Gl.GL_PERSPECTIVE_CORRECTION_HINT, Gl.GL_NICEST)


        Gl.glClearColor(0, 0, 0, 0)
        Gl.glEnable(Gl.GL_DEPTH_TEST)
        Gl.glEnable(Gl.GL_LIGHTING)

        'Setup the projection matrix. This is what operates the zooming and stuff
        Gl.glMatrixMode(Gl.GL_PROJECTION)
        Gl.glLoadIdentity()
        ' Viewport and projection follow the box's client size; for 400 by 300 the aspect is
        ' 1.333, with a 30 degree vertical field and clip planes at 0.5 and 300000.
        Gl.glViewport(0, 0, PictureBox.ClientRectangle.Width, PictureBox.ClientRectangle.Height)
        Glu.gluPerspective(30.0, PictureBox.ClientRectangle.Width / PictureBox.ClientRectangle.Height, 0.5, 300000)

        ' The camera is folded into the projection matrix, with the eye at z = 20 looking at the
        ' origin and Y up, which leaves the modelview matrix free for object transforms.
        Glu.gluLookAt(0, 0, 20, 0, 0, 0, 0, 1, 0)

        ' Modelview is left current so later transform calls from drawing code go to it.
        Gl.glMatrixMode(Gl.GL_MODELVIEW)
        gl_InitializeWindow = True
    End Function


    ''' <summary>
    ''' Reserves two blocks of 256 display lists and fills them with glyph bitmaps of Verdana at
    ''' character height 11, normal weight in the first block and bold in the second, so a character
    ''' code added to either base selects its glyph.
    ''' </summary>
    Sub gl_BuildFont2D(ByRef PictureBox As PictureBox, ByRef fontListBase1 As Int16, ByRef fontListBase2 As Int16)
        Dim newFont As Int32
        Dim gr As Graphics = PictureBox.CreateGraphics()
        Dim hdc As IntPtr = gr.GetHdc()


        fontListBase1 = Gl.glGenLists(256)
        fontListBase2 = Gl.glGenLists(256)

        'Create a Windows font
        newFont = Gdi.CreateFont(-11, 0, 0, 0, Gdi.FW_NORMAL, False, False, False, 0, 0, 0, 0, 0, "Verdana")
        ' wglUseFontBitmapsA reads glyphs from the font selected into the device context, so the
        ' selection must come first.
        Gdi.SelectObject(hdc, newFont)

        'Translate it into an OpenGL font
        Wgl.wglUseFontBitmapsA(hdc, 0, 255, fontListBase1)

        'Create a Windows font
        newFont = Gdi.CreateFont(-11, 0, 0, 0, Gdi.FW_BOLD, 0, 0, 0, 0, 0, 0, 0, 0, "Verdana")
        Gdi.SelectObject(hdc, newFont)

        'Translate it into an OpenGL font
        Wgl.wglUseFontBitmapsA(hdc, 0, 255, fontListBase2)
        gr.ReleaseHdc(hdc)


    End Sub

    ''' <summary>
    ''' Draws at the raster position that X, Y and Z map to through the current matrices, calling
    ''' one glyph list per byte.
    ''' </summary>
    Sub gl_DrawText(ByRef text As String, ByRef X As Double, ByRef Y As Double, ByRef Z As Double, ByRef fontListBase As Int16)
        Dim iCounter As Int16
        ' The array has Len(text)+1 elements because VB bounds are inclusive; the extra slot takes
        ' the trailing zero, which is not drawn since glCallLists is given only Len(text) entries.
        Dim cText(Len(text)) As Byte

        Gl.glRasterPos3d(X, Y, Z)
        Gl.glListBase(fontListBase)

        'Convert the string to an array of unsigned characters of 0-255
        For iCounter = 1 To Len(text)
            cText(iCounter - 1) = Asc(Mid(text, iCounter, 1))
        Next
        ' After the loop iCounter is Len(text)+1, so this writes the last slot; for an empty
        ' string it writes slot 0 and nothing is drawn.
        cText(iCounter - 1) = 0

        Gl.glCallLists(Len(text), Gl.GL_UNSIGNED_BYTE, cText)
    End Sub

    Sub gl_DrawTextColored(ByRef text As String, ByRef X As Double, ByRef Y As Double, ByRef Z As Double, ByRef color As Integer, fontListBase As Int16)
        Dim iCounter As Int16
        Dim cText(Len(text)) As Byte

        ' Texturing is turned off so the bitmap glyphs take the plain color, and it is turned back
        ' on at the end whether or not it was on before.
        Gl.glDisable(Gl.GL_TEXTURE_2D)
        Gl.glBindTexture(Gl.GL_TEXTURE_2D, 0)
        ' The color must be set before glRasterPos3d, because OpenGL latches the raster color when
        ' the raster position is set. Red is the low byte: &H0080FF gives red 1.0, green 128/255 ≈
        ' 0.502 and blue 0.
        Gl.glColor3f((color And &HFF) / 255, ((color \ &H100) And &HFF) / 255, ((color \ &H10000) And &HFF) / 255)
        Gl.glRasterPos3d(X, Y, Z)
        Gl.glListBase(fontListBase)

        'Convert the string to an array of unsigned characters of 0-255
        For iCounter = 1 To Len(text)
            cText(iCounter - 1) = Asc(Mid(text, iCounter, 1))
        Next
        cText(iCounter - 1) = 0

        Gl.glCallLists(Len(text), Gl.GL_UNSIGNED_BYTE, cText)
        Gl.glEnable(Gl.GL_TEXTURE_2D)
    End Sub

    ''' <summary>
    ''' Applies a packed color with the same byte layout as gl_DrawTextColored, so &amp;HFF0000
    ''' gives pure blue.
    ''' </summary>
    Sub gl_Color3f(ByRef color As Integer)
        Gl.glColor3f((color And &HFF) / 255, ((color \ &H100) And &HFF) / 255, ((color \ &H10000) And &HFF) / 255)
    End Sub

    ''' <summary>
    ''' Uses device and rendering context handles held outside this module, which must be valid
    ''' before a resize arrives.
    ''' </summary>
    Sub resizeGLWindow(ByRef width As Single, ByRef height As Single)
        'set the coordinate system for the opengl window
        ' It is frmDisplay.picMapView's window, so frmMain's context is made current first.
        Wgl.wglMakeCurrent(m_intptrHdc, hGLRC)

        ' The push and pop bracket the matrix mode current on entry, normally modelview, so that
        ' stack is restored while the projection rebuilt below stays in effect.
        Gl.glPushMatrix()

        Gl.glMatrixMode(Gl.GL_PROJECTION)
        Gl.glLoadIdentity()
        Gl.glViewport(0, 0, CInt(width), CInt(height))
        ' The far plane here is 30000 rather than the 300000 used by gl_InitializeWindow; width
        ' 800 and height 600 give aspect 1.333.
        Glu.gluPerspective(30.0, width / height, 0.5, 30000)

        Glu.gluLookAt(0, 0, 20, 0, 0, 0, 0, 1, 0)

        Gl.glMatrixMode(Gl.GL_MODELVIEW)
        Gl.glPopMatrix()

    End Sub

    ''' <summary>
    ''' Generates a texture name into textureid, uploads the image as RGBA level 0 and leaves that
    ''' texture bound.
    ''' </summary>
    Sub LoadTextureFromFile(ByRef filename As String, ByRef textureid As Integer)
        Dim bmp As Bitmap
        Dim bmpData As System.Drawing.Imaging.BitmapData
        Dim rect As Rectangle

        'Load the image using the bitmap class
        Gl.glGenTextures(1, textureid)
        Gl.glBindTexture(Gl.GL_TEXTURE_2D, textureid)

        ' Backslashes become the platform's separator so Windows-style paths also resolve
        ' elsewhere.
        bmp = New Bitmap(filename.Replace("\", IO.Path.DirectorySeparatorChar))
        ' Pure black pixels get alpha 0, so they can be blended away.
        bmp.MakeTransparent(Color.Black)
        ' GDI+ stores rows top first while GL texture rows start at the bottom, so the image is
        ' flipped vertically.
        bmp.RotateFlip(RotateFlipType.RotateNoneFlipY)

        rect = New Rectangle(&H0, &H0, bmp.Width, bmp.Height)
        ' Format32bppArgb lays each pixel out in memory as blue, green, red, alpha bytes, matching
        ' GL_BGRA; its rows are multiples of 4 bytes, matching GL's default unpack alignment.
        bmpData = bmp.LockBits(rect, System.Drawing.Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
        Gl.glTexImage2D(Gl.GL_TEXTURE_2D, 0, Gl.GL_RGBA, bmpData.Width, bmpData.Height, 0, Gl.GL_BGRA, Gl.GL_UNSIGNED_BYTE, bmpData.Scan0)
        bmp.UnlockBits(bmpData)

        ' Only level 0 is uploaded, so the minification filter must not use mipmaps; the GL
        ' default does, which would leave the texture incomplete.
        Gl.glTexParameteri(Gl.GL_TEXTURE_2D, Gl.GL_TEXTURE_MIN_FILTER, Gl.GL_LINEAR)
        Gl.glTexParameteri(Gl.GL_TEXTURE_2D, Gl.GL_TEXTURE_MAG_FILTER, Gl.GL_LINEAR)


    End Sub

End Module
