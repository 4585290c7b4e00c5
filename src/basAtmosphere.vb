' Estimates an exospheric temperature and then the atmospheric density at a given altitude.
' temp_exo builds the temperature from three inputs: a solar flux (from a formula or a monthly
' table file), the Sun direction taken from the shared SunPos vector, and the site's longitude and
' latitude. densite interpolates a tabulated density at that temperature. Both read text files
' stored beside the application through file number 1, and each closes it before returning.
Imports System.Math
Module basAtmosphere

    ' ------------------------------------------------------------------------
    ' temp_exo
    '
    ' Exospheric temperature (K) from the solar flux and the Sun position
    ' ------------------------------------------------------------------------
    Public Function temp_exo(ByVal dj As Double, ByVal lng As Double, ByVal lat As Double, ByVal alt As Double) As Double
        Dim dateCal As basDeclaration.udtDate
        Dim kp As Double
        Dim eta, flux, sunDec, sunRa, theta As Double
        Dim line As String = ""

        Call convert_Julian_Gregorian(dj, dateCal)

        Dim tau, tNight, tLocal As Double
        Dim s As Integer
        Dim sinDec As Double

        ' Solar flux
        If dateCal.year < 1991 Or dateCal.year > 2007 Then
            ' Outside the tabulated years the flux is a sinusoid around 135 with amplitude 65, a
            ' period of 36525 days and a phase set by dj minus 17712.
            flux = 135 + 65 * Sin((dj - 17712) / 36525 * 2 * PI)
        Else
            FileOpen(1, My.Application.Info.DirectoryPath & "\flux_solaire.txt", OpenMode.Input)
            ' One line is read per month from January 1991 on, so line ends holding the requested
            ' month: March 1992 reads (1992-1991)*12+3 = 15 lines. If the file ends first, the
            ' last line read is used.
            For s = 1 To (dateCal.year - 1991) * 12 + dateCal.month
                If EOF(1) Then Exit For
                line = LineInput(1)
            Next
            ' The flux is parsed from the 13 characters starting at column 9.
            flux = CDbl(Mid(line, 9, 13))
            FileClose()
        End If

        ' Sun declination and right ascension
        sinDec = SunPos.Z / Sqrt(SunPos.X * SunPos.X + SunPos.Y * SunPos.Y + SunPos.Z * SunPos.Z)
        ' Declination is the angle of SunPos above the X-Y plane. Right ascension comes from the Y
        ' and X components normalized by their planar length.
        sunDec = ArcSin(sinDec)
        sunRa = Actan(SunPos.Y / Sqrt(SunPos.X * SunPos.X + SunPos.Y * SunPos.Y), SunPos.X / Sqrt(SunPos.X * SunPos.X + SunPos.Y * SunPos.Y))

        ' Converted to radians here because the angles below combine them with the Sun angles.
        lat = lat * rad
        lng = lng * rad

        ' Half the difference and half the sum of latitude and declination.
        eta = 0.5 * Abs(lat - sunDec)
        theta = 0.5 * Abs(lat + sunDec)
        ' tau is the angle from the Sun's meridian, lng minus sunRa, shifted by a fixed offset
        ' plus a small sinusoidal term.
        tau = lng - sunRa + -0.6457718232379019 + 0.10471975511965978 * Sin(lng - sunRa + 0.7504915783575618)

        ' Night and local temperature
        tNight = 379 + 3.24 * flux
        ' tNight grows linearly with flux: flux 150 gives 379 + 3.24*150 = 865. tLocal scales it
        ' by latitude and Sun-angle factors, with the largest rise where cos(tau/2) is 1.
        tLocal = tNight * (1 + 0.3 * Sin(theta) ^ 2.2) * (1 + 0.3 * (Cos(eta) ^ 2.2 - Sin(theta) ^ 2.2) / (1 + 0.3 * Sin(theta) ^ 2.2) * Cos(tau / 2) ^ 3)

        ' Altitudes below 200 use the smaller kp coefficients; 200 and above use the larger ones.
        If alt < 200 Then
            Return tLocal + 14 * kp + 0.02 * Exp(kp)
        Else
            Return tLocal + 28 * kp + 0.03 * Exp(kp)
        End If

    End Function

    ' ------------------------------------------------------------------------
    ' densite
    '
    ' Atmospheric density from the exospheric temperature and the altitude
    ' ------------------------------------------------------------------------
    Public Function densite(ByVal Tx As Double, ByVal ha As Double) As Double
        Dim h2, rho500b, rho1000b, rho2000b As Double

        ' Each row holds the altitude in columns 1-4 and the densities for 500, 1000 and 2000 in
        ' columns 6-13, 15-22 and 24-31. The first row seeds the lower bracket.
        FileOpen(1, My.Application.Info.DirectoryPath & "\densite.txt", OpenMode.Input)

        Dim rho, h1, rhoLow, rhoHigh, rho500a, rho1000a, rho2000a As Double
        Dim line As String = LineInput(1)

        h1 = CDbl(Left(line, 4))
        rho500a = CDbl(Mid(line, 6, 8))
        rho1000a = CDbl(Mid(line, 15, 8))
        rho2000a = CDbl(Mid(line, 24, 8))

        rho = 0

        Select Case ha
            ' Below 100 a fixed density is returned, and at 2500 or above zero is returned,
            ' without scanning the table.
            Case Is < 100
                rho = 0.00000343
            Case Is >= 2500
                rho = 0
            Case Else
                If Tx <= 1000 Then
                    Do While Not EOF(1)
                        line = LineInput(1)
                        h2 = CDbl(Left(line, 4))
                        rho500b = CDbl(Mid(line, 6, 8))
                        rho1000b = CDbl(Mid(line, 15, 8))
                        ' Stops when ha lies between consecutive rows h1 and h2; otherwise the
                        ' current row becomes the lower bracket.
                        If ha >= h1 And ha <= h2 Then Exit Do
                        h1 = h2
                        rho500a = rho500b
                        rho1000a = rho1000b
                    Loop
                    rhoLow = (rho500b - rho500a) / (h2 - h1) * (ha - h1) + rho500a
                    rhoHigh = (rho1000b - rho1000a) / (h2 - h1) * (ha - h1) + rho1000a
                    ' Linear in altitude for each column, then linear in Tx between the 500 and
                    ' 1000 columns: Tx = 750 gives the midpoint of rhoLow and rhoHigh.
                    rho = (rhoHigh - rhoLow) * (Tx - 500) / 500 + rhoLow
                Else
                    Do While Not EOF(1)
                        line = LineInput(1)
                        h2 = CDbl(Left(line, 4))
                        rho1000b = CDbl(Mid(line, 15, 8))
                        rho2000b = CDbl(Mid(line, 24, 8))
                        If ha >= h1 And ha <= h2 Then Exit Do
                        h1 = h2
                        rho1000a = rho1000b
                        rho2000a = rho2000b
                    Loop
                    rhoLow = (rho1000b - rho1000a) / (h2 - h1) * (ha - h1) + rho1000a
                    rhoHigh = (rho2000b - rho2000a) / (h2 - h1) * (ha - h1) + rho2000a
                    ' Same scheme between the 1000 and 2000 columns; Tx = 1500 lands halfway.
                    rho = (rhoHigh - rhoLow) * (Tx - 1000) / 1000 + rhoLow
                End If
        End Select

        ' FileClose with no argument closes every open file.
        FileClose()

        Return rho

    End Function

End Module
