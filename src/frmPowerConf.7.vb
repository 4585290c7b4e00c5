' Validates and stores battery model parameters typed into the form's text boxes, with one Leave
' handler per box. Each handler follows the same path: check the text with IsNumeric, convert it
' with CDbl, pass it through one of the Utilitaires helpers with bounds specific to that box,
' narrow it to Single into an element of power_bat, rewrite the box from the stored value with
' three decimals, then call a trace routine. Non-numeric text shows a message, restores the box
' from power_bat and returns focus to it. Both branches set blnIsNewPrj. Some bounds are read from
' other power_bat elements, so several entries depend on values already stored.
Option Strict Off
Option Explicit On
Partial Public Class frmPowerConf
	Inherits System.Windows.Forms.Form
	
    Private Sub bat_txt_c10_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_c10.Leave
		
		Dim value As Double
		
		' IsNumeric rejects empty or blank text, so clearing the box reaches the Else branch
		' instead of CDbl.
		If IsNumeric(bat_txt_c10.Text) Then
			' CDbl reads the text using the current culture's number rules, the same rules
			' IsNumeric has just applied.
			value = CDbl(bat_txt_c10.Text)
			' The limits 0.0001 and 0.9999 passed here exclude 0 and 1 themselves. The helper's
			' result, not the raw input, is what gets stored.
			value = Utilitaires.value_limiter3(value, 0.0001, 0.9999)
			' CSng narrows the Double to Single, so the stored value keeps about seven significant
			' digits.
			power_bat.c10_cnom = CSng(value)
			' The box is refilled from the stored field rather than from value, so it shows what
			' power_bat actually holds. Format rounds only the display: 0.12345 is stored but
			' shown as 0.123. Leaving the box again re-reads that text and stores 0.123.
			bat_txt_c10.Text = Format(power_bat.c10_cnom, "#0.000")
			' This call comes after the store, so it runs with the updated c10_cnom.
			trace_discharge_bat()
		Else
			' A message box is modal, so the restore and refocus below run only after the user
			' dismisses it.
			MsgBox("Please enter a number !")
			' The last stored value is put back, so the box never keeps the rejected text.
			bat_txt_c10.Text = Format(power_bat.c10_cnom, "#0.000")
			' Focus goes back to the rejected box so the user corrects it before moving on.
			bat_txt_c10.Focus()
		End If
		
		' This runs on both branches, so a rejected entry also sets the flag.
		blnIsNewPrj = True

	End Sub

    Private Sub bat_txt_cmin_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_cmin.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_cmin.Text) Then
			value = CDbl(bat_txt_cmin.Text)
			' This follows the same pattern as c10, but with limits 0 and 99.9999. It calls
			' trace_capacity_temp instead of the discharge trace.
			value = Utilitaires.value_limiter3(value, 0, 99.9999)
			power_bat.cmin100 = CSng(value)
			bat_txt_cmin.Text = Format(power_bat.cmin100, "#0.000")
			' This is the only handler here that calls trace_capacity_temp.
			trace_capacity_temp()
		Else
			MsgBox("Please enter a number !")
			bat_txt_cmin.Text = Format(power_bat.cmin100, "#0.000")
			bat_txt_cmin.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d0_0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d0_0.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d0_0.Text) Then
			value = CDbl(bat_txt_d0_0.Text)
			' de0 entries 0 to 3 all go through value_down3 with 0 and True rather than a lower
			' and upper pair. Changing de0(0) does not recheck de1(0), whose limits were read from
			' de0(0) only when its own box was left.
			value = Utilitaires.value_down3(value, 0, True)
			power_bat.de0(0) = CSng(value)
			bat_txt_d0_0.Text = Format(power_bat.de0(0), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d0_0.Text = Format(power_bat.de0(0), "#0.000")
			bat_txt_d0_0.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d0_1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d0_1.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d0_1.Text) Then
			value = CDbl(bat_txt_d0_1.Text)
			' This is the same value_down3 call as index 0. It has no dependency on other fields.
			value = Utilitaires.value_down3(value, 0, True)
			power_bat.de0(1) = CSng(value)
			bat_txt_d0_1.Text = Format(power_bat.de0(1), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d0_1.Text = Format(power_bat.de0(1), "#0.000")
			bat_txt_d0_1.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d0_2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d0_2.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d0_2.Text) Then
			value = CDbl(bat_txt_d0_2.Text)
			value = Utilitaires.value_down3(value, 0, True)
			power_bat.de0(2) = CSng(value)
			bat_txt_d0_2.Text = Format(power_bat.de0(2), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d0_2.Text = Format(power_bat.de0(2), "#0.000")
			bat_txt_d0_2.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d0_3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d0_3.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d0_3.Text) Then
			value = CDbl(bat_txt_d0_3.Text)
			' Unlike index 3 of de1, de2 and de100, de0(3) is not given the 1 to 4.9999 limits. It
			' goes through value_down3 with 0 like indices 0 to 2.
			value = Utilitaires.value_down3(value, 0, True)
			power_bat.de0(3) = CSng(value)
			bat_txt_d0_3.Text = Format(power_bat.de0(3), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d0_3.Text = Format(power_bat.de0(3), "#0.000")
			bat_txt_d0_3.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d0_4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d0_4.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d0_4.Text) Then
			value = CDbl(bat_txt_d0_4.Text)
			' Only the magnitude is passed to value_up3 with 0.01, and Sign restores the sign
			' afterwards. For -5, the helper sees 5 and its result is negated. Sign(0) is 0, so an
			' entry of 0 stores 0 whatever the helper returns.
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 0.01, True)
			power_bat.de0(4) = CSng(value)
			bat_txt_d0_4.Text = Format(power_bat.de0(4), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d0_4.Text = Format(power_bat.de0(4), "#0.000")
			bat_txt_d0_4.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d0_5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d0_5.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d0_5.Text) Then
			value = CDbl(bat_txt_d0_5.Text)
			' This uses the same sign-preserving form as de0(4), with 1 passed instead of 0.01.
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 1, True)
			power_bat.de0(5) = CSng(value)
			bat_txt_d0_5.Text = Format(power_bat.de0(5), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d0_5.Text = Format(power_bat.de0(5), "#0.000")
			bat_txt_d0_5.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d1_0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d1_0.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d1_0.Text) Then
			value = CDbl(bat_txt_d1_0.Text)
			' The limits come from the stored de0(0) and de2(0), so the range moves with them.
			' With de0(0)=1 and de2(0)=3, an entry of 5 is passed with limits 1 and 3. Neither
			' neighbour is rechecked when de1(0) changes.
			value = Utilitaires.value_limiter3(value, power_bat.de0(0), power_bat.de2(0))
			power_bat.de1(0) = CSng(value)
			bat_txt_d1_0.Text = Format(power_bat.de1(0), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d1_0.Text = Format(power_bat.de1(0), "#0.000")
			bat_txt_d1_0.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d1_1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d1_1.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d1_1.Text) Then
			value = CDbl(bat_txt_d1_1.Text)
			' Index 1 of de1, de2 and de100 uses this sign-preserving call with 1, as do och
			' entries 1 and 2.
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 1, True)
			power_bat.de1(1) = CSng(value)
			bat_txt_d1_1.Text = Format(power_bat.de1(1), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d1_1.Text = Format(power_bat.de1(1), "#0.000")
			bat_txt_d1_1.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d1_2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d1_2.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d1_2.Text) Then
			value = CDbl(bat_txt_d1_2.Text)
			' Index 2 passes 10 to value_up3 in both de1 and de2, whereas de100(2) goes through
			' value_down3 with 0.
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 10, True)
			power_bat.de1(2) = CSng(value)
			bat_txt_d1_2.Text = Format(power_bat.de1(2), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d1_2.Text = Format(power_bat.de1(2), "#0.000")
			bat_txt_d1_2.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d1_3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d1_3.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d1_3.Text) Then
			value = CDbl(bat_txt_d1_3.Text)
			' Index 3 of de1, de2, de100 and och takes the fixed limits 1 and 4.9999, independent
			' of every other field.
			value = Utilitaires.value_limiter3(value, 1, 4.9999)
			power_bat.de1(3) = CSng(value)
			bat_txt_d1_3.Text = Format(power_bat.de1(3), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d1_3.Text = Format(power_bat.de1(3), "#0.000")
			bat_txt_d1_3.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d1_4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d1_4.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d1_4.Text) Then
			value = CDbl(bat_txt_d1_4.Text)
			' Index 4 passes 0.01 in de0, de1, de2 and de100 alike, so these four boxes share one
			' rule.
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 0.01, True)
			power_bat.de1(4) = CSng(value)
			bat_txt_d1_4.Text = Format(power_bat.de1(4), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d1_4.Text = Format(power_bat.de1(4), "#0.000")
			bat_txt_d1_4.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d1_5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d1_5.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d1_5.Text) Then
			value = CDbl(bat_txt_d1_5.Text)
			' Index 5 passes 1 in every series, with the sign reapplied after the helper returns.
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 1, True)
			power_bat.de1(5) = CSng(value)
			bat_txt_d1_5.Text = Format(power_bat.de1(5), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d1_5.Text = Format(power_bat.de1(5), "#0.000")
			bat_txt_d1_5.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d100_0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d100_0.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d100_0.Text) Then
			value = CDbl(bat_txt_d100_0.Text)
			' de100 entries 0 to 2 use value_down3 with 0. de100(0) is also the upper reference
			' for de2(0), read only when that box is left.
			value = Utilitaires.value_down3(value, 0, True)
			power_bat.de100(0) = CSng(value)
			bat_txt_d100_0.Text = Format(power_bat.de100(0), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d100_0.Text = Format(power_bat.de100(0), "#0.000")
			bat_txt_d100_0.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d100_1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d100_1.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d100_1.Text) Then
			value = CDbl(bat_txt_d100_1.Text)
			' This is identical in form to de100(0). No other handler shown reads de100(1).
			value = Utilitaires.value_down3(value, 0, True)
			power_bat.de100(1) = CSng(value)
			bat_txt_d100_1.Text = Format(power_bat.de100(1), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d100_1.Text = Format(power_bat.de100(1), "#0.000")
			bat_txt_d100_1.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d100_2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d100_2.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d100_2.Text) Then
			value = CDbl(bat_txt_d100_2.Text)
			value = Utilitaires.value_down3(value, 0, True)
			power_bat.de100(2) = CSng(value)
			bat_txt_d100_2.Text = Format(power_bat.de100(2), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d100_2.Text = Format(power_bat.de100(2), "#0.000")
			bat_txt_d100_2.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d100_3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d100_3.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d100_3.Text) Then
			value = CDbl(bat_txt_d100_3.Text)
			' This uses the same fixed 1 to 4.9999 limits as de1(3), so the index 3 rule matches
			' across the series.
			value = Utilitaires.value_limiter3(value, 1, 4.9999)
			power_bat.de100(3) = CSng(value)
			bat_txt_d100_3.Text = Format(power_bat.de100(3), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d100_3.Text = Format(power_bat.de100(3), "#0.000")
			bat_txt_d100_3.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d100_4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d100_4.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d100_4.Text) Then
			value = CDbl(bat_txt_d100_4.Text)
			' This is the same sign-preserving 0.01 call as the other index 4 entries.
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 0.01, True)
			power_bat.de100(4) = CSng(value)
			bat_txt_d100_4.Text = Format(power_bat.de100(4), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d100_4.Text = Format(power_bat.de100(4), "#0.000")
			bat_txt_d100_4.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d100_5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d100_5.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d100_5.Text) Then
			value = CDbl(bat_txt_d100_5.Text)
			' Zero input stays zero here too, because Sign(0) multiplies the helper's result by 0.
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 1, True)
			power_bat.de100(5) = CSng(value)
			bat_txt_d100_5.Text = Format(power_bat.de100(5), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d100_5.Text = Format(power_bat.de100(5), "#0.000")
			bat_txt_d100_5.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d2_0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d2_0.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d2_0.Text) Then
			value = CDbl(bat_txt_d2_0.Text)
			' The 0.0001 offsets make the passed range exclude the stored neighbours. With
			' de1(0)=1.5 and de100(0)=4, the limits are 1.5001 and 3.9999. Both neighbours are
			' read at the moment this box is left.
			value = Utilitaires.value_limiter3(value, power_bat.de1(0) + 0.0001, power_bat.de100(0) - 0.0001)
			power_bat.de2(0) = CSng(value)
			bat_txt_d2_0.Text = Format(power_bat.de2(0), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d2_0.Text = Format(power_bat.de2(0), "#0.000")
			bat_txt_d2_0.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d2_1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d2_1.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d2_1.Text) Then
			value = CDbl(bat_txt_d2_1.Text)
			' This is the same sign-preserving call with 1 as de1(1) and de100(1).
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 1, True)
			power_bat.de2(1) = CSng(value)
			bat_txt_d2_1.Text = Format(power_bat.de2(1), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d2_1.Text = Format(power_bat.de2(1), "#0.000")
			bat_txt_d2_1.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d2_2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d2_2.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d2_2.Text) Then
			value = CDbl(bat_txt_d2_2.Text)
			' This matches de1(2): 10 is passed, with the sign restored afterwards.
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 10, True)
			power_bat.de2(2) = CSng(value)
			bat_txt_d2_2.Text = Format(power_bat.de2(2), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d2_2.Text = Format(power_bat.de2(2), "#0.000")
			bat_txt_d2_2.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d2_3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d2_3.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d2_3.Text) Then
			value = CDbl(bat_txt_d2_3.Text)
			' The fixed limits 1 and 4.9999 apply here as for the other index 3 entries.
			value = Utilitaires.value_limiter3(value, 1, 4.9999)
			power_bat.de2(3) = CSng(value)
			bat_txt_d2_3.Text = Format(power_bat.de2(3), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d2_3.Text = Format(power_bat.de2(3), "#0.000")
			bat_txt_d2_3.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d2_4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d2_4.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d2_4.Text) Then
			value = CDbl(bat_txt_d2_4.Text)
			' This is the same 0.01 rule as the other index 4 entries.
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 0.01, True)
			power_bat.de2(4) = CSng(value)
			bat_txt_d2_4.Text = Format(power_bat.de2(4), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d2_4.Text = Format(power_bat.de2(4), "#0.000")
			bat_txt_d2_4.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_d2_5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_d2_5.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_d2_5.Text) Then
			value = CDbl(bat_txt_d2_5.Text)
			' This is the last de2 entry. Like the rest, it refreshes the discharge trace after
			' storing.
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 1, True)
			power_bat.de2(5) = CSng(value)
			bat_txt_d2_5.Text = Format(power_bat.de2(5), "#0.000")
			trace_discharge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_d2_5.Text = Format(power_bat.de2(5), "#0.000")
			bat_txt_d2_5.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_och_0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_och_0.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_och_0.Text) Then
			value = CDbl(bat_txt_och_0.Text)
			' The lower limit is ch2(0) plus 0.0001, read from power_bat when the box is left, and
			' the upper limit is fixed at 199.9999. With ch2(0)=50, the limits passed are 50.0001
			' and 199.9999.
			value = Utilitaires.value_limiter3(value, power_bat.ch2(0) + 0.0001, 199.9999)
			power_bat.och(0) = CSng(value)
			bat_txt_och_0.Text = Format(power_bat.och(0), "#0.000")
			' och entries call trace_charge_bat instead of the discharge or capacity traces.
			trace_charge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_och_0.Text = Format(power_bat.och(0), "#0.000")
			bat_txt_och_0.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_och_1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_och_1.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_och_1.Text) Then
			value = CDbl(bat_txt_och_1.Text)
			' Entries 1 and 2 of och share this sign-preserving call with 1, so a negative entry
			' keeps its sign.
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 1, True)
			power_bat.och(1) = CSng(value)
			bat_txt_och_1.Text = Format(power_bat.och(1), "#0.000")
			trace_charge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_och_1.Text = Format(power_bat.och(1), "#0.000")
			bat_txt_och_1.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_och_2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_och_2.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_och_2.Text) Then
			value = CDbl(bat_txt_och_2.Text)
			' This is identical to och(1) apart from the index and the box it reads.
			value = System.Math.Sign(value) * Utilitaires.value_up3(System.Math.Abs(value), 1, True)
			power_bat.och(2) = CSng(value)
			bat_txt_och_2.Text = Format(power_bat.och(2), "#0.000")
			trace_charge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_och_2.Text = Format(power_bat.och(2), "#0.000")
			bat_txt_och_2.Focus()
		End If
		
		blnIsNewPrj = True
		
	End Sub

    Private Sub bat_txt_och_3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bat_txt_och_3.Leave
		
		Dim value As Double
		
		If IsNumeric(bat_txt_och_3.Text) Then
			value = CDbl(bat_txt_och_3.Text)
			' och(3) follows the same fixed 1 to 4.9999 limits used at index 3 of the de series.
			value = Utilitaires.value_limiter3(value, 1, 4.9999)
			power_bat.och(3) = CSng(value)
			bat_txt_och_3.Text = Format(power_bat.och(3), "#0.000")
			' The trace runs only on the numeric branch, so a rejected entry leaves the charge
			' trace unchanged.
			trace_charge_bat()
		Else
			MsgBox("Please enter a number !")
			bat_txt_och_3.Text = Format(power_bat.och(3), "#0.000")
			bat_txt_och_3.Focus()
		End If
		
		' As in every handler here, the flag is set whether or not the entry was accepted.
		blnIsNewPrj = True
		
	End Sub


End Class
