''' <summary>
''' Orbit mechanics: dates, Sun and Moon, Earth frames, Keplerian elements with the J2 drift and
''' NORAD two-line elements. Times are Julian dates in days (UT), distances km, velocities km/s and
''' the angles of orbit and Lon_Lat degrees. "gamma" is the inertial equatorial frame (x toward the
''' vernal equinox), "greenwich" the Earth-fixed one.
''' </summary>
Module basOrbitography

    'WGS84 ellipsoid: equatorial radius (km) and flattening
    Public Const WGS84_a As Double = 6378.137
    Const WGS84_f As Double = 1 / 298.257223563

    'Second zonal harmonic of the Earth's field
    Const J2 As Double = 0.00108263

    ''' <summary>
    ''' Calendar date (proleptic Gregorian) of a Julian date, rounded to the whole second with carry.
    ''' </summary>
    Sub convert_Julian_Gregorian(ByVal jd As Double, ByRef d As udtDate)
        Dim z, s, a, b, c, m, e As Long

        z = Math.Floor(jd + 0.5)
        s = Math.Round((jd + 0.5 - z) * secday)
        If s >= secday Then z = z + 1 : s = s - secday
        ' Richards' inverse of the day number
        a = z + 32044
        b = (4 * a + 3) \ 146097
        c = a - 146097 * b \ 4
        m = (4 * c + 3) \ 1461
        e = c - 1461 * m \ 4
        d.month = (5 * e + 2) \ 153
        d.day = e - (153 * d.month + 2) \ 5 + 1
        d.year = 100 * b + m - 4800 + d.month \ 10
        d.month = d.month + 3 - 12 * (d.month \ 10)
        d.hour = s \ 3600
        d.minute = (s \ 60) Mod 60
        d.second = s Mod 60
    End Sub

    ''' <summary>
    ''' Julian date of a calendar date. Month 0 or day 0 roll back like DateSerial: 2015, month 0,
    ''' day 0 is 30 November 2014.
    ''' </summary>
    Function convert_Gregorian_Julian(ByVal d As udtDate) As Double
        Dim a, y, m As Long

        a = (14 - d.month) \ 12
        y = d.year + 4800 - a
        m = d.month + 12 * a - 3
        Return d.day + (153 * m + 2) \ 5 + 365 * y + y \ 4 - y \ 100 + y \ 400 - 32045 - 0.5 _
               + (d.hour * 3600.0 + d.minute * 60.0 + d.second) / secday
    End Function

    Sub update_CurrentDate(ByVal jd As Double)
        Dim d As udtDate

        convert_Julian_Gregorian(jd, d)
        frmMain.lblDate.Text = Format(d.day, "00") & "/" & Format(d.month, "00") & "/" & Format(d.year, "0000") & " " _
                             & Format(d.hour, "00") & ":" & Format(d.minute, "00") & ":" & Format(d.second, "00")
    End Sub

    Sub update_StartDate()
        Dim d As udtDate

        convert_Julian_Gregorian(dblSimulationStart, d)
        frmMain.txt_date_debut.Value = New Date(d.year, d.month, d.day, d.hour, d.minute, d.second)
    End Sub

    ''' <summary>
    ''' Geocentric Sun in km, gamma frame (low-precision solar formula, about 0.01 deg).
    ''' </summary>
    Sub update_Sun(ByVal jd As Double, ByRef sun As vector)
        Dim n, g, lambda, r, eps As Double

        n = jd - 2451545.0
        g = (357.528 + 0.9856003 * n) * rad
        lambda = (280.46 + 0.9856474 * n + 1.915 * Math.Sin(g) + 0.02 * Math.Sin(2 * g)) * rad
        r = (1.00014 - 0.01671 * Math.Cos(g) - 0.00014 * Math.Cos(2 * g)) * 149597870.7
        eps = (23.439 - 0.0000004 * n) * rad
        sun = vct(r * Math.Cos(lambda), r * Math.Cos(eps) * Math.Sin(lambda), r * Math.Sin(eps) * Math.Sin(lambda))
    End Sub

    ''' <summary>
    ''' Geocentric Moon in km, gamma frame (main terms of the low-precision lunar series, about 0.3 deg).
    ''' </summary>
    Sub update_Moon(ByVal jd As Double, ByRef moon As vector)
        Dim t, lambda, beta, r, eps As Double

        t = (jd - 2451545.0) / 36525
        lambda = (218.32 + 481267.881 * t + 6.29 * Math.Sin((135.0 + 477198.87 * t) * rad) _
                 - 1.27 * Math.Sin((259.3 - 413335.36 * t) * rad) + 0.66 * Math.Sin((235.7 + 890534.22 * t) * rad)) * rad
        beta = 5.13 * Math.Sin((93.3 + 483202.02 * t) * rad) * rad
        r = RE / Math.Sin((0.9508 + 0.0518 * Math.Cos((135.0 + 477198.87 * t) * rad)) * rad)
        eps = 23.439 * rad
        moon = vct(r * Math.Cos(beta) * Math.Cos(lambda), _
                   r * (Math.Cos(eps) * Math.Cos(beta) * Math.Sin(lambda) - Math.Sin(eps) * Math.Sin(beta)), _
                   r * (Math.Sin(eps) * Math.Cos(beta) * Math.Sin(lambda) + Math.Cos(eps) * Math.Sin(beta)))
    End Sub

    ''' <summary>
    ''' True when the satellite is in the cylinder of radius RE behind the Earth from the Sun.
    ''' </summary>
    Function Eclipse(ByVal sat As vector, ByVal sun As vector) As Boolean
        Dim s As Double = vctDot(sat, vctToNorm(sun))

        Return s < 0 And vctNorme(sat) ^ 2 - s * s < RE * RE
    End Function

    ''' <summary>
    ''' Elements from a two-line set, with or without its name line. Text that is not one leaves orb
    ''' unchanged.
    ''' </summary>
    Sub norad_to_Orbit(ByVal tle As String, ByRef orb As orbit)
        Dim l() As String = tle.Split(New String() {vbCrLf, vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries)
        Dim k As Integer = l.Length - 2
        Dim o As orbit = orb
        Dim d As udtDate
        Dim num = Function(s As String) Double.Parse(s, Globalization.CultureInfo.InvariantCulture)
        ' Fields with an implied leading decimal point and an exponent: " 10000-3" is 1.0E-4
        Dim expo = Function(s As String) num(s.Substring(0, 1).Trim() & "." & s.Substring(1, 5) & "E" & s.Substring(6, 2))

        Try
            If k > 0 Then o.Name = Trim(l(k - 1))
            ' Line 1: a two-digit year (over 50 is 19xx), then the day of the year, 1.0 being 1 January 00:00
            d.year = num(l(k).Substring(18, 2))
            d.year = d.year + If(d.year > 50, 1900, 2000)
            d.month = 1
            d.day = 1
            o.epoch = convert_Gregorian_Julian(d) + num(l(k).Substring(20, 12)) - 1
            o.dec1 = num(l(k).Substring(33, 10))
            o.dec2 = expo(l(k).Substring(44, 8))
            o.bstar = expo(l(k).Substring(53, 8))
            ' Line 2: angles in degrees, eccentricity after an implied "0.", mean motion in rev/day
            o.Inclination = num(l(k + 1).Substring(8, 8))
            o.RAAN = num(l(k + 1).Substring(17, 8))
            o.Eccentricity = num("0." & l(k + 1).Substring(26, 7))
            o.Argument_Perigee = num(l(k + 1).Substring(34, 8))
            o.Mean_Anomaly = num(l(k + 1).Substring(43, 8))
            o.SemiMajor_Axis = (myEarth * (secday / num(l(k + 1).Substring(52, 11)) / (2 * pi)) ^ 2) ^ (1 / 3)
            orb = o
        Catch ex As Exception
        End Try
    End Sub

    'Period in minutes
    Function get_period(ByVal orb As orbit) As Double
        Return 2 * pi * Math.Sqrt(orb.SemiMajor_Axis ^ 3 / myEarth) / 60
    End Function

    Function get_apogeeRadius(ByVal orb As orbit) As Double
        Return orb.SemiMajor_Axis * (1 + orb.Eccentricity)
    End Function

    Function get_perigeeRadius(ByVal orb As orbit) As Double
        Return orb.SemiMajor_Axis * (1 - orb.Eccentricity)
    End Function

    Function get_apogeeAlt(ByVal orb As orbit) As Double
        Return get_apogeeRadius(orb) - RE
    End Function

    Function get_perigeeAlt(ByVal orb As orbit) As Double
        Return get_perigeeRadius(orb) - RE
    End Function

    ''' <summary>
    ''' Greenwich mean sidereal time in radians, 0 to 2 pi.
    ''' </summary>
    Function temps_sideral(ByVal jd As Double) As Double
        Return Mod2pi((280.46061837 + 360.98564736629 * (jd - 2451545.0)) * rad)
    End Function

    'Radians in and out; E stays in the same half-turn as nu
    Function trueAnom_to_eccentricAnom(ByVal nu As Double, ByVal e As Double) As Double
        Return Math.Atan2(Math.Sqrt(1 - e * e) * Math.Sin(nu), e + Math.Cos(nu))
    End Function

    'Degrees, from the eccentric anomaly
    Function get_trueAnom(ByVal orb As orbit) As Double
        Dim E As Double = get_eccentricAnom(orb) * rad

        Return Math.Atan2(Math.Sqrt(1 - orb.Eccentricity ^ 2) * Math.Sin(E), Math.Cos(E) - orb.Eccentricity) * deg
    End Function

    ''' <summary>
    ''' Degrees: Kepler's equation M = E - e sin E solved by Newton's method from the mean anomaly.
    ''' </summary>
    Function get_eccentricAnom(ByVal orb As orbit) As Double
        Dim M As Double = orb.Mean_Anomaly * rad
        Dim E As Double = M
        Dim i As Integer

        For i = 1 To 30
            E = E - (E - orb.Eccentricity * Math.Sin(E) - M) / (1 - orb.Eccentricity * Math.Cos(E))
        Next
        Return E * deg
    End Function

    'Earth-fixed vector to inertial: rotation by the sidereal time about z
    Sub coord_greenwich_gamma(ByVal jd As Double, ByVal xg As Double, ByVal yg As Double, ByVal zg As Double, ByRef xi As Double, ByRef yi As Double, ByRef zi As Double)
        Dim theta As Double = temps_sideral(jd)

        xi = Math.Cos(theta) * xg - Math.Sin(theta) * yg
        yi = Math.Sin(theta) * xg + Math.Cos(theta) * yg
        zi = zg
    End Sub

    ''' <summary>
    ''' Inertial position (km) to WGS84 longitude and latitude (deg) and altitude (km), by Bowring's
    ''' formula.
    ''' </summary>
    Sub coord_gamma_geodetic(ByVal jd As Double, ByVal pos As vector, ByRef geo As Lon_Lat)
        Dim theta As Double = temps_sideral(jd)
        Dim b As Double = WGS84_a * (1 - WGS84_f)
        Dim e2 As Double = WGS84_f * (2 - WGS84_f)
        Dim p, u, lat As Double

        geo.lon = Modulo((Math.Atan2(pos.Y, pos.X) - theta) * deg + 180, 360) - 180
        p = Math.Sqrt(pos.X ^ 2 + pos.Y ^ 2)
        u = Math.Atan2(pos.Z * WGS84_a, p * b)
        lat = Math.Atan2(pos.Z + e2 / (1 - e2) * b * Math.Sin(u) ^ 3, p - e2 * WGS84_a * Math.Cos(u) ^ 3)
        geo.lat = lat * deg
        geo.alt = p * Math.Cos(lat) + pos.Z * Math.Sin(lat) - WGS84_a * Math.Sqrt(1 - e2 * Math.Sin(lat) ^ 2)
    End Sub

    ''' <summary>
    ''' Position (km) and velocity (km/s) in the gamma frame from the elements.
    ''' </summary>
    Sub Kepler_to_PosVel(ByVal orb As orbit, ByRef pos As vector, ByRef vel As vector)
        Dim E, r, q, sq As Double
        Dim P, Q1 As vector
        Dim O As Double = orb.RAAN * rad, w As Double = orb.Argument_Perigee * rad, i As Double = orb.Inclination * rad

        E = get_eccentricAnom(orb) * rad
        r = orb.SemiMajor_Axis * (1 - orb.Eccentricity * Math.Cos(E))
        q = Math.Sqrt(myEarth * orb.SemiMajor_Axis) / r
        sq = Math.Sqrt(1 - orb.Eccentricity ^ 2)
        ' Perifocal axes: P toward the perigee, Q ahead of it in the orbit plane
        P = vct(Math.Cos(O) * Math.Cos(w) - Math.Sin(O) * Math.Sin(w) * Math.Cos(i), Math.Sin(O) * Math.Cos(w) + Math.Cos(O) * Math.Sin(w) * Math.Cos(i), Math.Sin(w) * Math.Sin(i))
        Q1 = vct(-Math.Cos(O) * Math.Sin(w) - Math.Sin(O) * Math.Cos(w) * Math.Cos(i), -Math.Sin(O) * Math.Sin(w) + Math.Cos(O) * Math.Cos(w) * Math.Cos(i), Math.Cos(w) * Math.Sin(i))
        pos = vctAdd(vctMultScalar(P, orb.SemiMajor_Axis * (Math.Cos(E) - orb.Eccentricity)), vctMultScalar(Q1, orb.SemiMajor_Axis * sq * Math.Sin(E)))
        vel = vctAdd(vctMultScalar(P, -q * Math.Sin(E)), vctMultScalar(Q1, q * sq * Math.Cos(E)))
    End Sub

    ''' <summary>
    ''' orb becomes SatOrbit0 moved from its epoch to jd: mean motion, and the J2 secular drift of the
    ''' node and the perigee. The name of orb is kept when SatOrbit0 has none.
    ''' </summary>
    Sub update_Orbit(ByVal jd As Double, ByRef orb As orbit)
        Dim name As String = orb.Name
        Dim n, k, dt As Double

        orb = SatOrbit0
        If orb.Name = "" Then orb.Name = name
        dt = (jd - SatOrbit0.epoch) * secday
        n = Math.Sqrt(myEarth / SatOrbit0.SemiMajor_Axis ^ 3)
        k = 1.5 * n * J2 * (RE / (SatOrbit0.SemiMajor_Axis * (1 - SatOrbit0.Eccentricity ^ 2))) ^ 2 * dt * deg
        orb.Mean_Anomaly = Modulo(SatOrbit0.Mean_Anomaly + n * dt * deg, 360)
        orb.RAAN = Modulo(SatOrbit0.RAAN - k * Math.Cos(SatOrbit0.Inclination * rad), 360)
        orb.Argument_Perigee = Modulo(SatOrbit0.Argument_Perigee + k * (2 - 2.5 * Math.Sin(SatOrbit0.Inclination * rad) ^ 2), 360)
        orb.epoch = jd
    End Sub

End Module
