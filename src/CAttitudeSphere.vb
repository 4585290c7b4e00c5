Friend Class CAttitudeSphere
    ' TODO Display window: 2D map, 3D view and attitude sphere (frmDisplay, CAttitudeSphere)
    Private axes() As String = {"x", "y", "z", "-x", "-y", "-z"}
    Private orientations() As String = {"nadir", "sun-pointing", "moon-pointing", "velocity", "inertial x", "inertial y", "inertial z", "ground speed"}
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
    Public Sub gl_Paint()
    End Sub
End Class
