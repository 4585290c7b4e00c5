''' <summary>
''' Simulates, at each time step, the satellite's solar-panel power, battery state, and body and
''' panel temperatures, all held in module-level fields that the routines share. initialize_power
''' must run first to seed the battery charge, current, voltage and the starting temperatures.
''' compute_power then runs each step. flux_calculation refreshes the solar, albedo and Earth IR
''' fluxes, and compute_thermal uses them to integrate the body and panel temperatures. Each panel's
''' output is then taken from its incident flux and a temperature-dependent cell efficiency, and
''' power_manager balances that output against the demand by charging or discharging the battery.
''' The heat power_manager leaves in pdiss is read by compute_thermal only on the following step.
''' </summary>
Module power
    'physical data
    Public Const C_Stefan = 0.0000000567      ' W/m2.K4
    'solar panels caracteristics
    Public cell_type As Integer ' 0/amorphous;1/monocristallin
    Public cell_eff As Single ' 0<efficiency<1
    Public cell_surf As Single ' cell area cm2
    Public cell_tref As Single ' nominal temperature °C
    Public cell_isc As Single ' cell short circuit current in A
    Public cell_imp As Single ' cell current in A
    Public cell_voc As Single ' open circuit voltage in V
    Public cell_vmp As Single ' maximum power voltage in V
    Public cell_disc As Single ' current temperature coefficient in A/K
    Public cell_dimp As Single ' current temperature coefficient in A/K
    Public cell_dvoc As Single ' voltage temperature coefficient in V/K
    Public cell_dvmp As Single ' voltage temperature coefficient in V/K
    Public cell_radisc As Single ' Isc/Isc0 after radiation (end of life)
    Public cell_radimp As Single ' Imp/Imp0 after radiation (end of life)
    Public cell_radvoc As Single ' Voc/Voc0 after radiation (end of life)
    Public cell_radvmp As Single ' Vmp/Vmp0 after radiation (end of life)
    Public cell_ns As Single 'number of cells in serie
    Public th_idat As Long ' date at which power mow in degrade mode (after eclipse) 
    Public cell_tetad As Single ' switch off angle
    Public cell_tetam As Single 'max angle at which flux equal 0
    ''' <summary>
    ''' Given in percent, not as a fraction: power_manager multiplies panels_power by rendgs / 100,
    ''' so 90 keeps 90% of the panel output and turns the other 10% into pgs_diss.
    ''' </summary>
    Public rendgs As Single '  conversion efficiency
    Public Vregul As Single '  regulation voltage
    ''' <summary>
    ''' Battery conversion efficiency, also in percent; it scales delivered battery power and sizes
    ''' pbat_diss.
    ''' </summary>
    Public rendbat As Single
    Public gst_type As Integer ' 0/ncoh ; 1/pwm
    Public pdem(1) As Single ' required powers during daylight and eclipses
    Public diss(1) As Single '   wire losses
    Public BodySpecHeat As Single
    Public BodyTemp As Single
    Public BodyAlf(5) As Single
    Public BodyEps(5) As Single
    Public T_init_body As Single
    Public flux_solaire As Single
    Public albedo As Single
    Public alfa_optimal As Double
    Public alfa_current As Double

    'battery data variables
    Public T_battery As Double
    Public T_init_panels As Single
    Public panels_power As Double
    Public puseful As Double
    ''' <summary>
    ''' State of charge as a fraction from 0 to 1; power_manager caps it at 1 while charging and
    ''' clamps it to 0 while discharging.
    ''' </summary>
    Public batch As Double
    Public batv As Double
    Public bati As Double
    ''' <summary>
    ''' Battery power summed over bat_ns × bat_np cells: negative while charging, positive while
    ''' discharging, zero while a full battery is held.
    ''' </summary>
    Public pbat As Double
    Public pbat_diss_charge As Double
    Public pexcess As Double
    ''' <summary>
    ''' Heat from conversion, battery, wiring and any surplus power; set by power_manager and
    ''' consumed by the next compute_thermal call.
    ''' </summary>
    Public pdiss As Double
    Public flux_ir As Double
    Public flux_albedo As Double
    Public pbat_diss As Double
    Public pgs_diss As Double
    Public pcu_diss As Double
    Public cos_sun_earth_sat As Double
    Public cos_earth_sat_sun As Double
    Public bat_discharge_time As Long 'storage of time battery is discharging
    Public bat_charge_time As Long 'storage of time battery is charging
    ''' <summary>
    ''' Charge flag with hysteresis: it is cleared when the charge reaches 1 and set again only when
    ''' the panels fall short of the demand, so a full battery is not recharged during daylight.
    ''' </summary>
    Public charging As Boolean

    'debug mode development control
    Public inDebugMode As Boolean


    ''' <summary>
    ''' Must run before the first compute_power. chini is read as a percentage, and the battery
    ''' starts at a current of one millionth of cnom, so charge_voltage gets a small positive charge
    ''' rate rather than zero.
    ''' </summary>
    Public Sub initialize_power()
        inDebugMode = False
        batch = chini / 100
        bati = 0.000001 * cnom
        batv = charge_voltage(bati / cnom, T_battery, batch)
        charging = True
        'init panels temperature

        Dim j As Integer
        ' SolarPanels is indexed from 1 here and in every loop of this module.
        For j = 1 To SolarPanels.Count
            SolarPanels(j).paneltemp = T_init_panels
        Next

        BodyTemp = T_init_body
        printOnConsoleIfBebugMode("BodyTemp T_init_body is:" & BodyTemp.ToString)
        pdiss = 0

    End Sub

    ''' <summary>
    ''' Spreads SunPow over a sphere of radius d and divides by 1e6; with d in kilometres, that
    ''' division turns km² into m².
    ''' </summary>
    Function solar_flux(ByVal d As Double) As Single
        Return CSng((SunPow / 4 / Math.PI / d / d / 1000000))
    End Function
    ''' <summary>
    ''' Returns the flux on a panel's front face as direct sunlight times the incidence ratio plus
    ''' albedo times the Earth incidence ratio. Earth IR is not included, and the result is also
    ''' stored in PanelEffFlux.
    ''' </summary>
    Function flux_incident_overall_power(ByVal SolarPanel As CSolarPanel, ByVal Time As Double) As Double

        Dim rapport_effectif As Double
        Dim rapport_effectif_earth As Double
        Dim flux_incident_solar As Double
        Dim flux_incident_earth As Double
        Dim flux As Double

        rapport_effectif = flux_effective_ratio(SolarPanel.SunIncidence(Time))

        ' In eclipse the direct term is dropped whatever the geometry, while the albedo term below
        ' still counts.
        If blnEclipse = True Then rapport_effectif = 0.0

        If rapport_effectif > 0 Then
            flux_incident_solar = solar_flux(vctNorme(SunPos)) * rapport_effectif
        Else
            flux_incident_solar = 0.0
        End If

        rapport_effectif_earth = flux_effective_ratio(SolarPanel.EarthIncidence(Time))

        If rapport_effectif_earth > 0 Then
            flux_incident_earth = flux_albedo * rapport_effectif_earth
        Else
            flux_incident_earth = 0.0
        End If

        flux = flux_incident_earth + flux_incident_solar
        SolarPanel.PanelEffFlux = CSng(flux)
        Return flux

    End Function
    ''' <summary>
    ''' Incidence ratio for an angle teta in radians: cos(teta) up to the switch-off angle p1, zero
    ''' from the cut-off angle p2 on, and a parabola a(0)t²+a(1)t+a(2) between them. The
    ''' coefficients make the parabola equal cos(p1) with slope −sin(p1) at p1 and reach zero at p2,
    ''' so the curve has no jump or kink. cell_tetam must exceed cell_tetad, since p2 = p1 divides
    ''' by zero.
    ''' </summary>
    Function flux_effective_ratio(ByVal teta As Double) As Double
        Dim a(2) As Double
        Dim p1 As Double
        Dim p2 As Double
        Dim flux_incident As Double
        p2 = cell_tetam * rad
        p1 = cell_tetad * rad
        a(0) = (Math.Sin(p1) * (p2 - p1) - Math.Cos(p1)) / ((p2 - p1) ^ 2)
        a(1) = -Math.Sin(p1) - 2 * a(0) * p1
        ' a(2) is chosen so that the parabola is zero at p2.
        a(2) = -a(0) * p2 * p2 - a(1) * p2

        If teta <= p1 Then
            flux_incident = Math.Cos(teta)
        ElseIf teta > p1 And teta < p2 Then
            flux_incident = a(0) * teta * teta + a(1) * teta + a(2)
        Else
            flux_incident = 0.0
        End If
        ' Catches the case of p1 beyond 90°, where cos turns negative.
        If flux_incident < 0 Then flux_incident = 0.0
        Return flux_incident
    End Function
    ''' <summary>
    ''' Refreshes flux_solaire, flux_albedo and flux_ir for the current satellite and Sun positions.
    ''' Both compute_thermal and the panel flux functions read these fields, so this must run first
    ''' in each step.
    ''' </summary>
    Sub flux_calculation(ByVal j_current As Double)
        Dim solair As Double
        Dim earth_angle_from_sat As Double
        Dim coeff As Double
        Dim sun_sat_norm As Double
        Dim earth_sat_norm As Double

        Dim date1 As New udtDate
        flux_solaire = solar_flux(vctNorme(SunPos))
        earth_sat_norm = vctNorme(SatPos)
        sun_sat_norm = vctNorme(SunPos)
        ' Half-angle the Earth subtends from the satellite; Asin needs the orbit radius to exceed
        ' RE.
        earth_angle_from_sat = Math.Asin(RE / earth_sat_norm)
        coeff = 0.664 + 0.521 * earth_angle_from_sat - 0.203 * earth_angle_from_sat ^ 2
        cos_sun_earth_sat = vctDot(SunPos, SatPos) / sun_sat_norm / earth_sat_norm
        solair = Math.Acos(cos_sun_earth_sat)
        ' Albedo fades with the Sun–Earth–satellite angle as cos(0.9·angle) raised to the power
        ' 1.5, clamped at zero, so it vanishes from 100° on. For example, 0° gives 1, and 60°
        ' gives cos 54° ≈ 0.588, whose 1.5 power is about 0.45.
        solair = Math.Cos(0.9 * solair)
        If solair < 0 Then solair = 0.0
        solair = Math.Sqrt(solair ^ 3)
        convert_Julian_Gregorian(j_current, date1)
        ' The month from the Julian date picks a table entry; month − 1 makes January index 0.
        albedo = Albedo_month(date1.month - 1)
        ' Both Earth fluxes fall with (RE / r)², so at twice the Earth radius they are a quarter
        ' of the surface values.
        flux_albedo = flux_solaire * albedo * coeff * solair * (RE / earth_sat_norm) ^ 2

        flux_ir = IR_month(date1.month - 1) * (RE / earth_sat_norm) ^ 2


    End Sub

    ''' <summary>
    ''' One simulation step, and the order matters. Fluxes come first, then temperatures, so
    ''' cell_efficiency uses the panel temperatures updated this step. power_manager runs last, and
    ''' its pdiss feeds only the next step's thermal balance.
    ''' </summary>
    Sub compute_power(ByVal Time As Double, ByVal TimeStep As Double)
        Dim j As Integer

        Dim cells_surface As Single

        flux_calculation(Time)

        compute_thermal(Time, TimeStep)

        'compute the power from only Solar Panels
        panels_power = 0.0

        For j = 1 To SolarPanels.Count
            'get one Solar Panel
            Dim panel As CSolarPanel = CType(SolarPanels.Item(j), CSolarPanel)
            ' The area computed just below converts cell_surf from cm² to m²; for example, 20
            ' cells in series × 10 strings × 30 cm² gives 0.6 m².
            printOnConsoleIfBebugMode("panel is: " + panel.ToString)
            'compute the total surfaces of all the cells of one panel
            cells_surface = cell_ns * panel.PanelNbString * cell_surf / 10000

            printOnConsoleIfBebugMode("panel.PanelTemp is: " + panel.PanelTemp.ToString)
            ' Building these strings calls flux_incident_overall_power and cell_efficiency even
            ' when debug output is off, since the argument is evaluated before the flag is
            ' checked.
            printOnConsoleIfBebugMode("flux_incident_overall_power(panel, Time) is: " + flux_incident_overall_power(panel, Time).ToString)
            printOnConsoleIfBebugMode("cell_efficiency(panel.PanelTemp) is: " + cell_efficiency(panel.PanelTemp).ToString)
            printOnConsoleIfBebugMode("cells_surface is: " + cells_surface.ToString)

            'compute the power for the one panel
            panel.PanelPower = CSng(flux_incident_overall_power(panel, Time) * cell_efficiency(panel.PanelTemp) * cells_surface)
            'add the power of the panel to the total solar pnaels power
            panels_power = panels_power + panel.PanelPower
        Next 'next solar panel

        'compute the power from the driven batteries and the required power for the bus for  the Simulion instant of time
        power_manager(TimeStep)
    End Sub

    ''' <summary>
    ''' Efficiency of one cell at temperature Tcell when the string is held at the load voltage,
    ''' scaled so that running exactly at the nominal maximum-power point returns cell_eff. p1 to p4
    ''' are Voc, Vmp, Imp and Isc, corrected linearly for the offset from cell_tref; for example,
    ''' Voc 0.6 V at −0.002 V/K, 25 °C above cell_tref, gives 0.55 V.
    ''' </summary>
    Function cell_efficiency(ByVal Tcell As Double) As Double
        Dim i_current As Single
        Dim I0, alpha, Vload As Single
        Dim p1, p2, p3, p4 As Single

        p1 = CSng(cell_voc + cell_dvoc * (Tcell - cell_tref))
        p2 = CSng(cell_vmp + cell_dvmp * (Tcell - cell_tref))
        p3 = CSng(cell_imp + cell_dimp * (Tcell - cell_tref))
        p4 = CSng(cell_isc + cell_disc * (Tcell - cell_tref))
        ' The end-of-life option multiplies each value by its after-radiation ratio.
        If frmPowerConf.cel_opt_beol_1.Checked = True Then
            p1 = cell_radvoc * p1
            p2 = cell_radvmp * p2
            p3 = cell_radimp * p3
            p4 = cell_radisc * p4
        End If

        ' Without a regulator (gst_type 0) the string sees the battery voltage across bat_ns
        ' cells; otherwise it sees the fixed regulation voltage.
        If gst_type = 0 Then
            Vload = CSng(batv * bat_ns)
        Else
            Vload = Vregul
        End If

        ' Above the string's open-circuit voltage the cells can deliver no current.
        If Vload > p1 * cell_ns Then
            i_current = 0.0
        Else
            ' Single-diode curve per cell, I = Isc − I0(exp(V/alpha) − 1). alpha comes from the
            ' Voc and Vmp–Imp points, and I0 makes the current exactly zero at Voc. The logarithm
            ' needs Isc > Imp.
            alpha = CSng((p1 - p2) / Math.Log(p4 / (p4 - p3)))
            I0 = CSng(p4 / (Math.Exp(p1 / alpha) - 1))
            i_current = CSng(p4 - I0 * (Math.Exp(Vload / alpha / cell_ns) - 1))
        End If

        ' Vload / cell_ns is the per-cell voltage, so the ratio compares the cell's operating
        ' power with its nominal Imp·Vmp.
        Return Vload * i_current / (cell_imp * cell_vmp) * cell_eff / cell_ns

    End Function
    ''' <summary>
    ''' Balances converted panel power against the demand for daylight (index 0) or eclipse (index
    ''' 1). It updates the battery state of charge, current and voltage through the battery model
    ''' functions, then sets pexcess, puseful and the dissipation terms. TimeStep is in days, hence
    ''' the factor 24 to turn current into ampere-hours.
    ''' </summary>
    Sub power_manager(ByVal TimeStep As Double)
        Dim pdc As Double
        Dim ipp As Double
        Dim temperature_derating As Double
        Dim current_derating As Double
        Dim eclispe As Integer

        'identify if there is an total or partial eclipse, then select between the required power during eclipse (1)
        'or during day light (0)
        If blnEclipse = True Then
            eclispe = 1
        Else
            eclispe = 0
        End If

        pbat_diss_charge = 0.0
        pbat_diss = 0.0

        printOnConsoleIfBebugMode("panels_power is: " + panels_power.ToString)
        printOnConsoleIfBebugMode("rendgs is: " + rendgs.ToString)

        ' For example, 100 W from the panels at rendgs 90 leaves 90 W on the bus and 10 W of
        ' conversion heat.
        pgs_diss = panels_power * (1.0! - rendgs / 100.0!)


        ' panels_power here is the power produced by the solar panels
        If panels_power * rendgs / 100.0 >= pdem(eclispe) Then

            ' A full battery is held at the maintenance current and loses charge only through
            ' self-discharge.
            If Not charging Then
                pbat = 0.0
                'Run Auto-discharge function
                batch = batch * self_discharge(T_battery, 1)
                'bati is current drawn from battery - used for current charge to calculate charge voltage
                bati = bat_courant_entretien
                bat_charge_time = 0L
            Else
                ' pdc is the surplus bus power per battery cell (bat_ns × bat_np cells)
                pdc = (panels_power * rendgs / 100.0 - pdem(eclispe)) / bat_ns / bat_np
                ' Coulomb counting with the previous step's current. For example, bati = 2 A for
                ' 0.5 h, with kcharge 1.25 and cnom 20 Ah, adds 2·0.5/25 = 0.04 to the charge.
                ipp = batch + bati * (TimeStep * 24) / (kcharge * cnom)
                bat_charge_time = CLng(bat_charge_time + TimeStep)
                ' Reaching full charge ends the charging phase; it restarts only through the
                ' shortfall branch.
                If ipp >= 1 Then
                    ipp = 1.0
                    charging = False
                    bat_charge_time = 0L
                End If
                batch = ipp
                bati = cnom * current_charge_ctpower(batch, pdc / cnom, bati / cnom, T_battery)
                ' Current and voltage limits apply here. When the voltage would exceed chvmax it
                ' is pinned there, and the current is recomputed for that constant voltage.
                If bati > ichmax Then bati = ichmax
                batv = charge_voltage(bati / cnom, T_battery, batch)
                If batv > chvmax Then
                    batv = chvmax
                    bati = current_charge_ctvoltage(batch, batv, bati / cnom, T_battery) * cnom
                End If
                ' The negative sign marks power taken into the battery. The fraction (kcharge −
                ' 1)/kcharge of it is lost as heat, for example 1/11 for kcharge 1.1.
                pbat = -bat_ns * bat_np * bati * batv
                pbat_diss_charge = Math.Abs(pbat * (kcharge - 1.0!) / kcharge)
            End If
            bat_discharge_time = 0L
        Else
            ' Any shortfall re-arms charging for when a surplus returns.
            charging = True
            temperature_derating = derating_temp(T_battery)
            current_derating = derating_current(bati / cnom)
            ' Capacity is derated for temperature and discharge rate before the charge is reduced.
            ' The result may drop below zero; it is clamped only after the new current and voltage
            ' are found.
            batch = batch - bati * (TimeStep * 24.0) / (temperature_derating * current_derating * cnom)
            ' Per-cell power the battery must supply, raised by its efficiency to cover its own
            ' losses.
            pdc = (pdem(eclispe) - panels_power * rendgs / 100) / bat_ns / (rendbat / 100) / bat_np
            bati = cnom * current_discharge_ctpower(batch, pdc / cnom, bati / cnom, T_battery)
            batv = discharge_voltage(bati / cnom, T_battery, batch)

            pbat = bat_ns * bat_np * bati * batv
            bat_discharge_time = CLng(bat_discharge_time + TimeStep)
            If batch <= 0.0 Then batch = 0.0
            pbat_diss = pbat * (1.0! - rendbat / 100.0!)
        End If
        ' Discharge power reaches the bus after rendbat losses, while negative charging power is
        ' subtracted in full. For example, 120 W converted, 100 W demand and pbat −15 W leave
        ' pexcess at 5 W.
        If pbat > 0 Then
            pexcess = panels_power * rendgs / 100.0 + pbat * rendbat / 100.0 - pdem(eclispe)
        Else
            pexcess = panels_power * rendgs / 100.0 + pbat - pdem(eclispe)
        End If

        ' A negative pexcess is unmet demand, so puseful drops by that amount.
        If pexcess < 0 Then
            puseful = pdem(eclispe) + pexcess
        Else
            puseful = pdem(eclispe)
        End If

        pcu_diss = puseful * diss(eclispe) / 100.0

        printOnConsoleIfBebugMode("pbat_diss is: " + pbat_diss.ToString)
        printOnConsoleIfBebugMode("pbat_diss_charge is: " + pbat_diss_charge.ToString)
        printOnConsoleIfBebugMode("pgs_diss is: " + pgs_diss.ToString)

        pdiss = pbat_diss + pbat_diss_charge + pgs_diss

        printOnConsoleIfBebugMode("pcu_diss is: " + pcu_diss.ToString)

        pdiss = pdiss + pcu_diss

        printOnConsoleIfBebugMode("pdiss is: " + pdiss.ToString)

        ' Surplus that feeds neither the bus nor the battery is counted as heat.
        If pexcess > 0 Then pdiss = pdiss + pexcess
    End Sub
    ''' <summary>
    ''' Integrates body and panel temperatures over TimeStep days, with secday turning them into
    ''' seconds. The body is a box with faces ±X, ±Y, ±Z; each face takes solar, albedo and Earth IR
    ''' power through its absorptivity or emissivity and loses σT⁴ radiation. Type2 panels mounted
    ''' on a face shade it, radiate their back side into it and conduct heat to it. Panels are then
    ''' updated using the body temperature already advanced this step.
    ''' </summary>
    Sub compute_thermal(ByVal Time As Double, ByVal TimeStep As Double)
        'type 1 : body thermal control
        Dim solphir(5) As Single
        Dim albfir(5) As Single
        Dim irfir(5) As Single
        Dim condfir(5) As Single
        Dim selfrad As Single
        Dim surf(5) As Single
        Dim vbody(5) As vector
        Dim vconv As vector
        Dim tetaface(5) As Single
        Dim earthsatantang(5) As Single
        Dim satpossun As vector
        Dim satearth As vector
        Dim pas1 As Double
        Dim paneltmp As CSolarPanel
        Dim j As Integer
        Dim fs1(1) As Double
        Dim fs2(1) As Double
        Dim firtot(1) As Double
        Dim alf(1) As Double
        Dim fs(1) As Double
        Dim eps(1) As Double
        Dim front_surface_coeff As Single
        Dim t As Integer

        ' Sun position in satellite axes
        satpossun = Satellite.getSatCOSCoords(Time, SunPos)

        'position of the face respectively X,-X,Y,-Y,Z,-Z
        vbody(0).X = 1
        vbody(0).Y = 0
        vbody(0).Z = 0

        vbody(1).X = -1
        vbody(1).Y = 0
        vbody(1).Z = 0

        vbody(2).X = 0
        vbody(2).Y = 1
        vbody(2).Z = 0

        vbody(3).X = 0
        vbody(3).Y = -1
        vbody(3).Z = 0

        vbody(4).X = 0
        vbody(4).Y = 0
        vbody(4).Z = 1

        vbody(5).X = 0
        vbody(5).Y = 0
        vbody(5).Z = -1


        For t = 0 To 5
            Select Case t
                Case 0 To 3
                    ' Faces ±X and ±Y use width × height; faces ±Z use satBodyWidth squared.
                    surf(t) = Satellite.satBodyWidth * Satellite.satBodyHeight
                Case 4 To 5
                    surf(t) = Satellite.satBodyWidth * Satellite.satBodyWidth
            End Select

            ' Clamping the cosine to [−1, 1] keeps Acos defined when rounding pushes the
            ' normalized dot product just outside that range.
            tetaface(t) = CSng(Math.Acos(Math.Max(-1, Math.Min(1, vctDot(satpossun, vbody(t)) / vctNorme(satpossun) / vctNorme(vbody(t))))))
            solphir(t) = CSng(flux_solaire * Math.Cos(tetaface(t)) * surf(t) * BodyAlf(t))

            ' Faces turned away from the Sun, or in eclipse, get no direct flux.
            If (blnEclipse = True) Or (Math.Cos(tetaface(t)) <= 0) Then solphir(t) = 0

            vconv.X = 0
            vconv.Y = 0
            vconv.Z = -1
            ' The transformed −Z vector serves as the Earth direction for each face's view-factor
            ' angle.
            satearth = Satellite.getSatCOSCoords(Time, vconv)

            earthsatantang(t) = CSng(Math.Acos(Math.Max(-1, Math.Min(1, vctDot(satearth, vbody(t)) / vctNorme(satearth) / vctNorme(vbody(t))))))
            ' facteur_vue expects degrees, hence the conversion from radians.
            albfir(t) = CSng(flux_albedo * facteur_vue(CSng(earthsatantang(t) * 180 / Math.PI)) * surf(t) * BodyAlf(t))
            irfir(t) = CSng(flux_ir * facteur_vue(CSng(earthsatantang(t) * 180 / Math.PI)) * surf(t) * BodyEps(t))

        Next
        'La puissance totale re&ccedil;ue est la somme par face de la puissance re&ccedil;ue par le ray soleil et la puissance re&ccedil;ue par le rayonnement de la terre. la partie diffuse du rayonnement solaire est soit negligee soit comptabilisee par une augmentation du flux albedo.
        'Sum of the solar panels flux in order to reduce the face flux
        For j = 1 To SolarPanels.Count
            paneltmp = CType(SolarPanels.Item(j), CSolarPanel)

            If paneltmp.PanelType = "Type2" Then
                Select Case paneltmp.PanelFace
                    Case "+ X"
                        ' A body-mounted panel covers PanelSurf of the face, so external fluxes
                        ' keep only the uncovered fraction, floored at 0 when the panel is larger
                        ' than the face. For example, 0.3 m² on a 1 m² face keeps 70%.
                        front_surface_coeff = Math.Max(1.0! - paneltmp.PanelSurf / surf(0), 0.0!)
                        solphir(0) = solphir(0) * front_surface_coeff
                        albfir(0) = albfir(0) * front_surface_coeff
                        irfir(0) = irfir(0) * front_surface_coeff
                        ' The panel's back side radiates into the face at the panel temperature,
                        ' and conduction adds heat when the panel is warmer than the body.
                        irfir(0) = CSng(irfir(0) + paneltmp.PanelSurf * paneltmp.PanelBackEps * C_Stefan * (paneltmp.PanelTemp + 273.15) ^ 4)
                        condfir(0) = paneltmp.PanelConduction * (paneltmp.PanelTemp - BodyTemp) * paneltmp.PanelSurf

                    Case "- X"
                        front_surface_coeff = Math.Max(1.0! - paneltmp.PanelSurf / surf(1), 0.0!)
                        solphir(1) = solphir(1) * front_surface_coeff
                        albfir(1) = albfir(1) * front_surface_coeff
                        irfir(1) = irfir(1) * front_surface_coeff
                        irfir(1) = CSng(irfir(1) + paneltmp.PanelSurf * paneltmp.PanelBackEps * C_Stefan * (paneltmp.PanelTemp + 273.15) ^ 4)
                        condfir(1) = paneltmp.PanelConduction * (paneltmp.PanelTemp - BodyTemp) * paneltmp.PanelSurf

                    Case "+ Y"
                        front_surface_coeff = Math.Max(1.0! - paneltmp.PanelSurf / surf(2), 0.0!)
                        solphir(2) = solphir(2) * front_surface_coeff
                        albfir(2) = albfir(2) * front_surface_coeff
                        irfir(2) = irfir(2) * front_surface_coeff
                        irfir(2) = CSng(irfir(2) + paneltmp.PanelSurf * paneltmp.PanelBackEps * C_Stefan * (paneltmp.PanelTemp + 273.15) ^ 4)
                        condfir(2) = paneltmp.PanelConduction * (paneltmp.PanelTemp - BodyTemp) * paneltmp.PanelSurf

                    Case "- Y"
                        front_surface_coeff = Math.Max(1.0! - paneltmp.PanelSurf / surf(3), 0.0!)
                        solphir(3) = solphir(3) * front_surface_coeff
                        albfir(3) = albfir(3) * front_surface_coeff
                        irfir(3) = irfir(3) * front_surface_coeff
                        irfir(3) = CSng(irfir(3) + paneltmp.PanelSurf * paneltmp.PanelBackEps * C_Stefan * (paneltmp.PanelTemp + 273.15) ^ 4)
                        condfir(3) = paneltmp.PanelConduction * (paneltmp.PanelTemp - BodyTemp) * paneltmp.PanelSurf

                    Case "+ Z"
                        front_surface_coeff = Math.Max(1.0! - paneltmp.PanelSurf / surf(4), 0.0!)
                        solphir(4) = solphir(4) * front_surface_coeff
                        albfir(4) = albfir(4) * front_surface_coeff
                        irfir(4) = irfir(4) * front_surface_coeff
                        irfir(4) = CSng(irfir(4) + paneltmp.PanelSurf * paneltmp.PanelBackEps * C_Stefan * (paneltmp.PanelTemp + 273.15) ^ 4)
                        condfir(4) = paneltmp.PanelConduction * (paneltmp.PanelTemp - BodyTemp) * paneltmp.PanelSurf

                    Case "- Z"
                        front_surface_coeff = Math.Max(1.0! - paneltmp.PanelSurf / surf(5), 0.0!)
                        solphir(5) = solphir(5) * front_surface_coeff
                        albfir(5) = albfir(5) * front_surface_coeff
                        irfir(5) = irfir(5) * front_surface_coeff
                        irfir(5) = CSng(irfir(5) + paneltmp.PanelSurf * paneltmp.PanelBackEps * C_Stefan * (paneltmp.PanelTemp + 273.15) ^ 4)
                        condfir(5) = paneltmp.PanelConduction * (paneltmp.PanelTemp - BodyTemp) * paneltmp.PanelSurf

                End Select
            End If
        Next
        'Computes the body temperture change
        printOnConsoleIfBebugMode("pdiss is:" & pdiss.ToString)

        selfrad = 0.0
        For t = 0 To 5
            printOnConsoleIfBebugMode("Face_SolarFlux(" + t.ToString + ") is:" + solphir(t).ToString)
            printOnConsoleIfBebugMode("Face_AlbedoFlux(" + t.ToString + ") is:" + albfir(t).ToString)
            printOnConsoleIfBebugMode("Face_IRFlux(" + t.ToString + ") is:" + irfir(t).ToString)
            printOnConsoleIfBebugMode("Face_conduct(" + t.ToString + ") is:" + condfir(t).ToString)
            selfrad = selfrad + solphir(t) + albfir(t) + irfir(t) + condfir(t)
            printOnConsoleIfBebugMode("X only add is:" & selfrad.ToString())
            printOnConsoleIfBebugMode("BodyTemp is:" + BodyTemp.ToString)

            printOnConsoleIfBebugMode("Face_Surf(" + t.ToString + ") is:" + surf(t).ToString)
            printOnConsoleIfBebugMode("BodyEps(" + t.ToString + ") is:" + BodyEps(t).ToString)
            ' Each face radiates at the body temperature in kelvin, with its own emissivity.
            selfrad = CSng(selfrad - C_Stefan * (BodyTemp + 273.15) ^ 4 * surf(t) * BodyEps(t))
            printOnConsoleIfBebugMode("X only neg is:" & selfrad.ToString())
        Next


        printOnConsoleIfBebugMode("pdiss is:" & pdiss.ToString)

        ' pdiss is the value power_manager left in the previous step.
        selfrad = CSng(selfrad + pdiss)

        printOnConsoleIfBebugMode("X pdiss:" & selfrad.ToString())
        printOnConsoleIfBebugMode("X is:" & selfrad.ToString())

        ' For example, a net 10 W into a body with BodySpecHeat 10000 J/K over one minute
        ' (TimeStep 1/1440 day, secday being seconds per day) raises BodyTemp by 0.06 K.
        pas1 = selfrad / BodySpecHeat * TimeStep * secday

        printOnConsoleIfBebugMode("BodySpecHeat is:" & BodySpecHeat.ToString())
        printOnConsoleIfBebugMode("deltaT is:" & pas1.ToString())

        BodyTemp = CSng(BodyTemp + pas1)

        'Computes the solar pnaels temperature change
        For j = 1 To SolarPanels.Count

            'get one solar panel
            Dim paneltmp2 As CSolarPanel = CType(SolarPanels.Item(j), CSolarPanel)

            With paneltmp2
                'compute the solar panel....
                'front side....
                alf(0) = .PanelCellAlf
                eps(0) = .PanelCellEps

                printOnConsoleIfBebugMode(" panel is:" + paneltmp2.ToString)
                printOnConsoleIfBebugMode(" Time is:" + Time.ToString)
                'fs1 is the solar day flux

                fs1(0) = flux_incident_solar(paneltmp2, 0.0!, Time)
                'fs2 is the albedo flux
                fs2(0) = flux_incident_albedo(paneltmp2, 0.0!, Time)

                printOnConsoleIfBebugMode(" fs1(0)  is:" + fs1(0).ToString)
                printOnConsoleIfBebugMode(" fs2(0) is:" + fs2(0).ToString)

                'fs is the total solar flux
                fs(0) = fs1(0) + fs2(0)
                'Firtot is the IR flux from the earth
                firtot(0) = flux_incident_ir(paneltmp2, 0.0!, Time)
                'backside

                alf(1) = .PanelBackAlf
                eps(1) = .PanelBackEps
                ' π gives the back face: cos(θ + π) = −cos θ for the Sun, |θ − π| for the Earth terms.
                fs(1) = flux_incident_solar(paneltmp2, Math.PI, Time) + flux_incident_albedo(paneltmp2, Math.PI, Time)
                firtot(1) = flux_incident_ir(paneltmp2, Math.PI, Time)

                ' A Type2 panel's back side faces the body, so it gets no external flux; body
                ' radiation and conduction are added below instead.
                If paneltmp2.PanelType = "Type2" Then
                    fs(1) = 0.0
                    firtot(1) = 0.0
                End If

                ' The panel balance computed after these prints absorbs alf·fs and eps·firtot on
                ' each side and emits (eps(0) + eps(1))σT⁴, all multiplied by PanelSurf.
                printOnConsoleIfBebugMode("Thermal balance in panel C_Stefan is:" + C_Stefan.ToString)
                printOnConsoleIfBebugMode("Thermal balance in panel .PanelSurf is:" + paneltmp2.PanelSurf.ToString)
                printOnConsoleIfBebugMode("Thermal balance in panel .PanelTemp is:" + paneltmp2.PanelTemp.ToString)

                printOnConsoleIfBebugMode("Thermal balance in panel alf(0) is:" + alf(0).ToString)
                printOnConsoleIfBebugMode("Thermal balance in panel fs(0) is:" + fs(0).ToString)
                printOnConsoleIfBebugMode("Thermal balance in panel  eps(0) is:" + eps(0).ToString)
                printOnConsoleIfBebugMode("Thermal balance in panel  fir(0) is:" + firtot(0).ToString)

                printOnConsoleIfBebugMode("Thermal balance in panel alf(1) is:" + alf(1).ToString)
                printOnConsoleIfBebugMode("Thermal balance in panel fs(1) is:" + fs(1).ToString)
                printOnConsoleIfBebugMode("Thermal balance in panel  eps(1) is:" + eps(1).ToString)
                printOnConsoleIfBebugMode("Thermal balance in panel  fir(1) is:" + firtot(1).ToString)



                'compute the radiative balance of the panel...
                selfrad = CSng((alf(0) * fs(0) + eps(0) * firtot(0) + alf(1) * fs(1) + eps(1) * firtot(1) - (eps(0) + eps(1)) * C_Stefan * (paneltmp2.PanelTemp + 273.15) ^ 4) * paneltmp2.PanelSurf)

                printOnConsoleIfBebugMode("Thermal balance in panel X is:" + selfrad.ToString)

                If paneltmp2.PanelType = "Type2" Then

                    Select Case paneltmp2.PanelFace

                        Case "+ X"
                            selfrad = CSng(selfrad + BodyEps(0) * C_Stefan * (BodyTemp + 273.15) ^ 4 * paneltmp2.PanelSurf)
                        Case "- X"
                            selfrad = CSng(selfrad + BodyEps(1) * C_Stefan * (BodyTemp + 273.15) ^ 4 * paneltmp2.PanelSurf)
                        Case "+ Y"
                            selfrad = CSng(selfrad + BodyEps(2) * C_Stefan * (BodyTemp + 273.15) ^ 4 * paneltmp2.PanelSurf)
                        Case "- Y"
                            selfrad = CSng(selfrad + BodyEps(3) * C_Stefan * (BodyTemp + 273.15) ^ 4 * paneltmp2.PanelSurf)
                        Case "+ Z"
                            selfrad = CSng(selfrad + BodyEps(4) * C_Stefan * (BodyTemp + 273.15) ^ 4 * paneltmp2.PanelSurf)
                        Case "- Z"
                            selfrad = CSng(selfrad + BodyEps(5) * C_Stefan * (BodyTemp + 273.15) ^ 4 * paneltmp2.PanelSurf)
                    End Select

                    printOnConsoleIfBebugMode("Add conduction with body .PanelConduction is:" + paneltmp2.PanelConduction.ToString)
                    printOnConsoleIfBebugMode("Add conduction with body BodyTemp is:" + BodyTemp.ToString)
                    printOnConsoleIfBebugMode("Add conduction with body .PanelTemp is:" + paneltmp2.PanelTemp.ToString)
                    printOnConsoleIfBebugMode("Add conduction with body .PanelSurf is:" + paneltmp2.PanelSurf.ToString)

                    ' Conduction mirrors the term given to the body, with the opposite sign.
                    selfrad = selfrad + paneltmp2.PanelConduction * (BodyTemp - paneltmp2.PanelTemp) * paneltmp2.PanelSurf
                    printOnConsoleIfBebugMode("Add conduction with body X is:" + selfrad.ToString)
                End If

                printOnConsoleIfBebugMode(".PanelSpecHeat for panelTmp is:" + .PanelSpecHeat.ToString)
                printOnConsoleIfBebugMode("X for panelTmp is:" + selfrad.ToString)
                printOnConsoleIfBebugMode("TimeStep for panelTmp is:" + TimeStep.ToString)
                printOnConsoleIfBebugMode("secday for panelTmp is:" + secday.ToString)

                ' Same explicit time step as the body, using the panel's own heat capacity.
                pas1 = selfrad / .PanelSpecHeat * TimeStep * secday
                printOnConsoleIfBebugMode("deltaT for panelTmp is:" + pas1.ToString)
                'Set the solar panel parameters
                paneltmp2.PanelTemp = CSng(paneltmp2.PanelTemp + pas1)
                ' Only the front-side fluxes are stored on the panel.
                paneltmp2.PanelSolarFlux = CSng(fs1(0))
                paneltmp2.PanelAlbedoFlux = CSng(fs2(0))
                paneltmp2.PanelIRFlux = CSng(firtot(0))
            End With
        Next

    End Sub
    ''' <summary>
    ''' Direct sunlight on one panel side: angle 0 for the front, π for the back. Because cos(θ + π)
    ''' = −cos θ, one side is lit only when the other is not. The result is zero in eclipse or when
    ''' the side faces away.
    ''' </summary>
    Function flux_incident_solar(ByVal panel As CSolarPanel, ByVal angle As Single, ByVal Time As Double) As Double
        Dim costetasun As Double
        Dim flux_solar As Double

        costetasun = Math.Cos(panel.SunIncidence(Time) + angle)
        printOnConsoleIfBebugMode("costetasun for flux_incident_solar is:" + costetasun.ToString)
        If blnEclipse = True Then costetasun = 0.0
        If costetasun > 0 Then
            flux_solar = flux_solaire * costetasun
        Else
            flux_solar = 0.0
        End If

        printOnConsoleIfBebugMode("flux_incident_solar for flux_incident_solar is:" + flux_solar.ToString)
        Return flux_solar

    End Function
    ''' <summary>
    ''' Albedo on one panel side, using the absolute angle between that side's normal and the Earth
    ''' direction, converted to degrees for facteur_vue.
    ''' </summary>
    Function flux_incident_albedo(ByVal panel As CSolarPanel, ByVal angle As Single, ByVal Time As Double) As Double
        Dim tetaearth As Double

        printOnConsoleIfBebugMode("Time for flux_incident_solar is:" + Time.ToString)
        printOnConsoleIfBebugMode("angle for flux_incident_solar is:" + angle.ToString)

        tetaearth = Math.Abs(panel.EarthIncidence(Time) - angle)
        printOnConsoleIfBebugMode("tetaearth for flux_incident_solar is:" + tetaearth.ToString)
        Return flux_albedo * facteur_vue(CSng(tetaearth * 180 / Math.PI))

    End Function
    Function flux_incident_ir(ByVal panel As CSolarPanel, ByVal angle As Single, ByVal Time As Double) As Double
        Dim tetaearth As Double
        Dim flux_ir As Double

        printOnConsoleIfBebugMode(" panel.EarthIncidence(Time) is:" + panel.EarthIncidence(Time).ToString)
        printOnConsoleIfBebugMode(" flux_ir is:" + power.flux_ir.ToString)
        printOnConsoleIfBebugMode(" facteur_vue(tetaearth * 180 / pi) is:" + facteur_vue(CSng(tetaearth * 180 / Math.PI)).ToString)
        ' Uses the same Earth angle as flux_incident_albedo but scales the Earth IR flux instead.
        tetaearth = Math.Abs(panel.EarthIncidence(Time) - angle)
        printOnConsoleIfBebugMode(" tetaearth is:" + tetaearth.ToString)
        flux_ir = power.flux_ir * facteur_vue(CSng(tetaearth * 180 / Math.PI))
        printOnConsoleIfBebugMode(" flux_incident_ir is:" + flux_ir.ToString)
        Return flux_ir

    End Function
    ''' <summary>
    ''' View factor from a surface to the Earth, given the angle a in degrees between the surface
    ''' normal and the Earth direction. fp0 is the face-on value: flux_calculation's polynomial
    ''' times sin² of the Earth half-angle, which equals (RE/R)². Below 90° the factor falls
    ''' linearly with a, with a slope that grows with log(R − RE); beyond 90° a quadratic fit
    ''' applies. Results under 0.001 become 0, and R must exceed RE for Asin and Log.
    ''' </summary>
    Function facteur_vue(ByVal a As Single) As Single
        ' View factor between earth and spacecraft
        Dim fp0 As Single
        Dim R As Single
        Dim earth_angle_from_sat As Double

        R = CSng(vctNorme(SatPos))
        earth_angle_from_sat = Math.Asin(RE / R)

        printOnConsoleIfBebugMode(" R is:" + R.ToString)
        printOnConsoleIfBebugMode(" earth_angle_from_sat is:" + earth_angle_from_sat.ToString)

        fp0 = CSng((0.664 + 0.521 * earth_angle_from_sat - 0.203 * earth_angle_from_sat * earth_angle_from_sat) * Math.Sin(earth_angle_from_sat) * Math.Sin(earth_angle_from_sat))

        printOnConsoleIfBebugMode(" fp0 is:" + fp0.ToString)
        printOnConsoleIfBebugMode(" RE is:" + RE.ToString)
        printOnConsoleIfBebugMode(" a is:" + a.ToString)
        printOnConsoleIfBebugMode("  Math.Log(R - RE) is:" + Math.Log(R - RE).ToString)


        ' At a = 0 the bracket is 1, so facteur_vue equals fp0.
        If a < 90 Then
            facteur_vue = CSng(fp0 * (1 - 0.0031 * a - 0.0007422222222222222 * a * Math.Log(R - RE)))
            printOnConsoleIfBebugMode(" facteur_vue IF is:" + facteur_vue.ToString)
            If facteur_vue < 0.001 Then facteur_vue = 0
        Else
            facteur_vue = CSng(fp0 * (0.00005367 * a ^ 2 - 0.02345 * a + 2.395 - (0.1091 - 0.000002833 * a ^ 2 - 0.000215 * a) * Math.Log(R - RE)))
            printOnConsoleIfBebugMode(" facteur_vue ELSE is:" + facteur_vue.ToString)
            If facteur_vue < 0.001 Then facteur_vue = 0
        End If

        printOnConsoleIfBebugMode(" facteur_vue is:" + facteur_vue.ToString)

    End Function

    ''' <summary>
    ''' Returns its argument so calls can be used inline. The text is written to the console only
    ''' when inDebugMode is set, which initialize_power clears.
    ''' </summary>
    Public Function printOnConsoleIfBebugMode(ByVal str As String) As String
        If inDebugMode Then
            Console.WriteLine(str)
        End If
        Return str
    End Function
End Module
