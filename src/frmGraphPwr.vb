''' <summary>
''' A window that runs a time-stepped power and thermal simulation between two chosen dates and
''' plots up to eight chosen quantities on the Graph chart. The quantities can be general values or
''' values for one solar panel. Showing the window resets the dates and combo lists. cmdAdd_Click
''' stores each choice in lstData as a text label, and draw_curves parses those labels back to pick
''' values from module-level state after each compute_power step. The label texts are the only link
''' between the combo items, lstData and the Select Case blocks, so a renamed item must be renamed
''' in every place, including the spelling "Batterie power".
''' </summary>
Public Class frmGraphPwr

    ''' <summary>
    ''' Runs each time the window is shown or hidden (not on each activation, which Mono may not
    ''' raise), so the dates and combo choices are reset when it opens; lstData is kept.
    ''' </summary>
    Private Sub frmGraph_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Dim MyDate As udtDate
        Dim i As Integer

        'Insertion of the calendar in the fields
        convert_Julian_Gregorian(SatOrbit0.epoch, MyDate)
        ' The text is built day-first from the orbit epoch. CDate then reads it using the current
        ' culture's date settings.
        txt_date_debut.Value = CDate(Format(MyDate.day, " 00/") & Format(MyDate.month, "00/") & Format(MyDate.year, "0000 ") & Format(MyDate.hour, "00:") & Format(MyDate.minute, "00:") & Format(MyDate.second, "00 "))
        ' The default window is one hour after the epoch. At a 60 s step that gives 61 samples.
        txt_date_fin.Value = txt_date_debut.Value.AddHours(1)


        'Populate the combo parameters
        'Populate the general power parameters
        cmbGeneral.Items.Clear()
        cmbGeneral.Items.Add("Battery current")
        cmbGeneral.Items.Add("Battery charge")
        cmbGeneral.Items.Add("Battery voltage")
        cmbGeneral.Items.Add("Batterie power")
        cmbGeneral.Items.Add("Panels power")
        cmbGeneral.Items.Add("Available power")
        cmbGeneral.Items.Add("Excess power")
        cmbGeneral.Items.Add("Useful power")
        cmbGeneral.Items.Add("Body temperature")
        ' Selecting index 0 means cmdAdd_Click always reads a valid SelectedIndex. These texts
        ' must match the Case labels in draw_curves exactly.
        cmbGeneral.SelectedIndex = 0

        'Populate the possible orientation modes
        cmbPanelData.Items.Clear()
        cmbPanelData.Items.Add("Sun incidence")
        cmbPanelData.Items.Add("Albedo incidence")
        cmbPanelData.Items.Add("Solar flux")
        cmbPanelData.Items.Add("Albedo flux")
        cmbPanelData.Items.Add("IR flux")
        cmbPanelData.Items.Add("Total flux")
        cmbPanelData.Items.Add("Efficient flux")
        cmbPanelData.Items.Add("Power")
        cmbPanelData.Items.Add("Temperature")
        ' These texts are matched in draw_curves after the "Pn_" prefix is removed, so they must
        ' stay identical to the inner Case labels.
        cmbPanelData.SelectedIndex = 0

        'Select de panels
        If SolarPanels.Count = 0 Then
            ' With no panels, the method returns before the panel combo is filled and before the
            ' enable states are set. cmdAdd_Click makes the same count check before it builds a
            ' panel label.
            Exit Sub
        Else
            Dim sp As CSolarPanel

            cmbPanelName.Items.Clear()
            ' SolarPanels is read 1 to Count, so combo index i-1 holds panel i. cmdAdd_Click adds
            ' 1 back when it builds the label.
            For i = 1 To SolarPanels.Count

                sp = SolarPanels(i)
                cmbPanelName.Items.Add(sp.PanelName)

            Next
            cmbPanelName.SelectedIndex = 0

            'Disable the panel parameters
            cmbPanelName.Enabled = False
            cmbPanelData.Enabled = False

            'Enable the general parameters
            cmbGeneral.Enabled = True
            ' The panel combos start disabled here as well as in optParPan_CheckedChanged, so
            ' general mode is the default every time the window opens.
            optParGen.Checked = True

        End If
    End Sub


    Private Sub frmGraphPwr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+S saves the chart and Ctrl+Enter draws it. SuppressKeyPress keeps the keystroke
        ' from also reaching the focused control.
        If e.KeyData = (Keys.Control + Keys.S) Then
            cmdSave_Click(cmdSave, New EventArgs)
            e.SuppressKeyPress = True
        ElseIf e.KeyData = (Keys.Control + Keys.Enter) Then
            cmdDraw_Click(cmdDraw, New EventArgs)
            e.SuppressKeyPress = True
        End If
    End Sub


    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim i As Integer
        Dim st As String

        ' The limit of 8 matches the fixed arrays ParamsToShow(7) and ParamsAxis(7) and the eight
        ' chkAxis boxes in draw_curves.
        If lstData.Items.Count = 8 Then
            'Too much parameters selected
            MsgBox("You cannot select more than 8 parameters")
            Exit Sub
        End If

        If optParGen.Checked = True Then
            'The general parameters has been selected

            st = cmbGeneral.Items(cmbGeneral.SelectedIndex)

            For i = 0 To lstData.Items.Count - 1
                ' A duplicate is ignored without a message. This keeps chart series names unique,
                ' because draw_curves looks series up by name.
                If lstData.Items(i) = st Then
                    'Parameters selected yet
                    Exit Sub
                End If
            Next
            lstData.Items.Add(st)

        Else
            'The panel parameters has been selected
            If SolarPanels.Count = 0 Then
                Exit Sub
            End If

            ' For the second panel with "Power" this gives "P2_Power". draw_curves reads the panel
            ' number as the single character after "P" and drops the first three characters to
            ' recover the data name.
            st = "P" & CStr(cmbPanelName.SelectedIndex + 1) & "_" & cmbPanelData.Items(cmbPanelData.SelectedIndex)

            For i = 0 To lstData.Items.Count - 1
                If lstData.Items(i) = st Then
                    'Parameters selected yet
                    Exit Sub
                End If
            Next
            lstData.Items.Add(st)

        End If

    End Sub

    Private Sub cmdDraw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDraw.Click

        '*** Draw the selected curves
        draw_curves()
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        If lstData.SelectedIndex <> -1 Then
            ' This removes by value. Because duplicates are never added, that is exactly the
            ' selected entry.
            lstData.Items.Remove(lstData.Items(lstData.SelectedIndex))
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        'Specify  a filename
        dlgGraphSave.FileName = "Sans titre"
        dlgGraphSave.Filter = "(*.bmp)|*.bmp"

        ' Cancelling leaves nothing written. Otherwise the chart is saved in BMP format under the
        ' chosen name.
        If dlgGraphSave.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        Else
            Graph.SaveImage(dlgGraphSave.FileName, System.Windows.Forms.DataVisualization.Charting.ChartImageFormat.Bmp)

        End If
    End Sub

    ''' <summary>
    ''' cmdAdd_Click decides from optParGen which label format to build, so the enabled combos
    ''' follow the same choice.
    ''' </summary>
    Private Sub optParPan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optParPan.CheckedChanged
        If optParPan.Checked = True Then
            'Desable general parameters
            cmbGeneral.Enabled = False
            cmbPanelData.Enabled = True
            cmbPanelName.Enabled = True
        Else
            'Enable general parameters
            cmbGeneral.Enabled = True
            cmbPanelData.Enabled = False
            cmbPanelName.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Collects the lstData labels and axis choices, converts both dates to Julian days, and steps
    ''' the simulation from start to end. It then adds units to the labels and binds one line series
    ''' per label.
    ''' </summary>
    Private Sub draw_curves()

        Dim MyDate As udtDate
        Dim TimeCounter, JulianStart, JulianFinish, timestep As Double
        Dim i As Integer
        Dim PanelIndex As Integer
        Dim Qtt As Integer
        Dim solarpanel As CSolarPanel
        Dim StrParamName, StrStep As String
        Dim ParamsToShow(7) As String
        Dim ParamsAxis(7) As Boolean 'Choose between the first axis and the second one
        Dim StrParam As String = ""

        'Get the parameters to show
        Qtt = lstData.Items.Count

        ' Slots beyond Qtt stay Nothing and are never read, because every later loop stops at Qtt
        ' - 1.
        For i = 0 To Qtt - 1
            ParamsToShow(i) = lstData.Items(i)

            'Default is the main axis
            ParamsAxis(i) = False
        Next

        ' Each chkAxis box applies by position to the matching lstData entry. A box checked for an
        ' empty row has no effect.
        If chkAxis_1.Checked = True Then
            ParamsAxis(0) = True
        End If
        If chkAxis_2.Checked = True Then
            ParamsAxis(1) = True
        End If
        If chkAxis_3.Checked = True Then
            ParamsAxis(2) = True
        End If
        If chkAxis_4.Checked = True Then
            ParamsAxis(3) = True
        End If
        If chkAxis_5.Checked = True Then
            ParamsAxis(4) = True
        End If
        If chkAxis_6.Checked = True Then
            ParamsAxis(5) = True
        End If
        If chkAxis_7.Checked = True Then
            ParamsAxis(6) = True
        End If
        If chkAxis_8.Checked = True Then
            ParamsAxis(7) = True
        End If


        ' With an empty list the bound is -1, which gives zero-length arrays. The simulation still
        ' runs, and the chart is just cleared.
        Dim TabTime(lstData.Items.Count - 1) As ArrayList
        Dim TabData(lstData.Items.Count - 1) As ArrayList

        For i = 0 To Qtt - 1
            TabTime(i) = New ArrayList
            TabData(i) = New ArrayList
        Next

        'Get the values 
        MyDate.year = DateAndTime.Year(txt_date_debut.Value)
        MyDate.month = DateAndTime.Month(txt_date_debut.Value)
        MyDate.day = DateAndTime.Day(txt_date_debut.Value)
        MyDate.hour = DateAndTime.Hour(txt_date_debut.Value)
        MyDate.minute = DateAndTime.Minute(txt_date_debut.Value)
        MyDate.second = DateAndTime.Second(txt_date_debut.Value)
        ' Both ends are in Julian days, so the loop steps time in days.
        JulianStart = convert_Gregorian_Julian(MyDate)

        MyDate.year = DateAndTime.Year(txt_date_fin.Value)
        MyDate.month = DateAndTime.Month(txt_date_fin.Value)
        MyDate.day = DateAndTime.Day(txt_date_fin.Value)
        MyDate.hour = DateAndTime.Hour(txt_date_fin.Value)
        MyDate.minute = DateAndTime.Minute(txt_date_fin.Value)
        MyDate.second = DateAndTime.Second(txt_date_fin.Value)
        JulianFinish = convert_Gregorian_Julian(MyDate)

        ' Equal dates pass this check and give a single sample.
        If JulianFinish < JulianStart Then
            MsgBox("End date is earlier than start date", MsgBoxStyle.OkOnly, "")
            Exit Sub
        End If

        StrStep = updwTimeStep.Text
        ' The last two characters of the up-down text are removed as a unit suffix before CDbl
        ' reads the number.
        StrStep = Microsoft.VisualBasic.Left(StrStep, Len(StrStep) - 2)

        timestep = CDbl(StrStep) / secday 'Convert seconds to days
        ' The ratio is the number of steps. One hour at a 0.5 s step is 3600 / 0.5 = 7200 steps,
        ' which is over 6000 and asks for confirmation.
        If (JulianFinish - JulianStart) / timestep > 6000 Then
            If MessageBox.Show("You have selected a long analysis which may need much time to compute. Do you want to continue ?", "Long analysis...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        'Data tables
        TimeCounter = JulianStart

        'Intilisation of power
        initialize_power()

        'Simulation
        Do While TimeCounter <= JulianFinish + timestep / 1000

            'Calculate Sun's position
            update_Sun(TimeCounter, SunPos)

            'Calculate the satellite orbit
            SatOrbit = Satellite.getOrbit(TimeCounter)

            'Eclipse or not
            blnEclipse = Eclipse(SatPos, SunPos)

            'Compute the power and temperatures
            compute_power(TimeCounter, timestep)

            'Get  and store the results
            For i = 0 To Qtt - 1
                StrParamName = ParamsToShow(i)
                Select Case StrParamName
                    Case "Battery current"
                        ' The battery current is scaled by bat_np. Its sign is set from pbat: a
                        ' positive pbat gives -bati * bat_np, otherwise +bati * bat_np.
                        If pbat > 0 Then
                            TabData(i).Add(-bati * bat_np)
                        Else
                            TabData(i).Add(bati * bat_np)
                        End If
                    Case "Battery charge"
                        TabData(i).Add(batch * 100)
                    Case "Battery voltage"
                        TabData(i).Add(batv * bat_ns)
                    Case "Batterie power"
                        TabData(i).Add(pbat)
                    Case "Panels power"
                        TabData(i).Add(panels_power)
                    Case "Available power"
                        ' pdem is indexed 1 during eclipse and 0 otherwise, and the demand for the
                        ' current case is added to pexcess.
                        TabData(i).Add(pexcess + pdem(IIf(blnEclipse, 1, 0)))
                    Case "Excess power"
                        TabData(i).Add(pexcess)
                    Case "Useful power"
                        TabData(i).Add(puseful)
                    Case "Body temperature"
                        TabData(i).Add(BodyTemp)
                    Case Else 'Solar map
                        'Must give here the panel's number
                        PanelIndex = Mid(StrParamName, 2, 1)
                        solarpanel = SolarPanels(PanelIndex)  'solarpanel must be a CSolarPanel variable

                        StrParam = Microsoft.VisualBasic.Right(StrParamName, Len(StrParamName) - 3)

                        'Additioonal procedure for a solar flux...
                        Select Case StrParam

                            Case "Sun incidence"
                                ' The incidence angles are multiplied by deg and later labelled in
                                ' degrees.
                                TabData(i).Add(solarpanel.SunIncidence(TimeCounter) * deg)
                            Case "Albedo incidence"
                                TabData(i).Add(solarpanel.EarthIncidence(TimeCounter) * deg)
                            Case "Solar flux"
                                TabData(i).Add(solarpanel.PanelSolarFlux)
                            Case "Albedo flux"
                                TabData(i).Add(solarpanel.PanelAlbedoFlux)
                            Case "IR flux"
                                TabData(i).Add(solarpanel.PanelIRFlux)
                            Case "Total flux"
                                TabData(i).Add(solarpanel.PanelIRFlux + solarpanel.PanelAlbedoFlux + solarpanel.PanelSolarFlux)
                            Case "Efficient flux"
                                TabData(i).Add(solarpanel.PanelEffFlux)
                            Case "Power"
                                TabData(i).Add(solarpanel.PanelPower)
                            Case "Temperature"
                                TabData(i).Add(solarpanel.PanelTemp)
                        End Select

                End Select
            Next

            'Time
            For i = 0 To Qtt - 1
                ' Each series gets its own copy of the time axis, in minutes since JulianStart. At
                ' a 60 s step the third sample is at 2 minutes.
                TabTime(i).Add((TimeCounter - JulianStart) * minday) 'In minutes
            Next

            'Next computation date
            TimeCounter += timestep

        Loop

        'Drawing
        'adding of they units in the labels
        For i = 0 To Qtt - 1
            StrParamName = ParamsToShow(i)
            ' The unit is appended to the label, and the result becomes the series name and legend
            ' text. Labels stay unique because the lstData entries were unique.
            Select Case StrParamName
                Case "Battery current"
                    StrParamName += " (A)"
                Case "Battery charge"
                    StrParamName += " (%)"
                Case "Battery voltage"
                    StrParamName += " (V)"
                Case "Batterie power", "Panels power", "Available power", "Excess power", "Useful power"
                    StrParamName += " (W)"
                Case "Body temperature"
                    StrParamName += " (°C)"
                    'Instructions for a solar flux
                Case Else
                    'Must give here the panel's number
                    PanelIndex = Mid(StrParamName, 2, 1)
                    solarpanel = SolarPanels(PanelIndex) 'solarpanel must be a CSolarPanel variable
                    StrParam = Microsoft.VisualBasic.Right(StrParamName, Len(StrParamName) - 3)

                    'Additioonal procedure for a solar flux...
                    Select Case StrParam

                        Case "Sun incidence", "Albedo incidence"
                            StrParamName += " (°)"
                        Case "Solar flux", "Albedo flux", "IR flux", "Total flux", "Efficient flux"
                            StrParamName += " (W/m²)"
                        Case "Power"
                            StrParamName += " (W)"
                        Case "Temperature"
                            StrParamName += " (°C)"
                    End Select

            End Select
            ' Overwriting the entry here is safe because the loop above has already used the raw
            ' label for value selection.
            ParamsToShow(i) = StrParamName
        Next

        Dim gra As System.Windows.Forms.DataVisualization.Charting.Chart = Graph

        ' The title uses a fixed day-first format, whatever the culture.
        gra.Titles("Title1").Text = "Simulation from " & Format(txt_date_debut.Value, "dd/MM/yyyy HH:mm:ss") & " to " & Format(txt_date_fin.Value, "dd/MM/yyyy HH:mm:ss")
        gra.ChartAreas("ChartArea1").AxisX.Title = "Time (minutes from the start of the simulation)"
        gra.ChartAreas("ChartArea1").AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        gra.ChartAreas("ChartArea1").AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        gra.ChartAreas("ChartArea1").AxisY2.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ' Old series are removed so that each draw replaces the chart instead of adding to it.
        gra.Series.Clear()

        For i = 0 To Qtt - 1
            gra.Series.Add(ParamsToShow(i))

            ' DataBindXY pairs TabTime(i) as X with TabData(i) as Y. Both lists got one entry per
            ' loop pass, so their lengths match.
            gra.Series(ParamsToShow(i)).Points.DataBindXY(TabTime(i), TabData(i))

            If ParamsAxis(i) = True Then
                ' A checked chkAxis box moves this series onto AxisY2, whose intervals were set
                ' above.
                gra.Series(ParamsToShow(i)).YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
            Else
                gra.Series(ParamsToShow(i)).YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Primary
            End If

            gra.Series(ParamsToShow(i)).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
            gra.Series(ParamsToShow(i)).BorderWidth = 2
        Next
        gra = Nothing

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Hiding keeps this instance and its lstData. Showing it again fires VisibleChanged, which
        ' resets the dates and combos.
        Me.Hide()
    End Sub
End Class
