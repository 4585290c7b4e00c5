' Loads the stored power settings from power_bat and power into the power-configuration form's
' controls, and redraws its graphs. Battery capacity, layout, type and the charge and discharge
' tables are filled first, then panel names from the panel list on frmAttConf, then thermal data,
' power management and solar-cell parameters. The curve routines are called between these groups,
' each after the fields listed just before it. Any failure stops the load at that point, and the
' error text is shown.
Partial Public Class frmPowerConf
    Inherits System.Windows.Forms.Form


    Sub update_power_conf()

        ' Any runtime error jumps to the label at the end, which shows the error and leaves the
        ' sub. Every field after the failing line keeps its previous content.
        On Error GoTo error_update_power_conf

        ' Loop index for the panel list. Only indices 0 to 7 have a Case, so a list of more than
        ' eight panels shows just the first eight names.
        Dim i As Short

        ' Each load returns the battery tab to its first page and selects the current option,
        ' whatever the user last chose.
        bat_onglet_batterie.SelectedIndex = 0
        bat_ch_opt_courant.Checked = True

        bat_txt_c.Text = power_bat.cnom
        bat_txt_ns.Text = power_bat.bat_ns
        bat_txt_np.Text = power_bat.bat_np
        ' bat_type is used directly as the combo index, so it must lie between 0 and the item
        ' count minus one. Any other value raises an error, jumps to the handler, and leaves every
        ' later field unfilled.
        bat_cmb_type.SelectedIndex = power_bat.bat_type
        ' Preset types keep their curves locked, as choosing one does; type 3 (other) unlocks them.
        bat_frm_charge.Enabled = (power_bat.bat_type = 3)
        ' The discharge frame copies the charge frame's state, so both tables are locked or
        ' unlocked together.
        bat_frm_decharge.Enabled = bat_frm_charge.Enabled

        ' Six rows, indices 0 to 5, are read from each of ch0, ch1, ch2 and och. Each array needs
        ' at least six elements, or the load stops at the handler.
        bat_txt_0_0.Text = power_bat.ch0(0)
        bat_txt_1_0.Text = power_bat.ch1(0)
        bat_txt_2_0.Text = power_bat.ch2(0)
        bat_txt_och_0.Text = power_bat.och(0)
        bat_txt_0_1.Text = power_bat.ch0(1)
        bat_txt_1_1.Text = power_bat.ch1(1)
        bat_txt_2_1.Text = power_bat.ch2(1)
        bat_txt_och_1.Text = power_bat.och(1)
        bat_txt_0_2.Text = power_bat.ch0(2)
        bat_txt_1_2.Text = power_bat.ch1(2)
        bat_txt_2_2.Text = power_bat.ch2(2)
        bat_txt_och_2.Text = power_bat.och(2)
        bat_txt_0_3.Text = power_bat.ch0(3)
        bat_txt_1_3.Text = power_bat.ch1(3)
        bat_txt_2_3.Text = power_bat.ch2(3)
        bat_txt_och_3.Text = power_bat.och(3)
        bat_txt_0_4.Text = power_bat.ch0(4)
        bat_txt_1_4.Text = power_bat.ch1(4)
        bat_txt_2_4.Text = power_bat.ch2(4)
        bat_txt_och_4.Text = power_bat.och(4)
        bat_txt_0_5.Text = power_bat.ch0(5)
        bat_txt_1_5.Text = power_bat.ch1(5)
        bat_txt_2_5.Text = power_bat.ch2(5)
        bat_txt_och_5.Text = power_bat.och(5)

        'trace de la courbe
        trace_charge_bat()


        ' The discharge table follows the same six-row layout, taken from de0, de1, de2 and de100.
        bat_txt_d0_0.Text = power_bat.de0(0)
        bat_txt_d1_0.Text = power_bat.de1(0)
        bat_txt_d2_0.Text = power_bat.de2(0)
        bat_txt_d100_0.Text = power_bat.de100(0)
        bat_txt_d0_1.Text = power_bat.de0(1)
        bat_txt_d1_1.Text = power_bat.de1(1)
        bat_txt_d2_1.Text = power_bat.de2(1)
        bat_txt_d100_1.Text = power_bat.de100(1)
        bat_txt_d0_2.Text = power_bat.de0(2)
        bat_txt_d1_2.Text = power_bat.de1(2)
        bat_txt_d2_2.Text = power_bat.de2(2)
        bat_txt_d100_2.Text = power_bat.de100(2)
        bat_txt_d0_3.Text = power_bat.de0(3)
        bat_txt_d1_3.Text = power_bat.de1(3)
        bat_txt_d2_3.Text = power_bat.de2(3)
        bat_txt_d100_3.Text = power_bat.de100(3)
        bat_txt_d0_4.Text = power_bat.de0(4)
        bat_txt_d1_4.Text = power_bat.de1(4)
        bat_txt_d2_4.Text = power_bat.de2(4)
        bat_txt_d100_4.Text = power_bat.de100(4)
        bat_txt_d0_5.Text = power_bat.de0(5)
        bat_txt_d1_5.Text = power_bat.de1(5)
        bat_txt_d2_5.Text = power_bat.de2(5)
        bat_txt_d100_5.Text = power_bat.de100(5)

        bat_txt_cmax.Text = power_bat.cmax_cnom
        bat_txt_c10.Text = power_bat.c10_cnom
        bat_txt_tmin.Text = power_bat.tbatmin
        bat_txt_cmin.Text = power_bat.cmin100
        bat_txt_t99.Text = power_bat.tbat99

        'tracé
        trace_capacity_temp()
        ' Both discharge-side curves are drawn after the discharge table and the five capacity and
        ' temperature fields above have been filled.
        trace_discharge_bat()

        ' tc0 and tc50 are written before trace_autodecharge is called.
        bat_txt_tc0.Text = power_bat.tc0
        bat_txt_tc50.Text = power_bat.tc50

        'autodecharge
        trace_autodecharge()

        'panneaux
        thr_lblPanName_1.Text = ""
        thr_lblPanName_2.Text = ""
        thr_lblPanName_3.Text = ""
        thr_lblPanName_4.Text = ""
        thr_lblPanName_5.Text = ""
        thr_lblPanName_6.Text = ""
        thr_lblPanName_7.Text = ""
        thr_lblPanName_8.Text = ""
        ' The eight labels were blanked first, so a shorter list leaves no old names. With three
        ' panels, labels 1 to 3 get the names and 4 to 8 stay empty. My.Forms.frmAttConf uses that
        ' form's default instance, which is created if it does not exist yet.
        For i = 0 To My.Forms.frmAttConf.mass_lstPanels.Items.Count - 1
            Select Case i
                Case 0
                    thr_lblPanName_1.Text = My.Forms.frmAttConf.mass_lstPanels.Items(i)
                Case 1
                    thr_lblPanName_2.Text = My.Forms.frmAttConf.mass_lstPanels.Items(i)
                Case 2
                    thr_lblPanName_3.Text = My.Forms.frmAttConf.mass_lstPanels.Items(i)
                Case 3
                    thr_lblPanName_4.Text = My.Forms.frmAttConf.mass_lstPanels.Items(i)
                Case 4
                    thr_lblPanName_5.Text = My.Forms.frmAttConf.mass_lstPanels.Items(i)
                Case 5
                    thr_lblPanName_6.Text = My.Forms.frmAttConf.mass_lstPanels.Items(i)
                Case 6
                    thr_lblPanName_7.Text = My.Forms.frmAttConf.mass_lstPanels.Items(i)
                Case 7
                    thr_lblPanName_8.Text = My.Forms.frmAttConf.mass_lstPanels.Items(i)
            End Select
        Next

        '===============thermique
        update_thermique()

        '=============Gestion
        gst_txt_chvmax.Text = power_bat.chvmax
        gst_txt_kcharge.Text = power_bat.kcharge
        gst_txt_ichmax.Text = power_bat.ichmax
        gst_txt_chini.Text = power_bat.chini
        gst_txt_cour_ent.Text = power_bat.bat_courant_entretien

        gst_txt_pdem_0.Text = power.pdem(0)
        gst_txt_diss_0.Text = power.diss(0)
        gst_txt_pdem_1.Text = power.pdem(1)
        gst_txt_diss_1.Text = power.diss(1)
        gst_txt_rendgs.Text = power.rendgs
        gst_txt_Vregul.Text = power.Vregul
        gst_txt_rendbat.Text = power.rendbat
        ' Only gst_type 1 selects the first regulation option and makes the regulation voltage
        ' editable. Any other value, 0 included, selects the second option and locks that field.
        If power.gst_type = 1 Then
            gst_opt_regul_0.Checked = True
            gst_opt_regul_1.Checked = False
            gst_txt_Vregul.Enabled = True
        Else
            gst_opt_regul_1.Checked = True
            gst_opt_regul_0.Checked = False
            gst_txt_Vregul.Enabled = False
        End If

        '================Cellules solaires
        Select Case power.cell_type
            ' Types 0 and 1 lock the ten cell-parameter fields and type 2 unlocks them. For any
            ' other value no Case matches, and the fields keep their current Enabled state.
            Case 0
                cel_txt_isc.Enabled = False
                cel_txt_imp.Enabled = False
                cel_txt_voc.Enabled = False
                cel_txt_vmp.Enabled = False
                cel_txt_disc.Enabled = False
                cel_txt_dimp.Enabled = False
                cel_txt_dvoc.Enabled = False
                cel_txt_dvmp.Enabled = False
                cel_txt_surf.Enabled = False
                cel_txt_eff.Enabled = False
            Case 1
                cel_txt_isc.Enabled = False
                cel_txt_imp.Enabled = False
                cel_txt_voc.Enabled = False
                cel_txt_vmp.Enabled = False
                cel_txt_disc.Enabled = False
                cel_txt_dimp.Enabled = False
                cel_txt_dvoc.Enabled = False
                cel_txt_dvmp.Enabled = False
                cel_txt_surf.Enabled = False
                cel_txt_eff.Enabled = False
            Case 2
                cel_txt_isc.Enabled = True
                cel_txt_imp.Enabled = True
                cel_txt_voc.Enabled = True
                cel_txt_vmp.Enabled = True
                cel_txt_disc.Enabled = True
                cel_txt_dimp.Enabled = True
                cel_txt_dvoc.Enabled = True
                cel_txt_dvmp.Enabled = True
                cel_txt_surf.Enabled = True
                cel_txt_eff.Enabled = True
        End Select
        ' cell_type is also the combo index, so it has the same range rule as the battery type.
        cel_cmb_type.SelectedIndex = power.cell_type
        ' Surface is shown with two decimals. Efficiency is stored as a fraction and shown as a
        ' percentage with one decimal, so 0.15 becomes "15.0".
        cel_txt_surf.Text = Format(power.cell_surf, "#0.00")
        cel_txt_eff.Text = Format(power.cell_eff * 100, "0.0")
        cel_txt_tref.Text = power.cell_tref
        cel_txt_isc.Text = power.cell_isc
        cel_txt_imp.Text = power.cell_imp
        cel_txt_voc.Text = power.cell_voc
        cel_txt_vmp.Text = power.cell_vmp
        cel_txt_disc.Text = power.cell_disc
        cel_txt_dimp.Text = power.cell_dimp
        cel_txt_dvoc.Text = power.cell_dvoc
        cel_txt_dvmp.Text = power.cell_dvmp
        cel_txt_radisc.Text = power.cell_radisc
        cel_txt_radimp.Text = power.cell_radimp
        cel_txt_radvoc.Text = power.cell_radvoc
        cel_txt_radvmp.Text = power.cell_radvmp
        ' When the first option is not checked, the four radiation factors are editable and show
        ' the stored values. Otherwise they are locked and forced to "1", whatever is stored.
        If cel_opt_beol_0.Checked = False Then
            cel_txt_radisc.Enabled = True
            cel_txt_radimp.Enabled = True
            cel_txt_radvoc.Enabled = True
            cel_txt_radvmp.Enabled = True
            cel_txt_radisc.Text = power.cell_radisc
            cel_txt_radimp.Text = power.cell_radimp
            cel_txt_radvoc.Text = power.cell_radvoc
            cel_txt_radvmp.Text = power.cell_radvmp
            cel_txt_eff.Text = Format(power.cell_eff * 100, "0.0")
        Else
            If cel_opt_beol_0.Checked = True Then
                cel_txt_radisc.Enabled = False
                cel_txt_radimp.Enabled = False
                cel_txt_radvoc.Enabled = False
                cel_txt_radvmp.Enabled = False
                cel_txt_radisc.Text = "1"
                cel_txt_radimp.Text = "1"
                cel_txt_radvoc.Text = "1"
                cel_txt_radvmp.Text = "1"
                cel_txt_eff.Text = Format(power.cell_eff * 100, "0.0")

            End If
        End If
        ' These three fields are written after the radiation block, so they are still filled
        ' whichever branch ran.
        cel_txt_ns.Text = power.cell_ns
        cel_txt_tetad.Text = power.cell_tetad
        cel_txt_tetam.Text = power.cell_tetam
        'trace de la courbe
        cel_opt_puiss.Checked = False
        ' The current view is selected before the cell graph is drawn, so each load starts on
        ' current rather than power.
        cel_opt_cour.Checked = True
        graph_cellule()
        graph_cosaprox()
        ' Leaving here keeps the normal path from falling into the error label below.
        Exit Sub

' Reached only on an error. The error is shown and the sub ends here with no recovery.
error_update_power_conf:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    End Sub
End Class
