''' <summary>
''' Refreshes the form's power-flow and battery displays from the shared `power` values, the
''' `blnEclipse` flag and the `bat_ns` and `bat_np` multipliers. `update_panels` is the public entry
''' point: it fills the battery panel first, then the power panel. Each panel sets label text,
''' colours and arrow visibility from the signs and sizes of those values, and nothing is cached
''' between calls.
''' </summary>
Public Class frmPowerDiagram

    Private Sub update_panel_pow()

        ' The flag sets the index into `power.pdem`: 0 when not in eclipse, 1 in eclipse.
        Dim indic As Integer
        'panels
        If blnEclipse = False Then
            indic = 0
            img_pan_eclipse.Visible = False
        ElseIf blnEclipse = True Then
            indic = 1
            img_pan_eclipse.Visible = True
        End If

        'arrows battery
        If Format(power.pbat, "0.00") < 0 Then
            ' A negative battery power shows the charge arrow and the charge dissipation label.
            lab_pbat.ForeColor = Color.Red
            fl_charge.Visible = True
            fl_decharge.Visible = False
            lab_pbat_diss.Visible = False
            lab_diss_charge.Visible = True
        ElseIf power.pbat = 0 Then
            lab_pbat.ForeColor = Color.Black
            fl_charge.Visible = False
            fl_decharge.Visible = False
            lab_pbat_diss.Visible = False
            lab_diss_charge.Visible = True
        Else
            lab_pbat.ForeColor = Color.Black
            fl_charge.Visible = False
            fl_decharge.Visible = True
            lab_pbat_diss.Visible = True
            lab_diss_charge.Visible = False
        End If

        If power.panels_power = 0 Then
            fl_gs.Visible = False
        Else
            fl_gs.Visible = True
        End If

        'power
        lab_pgs.Text = Format(power.panels_power, "0.00 ")
        ' The label shows only the size of the value, because the arrows already show its
        ' direction.
        lab_pbat.Text = Format(Math.Abs(power.pbat), "0.00 ")
        ' Available power is the excess plus the demand for the current eclipse state.
        lab_pava.Text = Format(power.pexcess + power.pdem(indic), "0.00 ")

        Dim pexc As Double
        ' Excess at or below 0.005 is shown as zero in red, so 0.004 appears as 0.00 and the shunt
        ' arrow is hidden.
        If power.pexcess <= 0.005 Then
            fl_shunt.Visible = False
            lab_exc.ForeColor = Color.Red
            lab_pava.ForeColor = Color.Red
            lab_puse.ForeColor = Color.Red
            pexc = 0
        Else
            fl_shunt.Visible = True
            lab_exc.ForeColor = Color.Black
            lab_pava.ForeColor = Color.Black
            lab_puse.ForeColor = Color.Black
            pexc = power.pexcess
        End If

        lab_exc.Text = Format(pexc, "0.00 ")
        lab_puse.Text = Format(power.puseful, "0.00 ")

        lab_pgs_diss.Text = Format(power.pgs_diss, "0.00 ")
        lab_pbat_diss.Text = Format(power.pbat_diss, "0.00 ")
        lab_diss_charge.Text = Format(power.pbat_diss_charge, "0.00 ")

        lab_disscu.Text = Format(power.pcu_diss, "0.00 ")

    End Sub

    Private Sub update_panel_bat()

        If power.pbat > 0 Then
            lab_state.Text = "Discharge..."
            ' A battery that is discharging with charge at or below zero is reported as
            ' discharged.
            If power.batch <= 0 Then
                lab_state.Text = "Discharged..."
            End If
        ElseIf power.pbat = 0 Then
            lab_state.Text = "Wait..."
        Else
            lab_state.Text = "Charge..."
        End If

        ' The displayed values are scaled by `bat_ns` and `bat_np`, so 1.2 with `bat_ns` of 10
        ' shows 12.00 V.
        lab_voltmeter.Text = Format(power.batv * bat_ns, "00.00") + " V"
        lab_amperemeter.Text = Format(power.bati * bat_np, "00.00") + " A"

        Label3.Text = Format(power.batch, "#0.0%")
        ' The charge is a fraction, so 0.75 sets the bar to 75.
        prg_chargemeter.Value = power.batch * 100

        ' A charge of exactly 0.2 fails both tests and falls through to red.
        If power.batch >= 0.5 Then
            prg_chargemeter.ForeColor = Color.Green
        ElseIf 0.2 < power.batch AndAlso power.batch < 0.5 Then
            prg_chargemeter.ForeColor = Color.Orange
        Else
            prg_chargemeter.ForeColor = Color.Red
        End If

    End Sub

    Public Sub update_panels()
        update_panel_bat()
        update_panel_pow()
    End Sub

    Private Sub cmd_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_close.Click
        Me.Close()
    End Sub

End Class
