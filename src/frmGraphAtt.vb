' Plots satellite torque components against time over a user-chosen date range. The load handler
' seeds the date pickers from the orbit epoch and fills the selection combos, and the Add and
' Remove buttons edit lstData, a list of at most eight parameter labels. draw_curves walks from
' the start to the end date in fixed steps, updating the Sun, orbit, eclipse flag and torques held
' in shared module state. It then binds the values collected for each label as a line series on
' Graph. Ctrl+S and Ctrl+Enter run the same handlers as the Save and Draw buttons.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms.DataVisualization.Charting
Imports Simusat.basOrbitography
Imports Simusat.basAttitude
Imports Simusat.basMath
Imports Simusat.basDeclaration

Partial Public Class frmGraphAtt

    ''' <summary>
    ''' The epoch Julian date is split into calendar fields and rebuilt as a day-first "dd/MM/yyyy
    ''' HH:mm:ss" string for CDate, which parses it with the current culture settings; the end
    ''' picker defaults to one hour later.
    ''' </summary>
    Private Sub frmGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim a_date As udtDate


        Call convert_Julian_Gregorian(SatOrbit0.epoch, a_date)

        txt_date_debut.Value = CDate(Format(a_date.day, " 00/") & Format(a_date.month, "00/") & Format(a_date.year, "0000 ") & Format(a_date.hour, "00:") & Format(a_date.minute, "00:") & Format(a_date.second, "00 "))
        txt_date_fin.Value = txt_date_debut.Value.AddHours(1)

        ' The general combo holds only this placeholder entry, and draw_curves has no Case for it.
        cmbGeneral.Items.Add("xxxx")
        cmbGeneral.SelectedIndex = 0

        ' These labels are joined by cmdAdd_Click into strings such as "T_Gravity gradient Total",
        ' which must match the Case labels in draw_curves exactly.
        cmbTorqueData.Items.Add("Aero")
        cmbTorqueData.Items.Add("Solar")
        cmbTorqueData.Items.Add("Magnetic")
        cmbTorqueData.Items.Add("Gravity gradient")
        cmbTorqueData.Items.Add("Total")
        cmbTorqueData.SelectedIndex = 0

        cmbTorqueAxis.Items.Clear()
        cmbTorqueAxis.Items.Add("X")
        cmbTorqueAxis.Items.Add("Y")
        cmbTorqueAxis.Items.Add("Z")
        cmbTorqueAxis.Items.Add("Total")
        cmbTorqueAxis.SelectedIndex = 0

        ' The form opens with the torque combos enabled and the general combo disabled, as
        ' optParPan_CheckedChanged sets them when optParPan is checked.
        cmbTorqueAxis.Enabled = True
        cmbTorqueData.Enabled = True
        cmbGeneral.Enabled = False
        optParGen.Checked = False

    End Sub

    Private Sub frmGraphAtt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' SuppressKeyPress stops the shortcut key from also reaching the focused control.
        If e.KeyData = (Keys.Control Or Keys.S) Then
            cmdSave_Click(cmdSave, New System.EventArgs())
            e.SuppressKeyPress = True

        ElseIf e.KeyData = (Keys.Control Or Keys.Enter) Then
            cmdDraw_Click(cmdDraw, New System.EventArgs())
            e.SuppressKeyPress = True

        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        Dim i As Integer
        Dim s As String

        ' The cap of 8 matches the eight slots in strPar and blnSecAxis and the eight chkAxis
        ' boxes in draw_curves.
        If lstData.Items.Count = 8 Then
            MsgBox("You cannot select more than 8 parameters")
            Exit Sub
        End If

        ' A label already in the list is skipped silently, so every entry is unique.
        If optParGen.Checked = True Then
            s = cmbGeneral.Items.Item(cmbGeneral.SelectedIndex)
            For i = 0 To lstData.Items.Count - 1
                If lstData.Items.Item(i) = s Then
                    Exit Sub
                End If
            Next
            lstData.Items.Add(s)
        Else
            ' Example: data "Magnetic" with axis "Z" gives "T_Magnetic Z".
            s = "T_" & cmbTorqueData.Items.Item(cmbTorqueData.SelectedIndex) & " " & cmbTorqueAxis.Items.Item(cmbTorqueAxis.SelectedIndex)
            For i = 0 To lstData.Items.Count - 1
                If lstData.Items.Item(i) = s Then
                    Exit Sub
                End If
            Next
            lstData.Items.Add(s)
        End If
    End Sub

    Private Sub cmdDraw_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDraw.Click
        draw_curves()
    End Sub

    Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click
        If lstData.SelectedIndex <> -1 Then
            ' Entries are unique, so removing by value removes the selected one. The
            ' secondary-axis boxes map by position, so later parameters move onto different boxes.
            lstData.Items.Remove(lstData.Items.Item(lstData.SelectedIndex))
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        dlgGraphSave.FileName = "Sans titre"
        dlgGraphSave.Filter = "(*.bmp)|*.bmp"
        ' Cancelling leaves the chart unsaved; otherwise the current chart image is written as
        ' BMP.
        If dlgGraphSave.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Graph.SaveImage(dlgGraphSave.FileName, ChartImageFormat.Bmp)
    End Sub

    Private Sub optParPan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optParPan.CheckedChanged

        ' Only one group of combos is enabled at a time; cmdAdd_Click reads optParGen to choose
        ' which group builds the label.
        If optParPan.Checked = True Then
            cmbGeneral.Enabled = False
            cmbTorqueData.Enabled = True
            cmbTorqueAxis.Enabled = True

        Else
            cmbGeneral.Enabled = True
            cmbTorqueData.Enabled = False
            cmbTorqueAxis.Enabled = False
        End If
        
    End Sub
    ''' <summary>
    ''' Samples every selected parameter at each time step. It fills one time list and one value
    ''' list per parameter, then replaces all chart series with them.
    ''' </summary>
    Private Sub draw_curves()

        Dim a_date As udtDate
        Dim julian_start, julian_stop, julienne, pas As Double
        Dim i, m As Integer
        Dim strPar(7), strAxe(7) As String
        Dim blnSecAxis(7) As Boolean
        Dim strStep As String

        Dim TimeList() As ArrayList
        Dim ParList() As ArrayList

        m = lstData.Items.Count
        For i = 0 To m - 1
            strPar(i) = lstData.Items.Item(i)
            blnSecAxis(i) = False
        Next

        ' Check box n applies to the nth list entry; flags past m are set but never read.
        If chkAxis_1.Checked = True Then blnSecAxis(0) = True
        If chkAxis_2.Checked = True Then blnSecAxis(1) = True
        If chkAxis_3.Checked = True Then blnSecAxis(2) = True
        If chkAxis_4.Checked = True Then blnSecAxis(3) = True
        If chkAxis_5.Checked = True Then blnSecAxis(4) = True
        If chkAxis_6.Checked = True Then blnSecAxis(5) = True
        If chkAxis_7.Checked = True Then blnSecAxis(6) = True
        If chkAxis_8.Checked = True Then blnSecAxis(7) = True

        ReDim TimeList(lstData.Items.Count - 1)
        ReDim ParList(lstData.Items.Count - 1)

        For i = 0 To m - 1
            TimeList(i) = New ArrayList
            ParList(i) = New ArrayList
        Next

        'Verification de la correction des dates

        a_date.year = Year(txt_date_debut.Value)
        a_date.month = Month(txt_date_debut.Value)
        a_date.day = Microsoft.VisualBasic.Day(txt_date_debut.Value)
        a_date.hour = Hour(txt_date_debut.Value)
        a_date.minute = Minute(txt_date_debut.Value)
        a_date.second = Second(txt_date_debut.Value)
        ' Both pickers are converted to Julian days, reusing a_date, so the loop and the step
        ' below work in days.
        julian_start = convert_Gregorian_Julian(a_date)

        a_date.year = Year(txt_date_fin.Value)
        a_date.month = Month(txt_date_fin.Value)
        a_date.day = Microsoft.VisualBasic.Day(txt_date_fin.Value)
        a_date.hour = Hour(txt_date_fin.Value)
        a_date.minute = Minute(txt_date_fin.Value)
        a_date.second = Second(txt_date_fin.Value)
        julian_stop = convert_Gregorian_Julian(a_date)

        ' Equal dates are accepted and give a single sample.
        If julian_stop < julian_start Then
            MsgBox("End date is earlier than start date", MsgBoxStyle.OkOnly, "")
            Exit Sub
        End If

        strStep = updwTimeStep.Text
        ' The last two characters of the up-down text are stripped before the number is parsed.
        ' The value is divided by secday, so pas is a step in days, like the Julian dates.
        strStep = Microsoft.VisualBasic.Left(strStep, Microsoft.VisualBasic.Len(strStep) - 2)
        pas = CDbl(strStep) / secday

        ' The ratio is the number of steps in the span, and more than 6000 asks for confirmation
        ' before computing.
        If (julian_stop - julian_start) / pas > 6000 Then
            If MessageBox.Show("You have selected a long analysis which may need much time to compute. Do you want to continue ?", "Long analysis...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        julienne = julian_start
        ' Half a step of slack: the sums of steps drift from julian_stop by rounding.
        Do While julienne <= julian_stop + pas / 2

            ' The Sun and orbit are updated before the eclipse test and calcul_couples, which read
            ' this shared state. The torque vectors read below are module-level values set by
            ' calcul_couples.
            update_Sun(julienne, SunPos)
            SatOrbit = Satellite.getOrbit(julienne)
            blnEclipse = Eclipse(SatPos, SunPos)

            calcul_couples(julienne)

            ' Each label picks one component or, for "Total", the vctNorme magnitude. A label with
            ' no Case here, such as the placeholder, adds no value for that step.
            For i = 0 To m - 1

                strStep = strPar(i)
                Select Case strStep

                    Case "T_Aero X"
                        ParList(i).Add(Caer.X)
                    Case "T_Aero Y"
                        ParList(i).Add(Caer.Y)
                    Case "T_Aero Z"
                        ParList(i).Add(Caer.Z)
                    Case "T_Aero Total"
                        ParList(i).Add(vctNorme(Caer))

                    Case "T_Solar X"
                        ParList(i).Add(Csol.X)
                    Case "T_Solar Y"
                        ParList(i).Add(Csol.Y)
                    Case "T_Solar Z"
                        ParList(i).Add(Csol.Z)
                    Case "T_Solar Total"
                        ParList(i).Add(vctNorme(Csol))

                    Case "T_Gravity gradient X"
                        ParList(i).Add(Cgg.X)
                    Case "T_Gravity gradient Y"
                        ParList(i).Add(Cgg.Y)
                    Case "T_Gravity gradient Z"
                        ParList(i).Add(Cgg.Z)
                    Case "T_Gravity gradient Total"
                        ParList(i).Add(vctNorme(Cgg))

                    Case "T_Magnetic X"
                        ParList(i).Add(Cmag.X)
                    Case "T_Magnetic Y"
                        ParList(i).Add(Cmag.Y)
                    Case "T_Magnetic Z"
                        ParList(i).Add(Cmag.Z)
                    Case "T_Magnetic Total"
                        ParList(i).Add(vctNorme(Cmag))

                    Case "T_Total X"
                        ParList(i).Add(Ctot.X)
                    Case "T_Total Y"
                        ParList(i).Add(Ctot.Y)
                    Case "T_Total Z"
                        ParList(i).Add(Ctot.Z)
                    Case "T_Total Total"
                        ParList(i).Add(vctNorme(Ctot))

                End Select
            Next

            For i = 0 To m - 1
                ' X is minutes since the start, (julienne - julian_start) * 1440; for example,
                ' half a day gives 720.
                TimeList(i).Add((julienne - julian_start) * 24 * 60)
            Next

            ' Adding pas repeatedly accumulates rounding, which the half-step slack in the loop
            ' condition absorbs.
            julienne = julienne + pas
        Loop


        ' Ajout des unites aux parametres
        For i = 0 To m - 1
            ' The unit suffix also becomes the series name; the labels are unique, so the names
            ' are too.
            strPar(i) = strPar(i) & " (N.m)"
        Next

        ' Modification du graphe
        With Graph

            .Titles("Title1").Text = "Simulation from " & Format(txt_date_debut.Value, "dd/MM/yyyy HH:mm:ss") & " to " & Format(txt_date_fin.Value, "dd/MM/yyyy HH:mm:ss")
            .ChartAreas("ChartArea1").AxisX.Title = "Time (minutes from the start of the simulation)"

            .ChartAreas("ChartArea1").AxisX.IntervalAutoMode = DataVisualization.Charting.IntervalAutoMode.VariableCount
            .ChartAreas("ChartArea1").AxisY.IntervalAutoMode = DataVisualization.Charting.IntervalAutoMode.VariableCount
            .ChartAreas("ChartArea1").AxisY2.IntervalAutoMode = DataVisualization.Charting.IntervalAutoMode.VariableCount
            ' Only the primary Y axis gets scientific labels; the secondary axis keeps its default
            ' format.
            .ChartAreas("ChartArea1").AxisY.LabelStyle.Format = "0.00E+00"

            ' Clearing first makes each draw replace the previous curves instead of adding to
            ' them.
            .Series.Clear()
            For i = 0 To m - 1

                .Series.Add(strPar(i))
                ' DataBindXY takes the X list and an array of Y lists, here one, so each point
                ' gets one Y value.
                .Series(strPar(i)).Points.DataBindXY(TimeList(i), New System.Collections.IEnumerable() {ParList(i)})
                If blnSecAxis(i) = True Then
                    .Series(strPar(i)).YAxisType = AxisType.Secondary
                Else
                    .Series(strPar(i)).YAxisType = AxisType.Primary
                End If

                .Series(strPar(i)).ChartType = SeriesChartType.Line
                .Series(strPar(i)).BorderWidth = 2
            Next

        End With

        Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        ' Hiding instead of closing keeps the form instance, so the chosen parameters and dates
        ' remain when it is shown again.
        Me.Hide()
    End Sub

End Class
