' Leave and Click handlers for the solar cell, regulation and thermal pages of the power
' configuration form. Each text handler checks the entry with IsNumeric, bounds it with
' Utilitaires.value_limiter3 or value_down3, stores it in a shared variable or array, and rewrites
' the box in a fixed format. Cell handlers also keep paired values in order, then redraw through
' graph_cellule or graph_cosaprox. Non-numeric entries show a message, restore the stored value
' and take focus back. Every handler ends by setting blnIsNewPrj to True, including after a
' rejected entry.
#Region "Imports"

Imports System
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

#End Region

Imports System.Math
Imports System.Windows.Forms
Imports System.Drawing.Color
Imports System.Drawing.Point
Imports Microsoft.Office.Core
Imports System.Threading.Thread
Imports System.Runtime.InteropServices.Marshal
Imports excel = Microsoft.Office.Interop.Excel

Partial Public Class frmPowerConf
    Inherits System.Windows.Forms.Form

    'Solar panel Description ***********************************************************    
    Private Sub cel_txt_radisc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_radisc.Leave
        ' cliplevel is a Double, and the Text is assigned to it by implicit string conversion.
        ' That conversion only runs after IsNumeric has accepted the text.
        Dim cliplevel As Double
        If IsNumeric(cel_txt_radisc.Text) Then
            cliplevel = cel_txt_radisc.Text
            ' The upper bound of 1.0199 leaves a little room above 1 for this relative factor.
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, 1.0199)
            cell_radisc = cliplevel
            ' Keeps radisc*isc strictly above radimp*imp. If not, radimp is lowered to 98% of that
            ' product. Example: isc=5, imp=4.5, radisc=0.8 gives 4.0, and radimp=0.95 gives 4.275,
            ' so radimp becomes 0.98*4.0/4.5 ≈ 0.871.
            If cell_radisc * cell_isc <= cell_radimp * cell_imp Then
                cell_radimp = 0.98 * cell_radisc * cell_isc / cell_imp
            End If
            ' The partner box is rewritten as well, because radimp may have just changed.
            cel_txt_radisc.Text = Format$(cell_radisc, "#0.000")
            cel_txt_radimp.Text = Format$(cell_radimp, "#0.000")
            ' Redraws with the new values. Both the number and its partner are already stored at
            ' this point.
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            ' On rejection the last accepted value is put back, so the box never keeps invalid
            ' text.
            cel_txt_radisc.Text = Format$(cell_radisc, "#0.000")
            cel_txt_radisc.Focus()
        End If
        basDeclaration.blnIsNewPrj = True
    End Sub
    Private Sub cel_txt_radvmp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_radvmp.Leave
        Dim cliplevel As Double
        If IsNumeric(cel_txt_radvmp.Text) Then
            cliplevel = cel_txt_radvmp.Text
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, 1.0199)
            cell_radvmp = cliplevel
            ' Keeps radvoc*voc above radvmp*vmp by raising radvoc, not by lowering the entered
            ' value. Example: vmp=0.5, voc=0.6, radvmp=1.0 gives 0.5, and radvoc=0.8 gives 0.48,
            ' so radvoc becomes 1.02*0.5/0.6 = 0.85.
            If cell_radvoc * cell_voc <= cell_radvmp * cell_vmp Then
                cell_radvoc = 1.02 * cell_radvmp * cell_vmp / cell_voc
            End If
            cel_txt_radvmp.Text = Format$(cell_radvmp, "#0.000")
            cel_txt_radvoc.Text = Format$(cell_radvoc, "#0.000")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_radvmp.Text = Format$(cell_radvmp, "#0.000")
            cel_txt_radvmp.Focus()
        End If
        basDeclaration.blnIsNewPrj = True
    End Sub
    Private Sub cel_txt_radvoc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_radvoc.Leave
        Dim cliplevel As Double
        If IsNumeric(cel_txt_radvoc.Text) Then
            cliplevel = cel_txt_radvoc.Text
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, 1.0199)
            cell_radvoc = cliplevel
            ' Same rule as in the radvmp handler, but here radvmp is the one that moves. It drops
            ' to 98% of radvoc*voc/vmp, so the value just entered is kept.
            If cell_radvoc * cell_voc <= cell_radvmp * cell_vmp Then
                cell_radvmp = 0.98 * cell_radvoc * cell_voc / cell_vmp
            End If
            cel_txt_radvoc.Text = Format$(cell_radvoc, "#0.000")
            cel_txt_radvmp.Text = Format$(cell_radvmp, "#0.000")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_radvoc.Text = Format$(cell_radvoc, "#0.000")
            cel_txt_radvoc.Focus()
        End If
        basDeclaration.blnIsNewPrj = True
    End Sub
    Private Sub cel_txt_vmp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_vmp.Leave
        Dim cliplevel As Double
        If IsNumeric(cel_txt_vmp.Text) Then
            cliplevel = cel_txt_vmp.Text
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, 9.999)
            cell_vmp = cliplevel
            ' vmp must stay below voc. An entry at or above voc is set 0.02 under it, so voc=0.60
            ' and input 0.70 store 0.58.
            If cell_vmp >= cell_voc Then
                cell_vmp = cell_voc - 0.02
            End If
            cel_txt_vmp.Text = Format$(cell_vmp, "#0.00")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_vmp.Text = Format$(cell_vmp, "#0.00")
            cel_txt_vmp.Focus()
        End If
        basDeclaration.blnIsNewPrj = True
    End Sub
    Private Sub cel_txt_voc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_voc.Leave
        Dim cliplevel As Double
        If IsNumeric(cel_txt_voc.Text) Then
            cliplevel = cel_txt_voc.Text
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, 9.999)
            cell_voc = cliplevel
            ' Mirror of the vmp rule: voc is pushed 0.02 above vmp when the entry is not strictly
            ' greater.
            If cell_voc <= cell_vmp Then
                cell_voc = cell_vmp + 0.02
            End If
            cel_txt_voc.Text = Format$(cell_voc, "#0.00")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_voc.Text = Format$(cell_voc, "#0.00")
            cel_txt_voc.Focus()
        End If
        basDeclaration.blnIsNewPrj = True
    End Sub
    Private Sub cel_txt_surf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_surf.Leave
        Dim cliplevel As Double
        If IsNumeric(cel_txt_surf.Text) Then
            cliplevel = cel_txt_surf.Text
            ' The lower bound of 0.001 keeps the surface above zero.
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.001, 100.0#)
            cell_surf = cliplevel
            cel_txt_surf.Text = Format$(cell_surf, "#0.00")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_surf.Text = Format$(cell_surf, "#0.00")
            cel_txt_surf.Focus()
        End If
        basDeclaration.blnIsNewPrj = True
    End Sub
    Private Sub cel_txt_tetad_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_tetad.Leave
        Dim cliplevel As Double
        If IsNumeric(cel_txt_tetad.Text) Then
            cliplevel = cel_txt_tetad.Text
            ' Two bounds are applied in turn: first 0..90, then an upper bound just under tetam,
            ' so tetad stays strictly below tetam.
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, 90.0#)
            ' Example: tetam=60 and input 75 become 75 after the first bound and 59.99 after the
            ' second. The box then shows "60.0", because the format has one decimal.
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, cell_tetam - 0.01)
            cell_tetad = cliplevel
            cel_txt_tetad.Text = Format$(cell_tetad, "#0.0")
            ' The angle fields redraw through graph_cosaprox, not through the cell curve.
            graph_cosaprox()
        Else
            MsgBox("Please enter a number !")
            cel_txt_tetad.Text = Format$(cell_tetad, "#0.0")
            cel_txt_tetad.Focus()
        End If
        basDeclaration.blnIsNewPrj = True
    End Sub
    Private Sub cel_txt_tetam_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_tetam.Leave
        Dim cliplevel As Double
        If IsNumeric(cel_txt_tetam.Text) Then
            cliplevel = cel_txt_tetam.Text
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, 90.0#)
            ' The lower bound of tetad+0.01 keeps tetam strictly above tetad, the counterpart of
            ' the tetad rule.
            cliplevel = Utilitaires.value_limiter3(cliplevel, cell_tetad + 0.01, 90.0#)
            cell_tetam = cliplevel
            cel_txt_tetam.Text = Format$(cell_tetam, "#0.0")
            graph_cosaprox()
        Else
            MsgBox("Please enter a number !")
            cel_txt_tetam.Text = Format$(cell_tetam, "#0.0")
            cel_txt_tetam.Focus()
        End If
        basDeclaration.blnIsNewPrj = True
    End Sub
    Private Sub cel_txt_tref_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cel_txt_tref.Leave
        If IsNumeric(cel_txt_tref.Text) Then
            ' Converted with CSng and stored with no range bound, unlike the other cell fields.
            cell_tref = CSng(cel_txt_tref.Text)
            cel_txt_tref.Text = Format$(cell_tref, "#0.0")
            graph_cellule()
        Else
            MsgBox("Please enter a number !")
            cel_txt_tref.Text = Format$(cell_tref, "#0.0")
            cel_txt_tref.Focus()
        End If
        basDeclaration.blnIsNewPrj = True
    End Sub


    'Regulation ************************************************************************   
    Private Sub gst_opt_regul_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gst_opt_regul_0.Click
        ' gst_type is 1 with the Vregul box enabled when option 0 is checked, and 0 with the box
        ' disabled otherwise.
        If gst_opt_regul_0.Checked Then
            gst_type = 1
            gst_txt_Vregul.Enabled = True
        Else
            gst_type = 0
            gst_txt_Vregul.Enabled = False
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub gst_opt_regul_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gst_opt_regul_1.Click
        ' Both radio handlers test gst_opt_regul_0, so the result depends only on that button,
        ' whichever one was clicked.
        If gst_opt_regul_0.Checked Then
            gst_type = 1
            gst_txt_Vregul.Enabled = True
        Else
            gst_type = 0
            gst_txt_Vregul.Enabled = False
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub gst_txt_Vregul_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gst_txt_Vregul.Leave
        Dim cliplevel As Double
        If IsNumeric(gst_txt_Vregul.Text) Then
            cliplevel = gst_txt_Vregul.Text
            ' The minimum of 0.1 keeps Vregul positive.
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.1, 100.0#)
            Vregul = cliplevel
            gst_txt_Vregul.Text = Format$(Vregul, "#0.0")
        Else
            MsgBox("Please enter a number !")
            gst_txt_Vregul.Text = Format$(Vregul, "#0.0")
            gst_txt_Vregul.Focus()
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub gst_txt_chini_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gst_txt_chini.Leave
        Dim cliplevel As Double
        If IsNumeric(gst_txt_chini.Text) Then
            cliplevel = gst_txt_chini.Text
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, 100.0#)
            chini = cliplevel
            gst_txt_chini.Text = Format$(chini, "#0.0")
        Else
            MsgBox("Please enter a number !")
            gst_txt_chini.Text = Format$(chini, "#0.0")
            gst_txt_chini.Focus()
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub gst_txt_diss_0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gst_txt_diss_0.Leave
        Dim cliplevel As Double
        If IsNumeric(gst_txt_diss_0.Text) Then
            cliplevel = gst_txt_diss_0.Text
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, 100.0#)
            ' diss has one slot per text box: index 0 for gst_txt_diss_0 and index 1 for
            ' gst_txt_diss_1.
            diss(0) = cliplevel
            gst_txt_diss_0.Text = Format$(diss(0), "#0.0")
        Else
            MsgBox("Please enter a number !")
            gst_txt_diss_0.Text = Format$(diss(0), "#0.0")
            gst_txt_diss_0.Focus()
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub gst_txt_diss_1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gst_txt_diss_1.Leave
        Dim cliplevel As Double
        If IsNumeric(gst_txt_diss_1.Text) Then
            cliplevel = gst_txt_diss_1.Text
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, 100.0#)
            diss(1) = cliplevel
            gst_txt_diss_1.Text = Format$(diss(1), "#0.0")
        Else
            MsgBox("Please enter a number !")
            gst_txt_diss_1.Text = Format$(diss(1), "#0.0")
            gst_txt_diss_1.Focus()
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub gst_txt_cour_ent_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gst_txt_cour_ent.Leave
        Dim cliplevel As Double
        If IsNumeric(gst_txt_cour_ent.Text) Then
            cliplevel = gst_txt_cour_ent.Text
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, 100.0#)
            bat_courant_entretien = cliplevel
            ' Shown with three fixed decimals ("0.000"), finer than the one-decimal format of the
            ' neighbouring fields.
            gst_txt_cour_ent.Text = Format$(bat_courant_entretien, "0.000")
        Else
            MsgBox("Please enter a number !")
            gst_txt_cour_ent.Text = Format$(bat_courant_entretien, "0.000")
            gst_txt_cour_ent.Focus()
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub gst_txt_ichmax_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gst_txt_ichmax.Leave
        Dim cliplevel As Double
        If IsNumeric(gst_txt_ichmax.Text) Then
            cliplevel = gst_txt_ichmax.Text
            ' value_down3 takes a single bound plus a Boolean. Here the bound is 0 and the flag is
            ' False, while the kcharge, pdem and chvmax handlers pass True.
            cliplevel = Utilitaires.value_down3(cliplevel, 0.0#, False)
            ichmax = cliplevel
            gst_txt_ichmax.Text = Format$(ichmax, "#0.0")
        Else
            MsgBox("Please enter a number !")
            gst_txt_ichmax.Text = Format$(ichmax, "#0.0")
            gst_txt_ichmax.Focus()
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub gst_txt_kcharge_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gst_txt_kcharge.Leave
        Dim cliplevel As Double
        If IsNumeric(gst_txt_kcharge.Text) Then
            cliplevel = gst_txt_kcharge.Text
            ' Same helper with a bound of 1.0 and the flag True.
            cliplevel = Utilitaires.value_down3(cliplevel, 1.0#, True)
            kcharge = cliplevel
            gst_txt_kcharge.Text = Format$(kcharge, "0.000")
        Else
            MsgBox("Please enter a number !")
            gst_txt_kcharge.Text = Format$(kcharge, "0.000")
            gst_txt_kcharge.Focus()
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub gst_txt_pdem_0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gst_txt_pdem_0.Leave
        Dim cliplevel As Double
        If IsNumeric(gst_txt_pdem_0.Text) Then
            cliplevel = gst_txt_pdem_0.Text
            ' pdem index 0 belongs to gst_txt_pdem_0. The handler below fills index 1 in the same
            ' way.
            cliplevel = Utilitaires.value_down3(cliplevel, 0.0#, True)
            pdem(0) = cliplevel
            gst_txt_pdem_0.Text = Format$(pdem(0), "#0.0")
        Else
            MsgBox("Please enter a number !")
            gst_txt_pdem_0.Text = Format$(pdem(0), "#0.0")
            gst_txt_pdem_0.Focus()
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub gst_txt_pdem_1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gst_txt_pdem_1.Leave
        Dim cliplevel As Double
        If IsNumeric(gst_txt_pdem_1.Text) Then
            cliplevel = gst_txt_pdem_1.Text
            cliplevel = Utilitaires.value_down3(cliplevel, 0.0#, True)
            pdem(1) = cliplevel
            gst_txt_pdem_1.Text = Format$(pdem(1), "#0.0")
        Else
            MsgBox("Please enter a number !")
            gst_txt_pdem_1.Text = Format$(pdem(1), "#0.0")
            gst_txt_pdem_1.Focus()
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub gst_txt_rendbat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gst_txt_rendbat.Leave
        Dim cliplevel As Double
        If IsNumeric(gst_txt_rendbat.Text) Then
            cliplevel = gst_txt_rendbat.Text
            ' rendbat and rendgs share the 0..100 bounds and the one-decimal display.
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, 100.0#)
            rendbat = cliplevel
            gst_txt_rendbat.Text = Format$(rendbat, "#0.0")
        Else
            MsgBox("Please enter a number !")
            gst_txt_rendbat.Text = Format$(rendbat, "#0.0")
            gst_txt_rendbat.Focus()
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub gst_txt_rendgs_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gst_txt_rendgs.Leave
        Dim cliplevel As Double
        If IsNumeric(gst_txt_rendgs.Text) Then
            cliplevel = gst_txt_rendgs.Text
            cliplevel = Utilitaires.value_limiter3(cliplevel, 0.0#, 100.0#)
            rendgs = cliplevel
            gst_txt_rendgs.Text = Format$(rendgs, "#0.0")
        Else
            MsgBox("Please enter a number !")
            gst_txt_rendgs.Text = Format$(rendgs, "#0.0")
            gst_txt_rendgs.Focus()
        End If
        blnIsNewPrj = True
    End Sub
    Private Sub gst_txt_chvmax_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gst_txt_chvmax.Leave
        Dim cliplevel As Double
        If IsNumeric(gst_txt_chvmax.Text) Then
            cliplevel = gst_txt_chvmax.Text
            ' chvmax uses the same bound (1.0), flag and three-decimal format as kcharge.
            cliplevel = Utilitaires.value_down3(cliplevel, 1.0#, True)
            chvmax = cliplevel
            gst_txt_chvmax.Text = Format$(chvmax, "0.000")
        Else
            MsgBox("Please enter a number !")
            gst_txt_chvmax.Text = Format$(chvmax, "0.000")
            gst_txt_chvmax.Focus()
        End If
        blnIsNewPrj = True
    End Sub

    ' THERMIQU PAGE
    Private Sub thr_txtTBat_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles thr_txtTBat.Leave
        With thr_txtTBat
            If IsNumeric(.Text) Then
                ' The thermal fields work in Single. The Double returned by value_limiter3 is
                ' narrowed back with CSng.
                Dim value As Single = CSng(.Text)
                value = CSng(Utilitaires.value_limiter3(value, -50.0#, 50.0#))
                ' The box is reformatted before the variable is updated. Both use the same bounded
                ' value, so the order does not matter.
                .Text = Format$(value, "#0.00")
                ' update variables
                T_battery = value
            Else
                MsgBox("Please enter a number !")
                ' The restore assigns the Single directly, so the text uses default number
                ' formatting rather than "#0.00".
                .Text = T_battery
                .Focus()
            End If
        End With
        blnIsNewPrj = True
    End Sub
    Private Sub thr_txtInitTemp_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles thr_txtInitTemp.Leave
        With thr_txtInitTemp
            If IsNumeric(.Text) Then
                Dim value As Single = CSng(.Text)
                ' Same -50..50 bounds as the battery temperature.
                value = CSng(Utilitaires.value_limiter3(value, -50.0#, 50.0#))
                .Text = Format$(value, "#0.00")
                ' update variables
                T_init_panels = value
            Else
                MsgBox("Please enter a number !")
                .Text = T_init_panels
                .Focus()
            End If
        End With
        blnIsNewPrj = True
    End Sub
    Private Sub thr_txtInitBodyTemp_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles thr_txtInitBodyTemp.Leave
        With thr_txtInitBodyTemp
            If IsNumeric(.Text) Then
                Dim value As Single = CSng(.Text)
                value = CSng(Utilitaires.value_limiter3(value, -50.0#, 50.0#))
                .Text = Format$(value, "#0.00")
                ' Unlike the two handlers above, the variable is set with no separating comment,
                ' but the flow is the same.
                T_init_body = value
            Else
                MsgBox("Please enter a number !")
                .Text = T_init_body
                .Focus()
            End If
        End With
        blnIsNewPrj = True
    End Sub
    Private Sub thr_txtCond_1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles thr_txtCond_1.Leave, thr_txtCond_2.Leave, _
         thr_txtCond_3.Leave, thr_txtCond_4.Leave, thr_txtCond_5.Leave, thr_txtCond_6.Leave, thr_txtCond_7.Leave, thr_txtCond_8.Leave
        ' One handler serves the eight conduction boxes. The sender is cast to TextBox to find
        ' which one fired.
        With CType(sender, TextBox)
            ' The panel index is the last character of the control name, so thr_txtCond_3 maps to
            ' SolarPanels(3). This only works while the suffixes stay single digits.
            Dim num As Integer = CInt(Strings.Right(.Name, 1))
            If IsNumeric(.Text) Then
                Dim value As Single = CSng(.Text)
                ' Conduction is bounded to 0..1000 and shown with two decimals.
                value = CSng(Utilitaires.value_limiter3(value, 0.0#, 1000.0#))
                .Text = Format$(value, "#0.00")
                ' update variables
                SolarPanels(num).PanelConduction = value
            Else
                MsgBox("Please enter a number !")
                ' A rejected entry shows that panel's stored conduction again, with default
                ' formatting.
                .Text = SolarPanels(num).PanelConduction
                .Focus()
            End If
        End With
        blnIsNewPrj = True
    End Sub
    Private Sub thr_txtBodyAlf_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles _
   thr_txtBodyAlf_px.Leave, thr_txtBodyAlf_mx.Leave, thr_txtBodyAlf_py.Leave, thr_txtBodyAlf_my.Leave, _
 thr_txtBodyAlf_pz.Leave, thr_txtBodyAlf_mz.Leave
        ' One handler covers the six body faces. The face is picked from the name suffix, not from
        ' the sender's identity.
        With CType(sender, TextBox)
            ' value starts at 0. The invalid branch leaves it at 0, and the Select below still
            ' runs.
            Dim value As Single
            If IsNumeric(.Text) Then
                value = CSng(.Text)
                value = CSng(Utilitaires.value_limiter3(value, 0.0#, 1.0#))
                .Text = Format$(value, "#0.00")
            Else
                MsgBox("Please enter a number !")
                ' On invalid input the box is reset to "0.00". Because the Select runs anyway, the
                ' matching BodyAlf entry is also set to 0, not restored.
                .Text = "0.00"
                .Focus()
            End If
            ' The two-character suffix picks the array slot: px→0, mx→1, py→2, my→3, pz→4, mz→5.
            ' For example, thr_txtBodyAlf_my writes BodyAlf(3).
            Dim surface As String = Strings.Right(.Name, 2)
            Select Case surface
                Case "px" : BodyAlf(0) = value
                Case "mx" : BodyAlf(1) = value
                Case "py" : BodyAlf(2) = value
                Case "my" : BodyAlf(3) = value
                Case "pz" : BodyAlf(4) = value
                Case "mz" : BodyAlf(5) = value
            End Select
            ' Unlike most handlers, the flag is set inside the With block, with the same effect.
            blnIsNewPrj = True
        End With
    End Sub
    Private Sub thr_txtBodyEps_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles _
    thr_txtBodyEps_px.Leave, thr_txtBodyEps_mx.Leave, thr_txtBodyEps_py.Leave, thr_txtBodyEps_my.Leave, _
   thr_txtBodyEps_pz.Leave, thr_txtBodyEps_mz.Leave
        ' Works like the BodyAlf handler, with the same 0..1 bounds, but fills BodyEps.
        With CType(sender, TextBox)
            Dim value As Single
            If IsNumeric(.Text) Then
                value = CSng(.Text)
                value = CSng(Utilitaires.value_limiter3(value, 0.0#, 1.0#))
                .Text = Format$(value, "#0.00")
            Else
                MsgBox("Please enter a number !")
                ' As with BodyAlf, a rejected entry writes 0 into the face's BodyEps slot.
                .Text = "0.00"
                .Focus()
            End If
            Dim surface As String = Strings.Right(.Name, 2)
            Select Case surface
                ' Uses the same suffix-to-index order as BodyAlf, so both arrays share face
                ' indices.
                Case "px" : BodyEps(0) = value
                Case "mx" : BodyEps(1) = value
                Case "py" : BodyEps(2) = value
                Case "my" : BodyEps(3) = value
                Case "pz" : BodyEps(4) = value
                Case "mz" : BodyEps(5) = value
            End Select
            blnIsNewPrj = True
        End With
    End Sub
End Class
