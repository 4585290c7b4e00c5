' Edits the battery model held in the shared power_bat structure. Choosing a battery type either
' loads one of two fixed sets of charge and discharge curve points, or, for type 3, unlocks the
' curve frames for manual editing. Each curve (ch0, ch1, ch2 and och for charge; de0, de1, de2 and
' de100 for discharge) is a six-element array, and the box bat_txt_r_c edits element c of chr.
' Every Leave handler checks that the text is numeric, passes it through a value_* helper, stores
' it, rewrites the box from the stored value, and redraws the charge plot after curve edits. Every
' Leave also sets blnIsNewPrj. Option Strict Off is what lets the radio handlers read
' eventSender.Checked on a plain Object through late binding.
Option Strict Off
Option Explicit On
Partial Public Class frmPowerConf
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Bound to SelectionChangeCommitted rather than SelectedIndexChanged, so it runs only when the
	''' user commits a choice, not when code sets the index. Indexes 0 and 1 share one preset, 2 has
	''' its own, and 3 switches to manual editing. Any other index, such as -1 with nothing
	''' selected, matches no case but still stores the index and calls update_power_conf.
	''' </summary>
	Private Sub bat_cmb_type_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_cmb_type.SelectionChangeCommitted
		' The index is stored before the Select so that bat_type always matches the list,
		' including for index 3, which writes no curve values.
		power_bat.bat_type = bat_cmb_type.SelectedIndex
		
		Select Case power_bat.bat_type
			' Both of the first two list entries load the same preset. Across the four charge
			' arrays, element 0 rises 0, 15, 65, 120, which is the strict order that the Leave
			' handlers for bat_txt_x_0 later enforce through their bounds.
			Case 0, 1
				
                ' ch0 carries only element 3 (1.3); its slope-like elements stay 0. The same
                ' pattern holds for de0 and de100.
                power_bat.ch0(0) = 0
                power_bat.ch0(1) = 0
                power_bat.ch0(2) = 0
                power_bat.ch0(3) = 1.3
                power_bat.ch0(4) = 0
                power_bat.ch0(5) = 0
				
                power_bat.ch1(0) = 15
                power_bat.ch1(1) = 0.1
                power_bat.ch1(2) = -5
                power_bat.ch1(3) = 1.4
                power_bat.ch1(4) = -0.001
                power_bat.ch1(5) = 0.01
				
                power_bat.ch2(0) = 65
                power_bat.ch2(1) = 0.5
                power_bat.ch2(2) = -5
                power_bat.ch2(3) = 1.41
                power_bat.ch2(4) = -0.001
                power_bat.ch2(5) = 0.01
				
                ' och keeps element 0 above ch2(0) (120 against 65), so that the upper bound
                ' passed when editing ch2(0), och(0) - 0.0001, stays above the lower one.
                power_bat.och(0) = 120
                power_bat.och(1) = 0.1
                power_bat.och(2) = -5
                power_bat.och(3) = 1.59
                power_bat.och(4) = -0.002
                power_bat.och(5) = 0.02
				
                ' Discharge arrays follow the same six-element layout. Here element 0 rises 0, 15,
                ' 95, 100, and element 3 falls 1.3, 1.21, 1.2, 1.
                power_bat.de0(0) = 0
                power_bat.de0(1) = 0
                power_bat.de0(2) = 0
                power_bat.de0(3) = 1.3
                power_bat.de0(4) = 0
                power_bat.de0(5) = 0
				
                power_bat.de1(0) = 15
                power_bat.de1(1) = 0.1
                power_bat.de1(2) = -5
                power_bat.de1(3) = 1.21
                power_bat.de1(4) = 0.001
                power_bat.de1(5) = -0.01
				
                power_bat.de2(0) = 95
                power_bat.de2(1) = 0.1
                power_bat.de2(2) = -2
                power_bat.de2(3) = 1.2
                power_bat.de2(4) = 0.001
                power_bat.de2(5) = -0.01
				
                ' de100 is pinned at element 0 = 100, the end point of the discharge series.
                power_bat.de100(0) = 100
                power_bat.de100(1) = 0
                power_bat.de100(2) = 0
                power_bat.de100(3) = 1
                power_bat.de100(4) = 0
                power_bat.de100(5) = 0
				
                ' Capacity ratios relative to the nominal capacity. The cmax_cnom edit box limits
                ' this value to 1.0 to 1.9999, and the preset's 1.2 falls inside that range.
                power_bat.cmax_cnom = 1.2
                power_bat.c10_cnom = 0.6
				
                ' Temperature and capacity limits are written only to power_bat; unlike kcharge
                ' and chvmax, no text box is refreshed here.
                power_bat.tbatmin = -50
                power_bat.cmin100 = 30
                power_bat.tbat99 = 50
                power_bat.tc0 = 100
                power_bat.tc50 = 15
				
                ' Preset curves lock both curve frames, so their boxes cannot be edited until type
                ' 3 is chosen.
                bat_frm_charge.Enabled = False
                bat_frm_decharge.Enabled = False
				
                ' These two values are echoed to their gst_ boxes at once, so the general settings
                ' display the preset. The curve boxes are not refreshed in this handler.
                power_bat.kcharge = 1.05
                gst_txt_kcharge.Text = CStr(power_bat.kcharge)
				
                power_bat.chvmax = 1.55
                gst_txt_chvmax.Text = CStr(power_bat.chvmax)
				
			' Preset for the third entry. Element 3 values are higher (3.3 to 4.15). Because they
			' still fall below the 4.9999 upper bound used for ch0(3) and ch1(3), these values
			' pass unchanged if the user later re-enters them.
			Case 2
				
                power_bat.ch0(0) = 0
                power_bat.ch0(1) = 0
                power_bat.ch0(2) = 0
                power_bat.ch0(3) = 3.3
                power_bat.ch0(4) = 0
                power_bat.ch0(5) = 0
				
                power_bat.ch1(0) = 20
                power_bat.ch1(1) = 0
                power_bat.ch1(2) = -5
                power_bat.ch1(3) = 4.15
                power_bat.ch1(4) = -0.001
                power_bat.ch1(5) = 0.4
				
                power_bat.ch2(0) = 80
                power_bat.ch2(1) = 0
                power_bat.ch2(2) = -5
                power_bat.ch2(3) = 4.15
                power_bat.ch2(4) = -0.001
                power_bat.ch2(5) = 0.15
				
                power_bat.och(0) = 100
                power_bat.och(1) = 0
                power_bat.och(2) = -5
                power_bat.och(3) = 4.15
                power_bat.och(4) = -0.001
                power_bat.och(5) = 0.15
				
                power_bat.de0(0) = 0
                power_bat.de0(1) = 0
                power_bat.de0(2) = 0
                power_bat.de0(3) = 4.1
                power_bat.de0(4) = 0
                power_bat.de0(5) = 0
				
                power_bat.de1(0) = 20
                power_bat.de1(1) = 0.1
                power_bat.de1(2) = -5
                power_bat.de1(3) = 3.6
                power_bat.de1(4) = 0.002
                power_bat.de1(5) = -0.4
				
                power_bat.de2(0) = 80
                power_bat.de2(1) = 0.1
                power_bat.de2(2) = -2
                power_bat.de2(3) = 3.4
                power_bat.de2(4) = 0.002
                power_bat.de2(5) = -0.4
				
                power_bat.de100(0) = 100
                power_bat.de100(1) = 0
                power_bat.de100(2) = 0
                power_bat.de100(3) = 2.8
                power_bat.de100(4) = 0
                power_bat.de100(5) = 0
				
                power_bat.cmax_cnom = 1
                power_bat.c10_cnom = 0.8
				
                power_bat.tbatmin = -50
                power_bat.cmin100 = 30
                power_bat.tbat99 = 50
				
                ' Unlike the first preset, tc0 and tc50 are set here after the temperature group,
                ' with values 500 and 300 against 100 and 15.
                power_bat.tc0 = 500
                power_bat.tc50 = 300
				
                bat_frm_charge.Enabled = False
                bat_frm_decharge.Enabled = False
				
                power_bat.kcharge = 1
                gst_txt_kcharge.Text = CStr(power_bat.kcharge)
				
                power_bat.chvmax = 4
                gst_txt_chvmax.Text = CStr(power_bat.chvmax)
				
			' Manual mode only unlocks the frames. The curve arrays keep whatever the last preset
			' or edit left in them, so the starting point for editing depends on the previous
			' selection.
			Case 3
                bat_frm_charge.Enabled = True
                bat_frm_decharge.Enabled = True
				
		End Select
		
		' Mise à jour des grah
        update_power_conf()

	End Sub
	
	''' <summary>
	''' CheckedChanged fires for the radio button being cleared as well as for the one being set;
	''' testing Checked means one redraw per switch instead of two.
	''' </summary>
	Private Sub bat_ch_opt_courant_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_ch_opt_courant.CheckedChanged
		If eventSender.Checked Then trace_charge_bat()
	End Sub
	
	Private Sub bat_ch_opt_temp_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_ch_opt_temp.CheckedChanged
		If eventSender.Checked Then trace_charge_bat()
	End Sub
	
	''' <summary>
	''' Same single-redraw rule as the charge options, but the discharge plot is redrawn through
	''' trace_discharge_bat.
	''' </summary>
	Private Sub bat_dch_opt_courant_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_dch_opt_courant.CheckedChanged
		If eventSender.Checked Then trace_discharge_bat()
	End Sub
	
	Private Sub bat_dch_opt_temp_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_dch_opt_temp.CheckedChanged
		If eventSender.Checked Then trace_discharge_bat()
	End Sub
	
	''' <summary>
	''' Edits bat_ns, a whole-number count. The result goes through value_down3 with 1 as its bound
	''' figure, and no curve is redrawn.
	''' </summary>
	Private Sub bat_txt_ns_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_ns.Leave
		
		' With Option Strict Off, the string is compared numerically with Int of itself, so "3"
		' passes and "3.5" fails (3.5 against 3). The AndAlso stops Int from running on
		' non-numeric text. Zero passes this test itself.
		If IsNumeric(bat_txt_ns.Text) AndAlso bat_txt_ns.Text = Int(bat_txt_ns.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_ns.Text)
            value_limited = value_down3(value_limited, 1, True)
            power_bat.bat_ns = value_limited
			bat_txt_ns.Text = Format(power_bat.bat_ns, "#0")
		Else
			' On rejection, the box is rewritten from the stored value and focus is pulled back,
			' so the user stays on the field. The stored count is left unchanged.
			MsgBox("Please enter a non-zero integer !", MsgBoxStyle.OkOnly)
			bat_txt_ns.Text = Format(power_bat.bat_ns, "#0")
			bat_txt_ns.Focus()
		End If
		
		' Set on every Leave, whether the input was accepted or rejected.
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' Same rules as bat_txt_ns, applied to bat_np.
	''' </summary>
	Private Sub bat_txt_np_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_np.Leave
		
		If IsNumeric(bat_txt_np.Text) AndAlso bat_txt_np.Text = Int(bat_txt_np.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_np.Text)
            value_limited = value_down3(value_limited, 1, True)
            power_bat.bat_np = value_limited
			bat_txt_np.Text = Format(power_bat.bat_np, "#0")
		Else
			MsgBox("Please enter a non-zero integer !", MsgBoxStyle.OkOnly)
			bat_txt_np.Text = Format(power_bat.bat_np, "#0")
			bat_txt_np.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' Edits ch0(0), the first charge breakpoint.
	''' </summary>
	Private Sub bat_txt_0_0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_0_0.Leave
		If IsNumeric(bat_txt_0_0.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_0_0.Text)
            ' The bounds are 0 and ch1(0) - 0.0001, tying this value below the next breakpoint.
            ' With the first preset, that gives 0 to 14.9999.
            value_limited = value_limiter3(value_limited, 0, power_bat.ch1(0) - 0.0001)
            power_bat.ch0(0) = value_limited
			' Shown with one decimal while bounds work in steps of 0.0001. As a result, 14.9999
			' displays as "15.0" even though the stored value stays below ch1(0).
			bat_txt_0_0.Text = Format(power_bat.ch0(0), "#0.0")
            ' Redrawn only after a stored change. The rejection branch leaves the plot as it was.
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_0_0.Text = Format(power_bat.ch0(0), "#0.0")
			bat_txt_0_0.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' ch0(1) and ch0(2) pass through value_down3 with 0 and True. The "#0.000" format then shows
	''' three decimals of the stored result.
	''' </summary>
	Private Sub bat_txt_0_1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_0_1.Leave
		If IsNumeric(bat_txt_0_1.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_0_1.Text)
            value_limited = value_down3(value_limited, 0, True)
            power_bat.ch0(1) = value_limited
			bat_txt_0_1.Text = Format(power_bat.ch0(1), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_0_1.Text = Format(power_bat.ch0(1), "#0.000")
			bat_txt_0_1.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	Private Sub bat_txt_0_2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_0_2.Leave
		If IsNumeric(bat_txt_0_2.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_0_2.Text)
            value_limited = value_down3(value_limited, 0, True)
            power_bat.ch0(2) = value_limited
			bat_txt_0_2.Text = Format(power_bat.ch0(2), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_0_2.Text = Format(power_bat.ch0(2), "#0.000")
			bat_txt_0_2.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' ch0(3) goes through value_limiter3 with bounds 1.0 and 4.9999. Both presets (1.3 and 3.3)
	''' lie inside that range.
	''' </summary>
	Private Sub bat_txt_0_3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_0_3.Leave
		If IsNumeric(bat_txt_0_3.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_0_3.Text)
            value_limited = value_limiter3(value_limited, 1.0, 4.9999)
            power_bat.ch0(3) = value_limited
			bat_txt_0_3.Text = Format(power_bat.ch0(3), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_0_3.Text = Format(power_bat.ch0(3), "#0.000")
			bat_txt_0_3.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' Edits ch0(4), a signed value.
	''' </summary>
	Private Sub bat_txt_0_4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_0_4.Leave
		If IsNumeric(bat_txt_0_4.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_0_4.Text)
            ' value_up3 works on the magnitude and the sign is put back afterwards. For example,
            ' -0.005 is sent as 0.005 with figure 0.01, and the result is multiplied by -1. An
            ' input of 0 gives Sign 0, so 0 is stored whatever value_up3 returns.
            value_limited = value_up3(System.Math.Abs((value_limited)), 0.01, True) * Math.Sign(value_limited)
            power_bat.ch0(4) = value_limited
			bat_txt_0_4.Text = Format(power_bat.ch0(4), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_0_4.Text = Format(power_bat.ch0(4), "#0.000")
			bat_txt_0_4.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' Same sign-restoring pattern as ch0(4), with figure 1 instead of 0.01.
	''' </summary>
	Private Sub bat_txt_0_5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_0_5.Leave
		If IsNumeric(bat_txt_0_5.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_0_5.Text)
            value_limited = value_up3(System.Math.Abs((value_limited)), 1, True) * Math.Sign(value_limited)
            power_bat.ch0(5) = value_limited
			bat_txt_0_5.Text = Format(power_bat.ch0(5), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_0_5.Text = Format(power_bat.ch0(5), "#0.000")
			bat_txt_0_5.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' Edits ch1(0), the middle charge breakpoint.
	''' </summary>
	Private Sub bat_txt_1_0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_1_0.Leave
		If IsNumeric(bat_txt_1_0.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_1_0.Text)
            ' Both neighbours bound it: ch0(0) + 0.0001 below and ch2(0) - 0.0001 above. With the
            ' first preset, that gives 0.0001 to 64.9999. If earlier edits ever put ch0(0) above
            ' ch2(0), these bounds cross.
            value_limited = value_limiter3(value_limited, power_bat.ch0(0) + 0.0001, power_bat.ch2(0) - 0.0001)
            power_bat.ch1(0) = value_limited
			bat_txt_1_0.Text = Format(power_bat.ch1(0), "#0.0")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_1_0.Text = Format(power_bat.ch1(0), "#0.0")
			bat_txt_1_0.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' ch1(1), ch1(2) and ch1(5) use the sign-restoring pattern with figures 1, 10 and 1. The
	''' preset -5 in ch1(2) is therefore sent as magnitude 5 with figure 10, then negated.
	''' </summary>
	Private Sub bat_txt_1_1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_1_1.Leave
		If IsNumeric(bat_txt_1_1.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_1_1.Text)
            value_limited = value_up3(System.Math.Abs((value_limited)), 1, True) * Math.Sign(value_limited)
            power_bat.ch1(1) = value_limited
			bat_txt_1_1.Text = Format(power_bat.ch1(1), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_1_1.Text = Format(power_bat.ch1(1), "#0.000")
			bat_txt_1_1.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	Private Sub bat_txt_1_2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_1_2.Leave
		If IsNumeric(bat_txt_1_2.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_1_2.Text)
            value_limited = value_up3(System.Math.Abs((value_limited)), 10, True) * Math.Sign(value_limited)
            power_bat.ch1(2) = value_limited
			bat_txt_1_2.Text = Format(power_bat.ch1(2), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_1_2.Text = Format(power_bat.ch1(2), "#0.000")
			bat_txt_1_2.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' ch1(3) shares the 1.0 to 4.9999 bounds used for ch0(3).
	''' </summary>
	Private Sub bat_txt_1_3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_1_3.Leave
		If IsNumeric(bat_txt_1_3.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_1_3.Text)
            value_limited = value_limiter3(value_limited, 1.0, 4.9999)
            power_bat.ch1(3) = value_limited
			bat_txt_1_3.Text = Format(power_bat.ch1(3), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_1_3.Text = Format(power_bat.ch1(3), "#0.000")
			bat_txt_1_3.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' Signed like ch0(4), with figure 0.01. A preset value such as -0.001 is sent as 0.001, then
	''' negated.
	''' </summary>
	Private Sub bat_txt_1_4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_1_4.Leave
		If IsNumeric(bat_txt_1_4.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_1_4.Text)
            value_limited = value_up3(System.Math.Abs((value_limited)), 0.01, True) * Math.Sign(value_limited)
            power_bat.ch1(4) = value_limited
			bat_txt_1_4.Text = Format(power_bat.ch1(4), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_1_4.Text = Format(power_bat.ch1(4), "#0.000")
			bat_txt_1_4.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' Same sign-restoring pattern as ch1(1), with figure 1.
	''' </summary>
	Private Sub bat_txt_1_5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_1_5.Leave
		If IsNumeric(bat_txt_1_5.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_1_5.Text)
            value_limited = value_up3(System.Math.Abs((value_limited)), 1, True) * Math.Sign(value_limited)
            power_bat.ch1(5) = value_limited
			bat_txt_1_5.Text = Format(power_bat.ch1(5), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_1_5.Text = Format(power_bat.ch1(5), "#0.000")
			bat_txt_1_5.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' Edits ch2(0), the last editable charge breakpoint.
	''' </summary>
	Private Sub bat_txt_2_0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_2_0.Leave
		If IsNumeric(bat_txt_2_0.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_2_0.Text)
            ' Bounded by ch1(0) + 0.0001 and och(0) - 0.0001. The och array has no edit box in
            ' this form, so och(0) from the current preset sets the ceiling (119.9999 or 99.9999).
            value_limited = value_limiter3(value_limited, power_bat.ch1(0) + 0.0001, power_bat.och(0) - 0.0001)
            power_bat.ch2(0) = value_limited
			' This breakpoint is shown with three decimals, while ch0(0) and ch1(0) use one.
			bat_txt_2_0.Text = Format(power_bat.ch2(0), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_2_0.Text = Format(power_bat.ch2(0), "#0.000")
			bat_txt_2_0.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' ch2(1), ch2(2) and ch2(5) repeat the ch1 sign-restoring rules with figures 1, 10 and 1.
	''' </summary>
	Private Sub bat_txt_2_1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_2_1.Leave
		If IsNumeric(bat_txt_2_1.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_2_1.Text)
            value_limited = value_up3(System.Math.Abs((value_limited)), 1, True) * Math.Sign(value_limited)
            power_bat.ch2(1) = value_limited
			bat_txt_2_1.Text = Format(power_bat.ch2(1), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_2_1.Text = Format(power_bat.ch2(1), "#0.000")
			bat_txt_2_1.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	Private Sub bat_txt_2_2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_2_2.Leave
		If IsNumeric(bat_txt_2_2.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_2_2.Text)
            value_limited = value_up3(System.Math.Abs((value_limited)), 10, True) * Math.Sign(value_limited)
            power_bat.ch2(2) = value_limited
			bat_txt_2_2.Text = Format(power_bat.ch2(2), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_2_2.Text = Format(power_bat.ch2(2), "#0.000")
			bat_txt_2_2.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' ch2(3) allows a wider range than ch0(3) and ch1(3), with an upper bound of 9.9999 instead of
	''' 4.9999.
	''' </summary>
	Private Sub bat_txt_2_3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_2_3.Leave
		If IsNumeric(bat_txt_2_3.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_2_3.Text)
            value_limited = value_limiter3(value_limited, 1.0, 9.9999)
            power_bat.ch2(3) = value_limited
			bat_txt_2_3.Text = Format(power_bat.ch2(3), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_2_3.Text = Format(power_bat.ch2(3), "#0.000")
			bat_txt_2_3.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' Signed like ch1(4), with figure 0.01.
	''' </summary>
	Private Sub bat_txt_2_4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_2_4.Leave
		If IsNumeric(bat_txt_2_4.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_2_4.Text)
            value_limited = value_up3(System.Math.Abs((value_limited)), 0.01, True) * Math.Sign(value_limited)
            power_bat.ch2(4) = value_limited
			bat_txt_2_4.Text = Format(power_bat.ch2(4), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_2_4.Text = Format(power_bat.ch2(4), "#0.000")
			bat_txt_2_4.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' Last charge-curve box. It follows the same sign-restoring pattern as ch2(1), with figure 1.
	''' </summary>
	Private Sub bat_txt_2_5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_2_5.Leave
		If IsNumeric(bat_txt_2_5.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_2_5.Text)
            value_limited = value_up3(System.Math.Abs((value_limited)), 1, True) * Math.Sign(value_limited)
            power_bat.ch2(5) = value_limited
			bat_txt_2_5.Text = Format(power_bat.ch2(5), "#0.000")
            trace_charge_bat()
        Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_2_5.Text = Format(power_bat.ch2(5), "#0.000")
			bat_txt_2_5.Focus()
        End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' Edits the nominal capacity cnom, which the ratios cmax_cnom and c10_cnom are measured
	''' against. The value goes through value_down3 with 0 and False, the only call here that passes
	''' False, and no plot is redrawn.
	''' </summary>
	Private Sub bat_txt_c_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_c.Leave
		If IsNumeric(bat_txt_c.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_c.Text)
            value_limited = value_down3(value_limited, 0, False)
            power_bat.cnom = value_limited
			bat_txt_c.Text = Format(power_bat.cnom, "#0.000")
		Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_c.Text = Format(power_bat.cnom, "#0.000")
			bat_txt_c.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub
	
	''' <summary>
	''' Edits cmax_cnom. Its bounds of 1.0 and 1.9999 cover both preset values (1.2 and 1). Like the
	''' capacity box, it does not trigger a redraw.
	''' </summary>
	Private Sub bat_txt_cmax_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_cmax.Leave
		If IsNumeric(bat_txt_cmax.Text) Then
            Dim value_limited As Double = CDbl(bat_txt_cmax.Text)
            value_limited = value_limiter3(value_limited, 1.0, 1.9999)
            power_bat.cmax_cnom = value_limited
			bat_txt_cmax.Text = Format(power_bat.cmax_cnom, "#0.000")
		Else
			MsgBox("Please enter a number !", MsgBoxStyle.OkOnly)
			bat_txt_cmax.Text = Format(power_bat.cmax_cnom, "#0.000")
			bat_txt_cmax.Focus()
		End If
		
		' The flag is raised even when the entry was rejected and the old value restored.
		blnIsNewPrj = True
		
	End Sub
End Class
