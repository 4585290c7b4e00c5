Module basOrbitography
    ' TODO Orbit: the missing orbit mechanics module and the orbit window's jobs
    Public Const WGS84_a As Double = 6378.137
    Sub convert_Julian_Gregorian(ByVal jd As Double, ByRef d As udtDate)
        Dim dt As Date = New Date(2000, 1, 1, 12, 0, 0).AddSeconds(Math.Round((jd - 2451545.0#) * 86400.0#))
        d.year = dt.Year : d.month = dt.Month : d.day = dt.Day
        d.hour = dt.Hour : d.minute = dt.Minute : d.second = dt.Second
    End Sub
    Function convert_Gregorian_Julian(ByVal d As udtDate) As Double
        Return 2451545.0# + (DateSerial(d.year, d.month, d.day).AddHours(d.hour).AddMinutes(d.minute).AddSeconds(d.second) - New Date(2000, 1, 1, 12, 0, 0)).TotalDays
    End Function
    Sub update_CurrentDate(ByVal jd As Double)
    End Sub
    Sub update_StartDate()
    End Sub
    Sub update_Sun(ByVal jd As Double, ByRef sun As vector)
    End Sub
    Sub update_Moon(ByVal jd As Double, ByRef moon As vector)
    End Sub
    Function Eclipse(ByVal sat As vector, ByVal sun As vector) As Boolean
    End Function
    Sub norad_to_Orbit(ByVal tle As String, ByRef orb As orbit)
    End Sub
    Function get_period(ByVal orb As orbit) As Double
    End Function
    Function get_apogeeRadius(ByVal orb As orbit) As Double
    End Function
    Function get_perigeeRadius(ByVal orb As orbit) As Double
    End Function
    Function get_apogeeAlt(ByVal orb As orbit) As Double
    End Function
    Function get_perigeeAlt(ByVal orb As orbit) As Double
    End Function
    Function temps_sideral(ByVal jd As Double) As Double
    End Function
    Function trueAnom_to_eccentricAnom(ByVal nu As Double, ByVal e As Double) As Double
    End Function
    Function get_trueAnom(ByVal orb As orbit) As Double
    End Function
    Function get_eccentricAnom(ByVal orb As orbit) As Double
    End Function
    Sub coord_greenwich_gamma(ByVal jd As Double, ByVal xg As Double, ByVal yg As Double, ByVal zg As Double, ByRef xi As Double, ByRef yi As Double, ByRef zi As Double)
    End Sub
    Sub coord_gamma_geodetic(ByVal jd As Double, ByVal pos As vector, ByRef geo As Lon_Lat)
    End Sub
    Sub Kepler_to_PosVel(ByVal orb As orbit, ByRef pos As vector, ByRef vel As vector)
    End Sub
    Sub update_Orbit(ByVal jd As Double, ByRef orb As orbit)
    End Sub
End Module
