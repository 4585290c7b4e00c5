' Event handlers for a power-configuration form, covering battery and solar-cell parameters. Each
' Leave handler checks that its text box holds a number and converts it. It adjusts the value with
' value_up3, value_down3, value_limiter3 or explicit ordering rules, stores it in power_bat or
' power, and rewrites the box from the stored field. It then redraws the matching chart and sets
' blnIsNewPrj. If the input is not a number, a message box is shown, the stored value is put back
' into the box and focus returns to it. graph_cosaprox and graph_cellule build point lists from
' the shared power fields and bind them to chart controls, so each field must be stored before the
' redraw runs.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmPowerConf
    Inherits System.Windows.Forms.Form

    Private Sub bat_txt_och_4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_och_4.Leave
        Dim value As Double

        If IsNumeric(bat_txt_och_4.Text) Then
            ' Under Option Strict Off the text converts implicitly to Double. The IsNumeric test
            ' above makes the conversion succeed.
            value = bat_txt_och_4.Text
            ' value_up3 receives only the magnitude, and the result is multiplied by the original
            ' sign, so a negative entry such as -0.5 stays negative. An entry of zero gives Sign =
            ' 0, so the result is 0 whatever value_up3 returns.
            value = value_up3(System.Math.Abs(value), 0.01, True) * System.Math.Sign(value)
            power_bat.och(4) = value
            ' The box is rewritten from the stored field, so it shows the adjusted value, not the
            ' raw typed text.
            bat_txt_och_4.Text = Format(power_bat.och(4), "#0.000")
            trace_charge_bat()
        Else
            ' On invalid input the stored och(4) is left unchanged and the box is refilled from
            ' it.
            MsgBox("Please enter a number !")
            bat_txt_och_4.Text = Format(power_bat.och(4), "#0.000")
            bat_txt_och_4.Focus()
        End If
        ' Set in both branches, so even a rejected entry marks the project as changed.
        blnIsNewPrj = True
    End Sub

    Private Sub bat_txt_och_5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_och_5.Leave
        Dim value As Double

        If IsNumeric(bat_txt_och_5.Text) Then
            value = bat_txt_och_5.Text
            ' Same sign-preserving handling as och(4), but value_up3 gets 1 as its second argument
            ' instead of 0.01.
            value = value_up3(System.Math.Abs(value), 1, True) * System.Math.Sign(value)
            power_bat.och(5) = value
            bat_txt_och_5.Text = Format(power_bat.och(5), "#0.000")
            trace_charge_bat()
        Else
            MsgBox("Please enter a number !")
            bat_txt_och_5.Text = Format(power_bat.och(5), "#0.000")
            bat_txt_och_5.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    Private Sub bat_txt_t99_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_t99.Leave
        Dim value As Double

        If IsNumeric(bat_txt_t99.Text) Then
            value = bat_txt_t99.Text

            ' tbat99 must stay strictly above tbatmin. An entry at or below it becomes tbatmin +
            ' 0.0001: with tbatmin = 20, typing 10 stores 20.0001, which displays as 20.000.
            If value <= power_bat.tbatmin Then
                pwr_lblmsg.Text = "WARNING: Max and min temperature must be different !"
                value = (power_bat.tbatmin + 0.0001)
            End If

            power_bat.tbat99 = value

            bat_txt_t99.Text = Format(power_bat.tbat99, "#0.000")
            ' The capacity-versus-temperature trace is redrawn only after tbat99 is stored, so it
            ' reads the new value.
            trace_capacity_temp()
        Else
            MsgBox("Please enter a number !")
            bat_txt_t99.Text = Format(power_bat.tbat99, "#0.000")
            bat_txt_t99.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    Private Sub bat_txt_tc0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_tc0.Leave
        Dim value As Double

        If IsNumeric(bat_txt_tc0.Text) Then
            value = bat_txt_tc0.Text
            ' tc0 is adjusted by value_down3 against the current tc50.
            value = value_down3(value, power_bat.tc50, True)
            power_bat.tc0 = value
            bat_txt_tc0.Text = Format(power_bat.tc0, "#0.000")
            trace_autodecharge()
        Else
            MsgBox("Please enter a number !")
            bat_txt_tc0.Text = Format(power_bat.tc0, "#0.000")
            bat_txt_tc0.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    Private Sub bat_txt_tc50_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_tc50.Leave
        Dim value As Double

        If IsNumeric(bat_txt_tc50.Text) Then
            value = bat_txt_tc50.Text
            ' tc50 passes through value_limiter3 with 0.0001 and the current tc0 as bounds,
            ' pairing with the tc0 handler above.
            value = value_limiter3(value, 0.0001, power_bat.tc0)
            power_bat.tc50 = value
            bat_txt_tc50.Text = Format(power_bat.tc50, "#0.000")
            trace_autodecharge()
        Else
            MsgBox("Please enter a number !")
            bat_txt_tc50.Text = Format(power_bat.tc50, "#0.000")
            bat_txt_tc50.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    Private Sub bat_txt_tmin_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_tmin.Leave
        Dim value As Double
        If IsNumeric(bat_txt_tmin.Text) Then
            value = bat_txt_tmin.Text

            ' Mirror of the tbat99 rule: tbatmin must stay strictly below tbat99, so an entry at
            ' or above it becomes tbat99 - 0.0001.
            If value >= power_bat.tbat99 Then
                pwr_lblmsg.Text = "WARNING: Max and min temperature must be different !"
                value = (power_bat.tbat99 - 0.0001)
            End If

            power_bat.tbatmin = value

            bat_txt_tmin.Text = Format(power_bat.tbatmin, "#0.000")
            trace_capacity_temp()
        Else
            MsgBox("Please enter a number !")
            bat_txt_tmin.Text = Format(power_bat.tbatmin, "#0.000")
            bat_txt_tmin.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Builds one curve over 0 to 90 degrees in 1-degree steps. It is 100·cos(θ) up to cell_tetad,
    ''' then a quadratic blend down to cell_tetam, then 0 up to 90.
    ''' </summary>
    Private Sub graph_cosaprox()
        Dim k As Integer
        ' Degrees-to-radians factor (π/180). Both the coefficients and the loop arguments are
        ' computed in radians.
        Dim RAD As Single = 0.017453292
        Dim a(2) As Double
        Dim aa As Double
        Dim bb As Double
        Dim alist As ArrayList = New ArrayList
        Dim clist As ArrayList = New ArrayList

        ' TETAS commence a TETAS max-TETAD et fini a TETAS max + TETAD
        bb = power.cell_tetam * RAD
        aa = power.cell_tetad * RAD
        ' The three coefficients define p(x) = a0·x² + a1·x + a2 so that p(aa) = cos(aa), p'(aa) =
        ' -sin(aa) and p(bb) = 0. The curve therefore joins the cosine with no jump or kink and
        ' reaches zero at cell_tetam. When cell_tetam equals cell_tetad, bb - aa is zero and this
        ' divides by zero.
        a(0) = (System.Math.Sin(aa) * (bb - aa) - System.Math.Cos(aa)) / System.Math.Pow((bb - aa), 2)
        a(1) = -System.Math.Sin(aa) - 2 * a(0) * aa
        ' a2 is what forces p(bb) = 0. For example, with tetad = 60 and tetam = 90, the blend
        ' starts at 100·cos 60° = 50 and falls to 0 at 90°.
        a(2) = -a(0) * bb * bb - a(1) * bb

        k = 0
        ' k is an integer, so this loop covers every whole degree up to cell_tetad. The next loop
        ' continues from the first degree above it.
        Do While k <= power.cell_tetad
            alist.Add(k)
            clist.Add(System.Math.Cos((k * RAD)) * 100.0#)
            k = k + 1
        Loop

        Do While k <= power.cell_tetam
            alist.Add(k)
            ' The quadratic is evaluated at k·RAD and scaled by 100, the same percent scale as the
            ' cosine section.
            clist.Add(100.0# * (a(0) * k * RAD * k * RAD + a(1) * k * RAD + a(2)))
            k = k + 1
        Loop

        ' The curve is padded with zeros up to 90. If cell_tetam is 90 or more, this loop adds
        ' nothing.
        Do While k <= 90
            alist.Add(k)
            clist.Add(0)
            k = k + 1
        Loop

        'Show the curves
        With cel_cosaprox_graph
            .ChartAreas("ChartArea1").AxisX.Minimum = 0
            .ChartAreas("ChartArea1").AxisX.Maximum = 90
            .ChartAreas("ChartArea1").AxisY.Minimum = 0
            .ChartAreas("ChartArea1").AxisY.Maximum = 100
            .ChartAreas("ChartArea1").AxisX.Interval = 10
            .ChartAreas("ChartArea1").AxisY.Interval = 10
            ' Clearing first makes each call replace the series instead of adding another one with
            ' the same name.
            .Series.Clear()

            .Series.Add("s")
            .Series("s").Points.DataBindXY(alist, clist)
            .Series("s").ChartType = DataVisualization.Charting.SeriesChartType.Spline
            .Series("s").ShadowOffset = 1
            .Series("s").BorderColor = System.Drawing.Color.AliceBlue
            .Series("s").BorderWidth = 2
            .Series("s").Color = System.Drawing.Color.Navy
        End With
    End Sub
    ''' <summary>
    ''' Draws three current or power curves against voltage: at the reference temperature, at 50 °C
    ''' and at 75 °C. The same diode-style model is used each time, and the BEOL factors are applied
    ''' when cel_opt_beol_1 is checked.
    ''' </summary>
    Private Sub graph_cellule()
        Dim k As Short
        Dim voc As Single
        Dim imp As Single
        Dim v As Single
        Dim isc As Single
        Dim i As Single
        Dim vmp As Single
        Dim ideal As Single
        Dim Rs0 As Single
        Dim list25_1 As ArrayList = New ArrayList
        Dim list25_2 As ArrayList = New ArrayList
        Dim list50_1 As ArrayList = New ArrayList
        Dim list50_2 As ArrayList = New ArrayList
        Dim list75_1 As ArrayList = New ArrayList
        Dim list75_2 As ArrayList = New ArrayList

        With cel_charac_graph

            .ChartAreas("ChartArea1").AxisX.Title = "Voltage"
            ' The Y title follows the current/power option. The same option decides below whether
            ' i or i·v is stored.
            If cel_opt_cour.Checked Then
                .ChartAreas("ChartArea1").AxisY.Title = "Current"
            Else
                .ChartAreas("ChartArea1").AxisY.Title = "Power"
            End If

            'Ajusting scale changes
            .ChartAreas("ChartArea1").AxisX.IntervalAutoMode = DataVisualization.Charting.IntervalAutoMode.VariableCount
            ' VariableCount lets the chart choose the tick count, since the ranges change with ns,
            ' the temperature and the BEOL factors.
            .ChartAreas("ChartArea1").AxisY.IntervalAutoMode = DataVisualization.Charting.IntervalAutoMode.VariableCount

            'Draw Curve for ref temperature
            'curve for ref temperature
            voc = power.cell_voc
            vmp = power.cell_vmp
            imp = power.cell_imp
            isc = power.cell_isc
            'apply Beol modifications if necessary
            If cel_opt_beol_1.Checked Then
                voc = power.cell_radvoc * voc
                vmp = power.cell_radvmp * vmp
                imp = power.cell_radimp * imp
                isc = power.cell_radisc * isc
            End If
            ' Create array for series charting
            For k = 1 To 101 Step 1
                ' k runs 1 to 101, giving 101 points from 0 to voc·ns in steps of 1 %.
                v = voc * (k - 1) / 100.0F * power.cell_ns
                ' Rs0 is chosen so that exp((vmp - voc) / Rs0) = (isc - imp) / isc. With the
                ' "-1" terms neglected, the curve then passes close to (vmp·ns, imp). The log
                ' needs isc > imp, and Rs0 is positive only while voc > vmp. Example with the
                ' Ga-As defaults: ln(0.53 / 0.03) ≈ 2.872, so Rs0 ≈ 0.14 / 2.872 ≈ 0.0487.
                Rs0 = ((voc - vmp) / System.Math.Log(isc / (isc - imp)))
                ' Scales the exponential so that the current is exactly zero at v = voc·ns. With
                ' the example above, exp(1 / 0.0487) ≈ 8.2e8, so ideal is about 6.4e-10.
                ideal = isc / (System.Math.Exp(voc / Rs0) - 1)
                ' At v = 0 this gives i = isc. The end points of each curve are therefore (0,
                ' isc) and (voc·ns, 0).
                i = isc - ideal * (System.Math.Exp((v / Rs0 / power.cell_ns)) - 1)
                ' The current is clamped at zero so that rounding in Single arithmetic near v =
                ' voc·ns cannot plot a negative current or power.
                If i < 0 Then i = 0
                list25_1.Add(v)
                If cel_opt_cour.Checked Then
                    list25_2.Add(i)
                Else
                    ' In power mode the Y value is i·v, which is zero at both ends of the curve.
                    list25_2.Add(i * v)
                End If
            Next k

            'Draw Curve for 50C
            voc = power.cell_voc + power.cell_dvoc * (50.0F - power.cell_tref)
            vmp = power.cell_vmp + power.cell_dvmp * (50.0F - power.cell_tref)
            imp = power.cell_imp + power.cell_dimp * (50.0F - power.cell_tref)
            isc = power.cell_isc + power.cell_disc * (50.0F - power.cell_tref)
            'apply Beol modifications if necessary
            If cel_opt_beol_1.Checked Then
                voc = power.cell_radvoc * voc
                vmp = power.cell_radvmp * vmp
                imp = power.cell_radimp * imp
                isc = power.cell_radisc * isc
            End If
            For k = 1 To 101 Step 1
                v = voc * (k - 1) / 100.0F * power.cell_ns
                ' Rs0 uses the shifted values, so isc > imp must also hold at 50 °C and 75 °C.
                ' With the Ga-As defaults and tref 25, at 75 °C isc = 0.545 and imp = 0.5125,
                ' which still satisfies it.
                Rs0 = ((voc - vmp) / System.Math.Log(isc / (isc - imp)))
                ideal = isc / (System.Math.Exp(voc / Rs0) - 1)
                i = isc - ideal * (System.Math.Exp((v / Rs0 / power.cell_ns)) - 1)
                If i < 0 Then i = 0

                list50_1.Add(v)
                If cel_opt_cour.Checked Then
                    list50_2.Add(i)
                Else
                    list50_2.Add(i * v)
                End If
            Next k

            'Draw Curve for 75C
            voc = power.cell_voc + power.cell_dvoc * (75.0F - power.cell_tref)
            vmp = power.cell_vmp + power.cell_dvmp * (75.0F - power.cell_tref)
            imp = power.cell_imp + power.cell_dimp * (75.0F - power.cell_tref)
            isc = power.cell_isc + power.cell_disc * (75.0F - power.cell_tref)
            'apply Beol modifications if necessary
            If cel_opt_beol_1.Checked Then
                voc = power.cell_radvoc * voc
                vmp = power.cell_radvmp * vmp
                imp = power.cell_radimp * imp
                isc = power.cell_radisc * isc
            End If
            For k = 1 To 101 Step 1
                v = voc * (k - 1) / 100.0F * power.cell_ns
                Rs0 = ((voc - vmp) / System.Math.Log(isc / (isc - imp)))
                ideal = isc / (System.Math.Exp(voc / Rs0) - 1)
                i = isc - ideal * (System.Math.Exp((v / Rs0 / power.cell_ns)) - 1)
                If i < 0 Then i = 0

                list75_1.Add(v)
                If cel_opt_cour.Checked Then
                    list75_2.Add(i)
                Else
                    list75_2.Add(i * v)
                End If
            Next k

            'Show the curves
            .Series.Clear()

            ' The series names appear as legend labels. The "Tref" series is plotted from the
            ' first pair of lists, whatever cell_tref holds.
            .Series.Add("Tref")
            .Series("Tref").Points.DataBindXY(list25_1, list25_2)
            .Series("Tref").ChartType = DataVisualization.Charting.SeriesChartType.Spline
            .Series("Tref").ShadowOffset = 1
            .Series("Tref").BorderWidth = 2
            .Series("Tref").Color = System.Drawing.Color.Yellow

            .Series.Add("50°C")
            .Series("50°C").Points.DataBindXY(list50_1, list50_2)
            .Series("50°C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
            .Series("50°C").ShadowOffset = 1
            .Series("50°C").BorderWidth = 2
            .Series("50°C").Color = System.Drawing.Color.Orange

            .Series.Add("75°C")
            .Series("75°C").Points.DataBindXY(list75_1, list75_2)
            .Series("75°C").ChartType = DataVisualization.Charting.SeriesChartType.Spline
            .Series("75°C").ShadowOffset = 1
            .Series("75°C").BorderWidth = 2
            .Series("75°C").Color = System.Drawing.Color.Red

        End With

    End Sub

    Private Sub cel_cmb_type_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_cmb_type.SelectionChangeCommitted
        ' SelectionChangeCommitted is raised only for user selections, so setting the index in
        ' code does not overwrite the stored values with defaults.
        power.cell_type = cel_cmb_type.SelectedIndex
        Select Case power.cell_type
            Case 0 ' default for Ga-As
                power.cell_isc = 0.53
                power.cell_imp = 0.5
                power.cell_voc = 1.0
                power.cell_vmp = 0.86
                power.cell_disc = 0.0003
                power.cell_dimp = 0.00025
                power.cell_dvoc = -0.002
                power.cell_dvmp = -0.002
                power.cell_surf = 16.0
                power.cell_eff = 0.18
            Case 1 ' default for Silicon
                power.cell_isc = 1.0
                power.cell_imp = 0.95
                power.cell_voc = 0.54
                power.cell_vmp = 0.45
                power.cell_disc = 0.0012
                power.cell_dimp = 0.0009
                power.cell_dvoc = -0.002
                power.cell_dvmp = -0.002
                power.cell_surf = 20.0
                power.cell_eff = 0.16
            ' For the personalized type the current cell values are kept unchanged.
            Case 2 ' personalized
        End Select

        ' Called after the defaults are written, so the refresh sees the new values.
        update_power_conf()

    End Sub

    Private Sub cel_opt_cour_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_opt_cour.CheckedChanged
        ' CheckedChanged fires on both the option being unchecked and the one being checked.
        ' Redrawing only for the checked sender avoids drawing twice. The Checked lookup on an
        ' Object is late-bound under Option Strict Off.
        If eventSender.Checked Then
            graph_cellule()
        End If
    End Sub
    Private Sub cel_opt_puiss_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_opt_puiss.CheckedChanged
        If eventSender.Checked Then
            graph_cellule()
        End If
    End Sub

    Private Sub cel_opt_beol_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cel_opt_beol_0.Click
        ' Both BEOL click handlers test cel_opt_beol_0, so they act the same whichever option was
        ' clicked. When it is unchecked, the factor boxes are enabled and show the stored factors.
        Select Case cel_opt_beol_0.Checked
            Case False
                cel_txt_radisc.Enabled = True
                cel_txt_radimp.Enabled = True
                cel_txt_radvoc.Enabled = True
                cel_txt_radvmp.Enabled = True
                ' The Single fields are assigned to Text without Format, so they show their
                ' default string form.
                cel_txt_radisc.Text = power.cell_radisc
                cel_txt_radimp.Text = power.cell_radimp
                cel_txt_radvoc.Text = power.cell_radvoc
                cel_txt_radvmp.Text = power.cell_radvmp
                cel_txt_eff.Text = Format(power.cell_eff * 100, "0.0")
            ' With beol_0 checked the boxes are disabled and show "1", but power.cell_rad* keep
            ' their stored values. graph_cellule ignores them because it tests cel_opt_beol_1.
            Case True
                cel_txt_radisc.Enabled = False
                cel_txt_radimp.Enabled = False
                cel_txt_radvoc.Enabled = False
                cel_txt_radvmp.Enabled = False
                cel_txt_radisc.Text = "1"
                cel_txt_radimp.Text = "1"
                cel_txt_radvoc.Text = "1"
                cel_txt_radvmp.Text = "1"
                cel_txt_eff.Text = Format(power.cell_eff * 100, "0.0")
        End Select
        graph_cellule()
    End Sub

    Private Sub cel_opt_beol_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cel_opt_beol_1.Click
        ' Tests cel_opt_beol_0 as the handler above does, with identical branches.
        Select Case cel_opt_beol_0.Checked
            Case False
                cel_txt_radisc.Enabled = True
                cel_txt_radimp.Enabled = True
                cel_txt_radvoc.Enabled = True
                cel_txt_radvmp.Enabled = True
                cel_txt_radisc.Text = power.cell_radisc
                cel_txt_radimp.Text = power.cell_radimp
                cel_txt_radvoc.Text = power.cell_radvoc
                cel_txt_radvmp.Text = power.cell_radvmp
                cel_txt_eff.Text = Format(power.cell_eff * 100, "0.0")
            Case True
                cel_txt_radisc.Enabled = False
                cel_txt_radimp.Enabled = False
                cel_txt_radvoc.Enabled = False
                cel_txt_radvmp.Enabled = False
                cel_txt_radisc.Text = "1"
                cel_txt_radimp.Text = "1"
                cel_txt_radvoc.Text = "1"
                cel_txt_radvmp.Text = "1"
                cel_txt_eff.Text = Format(power.cell_eff * 100, "0.0")
        End Select
        graph_cellule()
    End Sub

    Private Sub cel_txt_dimp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_dimp.Leave
        Dim value As Double
        If IsNumeric(cel_txt_dimp.Text) Then
            value = cel_txt_dimp.Text
            ' The temperature coefficients for current are kept within the bounds -0.05 and 0.0499
            ' and shown with five decimals.
            value = value_limiter3(value, -0.05, 0.0499)
            power.cell_dimp = value
            cel_txt_dimp.Text = Format(power.cell_dimp, "0.00000")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_dimp.Text = Format(power.cell_dimp, "0.00000")
            cel_txt_dimp.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    Private Sub cel_txt_disc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_disc.Leave
        Dim value As Double
        If IsNumeric(cel_txt_disc.Text) Then
            value = cel_txt_disc.Text
            value = value_limiter3(value, -0.05, 0.0499)
            power.cell_disc = value
            cel_txt_disc.Text = Format(power.cell_disc, "0.00000")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_disc.Text = Format(power.cell_disc, "0.00000")
            cel_txt_disc.Focus()
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub cel_txt_dvmp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_dvmp.Leave
        Dim value As Double
        If IsNumeric(cel_txt_dvmp.Text) Then
            value = cel_txt_dvmp.Text
            ' Voltage coefficients use the same bounds as the current ones but are shown with only
            ' three decimals.
            value = value_limiter3(value, -0.05, 0.0499)
            power.cell_dvmp = value
            cel_txt_dvmp.Text = Format(power.cell_dvmp, "#0.000")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_dvmp.Text = Format(power.cell_dvmp, "#0.000")
            cel_txt_dvmp.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    Private Sub cel_txt_dvoc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_dvoc.Leave
        Dim value As Double
        If IsNumeric(cel_txt_dvoc.Text) Then
            value = cel_txt_dvoc.Text
            value = value_limiter3(value, -0.05, 0.0499)
            power.cell_dvoc = value
            cel_txt_dvoc.Text = Format(power.cell_dvoc, "#0.000")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_dvoc.Text = Format(power.cell_dvoc, "#0.000")
            cel_txt_dvoc.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    Private Sub cel_txt_eff_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cel_txt_eff.Leave
        Dim value As Double
        If IsNumeric(cel_txt_eff.Text) Then
            value = cel_txt_eff.Text
            ' The entry is a percentage between 0.01 and 100. It is stored as a fraction, so 18 is
            ' stored as 0.18 and displayed again as 18.0.
            value = value_limiter3(value, 0.01, 100.0)
            power.cell_eff = CSng(value) / 100
            cel_txt_eff.Text = Format(power.cell_eff * 100, "#0.0")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_eff.Text = Format(power.cell_eff * 100, "#0.0")
            cel_txt_eff.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    Private Sub cel_txt_imp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_imp.Leave
        Dim value As Double
        If IsNumeric(cel_txt_imp.Text) Then
            value = cel_txt_imp.Text
            value = value_limiter3(value, 0.0, 9.999)
            power.cell_imp = value
            ' Keeps imp below isc, which the logarithm for Rs0 in graph_cellule needs. With isc =
            ' 0.53, typing 0.6 stores 0.51.
            If power.cell_imp >= power.cell_isc Then power.cell_imp = power.cell_isc - 0.02
            cel_txt_imp.Text = Format(power.cell_imp, "#0.00")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_imp.Text = Format(power.cell_imp, "#0.00")
            cel_txt_imp.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    Private Sub cel_txt_isc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_isc.Leave
        Dim value As Double
        If IsNumeric(cel_txt_isc.Text) Then
            value = cel_txt_isc.Text
            value = value_limiter3(value, 0.0, 9.999)
            power.cell_isc = value
            ' Mirror rule: isc is kept above imp. With imp = 0.5, typing 0.4 stores 0.52.
            If power.cell_isc <= power.cell_imp Then power.cell_isc = power.cell_imp + 0.02
            cel_txt_isc.Text = Format(power.cell_isc, "#0.00")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_isc.Text = Format(power.cell_isc, "#0.00")
            cel_txt_isc.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    Private Sub cel_txt_ns_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_ns.Leave
        Dim value As Double
        ' Comparing the text with Int of itself, under Option Strict Off, rejects fractional
        ' entries such as "3.5" while accepting "3".
        If IsNumeric(cel_txt_ns.Text) AndAlso cel_txt_ns.Text = Int(cel_txt_ns.Text) Then
            value = cel_txt_ns.Text
            ' The number of cells in series is limited to 1 through 99. It multiplies the voltage
            ' axis in graph_cellule and divides v inside the exponent.
            value = value_limiter3(value, 1.0, 99.0)
            power.cell_ns = value
            cel_txt_ns.Text = Format(power.cell_ns, "#0")
            graph_cellule()
        Else
            MsgBox("Please enter an integer !")
            cel_txt_ns.Text = Format(power.cell_ns, "#0")
            cel_txt_ns.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    Private Sub cel_txt_radimp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_radimp.Leave
        Dim value As Double
        If IsNumeric(cel_txt_radimp.Text) Then
            value = cel_txt_radimp.Text
            value = value_limiter3(value, 0.0, 1.0199)
            power.cell_radimp = value
            ' Keeps the BEOL-scaled short-circuit current above the scaled imp by raising radisc
            ' to 1.02·radimp·imp/isc. With the Ga-As defaults and radimp = 1, a radisc of 0.9
            ' gives 0.477 ≤ 0.5, so radisc becomes about 0.962.
            If power.cell_radisc * power.cell_isc <= power.cell_radimp * power.cell_imp Then power.cell_radisc = 1.02 * power.cell_radimp * power.cell_imp / power.cell_isc
            cel_txt_radimp.Text = Format(power.cell_radimp, "#0.000")
            ' The radisc box is refreshed too, because the rule above may have changed radisc.
            cel_txt_radisc.Text = Format(power.cell_radisc, "#0.000")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_radimp.Text = Format(power.cell_radimp, "#0.000")
            cel_txt_radimp.Focus()
        End If
        blnIsNewPrj = True
    End Sub


End Class
