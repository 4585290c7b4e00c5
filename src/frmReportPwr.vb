' Builds a time-stepped power report for the satellite between two chosen dates, shows it in a
' grid, and exports it to a tab-separated text file or an Excel workbook. Load fills default dates
' from SatOrbit0.epoch and an empty column layout. cmdReport_Click rebuilds that layout from
' chkPanelsData and SolarPanels.Count. It calls initialize_power once, then for each date runs
' update_Sun, Satellite.getOrbit, Eclipse and compute_power before reading the shared power
' globals into one row. cmdSave_Click reads the grid back, so a report must be run before saving
' gives any output.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office ' with Excel reference
Imports Microsoft.Office.Interop

''' <summary>
''' The report grid has 10 fixed columns, then per panel either 9 detail columns or 1 power column;
''' the fill loop in cmdReport_Click relies on exactly this layout.
''' </summary>
Friend Class frmReportPwr
	Inherits System.Windows.Forms.Form

    '=========================================================
    ' Power subsystem detailled report
    '=========================================================


    Private Sub frmReportPwr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim StartDate As udtDate
        Dim Col As Integer

        ' Turns the Julian epoch of the reference orbit into calendar fields in StartDate, which
        ' seed the default report start.
        convert_Julian_Gregorian(SatOrbit0.epoch, StartDate)

        ' default start and end dates (report for 1 hour)
        txt_date_debut.Value = VB.Format(StartDate.day, " 00/") & VB.Format(StartDate.month, "00/") & VB.Format(StartDate.year, "0000 ") & VB.Format(StartDate.hour, "00:") & VB.Format(StartDate.minute, "00:") & VB.Format(StartDate.second, "00 ")
        ' The start value above is built as a day/month/year string and converted implicitly
        ' (Option Strict Off), so its parsing follows the current culture's date order. The end
        ' default is one hour later.
        txt_date_fin.Value = txt_date_debut.Value.AddHours(1)

        ' datagrid initialization - 10 columns - no row
        With grdReport
            ' Setting ColumnCount to 0 drops any previous columns before the layout is rebuilt.
            .ColumnCount = 0
            .Columns.Add("", "Date")
            .Columns.Add("", "Battery current (A)")
            .Columns.Add("", "Battery charge (%)")
            .Columns.Add("", "Battery voltage (V)")
            .Columns.Add("", "Batterie power (W)")
            .Columns.Add("", "Panels power (W)")
            .Columns.Add("", "Available power (W)")
            .Columns.Add("", "Excess power (W)")
            .Columns.Add("", "Useful power (W)")
            .Columns.Add("", "Body temperature (°C)")

            ' With 3 panels and details checked the grid gets 10 + 3×9 = 37 columns; unchecked it
            ' gets 13. With no panels only the 10 fixed columns exist.
            For Col = 1 To SolarPanels.Count
                If chkPanelsData.Checked = True Then
                    .Columns.Add("", "P" & Col & "_Sun incidence (°)")
                    .Columns.Add("", "P" & Col & "_Albedo incidence (°)")
                    .Columns.Add("", "P" & Col & "_Solar flux (W/m²)")
                    .Columns.Add("", "P" & Col & "_Albedo flux (W/m²)")
                    .Columns.Add("", "P" & Col & "_IR flux (W/m²)")
                    .Columns.Add("", "P" & Col & "_Total flux (W/m²)")
                    .Columns.Add("", "P" & Col & "_Efficient flux (W/m²)")
                    .Columns.Add("", "P" & Col & "_Power (W)")
                    .Columns.Add("", "P" & Col & "_Temp. (°C)")
                Else
                    .Columns.Add("", "P" & Col & "_Power (W)")
                End If
            Next Col
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            ' Sorting is disabled so rows stay in time order, and auto-sizing is off so the fixed
            ' 80 px width holds.
            For Col = 0 To .ColumnCount - 1
                .Columns(Col).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(Col).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Columns(Col).Width = 80
            Next Col
            ' The date column is wider and frozen so it stays visible while scrolling across the
            ' panel columns.
            .Columns(0).Width = 140
            .Columns(0).Frozen = True
        End With
    End Sub

    Private Sub frmReportPwr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+S and Ctrl+Enter call the button handlers directly; SuppressKeyPress stops the key
        ' from also reaching the focused control.
        If e.KeyData = Keys.Control + Keys.S Then
            cmdSave_Click(cmdSave, New System.EventArgs)
            e.SuppressKeyPress = True
        ElseIf e.KeyData = Keys.Control + Keys.[Return] Then
            cmdReport_Click(cmdReport, New System.EventArgs)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmReportPwr_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The grid follows the form size, keeping fixed margins of 50 px across and 151 px down
        ' for the controls around it.
        grdReport.Width = Me.Width - 50
        grdReport.Height = Me.Height - 151
    End Sub

    ''' <summary>
    ''' Rebuilds the columns, reads both pickers as Julian dates, steps from start to end in fixed
    ''' steps and writes one grid row per step, computing power at each date.
    ''' </summary>
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim startDate As udtDate
        Dim JStartDate As Double
        Dim JEndDate As Double
        Dim timestep As Double
        Dim ReportDate As Double
        Dim col As Integer
        Dim col_p As Integer
        Dim tstp As String
        Dim row As Integer
        Dim panel As CSolarPanel

        With grdReport
            ' Same layout as at load, plus the "#.000" display format. With it 0.5 shows as ".500"
            ' and 12.3456 as "12.346".
            .ColumnCount = 0
            .Columns.Add("", "Date")
            .Columns.Add("", "Battery current (A)")
            .Columns.Add("", "Battery charge (%)")
            .Columns.Add("", "Battery voltage (V)")
            .Columns.Add("", "Batterie power (W)")
            .Columns.Add("", "Panels power (W)")
            .Columns.Add("", "Available power (W)")
            .Columns.Add("", "Excess power (W)")
            .Columns.Add("", "Useful power (W)")
            .Columns.Add("", "Body temperature (°C)")

            For col_p = 1 To SolarPanels.Count
                If chkPanelsData.Checked = True Then
                    .Columns.Add("", "P" & col_p & "_Sun incidence (°)")
                    .Columns.Add("", "P" & col_p & "_Albedo incidence (°)")
                    .Columns.Add("", "P" & col_p & "_Solar flux (W/m²)")
                    .Columns.Add("", "P" & col_p & "_Albedo flux (W/m²)")
                    .Columns.Add("", "P" & col_p & "_IR flux (W/m²)")
                    .Columns.Add("", "P" & col_p & "_Total flux (W/m²)")
                    .Columns.Add("", "P" & col_p & "_Efficient flux (W/m²)")
                    .Columns.Add("", "P" & col_p & "_Power (W)")
                    .Columns.Add("", "P" & col_p & "_Temp. (°C)")
                Else
                    .Columns.Add("", "P" & col_p & "_Power (W)")
                End If
            Next col_p
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            For col_p = 0 To .ColumnCount - 1
                .Columns(col_p).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(col_p).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Columns(col_p).Width = 80
                .Columns(col_p).DefaultCellStyle.Format = "#.000"
            Next col_p
            .Columns(0).Width = 140
            .Columns(0).Frozen = True
        End With

        ' The start picker is split into udtDate fields for convert_Gregorian_Julian. The same
        ' structure is reused below for the end date.
        startDate.year = Year(txt_date_debut.Value)
        startDate.month = Month(txt_date_debut.Value)
        startDate.day = Microsoft.VisualBasic.Day(txt_date_debut.Value)
        startDate.hour = Hour(txt_date_debut.Value)
        startDate.minute = Minute(txt_date_debut.Value)
        startDate.second = Microsoft.VisualBasic.Second(txt_date_debut.Value)
        JStartDate = convert_Gregorian_Julian(startDate)
        startDate.year = Year(txt_date_fin.Value)
        startDate.month = Month(txt_date_fin.Value)
        startDate.day = Microsoft.VisualBasic.Day(txt_date_fin.Value)
        startDate.hour = Hour(txt_date_fin.Value)
        startDate.minute = Minute(txt_date_fin.Value)
        startDate.second = Microsoft.VisualBasic.Second(txt_date_fin.Value)
        JEndDate = convert_Gregorian_Julian(startDate)
        ' Equal dates pass this test and give a single row.
        If JEndDate < JStartDate Then
            MsgBox("End date is earlier than start date")
            Return
        End If

        'eval timestep in days
        tstp = updwTimeStep.Text
        ' Drops the last two characters of the up-down text before CDbl reads the number; CDbl
        ' raises an error if what is left is not numeric.
        tstp = Microsoft.VisualBasic.Left(tstp, Microsoft.VisualBasic.Len(tstp) - 2)
        ' Dividing by secday turns the step into days to match the Julian dates. If secday is
        ' 86400, a 60 s step gives about 0.000694 day.
        timestep = CDbl(tstp) / secday

        ' check if too much results
        If (JEndDate - JStartDate) / timestep > 6000 Then
            ' More than 6000 steps asks for confirmation; one day at 10 s steps is 8640 steps.
            ' Answering No leaves the rebuilt columns with no rows.
            If MessageBox.Show("You have selected a long analysis which may need much time to compute. " & _
                               "Do you want to continue ?", "Long analysis...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        Cursor = Cursors.WaitCursor
        ' rows are handled alone 
        grdReport.RowCount = CInt((JEndDate - JStartDate) / timestep + 1)
        ' The row count comes from the step count plus one for the start, rounded by CInt. One
        ' hour at 60 s gives 60 + 1 = 61 rows.
        ReportDate = JStartDate

        ' Called once before the loop, so the first compute_power starts from the initial power
        ' state and each later step continues from the one before.
        initialize_power()
        row = 0
        ' The timestep/1000 margin keeps the final sample at JEndDate even when summing the step
        ' repeatedly leaves ReportDate slightly above it.
        Do While (ReportDate <= JEndDate + timestep / 1000)
            ' satellite position and orientation
            update_Sun(ReportDate, SunPos)
            ' Sun position, orbit and eclipse flag are refreshed in this order for ReportDate
            ' before compute_power runs for the same date.
            SatOrbit = Satellite.getOrbit(ReportDate)
            ' eclipse ?
            blnEclipse = Eclipse(SatPos, SunPos)
            ' compute power to start with known state
            compute_power(ReportDate, timestep)

            ' The row date is shown as day/month/year hour:minute:second text, not as a Date
            ' value.
            convert_Julian_Gregorian(ReportDate, startDate)
            tstp = Format(startDate.day, "00") & "/" & Format(startDate.month, "00") & "/" & Format(startDate.year, "0000") & " "
            tstp = tstp & Format(startDate.hour, "00") & ":" & Format(startDate.minute, "00") & ":" & Format(startDate.second, "00") & " "
            With grdReport
                .Item(0, row).Value = tstp
                ' Current is scaled by bat_np and voltage by bat_ns. Charge is a fraction times
                ' 100, so 0.85 shows as 85.
                .Item(1, row).Value = bati * bat_np
                .Item(2, row).Value = batch * 100
                .Item(3, row).Value = batv * bat_ns
                .Item(4, row).Value = pbat
                .Item(5, row).Value = panels_power
                ' Available power adds back pdem for the current light state: index 1 in eclipse,
                ' 0 in sunlight.
                .Item(6, row).Value = pexcess + pdem(IIf(blnEclipse, 1, 0))
                .Item(7, row).Value = pexcess
                .Item(8, row).Value = puseful
                .Item(9, row).Value = BodyTemp
                ' Panel columns start at index 10. With details, panel k starts at 10 + 9×(k−1),
                ' so panel 2 begins at column 19.
                col = 10
                If chkPanelsData.Checked = True Then
                    For col_p = 1 To SolarPanels.Count
                        panel = SolarPanels(col_p)
                        ' deg (180 / π) turns radians into degrees; 0.5236
                        ' rad shows as 30°.
                        .Item(col, row).Value = panel.SunIncidence(ReportDate) * deg
                        ' Earth incidence fills the albedo incidence column and is also turned
                        ' into degrees.
                        .Item(col + 1, row).Value = panel.EarthIncidence(ReportDate) * deg
                        .Item(col + 2, row).Value = panel.PanelSolarFlux
                        .Item(col + 3, row).Value = panel.PanelAlbedoFlux
                        .Item(col + 4, row).Value = panel.PanelIRFlux
                        ' Total flux is the sum of the solar, albedo and IR fluxes read just
                        ' above.
                        .Item(col + 5, row).Value = panel.PanelIRFlux + panel.PanelAlbedoFlux + panel.PanelSolarFlux
                        .Item(col + 6, row).Value = panel.PanelEffFlux
                        .Item(col + 7, row).Value = panel.PanelPower
                        .Item(col + 8, row).Value = panel.PanelTemp
                        col = col + 9
                    Next
                Else
                    ' Without details each panel fills one column, so panel k lands at column 9 +
                    ' k.
                    For col_p = 1 To SolarPanels.Count
                        panel = SolarPanels(col_p)
                        .Item(col, row).Value = panel.PanelPower
                        col += 1
                    Next
                End If
                ' Only the date cell is shaded: gray for eclipse, light yellow for sunlight.
                If blnEclipse = True Then
                    .Item(0, row).Style.BackColor = Color.LightGray
                Else
                    .Item(0, row).Style.BackColor = Color.LightGoldenrodYellow
                End If
            End With
            row += 1

            ' The date advances by repeated addition, which is why the loop test allows a small
            ' margin.
            ReportDate = ReportDate + timestep
        Loop
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes the grid out as tab-separated text or as an Excel sheet. Any runtime error jumps to
    ''' the handler at the end.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        On Error GoTo cmdSave_InvalidFileName
        Dim col As Integer
        Dim row As Integer
        Dim FileNumber As Short
        Dim l_app As Excel.Application
        Dim l_classeur As Excel.Workbook
        Dim l_feuille As Excel.Worksheet
        Dim RangeToFormat As Excel.Range

        ' With no rows there is nothing to save, and no dialog is shown.
        If grdReport.RowCount < 1 Then Exit Sub

        If optText.Checked = True Then
            ' save as text file

            dlgReportSave.FileName = "Sans titre"
            dlgReportSave.Filter = "(*.txt)|*.txt"

            If dlgReportSave.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            ' Print writes without a line break. Tabs separate fields and vbCrLf ends each header
            ' or data line.
            FileNumber = FreeFile()
            FileOpen(FileNumber, dlgReportSave.FileName, OpenMode.Output)
            Cursor = Cursors.WaitCursor
            With grdReport
                Print(FileNumber, "Date" & vbTab)
                Print(FileNumber, "Battery current" & vbTab)
                Print(FileNumber, "Battery charge" & vbTab)
                Print(FileNumber, "Battery voltage" & vbTab)
                Print(FileNumber, "Batterie power" & vbTab)
                Print(FileNumber, "Panels power" & vbTab)
                Print(FileNumber, "Available power" & vbTab)
                Print(FileNumber, "Excess power" & vbTab)
                Print(FileNumber, "Useful power" & vbTab)
                Print(FileNumber, "Body temperature" & vbTab)
                ' The header line is rebuilt from chkPanelsData and SolarPanels.Count, not read
                ' from the grid headers. The last panel's field ends the line.
                For col = 1 To SolarPanels.Count
                    If chkPanelsData.Checked = True Then
                        Print(FileNumber, "P" & col & "_Sun incidence" & vbTab)
                        Print(FileNumber, "P" & col & "_Albedo incidence" & vbTab)
                        Print(FileNumber, "P" & col & "_Solar flux" & vbTab)
                        Print(FileNumber, "P" & col & "_Albedo flux" & vbTab)
                        Print(FileNumber, "P" & col & "_IR flux" & vbTab)
                        Print(FileNumber, "P" & col & "_Total flux" & vbTab)
                        Print(FileNumber, "P" & col & "_Efficient flux" & vbTab)
                        Print(FileNumber, "P" & col & "_Power" & vbTab)
                        Print(FileNumber, "P" & col & "_Temperature")
                    Else
                        Print(FileNumber, "P" & col & "_Power")
                    End If
                    If col = SolarPanels.Count Then
                        Print(FileNumber, vbCrLf)
                    Else
                        Print(FileNumber, vbTab)
                    End If
                Next col

                ' A second header line gives the unit of each column in the same order.
                Print(FileNumber, "EUR_UTC" & vbTab)
                Print(FileNumber, "A" & vbTab)
                Print(FileNumber, "%" & vbTab)
                Print(FileNumber, "V" & vbTab)
                Print(FileNumber, "W" & vbTab)
                Print(FileNumber, "W" & vbTab)
                Print(FileNumber, "W" & vbTab)
                Print(FileNumber, "W" & vbTab)
                Print(FileNumber, "W" & vbTab)
                Print(FileNumber, "°C" & vbTab)
                For col = 1 To SolarPanels.Count
                    If chkPanelsData.Checked = True Then
                        Print(FileNumber, "deg" & vbTab)
                        Print(FileNumber, "deg" & vbTab)
                        Print(FileNumber, "W/m²" & vbTab)
                        Print(FileNumber, "W/m²" & vbTab)
                        Print(FileNumber, "W/m²" & vbTab)
                        Print(FileNumber, "W/m²" & vbTab)
                        Print(FileNumber, "W/m²" & vbTab)
                        Print(FileNumber, "W" & vbTab)
                        Print(FileNumber, "°C")
                    Else
                        Print(FileNumber, "W")
                    End If
                    If col = SolarPanels.Count Then
                        Print(FileNumber, vbCrLf)
                    Else
                        Print(FileNumber, vbTab)
                    End If
                Next col

                ' The date text is written as is; every other cell uses "#0.000", so 0.5 becomes
                ' "0.500".
                For row = 0 To grdReport.RowCount - 1
                    Print(FileNumber, .Item(0, row).Value & vbTab)
                    For col = 1 To grdReport.ColumnCount - 1
                        Print(FileNumber, Format$(.Item(col, row).Value, "#0.000"))
                        If col = grdReport.ColumnCount - 1 Then
                            Print(FileNumber, vbCrLf)
                        Else
                            Print(FileNumber, vbTab)
                        End If
                    Next col
                Next row
            End With
            ' Close file
            FileClose(FileNumber)
        Else
            ' save as Excel

            dlgReportSave.Filter = "(*.xls)|*.xls"
            If dlgReportSave.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            ' Starts an Excel instance through COM interop; it is shut down after saving or in the
            ' error handler.
            l_app = New Excel.ApplicationClass

            l_classeur = l_app.Workbooks.Add

            ' A new sheet is added to the new workbook and named for the export.
            l_feuille = l_classeur.Sheets.Add(Count:=1)
            l_feuille.Name = "Simusat data"

            Cursor = Cursors.WaitCursor

            With grdReport
                ' column header
                For col = 0 To .ColumnCount - 1
                    ' Row 1 holds the grid headers. Excel cells are 1-based, so grid column c goes
                    ' to sheet column c + 1.
                    l_feuille.Cells(1, col + 1) = .Columns(col).HeaderText
                Next
                ' rows values
                For row = 0 To .RowCount - 1
                    ' Data starts on sheet row 2, below the header, so grid row r goes to sheet
                    ' row r + 2.
                    l_feuille.Cells(row + 2, 1) = .Item(0, row).Value
                    For col = 1 To .ColumnCount - 1
                        l_feuille.Cells(row + 2, col + 1) = Format$(.Item(col, row).Value, "#0.000")
                        l_feuille.Cells(row + 2, col + 1) = .Item(col, row).Value
                    Next
                Next

                ' format
                RangeToFormat = l_feuille.Range(l_feuille.Cells(1, 1), l_feuille.Cells(1, grdReport.ColumnCount))
                ' Header row: columns autofit to the header text, cyan fill, centered.
                RangeToFormat.EntireColumn.AutoFit()
                RangeToFormat.Interior.Color = ColorTranslator.ToOle(Color.Cyan)
                RangeToFormat.HorizontalAlignment = Excel.Constants.xlCenter

                ' Number format and centering for all value cells, from row 2, column 2 to the
                ' last row and column.
                RangeToFormat = l_feuille.Range(l_feuille.Cells(2, 2), l_feuille.Cells(grdReport.RowCount + 1, grdReport.ColumnCount))
                RangeToFormat.NumberFormat = "#0,00"
                RangeToFormat.HorizontalAlignment = Excel.Constants.xlCenter

                ' The date column below the header gets a fill color and a date-time number
                ' format.
                RangeToFormat = l_feuille.Range(l_feuille.Cells(2, 1), l_feuille.Cells(grdReport.RowCount + 1, 1))
                RangeToFormat.Interior.Color = VB.RGB(255, 255, 192)
                RangeToFormat.NumberFormat = "jj/mm/aaaa hh:mm:ss"
            End With

            ' Saves the workbook under the path chosen in the dialog.
            l_classeur.SaveAs(dlgReportSave.FileName, AccessMode:=Excel.XlSaveAsAccessMode.xlNoChange)

            l_app.Quit()
        End If

        Cursor = Cursors.Default
        Exit Sub
' Error path: restores the cursor and shows the error text. It then closes the text file if
' FreeFile had assigned a number.
cmdSave_InvalidFileName:
        Cursor = Cursors.Default
        MsgBox(VB.Err.Description)
        If FileNumber <> 0 Then FileClose(FileNumber)
        If l_app IsNot Nothing Then
            ' Alerts are turned off so Quit does not stop on a prompt to save the unsaved
            ' workbook.
            l_app.DisplayAlerts = False
            l_app.Quit()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' The form is hidden rather than closed, so the instance and its grid remain; DoEvents
        ' lets the hide be processed right away.
        Me.Hide()
        System.Windows.Forms.Application.DoEvents()
    End Sub
End Class
