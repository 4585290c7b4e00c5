' Fills the thermal tab of the power configuration form from the shared `power` object and the
' `SolarPanels` collection, and handles the Enter key for the form. `update_thermique` first
' blanks and disables all eight panel rows. It then copies the body temperatures and the per-face
' absorptivity and emissivity values into their text boxes. Next it walks the panels in order,
' enabling and filling one row per panel, up to eight rows. The initial panel temperature is
' written only after at least one panel has been shown.
Partial Public Class frmPowerConf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every row is reset before any panel is read. This keeps rows for panels removed since the
    ''' last call from showing stale names or staying editable, so the routine can be called
    ''' repeatedly to refresh the tab.
    ''' </summary>
    Private Sub update_thermique()
        '---------Bodies-----------------------------------------------------
        Me.thr_lblPanName_1.Text = ""
        Me.thr_lblPanName_2.Text = ""
        Me.thr_lblPanName_3.Text = ""
        Me.thr_lblPanName_4.Text = ""
        Me.thr_lblPanName_5.Text = ""
        Me.thr_lblPanName_6.Text = ""
        Me.thr_lblPanName_7.Text = ""
        Me.thr_lblPanName_8.Text = ""
        Me.thr_lblPanName_1.Enabled = False
        Me.thr_txtCspec_1.Enabled = False
        Me.thr_txtCellAlf_1.Enabled = False
        Me.thr_txtCellEps_1.Enabled = False
        Me.thr_txtBackAlf_1.Enabled = False
        Me.thr_txtBackEps_1.Enabled = False
        Me.thr_txtCond_1.Enabled = False
        Me.thr_lblPanName_2.Enabled = False
        Me.thr_txtCspec_2.Enabled = False
        Me.thr_txtCellAlf_2.Enabled = False
        Me.thr_txtCellEps_2.Enabled = False
        Me.thr_txtBackAlf_2.Enabled = False
        Me.thr_txtBackEps_2.Enabled = False
        Me.thr_txtCond_2.Enabled = False
        Me.thr_lblPanName_3.Enabled = False
        Me.thr_txtCspec_3.Enabled = False
        Me.thr_txtCellAlf_3.Enabled = False
        Me.thr_txtCellEps_3.Enabled = False
        Me.thr_txtBackAlf_3.Enabled = False
        Me.thr_txtBackEps_3.Enabled = False
        Me.thr_txtCond_3.Enabled = False
        Me.thr_lblPanName_4.Enabled = False
        Me.thr_txtCspec_4.Enabled = False
        Me.thr_txtCellAlf_4.Enabled = False
        Me.thr_txtCellEps_4.Enabled = False
        Me.thr_txtBackAlf_4.Enabled = False
        Me.thr_txtBackEps_4.Enabled = False
        Me.thr_txtCond_4.Enabled = False
        Me.thr_lblPanName_5.Enabled = False
        Me.thr_txtCspec_5.Enabled = False
        Me.thr_txtCellAlf_5.Enabled = False
        Me.thr_txtCellEps_5.Enabled = False
        Me.thr_txtBackAlf_5.Enabled = False
        Me.thr_txtBackEps_5.Enabled = False
        Me.thr_txtCond_5.Enabled = False
        Me.thr_lblPanName_6.Enabled = False
        Me.thr_txtCspec_6.Enabled = False
        Me.thr_txtCellAlf_6.Enabled = False
        Me.thr_txtCellEps_6.Enabled = False
        Me.thr_txtBackAlf_6.Enabled = False
        Me.thr_txtBackEps_6.Enabled = False
        Me.thr_txtCond_6.Enabled = False
        Me.thr_lblPanName_7.Enabled = False
        Me.thr_txtCspec_7.Enabled = False
        Me.thr_txtCellAlf_7.Enabled = False
        Me.thr_txtCellEps_7.Enabled = False
        Me.thr_txtBackAlf_7.Enabled = False
        Me.thr_txtBackEps_7.Enabled = False
        Me.thr_txtCond_7.Enabled = False
        Me.thr_lblPanName_8.Enabled = False
        Me.thr_txtCspec_8.Enabled = False
        Me.thr_txtCellAlf_8.Enabled = False
        Me.thr_txtCellEps_8.Enabled = False
        Me.thr_txtBackAlf_8.Enabled = False
        Me.thr_txtBackEps_8.Enabled = False
        Me.thr_txtCond_8.Enabled = False

        ' The values are assigned straight to `Text` and rely on implicit conversion to String. A
        ' value that cannot convert raises a run-time error here, before any panel row is filled.
        thr_txtTBat.Text = power.T_battery
        thr_txtBodyCspec.Text = power.BodySpecHeat
        thr_txtInitBodyTemp.Text = power.T_init_body
        ' `BodyAlf` and `BodyEps` are read at indices 0 to 5 and mapped in a fixed order to the
        ' `_px`, `_mx`, `_py`, `_my`, `_pz` and `_mz` boxes. The arrays must therefore hold at
        ' least six entries, and reordering them changes which face each box shows.
        thr_txtBodyAlf_px.Text = power.BodyAlf(0)
        thr_txtBodyAlf_mx.Text = power.BodyAlf(1)
        thr_txtBodyAlf_py.Text = power.BodyAlf(2)
        thr_txtBodyAlf_my.Text = power.BodyAlf(3)
        thr_txtBodyAlf_pz.Text = power.BodyAlf(4)
        thr_txtBodyAlf_mz.Text = power.BodyAlf(5)
        thr_txtBodyEps_px.Text = power.BodyEps(0)
        thr_txtBodyEps_mx.Text = power.BodyEps(1)
        thr_txtBodyEps_py.Text = power.BodyEps(2)
        thr_txtBodyEps_my.Text = power.BodyEps(3)
        thr_txtBodyEps_pz.Text = power.BodyEps(4)
        thr_txtBodyEps_mz.Text = power.BodyEps(5)

        '----------------------Solar Panels ----------------------------------------------
        If SolarPanels.Count = 0 Then
            Exit Sub 'fin
        End If

        ' `p` is typed `Object`, so `PanelName`, `PanelSpecHeat` and the other members are
        ' resolved late, at run time. An item lacking one of them fails only when its row is
        ' filled, and rows already filled stay as they are.
        Dim p As Object
        Dim k As Short
        ' The index runs from 1 to `Count`, so the collection is read as one-based. `k` is a
        ' `Short`, which caps the loop at 32767 items.
        For k = 1 To SolarPanels.Count
            p = SolarPanels.Item(k)

            ' The position `k` chooses the row of controls. Panels after the eighth match no
            ' `Case` and are skipped without notice. With 10 panels, for example, rows 1 to 8 show
            ' panels 1 to 8, and panels 9 and 10 are read but not displayed.
            Select Case k
                Case 1
                    ' Re-enabling the row reverses the reset done at the top, but only for
                    ' positions that hold a panel.
                    thr_lblPanName_1.Enabled = True
                    thr_txtCspec_1.Enabled = True
                    thr_txtCellAlf_1.Enabled = True
                    thr_txtCellEps_1.Enabled = True
                    thr_txtBackAlf_1.Enabled = True
                    thr_txtBackEps_1.Enabled = True
                    thr_txtCond_1.Enabled = True

                    ' Each row takes the panel's name plus six numeric properties: specific heat,
                    ' cell and back absorptivity and emissivity, and conduction. These are
                    ' converted to text in the same way as the body values.
                    Me.thr_lblPanName_1.Text = p.PanelName

                    thr_txtCspec_1.Text = p.PanelSpecHeat

                    thr_txtCellAlf_1.Text = p.PanelCellAlf
                    thr_txtCellEps_1.Text = p.PanelCellEps
                    thr_txtBackAlf_1.Text = p.PanelBackAlf
                    thr_txtBackEps_1.Text = p.PanelBackEps
                    thr_txtCond_1.Text = p.PanelConduction

                Case 2
                    thr_lblPanName_2.Enabled = True
                    thr_txtCspec_2.Enabled = True

                    thr_txtCellAlf_2.Enabled = True
                    thr_txtCellEps_2.Enabled = True
                    thr_txtBackAlf_2.Enabled = True
                    thr_txtBackEps_2.Enabled = True
                    thr_txtCond_2.Enabled = True

                    Me.thr_lblPanName_2.Text = p.PanelName
                    thr_txtCspec_2.Text = p.PanelSpecHeat


                    thr_txtCellAlf_2.Text = p.PanelCellAlf
                    thr_txtCellEps_2.Text = p.PanelCellEps

                    thr_txtBackAlf_2.Text = p.PanelBackAlf
                    thr_txtBackEps_2.Text = p.PanelBackEps

                    thr_txtCond_2.Text = p.PanelConduction

                Case 3
                    thr_lblPanName_3.Enabled = True
                    thr_txtCspec_3.Enabled = True
                    thr_txtCellAlf_3.Enabled = True
                    thr_txtCellEps_3.Enabled = True
                    thr_txtBackAlf_3.Enabled = True
                    thr_txtBackEps_3.Enabled = True
                    thr_txtCond_3.Enabled = True

                    Me.thr_lblPanName_3.Text = p.PanelName
                    thr_txtCspec_3.Text = p.PanelSpecHeat
                    thr_txtCellAlf_3.Text = p.PanelCellAlf
                    thr_txtCellEps_3.Text = p.PanelCellEps
                    thr_txtBackAlf_3.Text = p.PanelBackAlf
                    thr_txtBackEps_3.Text = p.PanelBackEps
                    thr_txtCond_3.Text = p.PanelConduction

                Case 4
                    thr_lblPanName_4.Enabled = True
                    thr_txtCspec_4.Enabled = True

                    thr_txtCellAlf_4.Enabled = True
                    thr_txtCellEps_4.Enabled = True
                    thr_txtBackAlf_4.Enabled = True
                    thr_txtBackEps_4.Enabled = True
                    thr_txtCond_4.Enabled = True

                    Me.thr_lblPanName_4.Text = p.PanelName
                    thr_txtCspec_4.Text = p.PanelSpecHeat


                    thr_txtCellAlf_4.Text = p.PanelCellAlf
                    thr_txtCellEps_4.Text = p.PanelCellEps
                    thr_txtBackAlf_4.Text = p.PanelBackAlf
                    thr_txtBackEps_4.Text = p.PanelBackEps
                    thr_txtCond_4.Text = p.PanelConduction

                Case 5
                    thr_lblPanName_5.Enabled = True
                    thr_txtCspec_5.Enabled = True
                    thr_txtCellAlf_5.Enabled = True
                    thr_txtCellEps_5.Enabled = True
                    thr_txtBackAlf_5.Enabled = True
                    thr_txtBackEps_5.Enabled = True
                    thr_txtCond_5.Enabled = True
                    Me.thr_lblPanName_5.Text = p.PanelName
                    thr_txtCspec_5.Text = p.PanelSpecHeat
                    thr_txtCellAlf_5.Text = p.PanelCellAlf
                    thr_txtCellEps_5.Text = p.PanelCellEps
                    thr_txtBackAlf_5.Text = p.PanelBackAlf
                    thr_txtBackEps_5.Text = p.PanelBackEps
                    thr_txtCond_5.Text = p.PanelConduction
                Case 6
                    thr_lblPanName_6.Enabled = True
                    thr_txtCspec_6.Enabled = True
                    thr_txtCellAlf_6.Enabled = True
                    thr_txtCellEps_6.Enabled = True
                    thr_txtBackAlf_6.Enabled = True
                    thr_txtBackEps_6.Enabled = True
                    thr_txtCond_6.Enabled = True

                    Me.thr_lblPanName_6.Text = p.PanelName
                    thr_txtCspec_6.Text = p.PanelSpecHeat

                    thr_txtCellAlf_6.Text = p.PanelCellAlf
                    thr_txtCellEps_6.Text = p.PanelCellEps
                    thr_txtBackAlf_6.Text = p.PanelBackAlf
                    thr_txtBackEps_6.Text = p.PanelBackEps
                    thr_txtCond_6.Text = p.PanelConduction

                Case 7
                    thr_lblPanName_7.Enabled = True
                    thr_txtCspec_7.Enabled = True
                    thr_txtCellAlf_7.Enabled = True
                    thr_txtCellEps_7.Enabled = True
                    thr_txtBackAlf_7.Enabled = True
                    thr_txtBackEps_7.Enabled = True
                    thr_txtCond_7.Enabled = True
                    Me.thr_lblPanName_7.Text = p.PanelName
                    thr_txtCspec_7.Text = p.PanelSpecHeat
                    thr_txtCellAlf_7.Text = p.PanelCellAlf
                    thr_txtCellEps_7.Text = p.PanelCellEps
                    thr_txtBackAlf_7.Text = p.PanelBackAlf
                    thr_txtBackEps_7.Text = p.PanelBackEps
                    thr_txtCond_7.Text = p.PanelConduction

                Case 8
                    thr_lblPanName_8.Enabled = True
                    thr_txtCspec_8.Enabled = True
                    thr_txtCellAlf_8.Enabled = True
                    thr_txtCellEps_8.Enabled = True
                    thr_txtBackAlf_8.Enabled = True
                    thr_txtBackEps_8.Enabled = True
                    thr_txtCond_8.Enabled = True
                    Me.thr_lblPanName_8.Text = p.PanelName
                    thr_txtCspec_8.Text = p.PanelSpecHeat
                    thr_txtCellAlf_8.Text = p.PanelCellAlf
                    thr_txtCellEps_8.Text = p.PanelCellEps
                    thr_txtBackAlf_8.Text = p.PanelBackAlf
                    thr_txtBackEps_8.Text = p.PanelBackEps
                    thr_txtCond_8.Text = p.PanelConduction

            End Select

            ' `p` is cleared at the end of each pass. Only one panel reference is held at a time,
            ' and the next pass assigns a fresh one.
            p = Nothing
        Next

        ' The shared initial panel temperature is written once, after the loop. Because of the
        ' early exit above, it is only reached when at least one panel exists.
        thr_txtInitTemp.Text = power.T_init_panels

    End Sub
    ''' <summary>
    ''' Runs when the form raises `KeyDown`. For keys typed inside a child control, such as a text
    ''' box, Windows Forms delivers them to the form first only when the form's `KeyPreview` is on.
    ''' </summary>
    Private Sub frmPowerConf_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' `KeyData` includes modifier flags, so only a plain Enter matches. Shift+Enter or
        ' Ctrl+Enter fall through unchanged.
        If e.KeyData = Keys.Return Then
            ' Focus is requested for `pwr_lblmsg` so that pressing Enter moves input away from the
            ' control being edited.
            pwr_lblmsg.Focus()
            ' Setting `SuppressKeyPress` also cancels the `KeyPress` event. As a result, the Enter
            ' character is not passed on to the focused control, for example as a newline or a
            ' beep in a text box.
            e.SuppressKeyPress = True
        End If
    End Sub
End Class
