''' <summary>
''' Shared declarations for the simulator: value types for orbits, dates, vectors and geographic
''' positions, numeric constants, and the global state the other modules read and write. That state
''' includes the Satellite object, position and velocity vectors, view and track variables, and
''' parameter ranges. A few functions give Win32-style names to .NET calls for tick counts and
''' locale data. Object fields declared without New stay Nothing until assigned elsewhere.
''' </summary>
Module basDeclaration


#Region "Structure"

    Structure orbit
        Dim Name As String
        Dim SemiMajor_Axis As Double
        Dim Eccentricity As Double
        Dim Inclination As Double
        Dim Argument_Perigee As Double
        Dim RAAN As Double
        Dim Mean_Anomaly As Double
        Dim epoch, dec1, dec2, bstar As Double
    End Structure

    ''' <summary>
    ''' couple_magnetique fills this to get a reference value from convert_Gregorian_Julian; Short
    ''' fields hold values up to 32767.
    ''' </summary>
    Structure udtDate
        Dim year As Short
        Dim month As Short
        Dim day As Short
        Dim dayofweek As Short
        Dim hour As Short
        Dim minute As Short
        Dim second As Short
    End Structure

    ''' <summary>
    ''' As a Structure this is a value type: assigning one vector to another copies X, Y and Z, and
    ''' changing the copy leaves the source as it was.
    ''' </summary>
    Structure vector
        Dim X As Double
        Dim Y As Double
        Dim Z As Double
    End Structure

    Structure Coords
        Dim X, Y, Z As vector
    End Structure

    ''' <summary>
    ''' lon and lat are in degrees, since the torque code converts them to radians, and alt is
    ''' compared with 100 to 600 in couple_aero.
    ''' </summary>
    Structure Lon_Lat
        Dim lon As Double
        Dim lat As Double
        Dim alt As Double
    End Structure

    Structure sngPos
        Dim X As Single
        Dim Y As Single
    End Structure

#End Region


#Region "Constantes"

    'Represents PI
    Public Const pi As Double = 3.141592653589793

    'Convert Degres in Radians
    Public Const rad As Double = 0.017453292519943295

    'Convert Radians in Degres
    Public Const deg As Double = 57.29577951308232

    'Equatorial Radius of the Earth
    Public Const RE As Double = 6378.137

    'Geocentric constant of the Earth (RE^3 / T^2)
    Public Const myEarth As Double = 398600.8

    'Minute day number
    Public Const minday As Integer = 1440

    'Seconds day number
    Public Const secday As Integer = 86400

    'Events allowed
    Public allow_event As Boolean = True

    'Step for satellite simulation, curently 5 seconds
    Public dblTimeStep As Double = 5.787037037037037E-05


    Public blnIsNewPrj As Boolean = False

    Public Openfile As String
    Public OpenfileShort As String

    Public blnSunTrace As Boolean

#End Region


#Region "OpenGL"

    Const PFD_TYPE_RGBA As Short = 0
    Const PFD_MAIN_PLANE As Short = 0
    Const PFD_DOUBLEBUFFER As Short = 1
    Const PFD_DRAW_TO_WINDOW As Integer = 4
    Const PFD_SUPPORT_OPENGL As Integer = 32

    ''' <summary>
    ''' Environment.TickCount is milliseconds since system start as a signed 32-bit value, so it
    ''' turns negative after about 24.9 days of uptime.
    ''' </summary>
    Public Function GetTickCount() As Integer
        Return Environment.TickCount
    End Function

    Public decimalSeparator As String
    Public Const LOCALE_SDECIMAL As Integer = 14

    Public Function GetSystemDefaultLCID() As Integer
        Return Globalization.CultureInfo.CurrentCulture.LCID
    End Function

    ''' <summary>
    ''' Only Locale is used: lpLCData receives that culture's decimal separator followed by a null
    ''' character, and the return value is its length including the null. A "." separator therefore
    ''' returns 2, and an unknown Locale makes GetCultureInfo throw.
    ''' </summary>
    Public Function GetLocaleInfo(ByVal Locale As Integer, _
                                                  ByVal LCType As Integer, ByRef lpLCData As String, ByVal cchData As Integer) As Integer
        lpLCData = Globalization.CultureInfo.GetCultureInfo(Locale).NumberFormat.NumberDecimalSeparator & vbNullChar
        Return Len(lpLCData)
    End Function

