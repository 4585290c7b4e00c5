Option Strict Off
Option Explicit On

Imports System.Math

''' <summary>
''' Each curve array holds six coefficients: 0-2 give a breakpoint in percent of capacity, 3-5 a
''' cell voltage, each as base + k1*(t-25) + k2*log10(current).
''' </summary>
Module power_bat
    ' Coefcients de courbe polynomial de tension batterie en charge et en dcharge
    Public ch0(5), ch1(5), ch2(5), och(5), de0(5), de1(5), de2(5), de100(5) As Single
    Public dodre, chvmax, ichmax, kcharge As Single
    Public chini, bat_courant_entretien, cnom As Single         'Etat de charge initial
    Public bat_ns As Byte           'Nombre d'lments de batterie en srie
    Public bat_np As Byte           'Nombre d'lments de batterie en parallle
    Public bat_type As Byte         ' 0 si Ni-Cad, 1 si Ni-MH, 2 si Lion, 3 si Lion Phospate
    Public cmax_cnom As Single             ' Pourcentage maximal de courant en fonction de cnom
    Public c10_cnom As Single              ' Courant de dcharge correspond 10 % de cnom
    Public tbatmin As Single              ' Temprature basse d'utilisation minimum du gnrateur
    Public cmin100 As Single        ' % de la capacit dispulible 100 degres
    Public tbat99 As Single               ' Temprature requise pour 99 % de rendement
    Public tc50, tc0 As Single              ' Temps caractrisques d'autodcharge inconnus

    'Calcul des paramtres du polynme d'ordre trois passant par trois points donns et ayant une seule solution
    'que l'on ralise avec le jeu de trois quations suivant , ce qui implique entre autre a et les
    'relations montres ci-dessous
    'a*x2^3+b*x2^2+c*x2+d=v2 (1)
    'a*xoc^3+b*xoc^2+c*xoc+d=Voc (2)
    '3*a*xoc^2+2*b*xoc+c=m (3)
    Public Sub define_p3(ByVal m As Double, ByVal x2 As Double, ByVal xoc As Double, ByVal v2 As Double, ByVal Voc As Double, ByVal pol3() As Double)
        Dim disc, ka, kb, kc, ke As Double

        'On transforme ds le dpart l'quation en y retranchant membre membre l'quation (2)

        ' On calcule le discriminant de l'quation

        ka = 3 * (x2 * x2 - xoc * xoc)
        kb = 2 * (x2 - xoc)
        kc = x2 ^ 3 + 2 * xoc ^ 3 - 3 * xoc * xoc * x2
        ke = x2 * x2 + xoc * xoc - 2 * xoc * x2
        ' disc is zero when x2 equals xoc, which gives infinite or NaN coefficients; pol3 needs at
        ' least four elements and is filled in place.
        disc = ka * ke - kb * kc

        ' The code solves, by Cramer's rule, kc*a+ke*b = v2-Voc and ka*a+kb*b = m, so the cubic
        ' meets Voc at xoc with zero slope and v2 at x2 with slope m.
        pol3(0) = (m * ke - (v2 - Voc) * kb) / disc
        pol3(1) = (ka * (v2 - Voc) - m * kc) / disc
        pol3(2) = -3 * xoc * xoc * pol3(0) - 2 * xoc * pol3(1)
        pol3(3) = Voc - (xoc ^ 3) * pol3(0) - xoc * xoc * pol3(1) - xoc * pol3(2)
    End Sub

    ' Fonction de calcul de nombre limit (inspire du calcul du driving current du ML234)
    ' Avec courant en A, et courant max en A
    ' 19/08/2007
    Public Function derating_current(ByVal current As Double) As Double
        Dim i As Double

        ' Currents of 0.1 A or less skip the logarithm and get the maximum ratio.
        If current <= 0.1 Then
            Return cmax_cnom
        End If

        i = 1 - c10_cnom
        'La valeur est maintenant divise par un facteur log(10) , ce qui nous donne : 
        i = 1 - i * Log(current) / Log(10)

        If i > cmax_cnom Then
            Return cmax_cnom
        Else
            Return i
        End If

    End Function

    ' Fonction de calcul du rapport Get/Eg de la batterie en fonction de la temperature de lment
    ' (microsatellite et les gnrateurs d'nergie)
    ' 17/08/2007
    Public Function derating_temp(ByVal t As Double) As Double
        'Warning : Temprature batterie en Celsius
        'ra=ULN(1000*(1-cmin100/100))/(temp1-tbatmin)

        Dim ra As Double
        ' Needs cmin100 < 100 and tbat99 different from tbatmin.
        ra = Log(1000 * (1 - cmin100 / 100)) / (tbat99 - tbatmin)

        ' At tbatmin the result is cmin100/100; at tbat99 it is exactly 0.999, because
        ' exp(-ra*(tbat99-tbatmin)) = 1/(1000*(1-cmin100/100)).
        derating_temp = cmin100 / 100 + (1 - cmin100 / 100) * (1 - Exp(-(t - tbatmin) * ra))
    End Function

    ' Fonction de calcul de la valeur moyenne de tension lors de la dcharge d'un lment de batterie
    ' Rentres du modle : 
    '   -Courant circulant en A ou en p.u.
    '   -tempraure moyenne de l'lment en degr
    '   -Capacit dispo actuelle p.u.
    ' Sorties du modle :
    '   -Tension d'un lment en volts
    ' 19/08/2007
    Public Function discharge_voltage(ByVal cur As Double, ByVal t As Double, ByVal ch As Double) As Double

        ' ch = 1-(ch1+ch2)
        Dim a, b, t1, t3 As Single
        Dim t2, at(2), chd, cf1, cf2, cf1d As Double

        On Error GoTo erreur

        ' Si la valeur initiale de la batterie est plus petite que 0 %, alors l'uilisateur a fait
        ' une erreur dans les coefficients de dcharge lmentaire.
        If ch <= 0 Then Exit Function
        ' The curve is built on depth of discharge, not on state of charge.
        chd = 1 - ch 'Capacit disponible 
        ' Log(cur)/Log(10) is log10, so cur must be greater than 0.
        cf1 = (de1(0) + de1(1) * (t - 25) + de1(2) * Log(cur) / Log(10)) / 100 ' x1
        cf2 = (de2(0) + de2(1) * (t - 25) + de2(2) * Log(cur) / Log(10)) / 100 ' x2

        cf1 = value_limiter(cf1, 0, 1)
        cf2 = value_limiter(cf2, 0, 1)

        a = de1(3) + de1(4) * (t - 25) + de1(5) * Log(cur) / Log(10) ' y1
        b = de2(3) + de2(4) * (t - 25) + de2(5) * Log(cur) / Log(10) ' y2

        ' Calcul de la pente des deux parallles de la courbe de dcharge
        t2 = (b - a) / (cf2 - cf1) ' m

        If (chd < cf1) Then

            t1 = de0(3) + de0(4) * (t - 25) + de0(5) * Log(cur) / Log(10) ' yi
            ' This quadratic passes through (0, t1) and meets the line at (cf1, a) with the same
            ' slope t2, so voltage and slope are continuous; cf1 = 0 divides by zero.
            cf1d = (t2 * cf1 + t1 - a) / cf1 / cf1


            at(0) = cf1d
            at(1) = t2 - 2 * cf1 * cf1d
            at(2) = t1

            Return at(0) * chd ^ 2 + at(1) * chd + at(2)

        ElseIf (chd >= cf1 And chd <= cf2) Then

            Return t2 * (chd - cf1) + a    'y2='(x2-x1)*(y1-y1)/(x2-x1)+y1, formule emprique

        Else ' if ch > 0.9 then

            t3 = de100(3) + de100(4) * (t - 25) + de100(5) * Log(cur) / Log(10) ' y3

            ' This quadratic meets the line at (cf2, b) with slope t2 and reaches t3 at chd = 1;
            ' the denominator is -(1-cf2)^2, zero when cf2 = 1.
            at(0) = (b - t3 + t2 * (1 - cf2)) / (2 * cf2 - 1 - cf2 * cf2)
            at(1) = t2 - 2 * cf2 * at(0)
            at(2) = at(0) * (2 * cf2 - 1) - t2 + t3

            Return at(0) * chd ^ 2 + at(1) * chd + at(2)
        End If

        Exit Function

