' Handles the Leave events of the thermal text boxes on the power configuration form, plus the
' form's close requests. Each Leave handler checks that the text is numeric, passes it through
' value_limiter3 with fixed bounds, shows it again with two decimals and stores it, either in
' power for the body or in one of eight SolarPanels entries picked from the box's name. Every
' handler then sets blnIsNewPrj. Closing never disposes the form; it is only hidden, so the same
' instance and its values stay available.
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.DataVisualization

Partial Public Class frmPowerConf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On valid text, value_limiter3 gets the bounds 1 and 500000, and the result is stored in
    ''' power.BodySpecHeat. On invalid text, the stored value is written back and focus returns to
    ''' the box, so the user stays on it.
    ''' </summary>
    Private Sub thr_txtBodyCspec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles thr_txtBodyCspec.Leave
        With thr_txtBodyCspec
            If IsNumeric(.Text) Then
                Dim num As Single = CSng(.Text)
                num = value_limiter3(num, 1, 500000)
                ' Rewriting the box with "#0.00" shows the value as stored, for example 0.5
                ' becomes "0.50".
                .Text = Format(num, "#0.00")

                power.BodySpecHeat = num
            Else
                MsgBox("Please enter a valid number between 1 and 50000 !")
                .Text = power.BodySpecHeat
                .Focus()
            End If
        End With

        ' Runs after both branches, so blnIsNewPrj is set even when the input was rejected.
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' One handler serves eight boxes, with the same validation pattern but a lower bound of 0.
    ''' </summary>
    Private Sub thr_txtCspec_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles thr_txtCspec_1.Leave, thr_txtCspec_2.Leave, thr_txtCspec_3.Leave, thr_txtCspec_4.Leave, thr_txtCspec_5.Leave, thr_txtCspec_6.Leave, thr_txtCspec_7.Leave, thr_txtCspec_8.Leave
        With DirectCast(sender, System.Windows.Forms.TextBox)
            ' The panel index is the last character of the control name, turned into an Integer,
            ' so thr_txtCspec_7 writes to SolarPanels(7). This works only for one-digit suffixes,
            ' and SolarPanels must hold an entry at each index 1 to 8.
            Dim id% = Microsoft.VisualBasic.Right(.Name, 1)

            If IsNumeric(.Text) Then
                Dim num As Single = CSng(.Text)
                num = value_limiter3(num, 0, 500000)
                .Text = Format(num, "#0.00")
                SolarPanels(id).PanelSpecHeat = num
            Else
                MsgBox("Please enter a number !")
                .Text = SolarPanels(id).PanelSpecHeat
                .Focus()
            End If
        End With

        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' The back, cell, alpha and epsilon handlers all use the bounds 0 and 1, for example 0.5 is
    ''' shown as "0.50".
    ''' </summary>
    Private Sub thr_txtBackAlf_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles thr_txtBackAlf_1.Leave, thr_txtBackAlf_2.Leave, thr_txtBackAlf_3.Leave, thr_txtBackAlf_4.Leave, thr_txtBackAlf_5.Leave, thr_txtBackAlf_6.Leave, thr_txtBackAlf_7.Leave, thr_txtBackAlf_8.Leave
        With DirectCast(sender, System.Windows.Forms.TextBox)
            Dim id% = Microsoft.VisualBasic.Right(.Name, 1)
            If IsNumeric(.Text) Then
                Dim num As Single = CSng(.Text)
                num = value_limiter3(num, 0, 1)
                .Text = Format(num, "#0.00")
                SolarPanels(id).PanelBackAlf = num
            Else
                MsgBox("Please enter a number !")
                .Text = SolarPanels(id).PanelBackAlf
                .Focus()
            End If
        End With

        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Same pattern, written to PanelBackEps of the panel named by the box's last character.
    ''' </summary>
    Private Sub thr_txtBackEps_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles thr_txtBackEps_1.Leave, thr_txtBackEps_2.Leave, thr_txtBackEps_3.Leave, thr_txtBackEps_4.Leave, thr_txtBackEps_5.Leave, thr_txtBackEps_6.Leave, thr_txtBackEps_7.Leave, thr_txtBackEps_8.Leave
        With DirectCast(sender, System.Windows.Forms.TextBox)
            Dim id% = Microsoft.VisualBasic.Right(.Name, 1)
            If IsNumeric(.Text) Then
                Dim num As Single = CSng(.Text)
                num = value_limiter3(num, 0, 1)
                .Text = Format(num, "#0.00")
                SolarPanels(id).PanelBackEps = num
            Else
                MsgBox("Please enter a number !")
                .Text = SolarPanels(id).PanelBackEps
                .Focus()
            End If
        End With

        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Same pattern, written to PanelCellAlf.
    ''' </summary>
    Private Sub thr_txtCellAlf_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles thr_txtCellAlf_1.Leave, thr_txtCellAlf_2.Leave, thr_txtCellAlf_3.Leave, thr_txtCellAlf_4.Leave, thr_txtCellAlf_5.Leave, thr_txtCellAlf_6.Leave, thr_txtCellAlf_7.Leave, thr_txtCellAlf_8.Leave
        With DirectCast(sender, System.Windows.Forms.TextBox)
            Dim id% = Microsoft.VisualBasic.Right(.Name, 1)
            If IsNumeric(.Text) Then
                Dim num As Single = CSng(.Text)
                num = value_limiter3(num, 0, 1)
                .Text = Format(num, "#0.00")
                SolarPanels(id).PanelCellAlf = num
            Else
                MsgBox("Please enter a number !")
                .Text = SolarPanels(id).PanelCellAlf
                .Focus()
            End If
        End With

        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Same pattern, written to PanelCellEps.
    ''' </summary>
    Private Sub thr_txtCellEps_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles thr_txtCellEps_1.Leave, thr_txtCellEps_2.Leave, thr_txtCellEps_3.Leave, thr_txtCellEps_4.Leave, thr_txtCellEps_5.Leave, thr_txtCellEps_6.Leave, thr_txtCellEps_7.Leave, thr_txtCellEps_8.Leave
        With DirectCast(sender, System.Windows.Forms.TextBox)
            Dim id% = Microsoft.VisualBasic.Right(.Name, 1)
            If IsNumeric(.Text) Then
                Dim num As Single = CSng(.Text)
                num = value_limiter3(num, 0, 1)
                .Text = Format(num, "#0.00")
                SolarPanels(id).PanelCellEps = num
            Else
                MsgBox("Please enter a number !")
                .Text = SolarPanels(id).PanelCellEps
                .Focus()
            End If
        End With

        blnIsNewPrj = True
    End Sub

    'Boutons standards pour fermer la fenêtre
    Private Sub cmd_quit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_quit.Click
        Me.Hide()
    End Sub

    Private Sub frmpowerconfclosed_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Cancelling every close request keeps the form object alive, so hiding it leaves the
        ' entered values in place for the next time it is shown.
        e.Cancel = True
        Me.Hide()
    End Sub
End Class
