' Leave handlers for the attitude configuration form's numeric text boxes, plus the command that
' rewrites a scheduled event. Each handler follows the same path: it checks the text with
' IsNumeric, converts it, bounds it with value_limiter using that field's own min/max pair, writes
' the value back to the box with three decimals, and stores it in a shared array element or vector
' component. Non-numeric text shows a message, puts the last stored value back in the box and
' returns focus there. The act_ handlers then call update_attitude_data so dependent data follow
' the edit, and most handlers set blnIsNewPrj. act_cmdModify_Click copies the gest_ boxes and the
' current active parameters into the selected event, then removes it and reinserts it at its
' ordered position, keeping EventsList and gest_lstEvents aligned.
Option Strict Off
Option Explicit On
Partial Public Class frmAttConf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps Cd_solar(0) and its text box in step. The six prop_txtCD_n handlers differ only in the
    ''' index n, and all share the Coeff_min/Coeff_max bounds.
    ''' </summary>
    Private Sub prop_txtCD_0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCD_0.Leave

        Dim val As Double

        ' CDbl throws on text that is not a number, so the IsNumeric test must come first. Empty
        ' text fails IsNumeric and takes the Else branch.
        If IsNumeric(prop_txtCD_0.Text) = True Then

            val = CDbl(prop_txtCD_0.Text)

            'contrôle de la valeur           (0 < Cd < 1)
            val = value_limiter(val, Coeff_min, Coeff_max)
            ' The array keeps full precision, but the box shows only three decimals. Entering
            ' 0.12345 stores 0.12345 and displays "0.123". If the box is entered and left again,
            ' the rounded text is re-parsed and 0.123 is stored.
            prop_txtCD_0.Text = Format(val, "#0.000")
            Cd_solar(0) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            ' The box is restored from Cd_solar(0), not cleared, so the rejected text leaves the
            ' stored coefficient unchanged.
            prop_txtCD_0.Text = Format(Cd_solar(0), "#0.000")
            ' Focus goes back to the box, so the user is returned to the field that was refused.
            prop_txtCD_0.Focus()
        End If

        ' The project is flagged as changed even when the input was rejected or the value is
        ' identical.
        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Same pattern as prop_txtCD_0_Leave, writing Cd_solar(3).
    ''' </summary>
    Private Sub prop_txtCD_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCD_3.Leave

        Dim val As Double

        If IsNumeric(prop_txtCD_3.Text) = True Then

            val = CDbl(prop_txtCD_3.Text)

            'contrôle de la valeur           (0 < Cd < 1)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCD_3.Text = Format(val, "#0.000")
            Cd_solar(3) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            prop_txtCD_3.Text = Format(Cd_solar(3), "#0.000")
            prop_txtCD_3.Focus()
        End If

        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Same pattern, writing Cd_solar(1).
    ''' </summary>
    Private Sub prop_txtCD_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCD_1.Leave

        Dim val As Double

        If IsNumeric(prop_txtCD_1.Text) = True Then

            val = CDbl(prop_txtCD_1.Text)

            'contrôle de la valeur           (0 < Cd < 1)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCD_1.Text = Format(val, "#0.000")
            Cd_solar(1) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            prop_txtCD_1.Text = Format(Cd_solar(1), "#0.000")
            prop_txtCD_1.Focus()
        End If

        blnIsNewPrj = True

    End Sub

    Private Sub prop_txtCD_4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCD_4.Leave

        Dim val As Double

        If IsNumeric(prop_txtCD_4.Text) = True Then

            val = CDbl(prop_txtCD_4.Text)

            'contrôle de la valeur           (0 < Cd < 1)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCD_4.Text = Format(val, "#0.000")
            Cd_solar(4) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            prop_txtCD_4.Text = Format(Cd_solar(4), "#0.000")
            prop_txtCD_4.Focus()
        End If

        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Same pattern, writing Cd_solar(2).
    ''' </summary>
    Private Sub prop_txtCD_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCD_2.Leave

        Dim val As Double

        If IsNumeric(prop_txtCD_2.Text) = True Then

            val = CDbl(prop_txtCD_2.Text)

            'contrôle de la valeur           (0 < Cd < 1)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCD_2.Text = Format(val, "#0.000")
            Cd_solar(2) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            prop_txtCD_2.Text = Format(Cd_solar(2), "#0.000")
            prop_txtCD_2.Focus()
        End If

        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Same pattern, writing Cd_solar(5), the last index handled in this group.
    ''' </summary>
    Private Sub prop_txtCD_5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCD_5.Leave

        Dim val As Double

        If IsNumeric(prop_txtCD_5.Text) = True Then

            val = CDbl(prop_txtCD_5.Text)

            'contrôle de la valeur           (0 < Cd < 1)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCD_5.Text = Format(val, "#0.000")
            Cd_solar(5) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            prop_txtCD_5.Text = Format(Cd_solar(5), "#0.000")
            prop_txtCD_5.Focus()
        End If

        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Edits the X component of dipsat_passive. The X, Y and Z handlers share one bound pair,
    ''' dipsat_passive_min/dipsat_passive_max. Unlike the act_ handlers, these passive handlers do
    ''' not call update_attitude_data.
    ''' </summary>
    Private Sub prop_txtMG_X_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtMG_X.Leave

        Dim val As Double

        If IsNumeric(prop_txtMG_X.Text) = True Then

            val = CDbl(prop_txtMG_X.Text)

            'contrôle de la valeur
            val = value_limiter(val, dipsat_passive_min, dipsat_passive_max)
            prop_txtMG_X.Text = Format(val, "#0.000")
            dipsat_passive.X = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            prop_txtMG_X.Text = Format(dipsat_passive.X, "#0.000")
            prop_txtMG_X.Focus()
        End If

        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Y component of dipsat_passive, using the same bounds as X.
    ''' </summary>
    Private Sub prop_txtMG_Y_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtMG_Y.Leave

        Dim val As Double

        If IsNumeric(prop_txtMG_Y.Text) = True Then

            val = CDbl(prop_txtMG_Y.Text)

            'contrôle de la valeur
            val = value_limiter(val, dipsat_passive_min, dipsat_passive_max)
            prop_txtMG_Y.Text = Format(val, "#0.000")
            dipsat_passive.Y = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            prop_txtMG_Y.Text = Format(dipsat_passive.Y, "#0.000")
            prop_txtMG_Y.Focus()
        End If

        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Z component of dipsat_passive, using the same bounds as X and Y.
    ''' </summary>
    Private Sub prop_txtMG_Z_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtMG_Z.Leave

        Dim val As Double

        If IsNumeric(prop_txtMG_Z.Text) = True Then

            val = CDbl(prop_txtMG_Z.Text)

            'contrôle de la valeur
            val = value_limiter(val, dipsat_passive_min, dipsat_passive_max)
            prop_txtMG_Z.Text = Format(val, "#0.000")
            dipsat_passive.Z = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            prop_txtMG_Z.Text = Format(dipsat_passive.Z, "#0.000")
            prop_txtMG_Z.Focus()
        End If

        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Applies the gest_ box contents and the current active settings to the event selected in
    ''' gest_lstEvents. Because the time may change, the event is moved to keep the list ordered.
    ''' </summary>
    Private Sub act_cmdModify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_cmdModify.Click

        ' Edits are refused while simloop is set, so the event list is not reordered while the
        ' simulation loop is using it.
        If simloop Then
            MsgBox("You cannot modify an event while the simulation is running")
            Exit Sub
        End If

        Dim EventOrder As Integer
        Dim j As Integer
        Dim tmpEvent As CEvent = New CEvent
        Dim TheEvent As CEvent

        ' With no events there is nothing to select, and EventsList.Item would fail.
        If EventsList.Count = 0 Then Exit Sub

        EventOrder = gest_lstEvents.SelectedIndex
        ' SelectedIndex is -1 when nothing is selected in the list box.
        If EventOrder < 0 Then Exit Sub
        ' When TimeOfAnotherEvent returns True for this index, the edit is abandoned before
        ' anything in the list is touched.
        If TimeOfAnotherEvent(EventOrder) Then Exit Sub
        ' The VB Collection is 1-based while list box indexes are 0-based, hence the +1. The New
        ' CEvent created above is discarded here in favour of the stored item.
        tmpEvent = EventsList.Item(EventOrder + 1)
        With tmpEvent
            'Don't Modify the order if you want the previous
            'prop_sollicitations during the race
            .EventTime = gest_txtTime.Text
            .EventDescription = gest_txtDescription.Text

            'Name of the Event
            .EventName = "Event_" & .EventTime & "s"

            'choose directly the attributes
            For j = 0 To 2
                .EventJR(j) = JR(j)
                .Eventom(j) = om(j)
                .Eventjet(j) = jet(j)
            Next
            .Eventdipsat_active.X = dipsat_active.X
            .Eventdipsat_active.Y = dipsat_active.Y
            .Eventdipsat_active.Z = dipsat_active.Z
        End With

        ' Both stores are trimmed at matching positions (collection key EventOrder+1, list index
        ' EventOrder), so they stay aligned before reinsertion.
        EventsList.Remove(EventOrder + 1)              'Remove from the event list
        gest_lstEvents.Items.RemoveAt(EventOrder)     'Remove from the event list box

        ' The count now excludes the event being moved, so the scan below covers only the
        ' remaining events.
        EventsNumber = CShort(EventsList.Count)

        ' Linear scan for the first remaining event that tmpEvent is not bigger than. With three
        ' remaining events and isBiggerThan True for the first two only, the loop exits with
        ' EventOrder = 3. If it is True for all three, the For loop ends with EventOrder = 4, one
        ' past the end.
        For EventOrder = 1 To EventsNumber
            TheEvent = EventsList.Item(EventOrder)
            If tmpEvent.isBiggerThan(TheEvent) = False Then Exit For
        Next

        ' EventOrder - 1 is the matching 0-based list position. When it equals the item count,
        ' Insert appends at the end.
        gest_lstEvents.Items.Insert(EventOrder - 1, tmpEvent.EventName)
        ' Collection.Add with a Before position needs an existing index, so the one-past-the-end
        ' case must use a plain Add instead.
        If EventOrder > EventsList.Count Then
            EventsList.Add(tmpEvent)
        Else
            ' The second argument (key) is left empty, and the third places the event before the
            ' current item at EventOrder.
            EventsList.Add(tmpEvent, , EventOrder)
        End If
        ' Reselecting the moved entry keeps the selection on the edited event after it has been
        ' reordered.
        gest_lstEvents.SelectedIndex = EventOrder - 1
        ' EventsNumber is refreshed to the full count again, now that the event is back in the
        ' list.
        EventsNumber = CShort(EventsList.Count)

    End Sub

    ''' <summary>
    ''' Writes DampersMass(0), bounded by DampersMass_min/DampersMass_max.
    ''' </summary>
    Private Sub act_txtMX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtMX.Leave

        Dim val As Double

        If IsNumeric(act_txtMX.Text) = True Then

            val = CDbl(act_txtMX.Text)

            'contrôle de la valeur           (min < val < max)
            val = value_limiter(val, DampersMass_min, DampersMass_max)
            act_txtMX.Text = Format(val, "#0.000")
            DampersMass(0) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtMX.Text = Format(DampersMass(0), "#0.000")
            act_txtMX.Focus()
        End If

        ' update_attitude_data runs after both branches, so it is also called after a rejected
        ' entry, using the unchanged stored values.
        update_attitude_data()
        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Same as act_txtMX_Leave, writing DampersMass(1).
    ''' </summary>
    Private Sub act_txtMY_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtMY.Leave

        Dim val As Double

        If IsNumeric(act_txtMY.Text) = True Then

            val = CDbl(act_txtMY.Text)

            'contrôle de la valeur           (min < val < max)
            val = value_limiter(val, DampersMass_min, DampersMass_max)
            act_txtMY.Text = Format(val, "#0.000")
            DampersMass(1) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtMY.Text = Format(DampersMass(1), "#0.000")
            act_txtMY.Focus()
        End If

        update_attitude_data()
        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Same as act_txtMX_Leave, writing DampersMass(2).
    ''' </summary>
    Private Sub act_txtMZ_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtMZ.Leave

        Dim val As Double

        If IsNumeric(act_txtMZ.Text) = True Then

            val = CDbl(act_txtMZ.Text)

            'contrôle de la valeur           (min < val < max)
            val = value_limiter(val, DampersMass_min, DampersMass_max)
            act_txtMZ.Text = Format(val, "#0.000")
            DampersMass(2) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtMZ.Text = Format(DampersMass(2), "#0.000")
            act_txtMZ.Focus()
        End If

        update_attitude_data()
        blnIsNewPrj = True


    End Sub

    ''' <summary>
    ''' Writes DampersDist(0). The X, Y and Z distances share the bounds
    ''' DampersDist_min/DampersDist_max.
    ''' </summary>
    Private Sub act_txtDX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtDX.Leave

        Dim val As Double

        If IsNumeric(act_txtDX.Text) = True Then

            val = CDbl(act_txtDX.Text)

            'contrôle de la valeur           (min < val < max)
            val = value_limiter(val, DampersDist_min, DampersDist_max)
            act_txtDX.Text = Format(val, "#0.000")
            DampersDist(0) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtDX.Text = Format(DampersDist(0), "#0.000")
            act_txtDX.Focus()
        End If

        update_attitude_data()
        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Writes DampersDist(1), with the same bounds and the same update_attitude_data refresh.
    ''' </summary>
    Private Sub act_txtDY_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtDY.Leave

        Dim val As Double

        If IsNumeric(act_txtDY.Text) = True Then

            val = CDbl(act_txtDY.Text)

            'contrôle de la valeur           (min < val < max)
            val = value_limiter(val, DampersDist_min, DampersDist_max)
            act_txtDY.Text = Format(val, "#0.000")
            DampersDist(1) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtDY.Text = Format(DampersDist(1), "#0.000")
            act_txtDY.Focus()
        End If

        update_attitude_data()
        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Writes DampersDist(2), with the same bounds and the same update_attitude_data refresh.
    ''' </summary>
    Private Sub act_txtDZ_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtDZ.Leave

        Dim val As Double

        If IsNumeric(act_txtDZ.Text) = True Then

            val = CDbl(act_txtDZ.Text)

            'contrôle de la valeur           (min < val < max)
            val = value_limiter(val, DampersDist_min, DampersDist_max)
            act_txtDZ.Text = Format(val, "#0.000")
            DampersDist(2) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtDZ.Text = Format(DampersDist(2), "#0.000")
            act_txtDZ.Focus()
        End If

        update_attitude_data()
        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Writes c(0). All three components of c are bounded by c_min/c_max.
    ''' </summary>
    Private Sub act_txtCX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtCX.Leave

        Dim val As Double

        If IsNumeric(act_txtCX.Text) = True Then

            val = CDbl(act_txtCX.Text)

            'contrôle de la valeur           (min < val < max)
            val = value_limiter(val, c_min, c_max)
            act_txtCX.Text = Format(val, "#0.000")
            c(0) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtCX.Text = Format(c(0), "#0.000")
            act_txtCX.Focus()
        End If

        update_attitude_data()
        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Writes c(1), bounded by c_min/c_max.
    ''' </summary>
    Private Sub act_txtCY_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtCY.Leave

        Dim val As Double

        If IsNumeric(act_txtCY.Text) = True Then

            val = CDbl(act_txtCY.Text)

            'contrôle de la valeur           (min < val < max)
            val = value_limiter(val, c_min, c_max)
            act_txtCY.Text = Format(val, "#0.000")
            c(1) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtCY.Text = Format(c(1), "#0.000")
            act_txtCY.Focus()
        End If

        update_attitude_data()
        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Writes c(2), bounded by c_min/c_max.
    ''' </summary>
    Private Sub act_txtCZ_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtCZ.Leave

        Dim val As Double

        If IsNumeric(act_txtCZ.Text) = True Then

            val = CDbl(act_txtCZ.Text)

            'contrôle de la valeur           (min < val < max)
            val = value_limiter(val, c_min, c_max)
            act_txtCZ.Text = Format(val, "#0.000")
            c(2) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtCZ.Text = Format(c(2), "#0.000")
            act_txtCZ.Focus()
        End If

        update_attitude_data()
        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Writes kd(0). All three components of kd are bounded by kd_min/kd_max.
    ''' </summary>
    Private Sub act_txtKX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtKX.Leave

        Dim val As Double

        If IsNumeric(act_txtKX.Text) = True Then

            val = CDbl(act_txtKX.Text)

            'contrôle de la valeur           (min < val < max)
            val = value_limiter(val, kd_min, kd_max)
            act_txtKX.Text = Format(val, "#0.000")
            kd(0) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtKX.Text = Format(kd(0), "#0.000")
            act_txtKX.Focus()
        End If

        update_attitude_data()
        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Writes kd(1), bounded by kd_min/kd_max.
    ''' </summary>
    Private Sub act_txtKY_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtKY.Leave

        Dim val As Double

        If IsNumeric(act_txtKY.Text) = True Then

            val = CDbl(act_txtKY.Text)

            'contrôle de la valeur           (min < val < max)
            val = value_limiter(val, kd_min, kd_max)
            act_txtKY.Text = Format(val, "#0.000")
            kd(1) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtKY.Text = Format(kd(1), "#0.000")
            act_txtKY.Focus()
        End If

        update_attitude_data()
        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Writes kd(2), bounded by kd_min/kd_max.
    ''' </summary>
    Private Sub act_txtKZ_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtKZ.Leave

        Dim val As Double

        If IsNumeric(act_txtKZ.Text) = True Then

            val = CDbl(act_txtKZ.Text)

            'contrôle de la valeur           (min < val < max)
            val = value_limiter(val, kd_min, kd_max)
            act_txtKZ.Text = Format(val, "#0.000")
            kd(2) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtKZ.Text = Format(kd(2), "#0.000")
            act_txtKZ.Focus()
        End If

        update_attitude_data()
        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Writes dipsat_active.X, bounded by dipsat_active_min/dipsat_active_max. act_cmdModify_Click
    ''' copies this vector into the selected event. The active dipole handlers refresh attitude data
    ''' but do not set blnIsNewPrj.
    ''' </summary>
    Private Sub act_txtMG_X_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtMG_X.Leave

        Dim val As Double

        If IsNumeric(act_txtMG_X.Text) = True Then

            val = CDbl(act_txtMG_X.Text)

            'contrôle de la valeur
            val = value_limiter(val, dipsat_active_min, dipsat_active_max)
            act_txtMG_X.Text = Format(val, "#0.000")
            dipsat_active.X = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtMG_X.Text = Format(dipsat_active.X, "#0.000")
            act_txtMG_X.Focus()
        End If

        ' Called whether or not the entry was accepted.
        update_attitude_data()

    End Sub

    ''' <summary>
    ''' Y component of dipsat_active, with the same bounds as X and no blnIsNewPrj update.
    ''' </summary>
    Private Sub act_txtMG_Y_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtMG_Y.Leave

        Dim val As Double

        If IsNumeric(act_txtMG_Y.Text) = True Then

            val = CDbl(act_txtMG_Y.Text)

            'contrôle de la valeur
            val = value_limiter(val, dipsat_active_min, dipsat_active_max)
            act_txtMG_Y.Text = Format(val, "#0.000")
            dipsat_active.Y = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtMG_Y.Text = Format(dipsat_active.Y, "#0.000")
            act_txtMG_Y.Focus()
        End If

        update_attitude_data()

    End Sub

    ''' <summary>
    ''' Z component of dipsat_active, with the same bounds as X and Y.
    ''' </summary>
    Private Sub act_txtMG_Z_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtMG_Z.Leave

        Dim val As Double

        If IsNumeric(act_txtMG_Z.Text) = True Then

            val = CDbl(act_txtMG_Z.Text)

            'contrôle de la valeur
            val = value_limiter(val, dipsat_active_min, dipsat_active_max)
            act_txtMG_Z.Text = Format(val, "#0.000")
            dipsat_active.Z = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtMG_Z.Text = Format(dipsat_active.Z, "#0.000")
            act_txtMG_Z.Focus()
        End If

        update_attitude_data()

    End Sub

    ''' <summary>
    ''' Writes jet(0), bounded by jet_min/jet_max. Like dipsat_active, jet is copied into events by
    ''' act_cmdModify_Click. These handlers also leave blnIsNewPrj untouched.
    ''' </summary>
    Private Sub act_txtMN_X_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles act_txtMN_X.Leave

        Dim val As Double

        If IsNumeric(act_txtMN_X.Text) = True Then

            val = CDbl(act_txtMN_X.Text)

            'contrôle de la valeur
            val = value_limiter(val, jet_min, jet_max)
            act_txtMN_X.Text = Format(val, "#0.000")
            jet(0) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtMN_X.Text = Format(jet(0), "#0.000")
            act_txtMN_X.Focus()
        End If

        update_attitude_data()

    End Sub

    ''' <summary>
    ''' Writes jet(1), bounded by jet_min/jet_max.
    ''' </summary>
    Private Sub act_txtMN_Y_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles act_txtMN_Y.Leave

        Dim val As Double

        If IsNumeric(act_txtMN_Y.Text) = True Then

            val = CDbl(act_txtMN_Y.Text)

            'contrôle de la valeur
            val = value_limiter(val, jet_min, jet_max)
            act_txtMN_Y.Text = Format(val, "#0.000")
            jet(1) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtMN_Y.Text = Format(jet(1), "#0.000")
            act_txtMN_Y.Focus()
        End If

        update_attitude_data()

    End Sub

    ''' <summary>
    ''' Writes jet(2), bounded by jet_min/jet_max.
    ''' </summary>
    Private Sub act_txtMN_Z_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles act_txtMN_Z.Leave

        Dim val As Double

        If IsNumeric(act_txtMN_Z.Text) = True Then

            val = CDbl(act_txtMN_Z.Text)

            'contrôle de la valeur
            val = value_limiter(val, jet_min, jet_max)
            act_txtMN_Z.Text = Format(val, "#0.000")
            jet(2) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtMN_Z.Text = Format(jet(2), "#0.000")
            act_txtMN_Z.Focus()
        End If

        update_attitude_data()

    End Sub

    ''' <summary>
    ''' Writes JR(0), bounded by JR_min/JR_max. Unlike the jet and active dipole handlers, this one
    ''' both refreshes attitude data and flags the project as changed.
    ''' </summary>
    Private Sub act_txtIRX_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles act_txtIRX.Leave

        Dim val As Double

        If IsNumeric(act_txtIRX.Text) = True Then

            val = CDbl(act_txtIRX.Text)

            'contrôle de la valeur
            val = value_limiter(val, JR_min, JR_max)
            act_txtIRX.Text = Format(val, "#0.000")
            JR(0) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtIRX.Text = Format(JR(0), "#0.000")
            act_txtIRX.Focus()
        End If

        update_attitude_data()
        blnIsNewPrj = True

    End Sub

    ''' <summary>
    ''' Writes JR(1), using the same JR_min/JR_max bounds as the X handler.
    ''' </summary>
    Private Sub act_txtIRY_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles act_txtIRY.Leave

        Dim val As Double

        If IsNumeric(act_txtIRY.Text) = True Then

            val = CDbl(act_txtIRY.Text)

            'contrôle de la valeur
            val = value_limiter(val, JR_min, JR_max)
            act_txtIRY.Text = Format(val, "#0.000")
            JR(1) = val

        Else    'pas un nombre
            MsgBox("Please enter a number !")
            act_txtIRY.Text = Format(JR(1), "#0.000")
            act_txtIRY.Focus()
        End If


        ' The refresh happens before the project is flagged, as in the other act_ handlers that
        ' set blnIsNewPrj.
        update_attitude_data()
        blnIsNewPrj = True

    End Sub

End Class