erreur:
        MsgBox("Incompatibility between battery discharge paramters !", MsgBoxStyle.Critical)
        frmPowerConf.tabPower.SelectedIndex = 2
        frmPowerConf.Show()
    End Function

    ' Fonction de calcul de la valeur moyenne de tension lors de la dcharge d'un lment de batterie
    ' Rentres du modle : 
    '   -Courant circulant en A
    '   -tempraure moyenne de l'lment en degr
    '   -Capacit dispo maximale p.u.
    ' Sorties du modle :
    '   -Tension d'un lment en volts
    ' 23/08/2007
    Public Function charge_voltage(ByVal cur As Double, ByVal t As Double, ByVal ch As Double) As Double

        ' ch = 1-(ch1+ch2)
        Dim a, b, c As Single
        Dim at(2), it(3), cf1, cf2, cf3, m, xoc As Double

        On Error GoTo erreur

        ' Unlike discharge, the charge curve uses the state of charge directly.
        cf1 = ch
        cf2 = (ch1(0) + ch1(1) * (t - 25) + ch1(2) * Log(cur) / Log(10)) / 100 ' x1
        cf3 = (ch2(0) + ch2(1) * (t - 25) + ch2(2) * Log(cur) / Log(10)) / 100 ' x2

        cf2 = value_limiter(cf2, 0, 1)
        cf3 = value_limiter(cf3, 0, 1)

        a = ch1(3) + ch1(4) * (t - 25) + ch1(5) * Log(cur) / Log(10) ' y1
        b = ch2(3) + ch2(4) * (t - 25) + ch2(5) * Log(cur) / Log(10) ' y2

        ' Calcul de la pente des deux parallles de la courbe de charge
        m = (b - a) / (cf3 - cf2) ' m

        If cf1 < cf2 Then

            c = ch0(3) + ch0(4) * (t - 25) + ch0(5) * Log(cur) / Log(10) ' yi
            at(0) = (m * cf2 + c - a) / cf2 / cf2

            at(1) = m - 2 * cf2 * at(0)
            at(2) = c

            Return at(0) * cf1 ^ 2 + at(1) * cf1 + at(2)

        ElseIf (cf1 >= cf2 And cf1 <= cf3) Then

            Return m * (cf1 - cf2) + a    'y2='(x2-x1)*(y1-y1)/(x2-x1)+y1, formule emprique

        Else ' if ch > 0.9 then

            c = och(3) + och(4) * (t - 25) + och(5) * Log(cur) / Log(10) ' y3
            xoc = (och(0) + och(1) * (t - 25) + och(2) * Log(cur) / Log(10)) / 100 ' xoc
            ' Beyond cf3 the curve is a cubic that joins the line at (cf3, b) with slope m and is
            ' flat at xoc with voltage c.
            define_p3(m, cf3, xoc, b, c, it)

            'a*x2^3+b*x2^2+c*x2+d
            Return it(0) * cf1 ^ 3 + it(1) * cf1 * cf1 + it(2) * cf1 + it(3)

        End If

        Exit Function