#End Region

    ''' <summary>
    ''' Declared without New, so it is Nothing until assigned; the torque functions call its members
    ''' and need it set first.
    ''' </summary>
    Public Satellite As CSatellite
    Public SolarPanels As New Collection

    'OEIL Variables
    '***************
    Public OeilY, OeilX, OeilZ As Single 'Observer canvas Position
    Public distance_oeil As Double 'Viewer distance from object
    Public sngViewFormerY, sngViewFormerX, sngZoomFormerY As Single
    Public phi, psi As Double
    Public pObj As Integer

    'END OEIL

    'For a satellite editor
    '***************
    Public PanelsNumber As Short

    Public SatOrbit As orbit
    Public SatOrbit0 As orbit


    Public earthtexture, sat_jour, sat_nuit, tx_soleil, tx_soleil3D,
    tx_lune, tx_moon, tx_halo As Integer

    Public hGLRC, hGLRC_sat As Integer
    Public m_intptrHdc, m_intptrHdc_sat As IntPtr

    ''' <summary>
    ''' SatPos is read by each torque function and SatVel by couple_aero, and both must hold the
    ''' state for the simulated time. SunPos is passed to update_Sun by couple_solaire.
    ''' </summary>
    Public SunPos, MoonPos, SatPos, SatVel As vector
    Public SatGeoPos As Lon_Lat

    Public attsph As CAttitudeSphere

    ''' <summary>
    ''' Lower and upper limits for editable satellite parameters, kept as separate min and max
    ''' pairs.
    ''' </summary>
    Public dipsat_passive_min, dipsat_passive_max,
    dipsat_active_min, dipsat_active_max, JR_min, JR_max, om_min, om_max,
    DampersMass_min, DampersMass_max, DampersDist_min, DampersDist_max,
    c_min, c_max, kd_min, kd_max, jet_min, jet_max As Double

    Public Const glSphere As Short = 1
    Public Const glStation As Short = 2
    Public Const glTerre As Short = 3
    Public Const glInfo As Short = 4
    Public font1, font2 As Short

    Public SunPow, BodyMass_min, BodyMass_max, BodyHeigth_min,
    BodyHeigth_max, BodyWidth_min, BodyWidth_max, BodyInertia_min,
    BodyInertia_max, PanelMass_min, PanelMass_max, PanelLength_min,
    PanelLength_max, PanelWidth_min, PanelWidth_max, BoomMass_min,
    BoomMass_max, BoomDist_min, BoomDist_max As Double
    Public Const Coeff_min As Double = 0
    Public Const Coeff_max As Double = 1

    Public dblSimulationStart As Double
    Public dblSimulationTime As Double

    ''' <summary>
    ''' An upper bound of 4651 gives 4652 entries, each Nothing until filled.
    ''' </summary>
    Public stars(4651) As CStar

    Public projectName As String
    Public projectPath As String

    'Track tab of form1
    Public dblLastTrackStep As Double
    ''' <summary>
    ''' Both track tables have 1001 entries, indices 0 to 1000.
    ''' </summary>
    Public sngTrackTable(1000) As sngPos
    Public dblOrbitTable(1000) As vector
    ''' <summary>
    ''' With no element type given, this is an Object array of 201 entries.
    ''' </summary>
    Public dblLastOrbit(200)


    ''' <summary>
    ''' Read by couple_solaire, which returns zero torque while it is True.
    ''' </summary>
    Public blnEclipse As Boolean
    ''' <summary>
    ''' Each array has twelve entries, indices 0 to 11.
    ''' </summary>
    Public Albedo_month(11), IR_month(11) As Single

    Public filename As String
    Public displayOpened As Boolean

    Public EventsList As New Collection
    Public blnSimulationInitialized As Boolean

    Public EventsNumber As Short
    Public TickNow As Integer
    Public TickLast As Integer
    Public ticks As Integer

    Public simloop As Boolean
    Public dblSliderTime As Double
    Public selectedView As Byte
    Public Const VIEW_2D As Short = 0
    Public Const VIEW_3D As Short = 1
    Public Const VIEW_ATTITUDE As Short = 3

    Public orbit_checked(7) As Double

End Module
