' Computes the environmental disturbance torques on the satellite body at a given time: gravity
' gradient, aerodynamic pressure and friction, solar radiation pressure, and a magnetic torque
' from a field expansion up to degree 6. Each torque function reads the shared orbital state
' (SatPos, SatVel, SatGeoPos) and the Satellite object. Each converts the relevant direction into
' satellite axes through Satellite.getSatCOSCoords and returns a vector. calcul_couples calls the
' four functions, stores each result in a module field and sums them into Ctot. None of these
' functions updates the satellite position fields, so those must already hold the state for the
' requested time.
Imports Simusat.basAttGlobal
Imports Simusat.basDeclaration
Imports Simusat.basMath
Imports Simusat.basOrbitography
Imports Simusat.basAtmosphere

Module basCouples

    'Geomagnetic field and torque vectors
    Public Bgeo, Cmag, Cgg, Caer, Csol, Ctot As vector

    ''' <summary>
    ''' Evaluates the coefficients for time and rescales them. It then builds the Legendre terms of
    ''' the colatitude, sums the expansion into three local components and rotates them. It returns
    ''' dipole × field in satellite axes. dipole_sat is rebuilt on every call from its passive,
    ''' control and active parts.
    ''' </summary>
    Public Function couple_magnetique(ByVal time As Double) As vector
        'calcul du moment des forces magnétiques
        'section builder attitude

        Dim vectwk, Bsum As vector

        Dim Pnm(27), dPnm(27) As Double
        Dim n, m As Integer
        Dim colat, lon As Double
        Dim sinMLon, cosMLon As Double
        Dim K(27) As Double
        ' Ra is compared with the 6371 reference radius in the radial factors below, so a zero
        ' distance makes those factors non-finite rather than raising an exception.
        Dim Ra As Double
        Dim dat As udtDate
        Dim TT As Double
        Dim g(27), h(27) As Double
        Dim j, k1 As Integer
        Dim cosPrev, sinPrev As Double

        Ra = vctNorme(SatPos)
        dat.year = 2015
        dat.month = 0
        dat.day = 0
        dat.hour = 0
        dat.minute = 0
        dat.second = 0
        ' TT is the elapsed time in years of 365.25 days since the reference date, so time must be
        ' on the same scale as convert_Gregorian_Julian's result. Each coefficient below is a base
        ' value plus a yearly rate times TT; for example TT = 2 gives g(1) = -29442.0 + 20.6 =
        ' -29421.4.
        TT = (time - convert_Gregorian_Julian(dat)) / 365.25
        ' Degrees of the centred dipole g(0,0) and h(1,0) are zero.
        g(0) = 0.0
        ' g and h use one triangular index, n*(n+1)/2 + order, so degree 1 fills slots 1 to 2,
        ' degree 2 fills 3 to 5, and degree 6 ends at 27.
        g(1) = -29442.0 + 10.3 * TT
        g(2) = -1501.0 + 18.1 * TT
        g(3) = -2445.1 - (8.7 * TT)
        g(4) = 3012.9 - (3.3 * TT)
        g(5) = 1676.7 + (2.1 * TT)
        g(6) = 1350.7 + (3.4 * TT)
        g(7) = -2352.3 - (8.8 * TT)
        g(8) = 1225.6 - (0.7 * TT)
        g(9) = 582.0 - (10.1 * TT)
        g(10) = 907.6 - (0.7 * TT)
        g(11) = 813.7 + (0.2 * TT)
        g(12) = 120.4 - (9.1 * TT)
        g(13) = -334.9 + (4.1 * TT)
        g(14) = 70.4 - (4.3 * TT)
        g(15) = -232.6 - (0.2 * TT)
        g(16) = 360.1 + (0.5 * TT)
        g(17) = 192.4 - (1.3 * TT)
        g(18) = -140.9 - (0.1 * TT)
        g(19) = -157.5 + (1.4 * TT)
        g(20) = 4.1 + (3.9 * TT)
        g(21) = 70.0 - (0.3 * TT)
        g(22) = 67.7 - (0.1 * TT)
        g(23) = 72.7 - (0.7 * TT)
        g(24) = -129.9 + (2.1 * TT)
        g(25) = -28.9 - (1.2 * TT)
        g(26) = 13.2 + (0.3 * TT)
        g(27) = -70.9 + (1.6 * TT)

        ' Degrees of the centred dipole g(0,0) and h(1,0) are zero.
        h(0) = 0.0
        ' The order-0 h values (slots 1, 3, 6, 10, 15, 21) never reach the sum: there they are
        ' multiplied by sinMLon = 0 and, for Z, by k1 = 0.
        h(1) = 0.0
        h(2) = 4797.1 - (26.6 * TT)
        h(3) = 0.0
        h(4) = -2845.6 - (27.4 * TT)
        h(5) = -641.9 - (14.1 * TT)
        h(6) = 0.0
        h(7) = -115.3 + (8.2 * TT)
        h(8) = 244.9 - (0.4 * TT)
        h(9) = -538.4 + (1.8 * TT)
        h(10) = 0.0
        h(11) = 283.3 - (1.3 * TT)
        h(12) = -188.7 + (5.3 * TT)
        h(13) = 180.9 + (2.9 * TT)
        h(14) = -329.5 - (5.2 * TT)
        h(15) = 0.0
        h(16) = 47.3 + (0.6 * TT)
        h(17) = 197.0 + (1.7 * TT)
        h(18) = -119.3 - (1.2 * TT)
        h(19) = 16.0 + (3.4 * TT)
        h(20) = 100.2 + (0.0 * TT)
        h(21) = 0.0
        h(22) = -20.8 + (0.0 * TT)
        h(23) = 33.2 - (2.1 * TT)
        h(24) = 58.9 - (0.7 * TT)
        h(25) = -66.7 + (0.2 * TT)
        h(26) = 7.3 + (0.9 * TT)
        h(27) = 62.6 + (1.0 * TT)
        j = 0

        ' Each pass rescales degree m in place. The order-0 factor is the previous degree's
        ' order-0 factor times (2m-1)/m, and each higher order divides down by a square-root
        ' ratio. Degree 1 gets K = 1 and stays unchanged. Degree 2 gives K(3) = 1.5, K(4) =
        ' 1.5*2/sqrt(3) ≈ 1.732 and K(5) ≈ 1.732/2 ≈ 0.866. Because g and h are overwritten, this
        ' loop must run once, after they are set.
        K(0) = 1
        m = 1
        Do While m <= 6
            K(j + m) = K(j) * (2 * m - 1) / m
            g(j + m) = K(j + m) * g(j + m)
            h(j + m) = K(j + m) * h(j + m)

            K(j + m + 1) = K(j + m) * Math.Sqrt(2 * m) / Math.Sqrt(m + 1)
            g(j + m + 1) = K(j + m + 1) * g(j + m + 1)
            h(j + m + 1) = K(j + m + 1) * h(j + m + 1)

            For k1 = 2 To m
                K(j + m + k1) = K(j + m + k1 - 1) * Math.Sqrt(m - k1 + 1) / Math.Sqrt(m + k1)
                g(j + m + k1) = K(j + m + k1) * g(j + m + k1)
                h(j + m + k1) = K(j + m + k1) * h(j + m + k1)
            Next k1

            ' j moves to this degree's order-0 slot, which the next pass reads as K(j).
            j = j + m
            m = m + 1
        Loop
        '*******************
        'LEGENDRE TRANSFORMATOR
        colat = Math.PI / 2 - (SatGeoPos.lat * 2 * Math.PI / 360)
        ' colat above is the colatitude in radians. lon is kept within 0 to 2*pi.
        lon = Modulo(SatGeoPos.lon * 2 * Math.PI / 360, 2 * Math.PI)
        j = 0

        ' Pnm holds the associated Legendre values of the colatitude, using the same
        ' triangular index as g and h.
        Pnm(0) = 1
        Pnm(1) = Math.Cos(colat)

        m = 2
        Do While m <= 6
            ' The diagonal term j+m is built from Pnm(j) before the rest of the row. The row
            ' loop then fills the lower orders of the next degree.
            Pnm(j + m) = Math.Sin(colat) * Pnm(j)
            For k1 = 0 To m - 1
                Pnm(j + m + k1 + 1) = Math.Cos(colat) * _
                Pnm(j + k1 + 1) - (Math.Pow(m - 1, 2) - Math.Pow(k1, 2)) * Pnm(j - m + k1 + 2) / (2 * m - 1) / (2 * m - 3)
            Next k1
            ' j grows by the degree on each pass, so the degree-6 pass writes slots 21 to 27, the
            ' last entries of the arrays.
            j = j + m
            m = m + 1
        Loop
        '********************
        'derivation des polinomes associes des legendre normalises de schmidt * sin(colat)
        j = 0
        ' dPnm holds the colatitude derivatives. It relies on Pnm being fully computed
        ' first.
        dPnm(0) = 0
        dPnm(1) = -Math.Sin(colat)

        m = 2
        Do While m <= 6
            ' Each line is the product-rule derivative of the matching Pnm recurrence, so it reads
            ' Pnm at the same slots that loop used.
            dPnm(j + m) = Math.Sin(colat) * dPnm(j) + Math.Cos(colat) * Pnm(j)
            For k1 = 0 To m - 1
                dPnm(j + m + k1 + 1) = Math.Cos(colat) * dPnm(j + k1 + 1) _
                - Math.Sin(colat) * Pnm(j + k1 + 1) - (Math.Pow(m - 1, 2) - Math.Pow(k1, 2)) / (2 * m - 1) / (2 * m - 3) * dPnm(j - m + k1 + 2)
            Next k1
            j = j + m
            m = m + 1
        Loop
        '********************
        j = 0
        ' In the sum, j + n is the order-0 slot of degree n, so j + n + k1 walks orders 0 to n in
        ' the same layout as g, h, Pnm and dPnm.
        Bsum.X = 0
        Bsum.Y = 0
        Bsum.Z = 0
        n = 1
        Do While n <= 6
            ' cosMLon and sinMLon start as cos 0 and sin 0 and are rotated by lon on each pass. At order
            ' k1 they hold cos(k1*lon) and sin(k1*lon).
            cosMLon = 1
            sinMLon = 0
            vectwk.X = 0
            vectwk.Y = 0
            vectwk.Z = 0
            For k1 = 0 To n
                vectwk.X = vectwk.X + ((g(j + n + k1) * cosMLon + _
                h(j + n + k1) * sinMLon) * Pnm(j + n + k1))
                vectwk.Y = vectwk.Y + ((g(j + n + k1) * cosMLon + _
                h(j + n + k1) * sinMLon) * dPnm(j + n + k1))
                ' Z weights each term by its order k1, so order-0 terms add nothing to it.
                vectwk.Z = vectwk.Z + (k1 * (-(g(j + n + k1) * sinMLon) + _
                h(j + n + k1) * cosMLon) * Pnm(j + n + k1))

                ' Both old values are kept because the angle-addition step needs the previous
                ' cosine and sine together; updating in place would mix new and old values.
                cosPrev = cosMLon
                sinPrev = sinMLon

                cosMLon = Math.Cos(lon) * cosPrev - Math.Sin(lon) * sinPrev
                sinMLon = Math.Sin(lon) * cosPrev + Math.Cos(lon) * sinPrev


            Next k1
            ' The radial factor is (6371/Ra)^(n+2): for Ra = 7000 and n = 1 it is about 0.9101^3 ≈
            ' 0.754, and higher degrees shrink faster. X also gets the factor n + 1, and Y is
            ' subtracted.
            j = j + n
            '**********************************
            Bsum.X = Bsum.X + ((Math.Pow(6371 / Ra, n + 2)) * _
                    (n + 1)) * vectwk.X
            Bsum.Y = Bsum.Y - ((Math.Pow(6371 / Ra, n + 2)) * vectwk.Y)
            Bsum.Z = Bsum.Z + ((Math.Pow(6371 / Ra, n + 2)) * vectwk.Z)

            n = n + 1
        Loop

        Bsum = vctMultScalar(Bsum, 0.000000001)

        ' The local X and Y combine through the latitude cosine and sine, and longitude then turns
        ' that pair and Z about the polar axis, giving Bgeo.
        Bgeo.X = (((Bsum.X * Math.Cos(SatGeoPos.lat * rad)) + (Bsum.Y * Math.Sin(SatGeoPos.lat * rad))) * Math.Cos(lon)) _
        - (Bsum.Z * Math.Sin(lon))
        Bgeo.Y = (((Bsum.X * Math.Cos(SatGeoPos.lat * rad)) + (Bsum.Y * Math.Sin(SatGeoPos.lat * rad))) * Math.Sin(lon)) _
        + (Bsum.Z * Math.Cos(lon))
        Bgeo.Z = (Bsum.X * Math.Sin(SatGeoPos.lat * rad)) - (Bsum.Y * Math.Cos(SatGeoPos.lat * rad))

        ' The Bsum fields follow the Bgeo fields as arguments, and Bsum is the vector the next
        ' line converts into satellite axes.
        coord_greenwich_gamma(time, Bgeo.X, Bgeo.Y, Bgeo.Z, Bsum.X, Bsum.Y, Bsum.Z)

        vectwk = Satellite.getSatCOSCoords(time, Bsum)

        ' Each axis is the passive part plus control times active; for example passive 0.1,
        ' control 0.5 and active 2 give 1.1 on that axis.
        dipole_sat.X = dipsat_passive.X + dipsat_control.X * dipsat_active.X
        dipole_sat.Y = dipsat_passive.Y + dipsat_control.Y * dipsat_active.Y
        dipole_sat.Z = dipsat_passive.Z + dipsat_control.Z * dipsat_active.Z
        couple_magnetique = vctCross(dipole_sat, vectwk)

    End Function

    ''' <summary>
    ''' Sums, over six faces, the torque from pressure normal to each face that meets the relative
    ''' wind and from friction along that face. The wind is the satellite velocity minus the
    ''' velocity of an atmosphere rotating at a rate scaled by an altitude factor, taken into
    ''' satellite axes.
    ''' </summary>
    Public Function couple_aero(ByVal time As Double) As vector
        'calcul du moment des forces aéro-dynamiques

        Dim VW_rel, vect_ds, Aeroforces, vect_dfn,
        u_rel, Vel_surf, vect_dft As vector
        Dim resultat As vector
        Dim numface As Integer
        Dim Aire As Double
        Dim vect_r As vector
        Dim sc As Double
        Dim rho, T_exo, Cste As Double
        Dim W_Eci As vector
        Dim neg_atm_vel As vector
        Dim Alt As Double
        Dim coefficient As Double
        Dim LenOfVel As Double

        resultat.X = 0
        resultat.Y = 0
        resultat.Z = 0

        ' Octobre 2000 : Modification des calculs de Frottement

        ' Studying part
        Alt = SatGeoPos.alt
        ' The factor rises linearly from 1 at altitude 100 to 1.4 at 400, stays 1.4 up to 600,
        ' then falls by 0.4 per 200. For example, 250 gives 1.2 and 700 gives 1.2, and below 100
        ' the first branch gives values under 1.
        If Alt < 400 Then
            coefficient = 1 + 0.4 * (SatGeoPos.alt - 100) / (400 - 100)
        ElseIf Alt >= 400 And Alt <= 600 Then
            coefficient = 1.4
        Else
            coefficient = 1.4 - 0.4 * (SatGeoPos.alt - 600) / 200
        End If

        ' Satellite Center Of Gravity Vel. computation

        W_Eci.X = 0
        W_Eci.Y = 0
        ' 360 degrees per 86164 seconds in radians is about 7.292e-5 per second; with the factor
        ' 1.4 the spin rate is about 1.021e-4.
        W_Eci.Z = coefficient * (360 / 86164) * rad

        ' W × r is the atmosphere's velocity at the satellite; subtracting it from SatVel gives
        ' the relative wind, which reuses W_Eci to hold it.
        neg_atm_vel = vctCross(W_Eci, SatPos)
        neg_atm_vel = vctMultScalar(neg_atm_vel, -1)
        W_Eci = vctAdd(SatVel, neg_atm_vel)
        VW_rel = Satellite.getSatCOSCoords(time, W_Eci)     'Vitesse-vent /Oi dans O3SRF
        LenOfVel = vctNorme(VW_rel)

        T_exo = temp_exo(time, SatGeoPos.lon, SatGeoPos.lat, SatGeoPos.alt)
        rho = densite(T_exo, SatGeoPos.alt)
        ' Cste is 0.5*rho*v^2 times 10^7; a zero density or zero speed makes every face contribute
        ' zero.
        Cste = 0.5 * rho * LenOfVel * LenOfVel * Math.Pow(10, 3 + 4)
        ' PAYLOAD LOOP
        numface = 0
        Do
            vect_dfn = vect_face(numface)

            vect_dft = vctToNorm(VW_rel)
            ' sc is the cosine between the face normal and the unit wind direction. Only faces
            ' with sc > 0 contribute, so a face edge-on to the wind adds nothing.
            sc = vctDot(vect_dfn, vect_dft)

            If sc > 0 Then

                ' Normal pressure grows with sc squared and (2 - Cn); for sc = 0.6 the coefficient
                ' is -0.72*Cste*(2 - Cn).
                coefficient = -2 * Cste * Math.Pow(sc, 2) * (2 - Cn_aero(numface))
                Aeroforces = vctMultScalar(vect_face(numface), coefficient)

                vect_ds.X = 0
                vect_ds.Y = 0
                vect_ds.Z = 0
                With Satellite
                    ' Each opposite pair of faces shares one lever-arm axis, offset from BodyCG by
                    ' half the body width or height. Faces 2 and 5 use a width × width area, and
                    ' the others use width × height.
                    Select Case numface
                        Case 0, 3
                            vect_ds.X = (vctMultScalar(BodyCG, -1).X) + Satellite.satBodyWidth / 2
                            Aire = .satBodyWidth * .satBodyHeight
                        Case 1, 4
                            vect_ds.Y = (vctMultScalar(BodyCG, -1).Y) + Satellite.satBodyWidth / 2
                            Aire = .satBodyWidth * .satBodyHeight
                        Case 2, 5
                            vect_ds.Z = (vctMultScalar(BodyCG, -1).Z) + Satellite.satBodyHeight / 2
                            Aire = .satBodyWidth * .satBodyWidth
                    End Select
                End With

                ' The area scales the lever arm here, so it enters the torque through the arm
                ' rather than through the force.
                vect_dft = vctMultScalar(vect_ds, Aire)

                vect_r = vctCross(vect_dft, Aeroforces)
                resultat = vctAdd(vect_r, resultat)

                ' Simplified surface friction effect.
                ' Computed in "Molecular Force Modeling" in Moments chapter of the Design Handbook.

                vect_dfn = vect_face(numface)
                ' Subtracting the normal times |V|*sc removes the wind's normal component when the
                ' normal has unit length, leaving the part along the face. A wind exactly along
                ' the normal leaves zero, and the test below skips the division.
                Vel_surf = vctAdd(VW_rel, vctMultScalar(vect_dfn, -LenOfVel * sc))

                If vctNorme(Vel_surf) <> 0 Then

                    ' Friction scales with sc*sqrt(1 - sc^2); sc = 0.6 gives 0.6*0.8 = 0.48, so
                    ' the coefficient is -0.96*Cste*Ct.
                    coefficient = -2 * Cste * sc * Math.Sqrt(1 - Math.Pow(sc, 2)) * _
                                  Ct_aero(numface)
                    u_rel = vctMultScalar(Vel_surf, coefficient / vctNorme(Vel_surf))

                    vect_dft = vctMultScalar(vect_ds, Aire)
                    vect_r = vctCross(vect_dft, u_rel)
                    resultat = vctAdd(vect_r, resultat)

                End If

            End If

            ' Components at or below 1e-15 in size are zeroed after every face, not just at the
            ' end, so a tiny partial sum is cleared before later faces add to it.
            If Math.Abs(resultat.X) <= 1.0E-15 Then
                resultat.X = 0
            End If
            If Math.Abs(resultat.Y) <= 1.0E-15 Then
                resultat.Y = 0
            End If
            If Math.Abs(resultat.Z) <= 1.0E-15 Then
                resultat.Z = 0
            End If
            numface = numface + 1
        Loop While numface <= 5

        couple_aero = resultat


    End Function

    ''' <summary>
    ''' Takes the unit radial direction in satellite axes, applies the inertia matrix with its
    ''' off-diagonal terms negated, and crosses the direction with the result. The product is scaled
    ''' by a constant over distance cubed. For a diagonal SatInertia and a radial direction along
    ''' one axis, vcosg is parallel to that direction and the torque is zero.
    ''' </summary>
    Public Function couple_gravite(ByVal time As Double) As vector
        'calcul du moment du gradient de gravité
        Dim resultat As vector
        Dim i As Integer
        Dim matinter(2, 2) As Double
        Dim j As Integer
        Dim sat_dist As Double
        Dim u_radial As vector
        Dim vcosg, vptr, vectwk As vector

        sat_dist = vctNorme(SatPos)
        vectwk = Satellite.getSatCOSCoords(time, SatPos)
        u_radial = vctToNorm(vectwk)

        For i = 0 To 2
            For j = 0 To 2
                If j <> i Then
                    matinter(i, j) = -SatInertia(i, j)
                Else
                    matinter(i, j) = SatInertia(i, j)
                End If
            Next j
        Next i


        vcosg.X = matinter(0, 0) * u_radial.X + matinter(0, 1) * u_radial.Y + matinter(0, 2) * u_radial.Z
        vcosg.Y = matinter(1, 0) * u_radial.X + matinter(1, 1) * u_radial.Y + matinter(1, 2) * u_radial.Z
        vcosg.Z = matinter(2, 0) * u_radial.X + matinter(2, 1) * u_radial.Y + matinter(2, 2) * u_radial.Z

        vptr = vctCross(u_radial, vcosg)
        ' For example, sat_dist = 7000 gives a scale of about 3.486e-6. A sat_dist of zero gives
        ' non-finite values, not an exception.
        resultat = vctMultScalar(vptr, 1195803.9 / Math.Pow(sat_dist, 3))

        If Math.Abs(resultat.X) <= 1.0E-15 Then
            resultat.X = 0
        End If
        If Math.Abs(resultat.Y) <= 1.0E-15 Then
            resultat.Y = 0
        End If
        If Math.Abs(resultat.Z) <= 1.0E-15 Then
            resultat.Z = 0
        End If

        couple_gravite = resultat

    End Function

    ''' <summary>
    ''' For each face lit by the Sun, adds the torque of a force with two parts. One is along the
    ''' face normal, weighted by 2*(Cr + Cd/3), and the other is along the Sun direction, weighted
    ''' by 1 - Cr. Both are scaled by area and incidence cosine. The result stays zero while
    ''' blnEclipse is set, and this function reads that flag without computing it.
    ''' </summary>
    Public Function couple_solaire(ByVal time As Double) As vector
        ' Thesis  Vol.Co.P.S
        Dim coeff1, coeff2, surface As Double
        Dim prod_scal As Double
        Dim i As Integer
        Dim resultat, vect_dfn, vects, vect_ds,
        vect_norm1, vect_norm2, vect_norm3, vect_r As vector

        resultat.X = 0 : resultat.Y = 0 : resultat.Z = 0
        ' Solar position
        Call update_Sun(time, SunPos)

        ' The satellite-to-Sun direction is normalized before conversion, so vects carries only
        ' direction.
        vects = vctSub(SunPos, SatPos)
        vect_dfn = vctToNorm(vects)

        If Not blnEclipse Then
            'Sun vector in satellite coordinate
            ' vects now holds the Sun direction in satellite axes.
            vects = Satellite.getSatCOSCoords(time, vect_dfn)

            For i = 0 To 5

                'compute dot product: if < 0 then sat haven't to see the sun, no force on the panel.
                prod_scal = vctDot(vect_face(i), vects)

                If prod_scal > 0 Then
                    ' ds
                    vect_ds.X = 0
                    vect_ds.Y = 0
                    vect_ds.Z = 0
                    With Satellite
                        Select Case i
                            Case 0, 3
                                vect_ds.X = (vctMultScalar(BodyCG, -1).X) + Satellite.satBodyWidth / 2
                                surface = .satBodyWidth * .satBodyHeight
                            Case 1, 4
                                vect_ds.Y = (vctMultScalar(BodyCG, -1).Y) + Satellite.satBodyWidth / 2
                                surface = .satBodyWidth * .satBodyHeight
                            Case 2, 5
                                vect_ds.Z = (vctMultScalar(BodyCG, -1).Z) + Satellite.satBodyHeight / 2
                                surface = .satBodyWidth * .satBodyWidth
                        End Select
                    End With

                    coeff1 = 2 * (Cr_solar(i) + Cd_solar(i) / 3)
                    vect_norm1 = vctMultScalar(vect_face(i), coeff1)

                    coeff2 = 1 - Cr_solar(i)
                    vect_norm2 = vctMultScalar(vects, coeff2)

                    vect_norm3 = vctAdd(vect_norm1, vect_norm2)
                    ' The scale is -2.322e-6 × area × cosine; for example, area 2 and cosine 0.5
                    ' give -2.322e-6 applied to the combined direction.
                    vect_norm3 = vctMultScalar(vect_norm3, -2.322E-06 * surface * prod_scal)

                    ' Here the lever arm is not multiplied by area, since the area is already in
                    ' the force.
                    vect_r = vctCross(vect_ds, vect_norm3)
                    resultat = vctAdd(resultat, vect_r)

                End If
            Next i
        End If

        couple_solaire = resultat

    End Function

    ''' <summary>
    ''' Computes the four torques in a fixed order, stores each in its field and sums them into
    ''' Ctot. Along the way couple_magnetique also rewrites Bgeo and dipole_sat, and couple_solaire
    ''' passes SunPos to update_Sun.
    ''' </summary>
    Public Sub calcul_couples(ByVal time As Double)

        Cgg = couple_gravite(time)
        Caer = couple_aero(time)
        Csol = couple_solaire(time)
        Cmag = couple_magnetique(time)

        Ctot = vctAdd(Cgg, Caer)
        Ctot = vctAdd(Ctot, Csol)
        Ctot = vctAdd(Ctot, Cmag)

    End Sub

End Module
