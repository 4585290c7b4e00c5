' Validates the form's mass, inertia, boom and coefficient text boxes when each loses focus. Each
' handler follows one pattern: accept text only if IsNumeric, pass it through value_limiter with
' that field's min/max pair, rewrite the box with three decimals, and store it in shared state
' (BodyMass, BodyInertia, GravityMass, GravityDist, Cn_aero, Ct_aero, Cr_solar). Non-numeric text
' brings up a message, restores the box from the stored value and puts focus back on it. The mass,
' inertia and boom handlers then call update_attitude_data, while the coefficient handlers only
' set blnIsNewPrj. The boom-face combo and the boom distance box together decide which single axis
' GravityDist lies on.
Imports System.Math
Imports System.Convert


Partial Public Class frmAttConf
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Ixy is an off-diagonal inertia term, so both (0,1) and (1,0) are written. This keeps
    ''' BodyInertia symmetric: entering 0.25 stores 0.25 in both cells.
    ''' </summary>
    Private Sub mass_txtIxy_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mass_txtIxy.Leave
        Dim val As Double
        If IsNumeric(mass_txtIxy.Text) Then
            val = CDbl(mass_txtIxy.Text)
            ' The value stored and shown is whatever value_limiter returns for the
            ' BodyInertia_min/BodyInertia_max pair, not the raw parsed number.
            val = value_limiter(val, BodyInertia_min, BodyInertia_max)
            ' The display is rounded but the stored value is not. Entering 1.23456 shows "1.235"
            ' while BodyInertia holds 1.23456, until the next Leave re-parses the rounded text.
            mass_txtIxy.Text = Format(val, "#0.000")
            BodyInertia(0, 1) = val
            BodyInertia(1, 0) = val
        Else : MsgBox("Please enter a number !")
            ' Restoring from BodyInertia(0, 1) keeps the box equal to the stored term. Focus then
            ' returns to the box so the user can correct it.
            mass_txtIxy.Text = Format(BodyInertia(0, 1), "#0.000")
            mass_txtIxy.Focus()
        End If
        ' This runs in both branches, so attitude data is recomputed even after a rejected entry.
        ' In that case it uses the unchanged stored tensor.
        update_attitude_data()
        ' The flag is set even when the input was rejected.
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Body mass follows the same validate, clamp and store pattern, using the
    ''' BodyMass_min/BodyMass_max bounds.
    ''' </summary>
    Private Sub mass_txtBodyMass_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mass_txtBodyMass.Leave
        Dim val As Double
        If IsNumeric(mass_txtBodyMass.Text) Then
            val = CDbl(mass_txtBodyMass.Text)
            val = value_limiter(val, BodyMass_min, BodyMass_max)
            mass_txtBodyMass.Text = Format(val, "#0.000")
            BodyMass = val
        Else : MsgBox("Please enter a number !")
            ' Rejected text is replaced by the current BodyMass, formatted the same way as an
            ' accepted value.
            mass_txtBodyMass.Text = Format(BodyMass, "#0.000")
            mass_txtBodyMass.Focus()
        End If
        update_attitude_data()
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' The Ixz term is mirrored into (0,2) and (2,0) to keep the tensor symmetric.
    ''' </summary>
    Private Sub mass_txtIxz_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mass_txtIxz.Leave
        Dim val As Double
        If IsNumeric(mass_txtIxz.Text) Then
            val = CDbl(mass_txtIxz.Text)
            val = value_limiter(val, BodyInertia_min, BodyInertia_max)
            mass_txtIxz.Text = Format(val, "#0.000")
            BodyInertia(0, 2) = val
            BodyInertia(2, 0) = val
        Else : MsgBox("Please enter a number !")
            mass_txtIxz.Text = Format(BodyInertia(0, 2), "#0.000")
            mass_txtIxz.Focus()
        End If
        update_attitude_data()
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Iyy is a diagonal term, so only the single cell (1,1) is written.
    ''' </summary>
    Private Sub mass_txtIyy_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mass_txtIyy.Leave
        Dim val As Double
        If IsNumeric(mass_txtIyy.Text) Then
            val = CDbl(mass_txtIyy.Text)
            val = value_limiter(val, BodyInertia_min, BodyInertia_max)
            mass_txtIyy.Text = Format(val, "#0.000")
            BodyInertia(1, 1) = val
        Else : MsgBox("Please enter a number !")
            mass_txtIyy.Text = Format(BodyInertia(1, 1), "#0.000")
            mass_txtIyy.Focus()
        End If
        update_attitude_data()
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' The Iyz term is mirrored into (1,2) and (2,1).
    ''' </summary>
    Private Sub mass_txtIyz_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mass_txtIyz.Leave
        Dim val As Double
        If IsNumeric(mass_txtIyz.Text) Then
            val = CDbl(mass_txtIyz.Text)
            val = value_limiter(val, BodyInertia_min, BodyInertia_max)
            mass_txtIyz.Text = Format(val, "#0.000")
            BodyInertia(1, 2) = val
            BodyInertia(2, 1) = val
        Else : MsgBox("Please enter a number !")
            mass_txtIyz.Text = Format(BodyInertia(1, 2), "#0.000")
            mass_txtIyz.Focus()
        End If
        update_attitude_data()
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Izz is a diagonal term stored only in (2,2). It shares the inertia bounds used by the
    ''' off-diagonal terms.
    ''' </summary>
    Private Sub mass_txtIzz_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mass_txtIzz.Leave
        Dim val As Double
        If IsNumeric(mass_txtIzz.Text) Then
            val = CDbl(mass_txtIzz.Text)
            val = value_limiter(val, BodyInertia_min, BodyInertia_max)
            mass_txtIzz.Text = Format(val, "#0.000")
            BodyInertia(2, 2) = val
        Else : MsgBox("Please enter a number !")
            mass_txtIzz.Text = Format(BodyInertia(2, 2), "#0.000")
            mass_txtIzz.Focus()
        End If
        update_attitude_data()
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Panel mass is checked against PanelMass_min/PanelMass_max and reformatted. This handler
    ''' neither calls update_attitude_data nor sets blnIsNewPrj.
    ''' </summary>
    Private Sub mass_txtPanelMass_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mass_txtPanelMass.Leave
        Dim val As Double
        If IsNumeric(mass_txtPanelMass.Text) Then
            val = CDbl(mass_txtPanelMass.Text)
            val = value_limiter(val, PanelMass_min, PanelMass_max)
            mass_txtPanelMass.Text = Format(val, "#0.000")
        Else : MsgBox("Please enter a number !")
            ' On rejection the box resets to the literal 1 rather than to a stored value.
            mass_txtPanelMass.Text = CStr(1)
            mass_txtPanelMass.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The boom distance becomes a vector along one body axis. The axis and sign come from
    ''' mass_cmbBoomFace. For example, 0.8 with "- Y" selected gives GravityDist = (0, -0.8, 0).
    ''' </summary>
    Private Sub mass_txtBoomDist_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mass_txtBoomDist.Leave
        Dim val_dist As Double
        If IsNumeric(mass_txtBoomDist.Text) Then
            val_dist = CDbl(mass_txtBoomDist.Text)
            val_dist = value_limiter(val_dist, BoomDist_min, BoomDist_max)
            mass_txtBoomDist.Text = Format(val_dist, "#0.000")

            ' The match is on the exact combo text, including the space. If the text matches none
            ' of the six cases, GravityDist keeps its previous components even though the box
            ' shows the new distance.
            Select Case mass_cmbBoomFace.Text

                ' Each case sets all three components, so switching axes never leaves a stale
                ' component from an earlier face.
                Case "+ X" : GravityDist.X = +val_dist : GravityDist.Y = 0 : GravityDist.Z = 0
                Case "- X" : GravityDist.X = -val_dist : GravityDist.Y = 0 : GravityDist.Z = 0

                Case "+ Y" : GravityDist.X = 0 : GravityDist.Y = +val_dist : GravityDist.Z = 0
                Case "- Y" : GravityDist.X = 0 : GravityDist.Y = -val_dist : GravityDist.Z = 0

                Case "+ Z" : GravityDist.X = 0 : GravityDist.Y = 0 : GravityDist.Z = +val_dist
                Case "- Z" : GravityDist.X = 0 : GravityDist.Y = 0 : GravityDist.Z = -val_dist

            End Select
        Else : MsgBox("Please enter a number !")
            ' The box is restored from vctNorme(GravityDist), not from a stored scalar. Only one
            ' component is nonzero, so for (0, -0.8, 0) this shows "0.800", the distance without
            ' its sign.
            mass_txtBoomDist.Text = Format(vctNorme(GravityDist), "#0.000")
            mass_txtBoomDist.Focus()
        End If
        update_attitude_data()
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Boom mass is stored in GravityMass, using the BoomMass_min/BoomMass_max bounds, and feeds
    ''' update_attitude_data like the body values.
    ''' </summary>
    Private Sub mass_txtBoomMass_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mass_txtBoomMass.Leave
        Dim val As Double
        If IsNumeric(mass_txtBoomMass.Text) Then
            val = CDbl(mass_txtBoomMass.Text)
            val = value_limiter(val, BoomMass_min, BoomMass_max)
            mass_txtBoomMass.Text = Format(val, "#0.000")
            GravityMass = val
        Else : MsgBox("Please enter a number !")
            ' Rejected text is replaced by the current GravityMass.
            mass_txtBoomMass.Text = Format(GravityMass, "#0.000")
            mass_txtBoomMass.Focus()
        End If
        update_attitude_data()
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Changing the boom face rebuilds GravityDist from the distance currently shown in
    ''' mass_txtBoomDist. It uses the same six-way mapping as the distance handler, so that handler
    ''' and this one must stay in step if faces are added.
    ''' </summary>
    Private Sub mass_cmbBoomFace_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mass_cmbBoomFace.SelectedIndexChanged
        Dim val As Double
        ' The distance box is not checked or limited again here. The value taken is its current
        ' text, which mass_txtBoomDist_Leave rewrites as a formatted number in both of its
        ' branches.
        val = CDbl(mass_txtBoomDist.Text)
        Select Case mass_cmbBoomFace.Text

            Case "+ X" : GravityDist.X = +val : GravityDist.Y = 0 : GravityDist.Z = 0
            Case "- X" : GravityDist.X = -val : GravityDist.Y = 0 : GravityDist.Z = 0

            Case "+ Y" : GravityDist.X = 0 : GravityDist.Y = +val : GravityDist.Z = 0
            Case "- Y" : GravityDist.X = 0 : GravityDist.Y = -val : GravityDist.Z = 0

            Case "+ Z" : GravityDist.X = 0 : GravityDist.Y = 0 : GravityDist.Z = +val
            Case "- Z" : GravityDist.X = 0 : GravityDist.Y = 0 : GravityDist.Z = -val

        End Select
        ' Attitude data is refreshed after the face change, but blnIsNewPrj is not set here.
        update_attitude_data()
    End Sub

    ''' <summary>
    ''' The prop_txtCN_n boxes map by suffix to Cn_aero(n) for n from 0 to 5, all bounded by
    ''' Coeff_min/Coeff_max. None of the coefficient handlers calls update_attitude_data, so a new
    ''' coefficient only takes effect where Cn_aero is read later.
    ''' </summary>
    Private Sub prop_txtCN_0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCN_0.Leave
        Dim val As Double
        If IsNumeric(prop_txtCN_0.Text) Then
            val = CDbl(prop_txtCN_0.Text)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCN_0.Text = Format(val, "#0.000")
            Cn_aero(0) = val
        Else : MsgBox("Please enter a number !")
            ' A rejected entry is replaced by the Cn_aero(0) value already held.
            prop_txtCN_0.Text = Format(Cn_aero(0), "#0.000")
            prop_txtCN_0.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Same pattern for index 3. The handlers are declared out of index order, but each writes only
    ''' the index in its own name.
    ''' </summary>
    Private Sub prop_txtCN_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCN_3.Leave
        Dim val As Double
        If IsNumeric(prop_txtCN_3.Text) Then
            val = CDbl(prop_txtCN_3.Text)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCN_3.Text = Format(val, "#0.000")
            Cn_aero(3) = val
        Else : MsgBox("Please enter a number !")
            prop_txtCN_3.Text = Format(Cn_aero(3), "#0.000")
            prop_txtCN_3.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Cn_aero(1) handler.
    ''' </summary>
    Private Sub prop_txtCN_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCN_1.Leave
        Dim val As Double
        If IsNumeric(prop_txtCN_1.Text) Then
            val = CDbl(prop_txtCN_1.Text)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCN_1.Text = Format(val, "#0.000")
            Cn_aero(1) = val
        Else : MsgBox("Please enter a number !")
            prop_txtCN_1.Text = Format(Cn_aero(1), "#0.000")
            prop_txtCN_1.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Cn_aero(4) handler.
    ''' </summary>
    Private Sub prop_txtCN_4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCN_4.Leave
        Dim val As Double
        If IsNumeric(prop_txtCN_4.Text) Then
            val = CDbl(prop_txtCN_4.Text)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCN_4.Text = Format(val, "#0.000")
            Cn_aero(4) = val
        Else : MsgBox("Please enter a number !")
            prop_txtCN_4.Text = Format(Cn_aero(4), "#0.000")
            prop_txtCN_4.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Cn_aero(2) handler.
    ''' </summary>
    Private Sub prop_txtCN_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCN_2.Leave
        Dim val As Double
        If IsNumeric(prop_txtCN_2.Text) Then
            val = CDbl(prop_txtCN_2.Text)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCN_2.Text = Format(val, "#0.000")
            Cn_aero(2) = val
        Else : MsgBox("Please enter a number !")
            prop_txtCN_2.Text = Format(Cn_aero(2), "#0.000")
            prop_txtCN_2.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Cn_aero(5) handler, the last of the six Cn_aero entries.
    ''' </summary>
    Private Sub prop_txtCN_5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCN_5.Leave
        Dim val As Double
        If IsNumeric(prop_txtCN_5.Text) Then
            val = CDbl(prop_txtCN_5.Text)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCN_5.Text = Format(val, "#0.000")
            Cn_aero(5) = val
        Else : MsgBox("Please enter a number !")
            prop_txtCN_5.Text = Format(Cn_aero(5), "#0.000")
            prop_txtCN_5.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' The prop_txtCT_n boxes store into Ct_aero(n), indexes 0 to 5, with the same
    ''' Coeff_min/Coeff_max bounds as the CN set. They follow the same pattern: no attitude update,
    ''' only the project flag.
    ''' </summary>
    Private Sub prop_txtCT_0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCT_0.Leave
        Dim val_CT As Double
        If IsNumeric(prop_txtCT_0.Text) Then
            val_CT = CDbl(prop_txtCT_0.Text)
            val_CT = value_limiter(val_CT, Coeff_min, Coeff_max)
            prop_txtCT_0.Text = Format(val_CT, "#0.000")
            Ct_aero(0) = val_CT
        Else : MsgBox("Please enter a number !")
            ' A rejected entry is replaced by the stored Ct_aero(0).
            prop_txtCT_0.Text = Format(Ct_aero(0), "#0.000")
            prop_txtCT_0.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Ct_aero(3) handler.
    ''' </summary>
    Private Sub prop_txtCT_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCT_3.Leave
        Dim val_CT As Double
        If IsNumeric(prop_txtCT_3.Text) Then
            val_CT = CDbl(prop_txtCT_3.Text)
            val_CT = value_limiter(val_CT, Coeff_min, Coeff_max)
            prop_txtCT_3.Text = Format(val_CT, "#0.000")
            Ct_aero(3) = val_CT
        Else : MsgBox("Please enter a number !")
            prop_txtCT_3.Text = Format(Ct_aero(3), "#0.000")
            prop_txtCT_3.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Ct_aero(1) handler.
    ''' </summary>
    Private Sub prop_txtCT_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCT_1.Leave
        Dim val_CT As Double
        If IsNumeric(prop_txtCT_1.Text) Then
            val_CT = CDbl(prop_txtCT_1.Text)
            val_CT = value_limiter(val_CT, Coeff_min, Coeff_max)
            prop_txtCT_1.Text = Format(val_CT, "#0.000")
            Ct_aero(1) = val_CT
        Else : MsgBox("Please enter a number !")
            prop_txtCT_1.Text = Format(Ct_aero(1), "#0.000")
            prop_txtCT_1.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Ct_aero(4) handler.
    ''' </summary>
    Private Sub prop_txtCT_4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCT_4.Leave
        Dim val_CT As Double
        If IsNumeric(prop_txtCT_4.Text) Then
            val_CT = CDbl(prop_txtCT_4.Text)
            val_CT = value_limiter(val_CT, Coeff_min, Coeff_max)
            prop_txtCT_4.Text = Format(val_CT, "#0.000")
            Ct_aero(4) = val_CT
        Else : MsgBox("Please enter a number !")
            prop_txtCT_4.Text = Format(Ct_aero(4), "#0.000")
            prop_txtCT_4.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Ct_aero(2) handler.
    ''' </summary>
    Private Sub prop_txtCT_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCT_2.Leave
        Dim val_CT As Double
        If IsNumeric(prop_txtCT_2.Text) Then
            val_CT = CDbl(prop_txtCT_2.Text)
            val_CT = value_limiter(val_CT, Coeff_min, Coeff_max)
            prop_txtCT_2.Text = Format(val_CT, "#0.000")
            Ct_aero(2) = val_CT
        Else : MsgBox("Please enter a number !")
            prop_txtCT_2.Text = Format(Ct_aero(2), "#0.000")
            prop_txtCT_2.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Ct_aero(5) handler.
    ''' </summary>
    Private Sub prop_txtCT_5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCT_5.Leave
        Dim val_CT As Double
        If IsNumeric(prop_txtCT_5.Text) Then
            val_CT = CDbl(prop_txtCT_5.Text)
            val_CT = value_limiter(val_CT, Coeff_min, Coeff_max)
            prop_txtCT_5.Text = Format(val_CT, "#0.000")
            Ct_aero(5) = val_CT
        Else : MsgBox("Please enter a number !")
            prop_txtCT_5.Text = Format(Ct_aero(5), "#0.000")
            prop_txtCT_5.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' The prop_txtCR_n boxes store into Cr_solar(n), indexes 0 to 5, again using
    ''' Coeff_min/Coeff_max. All three coefficient sets share one range, so changing those bounds
    ''' affects every CN, CT and CR field at once.
    ''' </summary>
    Private Sub prop_txtCR_0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCR_0.Leave
        Dim val As Double
        If IsNumeric(prop_txtCR_0.Text) Then
            val = CDbl(prop_txtCR_0.Text)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCR_0.Text = Format(val, "#0.000")
            Cr_solar(0) = val
        Else : MsgBox("Please enter a number !")
            ' A rejected entry is replaced by the stored Cr_solar(0).
            prop_txtCR_0.Text = Format(Cr_solar(0), "#0.000")
            prop_txtCR_0.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Cr_solar(3) handler.
    ''' </summary>
    Private Sub prop_txtCR_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCR_3.Leave
        Dim val As Double
        If IsNumeric(prop_txtCR_3.Text) Then
            val = CDbl(prop_txtCR_3.Text)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCR_3.Text = Format(val, "#0.000")
            Cr_solar(3) = val
        Else : MsgBox("Please enter a number !")
            prop_txtCR_3.Text = Format(Cr_solar(3), "#0.000")
            prop_txtCR_3.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Cr_solar(1) handler.
    ''' </summary>
    Private Sub prop_txtCR_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCR_1.Leave
        Dim val As Double
        If IsNumeric(prop_txtCR_1.Text) Then
            val = CDbl(prop_txtCR_1.Text)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCR_1.Text = Format(val, "#0.000")
            Cr_solar(1) = val
        Else : MsgBox("Please enter a number !")
            prop_txtCR_1.Text = Format(Cr_solar(1), "#0.000")
            prop_txtCR_1.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Cr_solar(4) handler.
    ''' </summary>
    Private Sub prop_txtCR_4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCR_4.Leave
        Dim val As Double
        If IsNumeric(prop_txtCR_4.Text) Then
            val = CDbl(prop_txtCR_4.Text)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCR_4.Text = Format(val, "#0.000")
            Cr_solar(4) = val
        Else : MsgBox("Please enter a number !")
            prop_txtCR_4.Text = Format(Cr_solar(4), "#0.000")
            prop_txtCR_4.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Cr_solar(2) handler.
    ''' </summary>
    Private Sub prop_txtCR_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCR_2.Leave
        Dim val As Double
        If IsNumeric(prop_txtCR_2.Text) Then
            val = CDbl(prop_txtCR_2.Text)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCR_2.Text = Format(val, "#0.000")
            Cr_solar(2) = val
        Else : MsgBox("Please enter a number !")
            prop_txtCR_2.Text = Format(Cr_solar(2), "#0.000")
            prop_txtCR_2.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Cr_solar(5) handler. As with the others, a rejected entry still sets blnIsNewPrj after the
    ''' box is restored.
    ''' </summary>
    Private Sub prop_txtCR_5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles prop_txtCR_5.Leave
        Dim val As Double
        If IsNumeric(prop_txtCR_5.Text) Then
            val = CDbl(prop_txtCR_5.Text)
            val = value_limiter(val, Coeff_min, Coeff_max)
            prop_txtCR_5.Text = Format(val, "#0.000")
            Cr_solar(5) = val
        Else : MsgBox("Please enter a number !")
            prop_txtCR_5.Text = Format(Cr_solar(5), "#0.000")
            prop_txtCR_5.Focus()
        End If
        blnIsNewPrj = True
    End Sub

End Class