erreur:
        MsgBox("Incompatibilité entre les paramètres de charge des batteries !!", MsgBoxStyle.Critical)
        frmPowerConf.tabPower.SelectedIndex = 2
        frmPowerConf.Show()
        frmPowerConf.tabPower.SelectedIndex = 2
        frmPowerConf.bat_onglet_batterie.SelectedIndex = 0
    End Function




    ' Fonction de calcul du courant possible au gnrateur la batterie lors de la charge CV
    ' Rentres du modle : 
    '   -Rgime vis /c
    '   -tempraure et capacit moyenne de l'lment en degr
    '   -Etat de charge relatif 0<=ch<=1
    ' Sorties du modle :
    '   -Courant d'un lment en A
    ' 22/08/2007
    Public Function current_charge_ctvoltage(ByVal ch As Double, ByVal vdef As Double, ByVal cur As Double, ByVal t As Double) As Double
        Dim cbat1, cibat, cibat1, vbat1, vbat As Double

        cbat1 = cur ' Le nouveau courant
        cibat = cur ' L'ancien courant

        ' Tension pour l'ancien courant 
        vbat = charge_voltage(cibat, t, ch)
        ' Secant method on current: a second point 1 % below the starting current starts the
        ' iteration.
        cibat1 = cibat * 0.99
        vbat1 = charge_voltage(cibat1, t, ch)

        ' Y a-t-il convergence ??? Erreur infrieure l'epsilon donn ? 
        Do While Abs(vbat1 - vdef) > 0.00001
            ' Et valeur du nouveau courant 
            cbat1 = (vdef - vbat) * (cibat1 - cibat) / (vbat1 - vbat) + cibat
            cibat = cibat1 'On sauvegarde l'ancienne valeur de courant calcule
            vbat = vbat1 'Et l'ancienne valeur de tension batterie
            ' Vrification de l'annulation du courant batterie
            If cbat1 <= 0 Then cbat1 = 0.000001
            cibat1 = cbat1
            ' Nouvelle valeur de la tension batterie 
            vbat1 = charge_voltage(cibat1, t, ch)
        Loop

        Return cbat1
    End Function

    ' Fonction de calcul du courant possible au gnrateur la batterie lors de la charge CP
    ' Rentres du modle : 
    '   -Rgime vis /c
    '   -tempraure et capacit moyenne de l'lment en degr
    '   -Etat de charge relatif 0<=ch<=1
    ' Sorties du modle :
    '   -Courant d'un lment en A
    Public Function current_charge_ctpower(ByVal ch As Double, ByVal pow As Double, ByVal cur As Double, ByVal t As Double) As Double
        Dim cbat1, cibat, cibat1, wbat1, wbat As Double
        ' Ultime valeur courant batterie <=> puissance 
        ' courant batterie itr <=> puissance itre

        cibat = cur ' L'ancien courant
        cbat1 = cur ' Le nouveau courant

        ' Puissance pour l'ancien courant 
        wbat = charge_voltage(cibat, t, ch) * cibat
        ' The second secant point is 10 % above the starting current.
        cibat1 = cibat * 1.1
        ' The loop first tests the starting current's own power, so any other request, zero included, iterates.
        wbat1 = wbat

        ' Y a-t-il convergence ??? Erreur infrieur l'epsilon donn ? 
        Do While Abs(wbat1 - pow) > 0.00001

            ' Nouvelle puissance membres gauche 
            wbat1 = charge_voltage(cibat1, t, ch) * cibat1

            ' Et valeur du nouveau courant 

            cbat1 = (pow - wbat) * (cibat1 - cibat) / (wbat1 - wbat) + cibat

            cibat = cibat1 'On sauvegarde l'ancienne valeur de courant calcule
            wbat = wbat1 'Et l'ancienne valeur de puissance batterie

            ' Vrification de l'annulation du courant batterie
            If cbat1 <= 0 Then cbat1 = 0.000001
            cibat1 = cbat1
        Loop

        Return cbat1 ' OK pour ct power
    End Function

    ' Fonction de calcul du courant possible par la batterie lors de la dcharge ct power
    '   -Rgime vis /c
    '   -tempraure et capacit moyenne de l'lment en degr
    '   -Etat de charge relatif 0<=ch<=1
    Public Function current_discharge_ctpower(ByVal ch As Double, ByVal pow As Double, ByVal cur As Double, ByVal t As Double) As Double
        Dim cbat1, cibat, cibat1, wbat1, wbat As Double
        ' Ultime valeur courant batterie <=> puissance despandue
        ' courant batterie itr <=> puissance despandue itre

        If ch <= 0 Then Return 0
        cibat = cur ' L'ancien courant
        cbat1 = cur ' Le nouveau courant

        ' Puissance pour l'ancien courant 
        wbat = discharge_voltage(cibat, t, ch) * cibat
        cibat1 = cibat * 1.1
        ' The loop first tests the starting current's own power, so any other request, zero included, iterates.
        wbat1 = wbat

        ' Y a-t-il convergence ??? Erreur infrieure l'epsilon donn ? 
        Do While Abs(wbat1 - pow) > 0.00001
            ' Nouvelle puissance membres gauche 
            wbat1 = discharge_voltage(cibat1, t, ch) * cibat1
            ' Et valeur du nouveau courant 
            cbat1 = (pow - wbat) * (cibat1 - cibat) / (wbat1 - wbat) + cibat
            cibat = cibat1 'On sauvegarde l'ancienne valeur de courant calcule
            wbat = wbat1 'Et l'ancienne valeur de puissance batterie
            ' Vrification de l'annulation du courant batterie
            If cbat1 <= 0 Then cbat1 = 0.000001
            cibat1 = cbat1
        Loop

        Return cbat1
    End Function

    ' Self discharge estimation
    '
    Public Function self_discharge(ByVal t As Double, ByVal pas As Long) As Double
        Dim tc As Single
        ' The time constant, in days, goes exponentially from tc0 at 0 °C to tc50 at 50 °C; tc0 =
        ' 100 and tc50 = 10 give about 31.6 days at 25 °C.
        tc = tc0 * Exp(Log(tc50 / tc0) * t / 50) * secday ' remettre en seconde au lieu de jours
        ' Fraction of charge kept after pas seconds; one day (86400 s) with tc = 31.6 days gives
        ' about 0.969.
        Return Exp(-pas / tc)
    End Function

End Module
