' Computes a satellite's state at a given time. Position, velocity and orbit come from a chain of
' three calls that writes SatOrbit, SatPos, SatVel and SatGeoPos. Body axes X, Y and Z are built
' from two pointing targets and two axis labels: getVectTo turns each target name into a
' direction, and axis_calculation combines the two into an orthogonal, right-handed frame.
' getSatCOSCoords then expresses any vector in that frame, and the OGL functions return positions
' with components reordered to (Y, Z, X). construct must run first to set the name, display
' settings and identity axes.
Option Strict On
Option Explicit On

''' <summary>
''' Axes are cached per simulation time: getX, getY and getZ pass their time to checkForChanges, and
''' every property setter calls clearResults, so the next query recomputes. Positions are computed
''' on every call.
''' </summary>
Friend Class CSatellite
    ' This class exposes the structure and functions of a given satellite


    Dim name As String
    Dim color As Integer
    Dim fTrackSize As Short
    Dim bTrackSize As Short
    Dim footprint As Boolean
    ''' <summary>
    ''' primDir and secDir name getVectTo targets. primAxis and secAxis are each one of x, y, z, -x,
    ''' -y or -z and say which body axis points along that target. The secondary direction is only
    ''' kept perpendicular to the primary one.
    ''' </summary>
    Dim primDir As String
    Dim primAxis As String
    Dim primConToSat As CSatellite
    Dim BodyHeight As Single
    Dim BodyWidth As Single
    Dim BodyDepth As Single
    Dim secDir As String
    Dim secAxis As String
    Dim secConToSat As CSatellite


    ''' <summary>
    ''' Holds the time of the cached results. It is compared exactly, so any different Double counts
    ''' as a new time.
    ''' </summary>
    Dim simTime As Double

    Dim position_calculated As Boolean
    Dim X As vector
    Dim Y As vector
    Dim Z As vector
    Dim axis_calculated As Boolean

    ''' <summary>
    ''' Calling this before reading a flag is what ties the cache to time; getPos and getOrbit skip
    ''' it and recompute directly.
    ''' </summary>
    Private Sub checkForChanges(ByRef time As Double)

        If time <> simTime Then
            simTime = time
            clearResults()
        End If

    End Sub

    Public Sub clearResults()

        position_calculated = False
        axis_calculated = False

    End Sub

    ''' <summary>
    ''' Axes start at the inertial identity. Direction and axis labels are not set here, so
    ''' axis_calculation keeps returning identity until both primaryAxis and secondaryAxis are
    ''' non-empty.
    ''' </summary>
    Public Sub construct(ByRef SatName As String, ByRef satColor As Integer, ByRef satFTrackSize As Short, ByRef satBTrackSize As Short, ByRef satFootprint As Boolean)

        name = SatName
        color = satColor
        fTrackSize = satFTrackSize
        bTrackSize = satBTrackSize
        footprint = satFootprint
        X.X = 1
        X.Y = 0
        X.Z = 0
        Y.X = 0
        Y.Y = 1
        Y.Z = 0
        Z.X = 0
        Z.Y = 0
        Z.Z = 1

    End Sub

    ''' <summary>
    ''' Runs the full position chain on each call; getVectToPos calls this three times for one
    ''' result.
    ''' </summary>
    Friend Function getPos(ByRef time As Double) As vector
        position_calculation(time)
        getPos = SatPos

    End Function

    Friend Function getVel(ByRef time As Double) As vector
        Call checkForChanges(time)
        If Not position_calculated Then position_calculation(time)
        getVel = SatVel

    End Function

    Friend Function getOrbit(ByRef time As Double) As orbit
        position_calculation(time)
        getOrbit = SatOrbit

    End Function

    Friend Function getX(ByRef time As Double) As vector
        Call checkForChanges(time)
        If Not axis_calculated Then axis_calculation(time)
        getX = X

    End Function

    Friend Function getY(ByRef time As Double) As vector
        Call checkForChanges(time)
        If Not axis_calculated Then axis_calculation(time)
        getY = Y

    End Function

    Friend Function getZ(ByRef time As Double) As vector
        Call checkForChanges(time)
        If Not axis_calculated Then axis_calculation(time)
        getZ = Z

    End Function

    ''' <summary>
    ''' Matching on target is exact and case-sensitive. An unknown name only prints a message and
    ''' leaves the result unassigned, and axis_calculation treats an all-zero result by setting its
    ''' X to 1.
    ''' </summary>
    Friend Function getVectTo(ByRef time As Double, ByRef target As String, Optional ByRef id As Short = 0) As vector
        Dim vect As vector
        Dim Vel As vector

        Select Case target
            Case "nadir"
                vect.X = 0
                vect.Y = 0
                vect.Z = 0

                getVectTo = getVectToPos(time, vect)

            Case "sun-pointing"
                getVectTo = Me.getVectToPos(time, SunPos)

            Case "moon-pointing"
                getVectTo = Me.getVectToPos(time, MoonPos)

            Case "velocity"
                Vel = getVel(time)
                getVectTo = vctToNorm(Vel)

            Case "inertial x"
                vect.X = 1
                vect.Y = 0
                vect.Z = 0

                getVectTo = vect

            Case "inertial y"
                vect.X = 0
                vect.Y = 1
                vect.Z = 0

                getVectTo = vect

            Case "inertial z"
                vect.X = 0
                vect.Y = 0
                vect.Z = 1

                getVectTo = vect

            Case "ground speed"
                Vel = getGroundSpeed(time)
                getVectTo = vctToNorm(Vel)

            Case Else
                Debug.Print("No available target.")

        End Select

    End Function

    ''' <summary>
    ''' Takes the difference from the satellite to Pos, then passes it through vctToNorm. For
    ''' example, a satellite at (7000, 0, 0) and Pos at the origin give (-7000, 0, 0) before that
    ''' step.
    ''' </summary>
    Friend Function getVectToPos(ByRef time As Double, ByRef Pos As vector) As vector
        Dim vect As vector

        vect.X = Pos.X - getPos(time).X
        vect.Y = Pos.Y - getPos(time).Y
        vect.Z = Pos.Z - getPos(time).Z

        getVectToPos = vctToNorm(vect)

    End Function

    ''' <summary>
    ''' The expression n̂ × (v × n̂) keeps the part of the velocity perpendicular to the nadir line.
    ''' The rotation term is then added to that part.
    ''' </summary>
    Friend Function getGroundSpeed(ByRef time As Double) As vector
        Dim earthRotVel As vector
        Dim nadirVect As vector
        Dim transVel As vector

        nadirVect = vctSub(vct(0, 0, 0), getPos(time))
        transVel = vctCross(vctToNorm(nadirVect), vctCross(getVel(time), vctToNorm(nadirVect)))
        ' nadirVect is crossed with a vector along -Z. For example, at position (7000, 0, 0) this
        ' gives (0, -7000·k, 0), where k is the literal rate.
        earthRotVel = vctCross(nadirVect, vct(0, 0, -0.00007292123516990373))

        getGroundSpeed = vctAdd(transVel, earthRotVel)
    End Function

    ''' <summary>
    ''' Returns True in three cases: for the origin target, for a target whose direction from the
    ''' satellite lies outside the cone filled by the Earth's disk, or for a target whose local
    ''' horizontal plane has the satellite on its outer side. In every other case it returns False.
    ''' </summary>
    Friend Function canSatSeePos(ByRef target As vector, ByRef time As Double) As Boolean
        Dim sat_pos As vector
        Dim nadir As vector
        Dim displ As vector
        Dim c As Double


        If (target.X = 0) And (target.Y = 0) And (target.Z = 0) Then
            canSatSeePos = True
            Exit Function
        End If

        sat_pos = getPos(time)


        c = -1
        nadir = vctMultScalar(sat_pos, c)

        displ = vctSub(target, sat_pos)

        ' The cone half-angle is asin(WGS84_a / |sat_pos|). For example, at |sat_pos| = 2·WGS84_a
        ' it is asin(0.5) = 30°, so a target more than 30° off nadir is reported visible.
        If vctAngle(nadir, displ) > Math.Asin(WGS84_a / vctNorme(sat_pos)) Then
            canSatSeePos = True
            Exit Function
        End If

        displ = vctSub(sat_pos, target)

        c = -1
        nadir = vctMultScalar(target, c)

        ' An angle over 90° between (satellite − target) and −target puts the satellite on the sky
        ' side of the plane tangent at the target.
        If vctAngle(displ, nadir) > Math.PI / 2 Then
            canSatSeePos = True
            Exit Function
        End If

        canSatSeePos = False
    End Function

    ''' <summary>
    ''' Order matters here, because each call reads what the previous one wrote.
    ''' </summary>
    Private Sub position_calculation(ByRef time As Double)
        update_Orbit(time, SatOrbit)
        Kepler_to_PosVel(SatOrbit, SatPos, SatVel)
        coord_gamma_geodetic(time, SatPos, SatGeoPos)
    End Sub

    Private Sub axis_calculation(ByRef time As Double)
        Dim other_vector As vector
        Dim primSatVect As vector
        Dim secSatVect As vector
        Dim value As Double
        Dim unNormedValue1 As vector
        Dim unNormedValue2 As vector
        Dim res1 As vector
        Dim res2 As vector

        ' Nothing compares equal to "" here, so an unset label also selects identity axes. This
        ' branch leaves axis_calculated False, so the next query runs it again.
        If (primAxis = "") Or (secAxis = "") Then
            X.X = 1
            X.Y = 0
            X.Z = 0
            Y.X = 0
            Y.Y = 1
            Y.Z = 0
            Z.X = 0
            Z.Y = 0
            Z.Z = 1
        Else
            ' An all-zero direction is replaced by (1, 0, 0) so that the cross products below have
            ' a non-zero input.
            primSatVect = getVectTo(time, primaryDir)
            If (primSatVect.X = 0) And (primSatVect.Y = 0) And (primSatVect.Z = 0) Then
                primSatVect.X = 1
            End If
            secSatVect = getVectTo(time, secondaryDir)
            If (secSatVect.X = 0) And (secSatVect.Y = 0) And (secSatVect.Z = 0) Then
                secSatVect.X = 1
            End If
            ' other_vector is perpendicular to both directions. Crossing again makes secSatVect
            ' perpendicular to the primary while keeping it in their shared plane, so the primary
            ' direction is met exactly and the secondary one only as closely as the constraint
            ' allows.
            other_vector = vctCross(primSatVect, secSatVect)
            secSatVect = vctCross(other_vector, primSatVect)

            If primAxis = "x" Then _
                X = primSatVect
            If primAxis = "y" Then _
                Y = primSatVect
            If primAxis = "z" Then _
                Z = primSatVect
            If primAxis = "-x" Then _
                X = vctInverse(primSatVect)
            If primAxis = "-y" Then _
                Y = vctInverse(primSatVect)
            If primAxis = "-z" Then _
                Z = vctInverse(primSatVect)
            If secAxis = "x" Then _
                X = secSatVect
            If secAxis = "y" Then _
                Y = secSatVect
            If secAxis = "z" Then _
                Z = secSatVect

            If secAxis = "-x" Then _
                X = vctInverse(secSatVect)
            If secAxis = "-y" Then _
                Y = vctInverse(secSatVect)
            If secAxis = "-z" Then _
                Z = vctInverse(secSatVect)

            ' The axis named by neither label gets other_vector. If both labels name the same
            ' axis, the secondary assignment wins and the other two axes both get other_vector.
            If ((primAxis <> "x") And (primAxis <> "-x") And (secAxis <> "x") And (secAxis <> "-x")) Then _
                X = other_vector
            If ((primAxis <> "y") And (primAxis <> "-y") And (secAxis <> "y") And (secAxis <> "-y")) Then _
                Y = other_vector
            If ((primAxis <> "z") And (primAxis <> "-z") And (secAxis <> "z") And (secAxis <> "-z")) Then _
                Z = other_vector

            ' Checks handedness by comparing Z with X × Y and negating other_vector if Z lies
            ' closer to −(X × Y). Example: primary "x" toward (1,0,0) and secondary "z" toward
            ' (0,1,0) give X=(1,0,0), Z=(0,1,0) and Y=(0,0,1). Then X × Y=(0,−1,0), |Z+X×Y|=0 <
            ' |Z−X×Y|=2, so Y flips to (0,0,−1) and X × Y becomes Z.
            res2 = vctCross(X, Y)

            unNormedValue1 = vctAdd(Z, res2)

            value = vctNorme(unNormedValue1)

            res1 = vctInverse(res2)
            unNormedValue2 = vctAdd(Z, res1)
            If value < vctNorme(unNormedValue2) Then
                other_vector = vctInverse(other_vector)
                If ((primAxis <> "x") And (primAxis <> "-x") And (secAxis <> "x") And (secAxis <> "-x")) _
                    Then X = other_vector
                If ((primAxis <> "y") And (primAxis <> "-y") And (secAxis <> "y") And (secAxis <> "-y")) _
                    Then Y = other_vector
                If ((primAxis <> "z") And (primAxis <> "-z") And (secAxis <> "z") And (secAxis <> "-z")) _
                    Then Z = other_vector
            End If

            ' Normalising comes last, so the earlier steps work on unscaled cross products.
            X = vctToNorm(X)
            Y = vctToNorm(Y)
            Z = vctToNorm(Z)


            axis_calculated = True

        End If
    End Sub

    Public Property SatName() As String
        Get
            SatName = name
        End Get
        Set(ByVal value As String)
            name = value
            clearResults()
        End Set
    End Property

    Public Property satColor() As Integer
        Get
            satColor = color
        End Get
        Set(ByVal value As Integer)
            color = value
            clearResults()
        End Set
    End Property

    Public Property satBodyHeight() As Single
        Get
            satBodyHeight = BodyHeight
        End Get
        Set(ByVal value As Single)
            BodyHeight = value
            clearResults()
        End Set
    End Property

    Public Property satBodyWidth() As Single
        Get
            satBodyWidth = BodyWidth
        End Get
        Set(ByVal value As Single)
            BodyWidth = value
            clearResults()
        End Set
    End Property

    Public Property satFTrackSize() As Short
        Get
            satFTrackSize = fTrackSize
        End Get
        Set(ByVal value As Short)
            fTrackSize = value
            clearResults()
        End Set
    End Property

    Public Property satBTrackSize() As Short
        Get
            satBTrackSize = bTrackSize
        End Get
        Set(ByVal value As Short)
            bTrackSize = value
            clearResults()
        End Set
    End Property

    ''' <summary>
    ''' The value is stored as a Boolean. CShort(True) gives −1 and any non-zero Short sets True, so
    ''' writing 1 reads back as −1.
    ''' </summary>
    Public Property satFootprint() As Short
        Get
            satFootprint = CShort(footprint)
        End Get
        Set(ByVal value As Short)
            footprint = CBool(value)
            clearResults()
        End Set
    End Property

    Public Property primaryDir() As String
        Get
            primaryDir = primDir
        End Get
        Set(ByVal value As String)
            primDir = value
            clearResults()
        End Set
    End Property

    Public Property secondaryDir() As String
        Get
            secondaryDir = secDir
        End Get
        Set(ByVal value As String)
            secDir = value
            clearResults()
        End Set
    End Property

    Public Property primaryAxis() As String
        Get
            primaryAxis = primAxis
        End Get
        Set(ByVal value As String)
            primAxis = value
            clearResults()
        End Set
    End Property

    Public Property secondaryAxis() As String
        Get
            secondaryAxis = secAxis
        End Get
        Set(ByVal value As String)
            secAxis = value
            clearResults()
        End Set
    End Property

    Public Property primarySat() As CSatellite
        Get
            primarySat = primConToSat
        End Get
        Set(ByVal value As CSatellite)
            primConToSat = value
            clearResults()
        End Set
    End Property

    Public Property secondarySat() As CSatellite
        Get
            secondarySat = secConToSat
        End Get
        Set(ByVal value As CSatellite)
            secConToSat = value
            clearResults()
        End Set
    End Property
    ''' <summary>
    ''' Example: SatPos (1, 2, 3) is returned as (2, 3, 1).
    ''' </summary>
    Friend Function getOGLPos(ByRef time As Double) As vector
        Dim OGLsatPos As vector

        Call checkForChanges(time)

        If Not position_calculated Then position_calculation(time)

        OGLsatPos.X = SatPos.Y
        OGLsatPos.Y = SatPos.Z
        OGLsatPos.Z = SatPos.X

        getOGLPos = OGLsatPos


    End Function

    ''' <summary>
    ''' The other position comes from the object referenced by Satellite. Both operands are already
    ''' in OGL order, so the subtraction needs no reordering.
    ''' </summary>
    Friend Function getOGLVectToSat(ByRef time As Double, ByRef satid As Short) As vector
        Dim thatSatPos As vector
        Dim ThisSatPos As vector
        Dim VectToSat As vector

        thatSatPos = Satellite.getOGLPos(time)

        ThisSatPos = getOGLPos(time)


        VectToSat.X = thatSatPos.X - ThisSatPos.X
        VectToSat.Y = thatSatPos.Y - ThisSatPos.Y
        VectToSat.Z = thatSatPos.Z - ThisSatPos.Z

        getOGLVectToSat = VectToSat
    End Function
    ''' <summary>
    ''' Pos arrives in inertial order and is reordered here the same way getOGLPos reorders SatPos,
    ''' so both operands share OGL order.
    ''' </summary>
    Friend Function getOGLVectToPos(ByRef time As Double, ByRef Pos As vector) As vector
        Dim ThisSatPos As vector
        Dim VectToPos As vector

        ThisSatPos = getOGLPos(time)

        VectToPos.X = Pos.Y - ThisSatPos.X
        VectToPos.Y = Pos.Z - ThisSatPos.Y
        VectToPos.Z = Pos.X - ThisSatPos.Z

        getOGLVectToPos = VectToPos
    End Function

    ''' <summary>
    ''' Each component is the dot product of the vector with one body axis, which gives its
    ''' body-frame coordinates; with identity axes the vector comes back unchanged. All nine axis
    ''' queries use one time, so once axis_calculated is set they reuse the cached axes.
    ''' </summary>
    Friend Function getSatCOSCoords(ByRef time As Double, ByRef vector As vector) As vector
        getSatCOSCoords.X = getX(time).X * vector.X + getX(time).Y * vector.Y + getX(time).Z * vector.Z
        getSatCOSCoords.Y = getY(time).X * vector.X + getY(time).Y * vector.Y + getY(time).Z * vector.Z
        getSatCOSCoords.Z = getZ(time).X * vector.X + getZ(time).Y * vector.Y + getZ(time).Z * vector.Z

    End Function

End Class
