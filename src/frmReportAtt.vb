Imports Microsoft.Office.Interop.Excel

Friend Class frmReportAtt

    ''' <summary>
    ''' Sets the default period from the satellite epoch and builds empty grid columns.
    ''' </summary>
    Private Sub frmReportAtt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim [Date] As udtDate
        Dim x As Integer

        ' Initialisation de la boite de dialogue

        ' Initialisation de la date / heure de début
        convert_Julian_Gregorian(SatOrbit0.Epoch, [Date])
        ' CDate reads this day-first string by the current culture's date order; the leading and
        ' trailing spaces are part of the text it parses.
        Me.txt_date_debut.Value = CDate(Format$([Date].Day, " 00/") & Format$([Date].Month, "00/") & _
                            Format$([Date].Year, "0000 ") & Format$([Date].Hour, "00:") & _
                            Format$([Date].Minute, "00:") & Format$([Date].Second, "00 "))
        Me.txt_date_fin.Value = Me.txt_date_debut.Value.AddHours(1)

        ' Initialisation de la grille de données
        With grdReport
            ' On définit le nombre de colonnes


        .ColumnCount = 0

        .Columns.Add("", "Date")
        .Columns.Add("", "C_Aero (X)")
        .Columns.Add("", "C_Aero (Y)")
        .Columns.Add("", "C_Aero (Z)")
        .Columns.Add("", "C_Aero (Total)")
        .Columns.Add("", "C_Solar (X)")
        .Columns.Add("", "C_Solar (Y)")
        .Columns.Add("", "C_Solar (Z)")
        .Columns.Add("", "C_Solar (Total)")
        .Columns.Add("", "C_Mag (X)")
        .Columns.Add("", "C_Mag (Y)")
        .Columns.Add("", "C_Mag (Z)")
        .Columns.Add("", "C_Mag (Total)")
        .Columns.Add("", "C_Grav (X)")
        .Columns.Add("", "C_Grav (Y)")
        .Columns.Add("", "C_Grav (Z)")
        .Columns.Add("", "C_Grav (Total)")
        .Columns.Add("", "C_Total (X)")
        .Columns.Add("", "C_Total (Y)")
        .Columns.Add("", "C_Total (Z)")
        .Columns.Add("", "C_Total (Total)")

        ' On redimensionne la hauteur des en-têtes de colonne en fonction de leur contenu
        .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize

        ' On définit le comportement et la largeur des colonnes
        For x = 0 To .ColumnCount - 1
            .Columns(x).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(x).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Columns(x).Width = 80
        Next x

        ' La première colonne (date) fait exception
        .Columns(0).Width = 140
        .Columns(0).Frozen = True

    End With
    End Sub

    Private Sub frmReportAtt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Raccourcis clavier pour le rapport
        If e.KeyData = Keys.Control + Keys.S Then
            ' KeyPreview lets the form see the key first; SuppressKeyPress stops it from reaching
            ' the focused control.
            Me.cmdSave_Click(Me.cmdSave, New System.EventArgs())
            e.SuppressKeyPress = True
        ElseIf e.KeyData = Keys.Control + Keys.Enter Then
            Me.cmdReport_Click(Me.cmdReport, New System.EventArgs())
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub frmReportAtt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The grid follows the outer size of the form, leaving 50 pixels across and 149 down for
        ' the controls above it.
        grdReport.Width = Me.Width - 50
        grdReport.Height = Me.Height - 149
    End Sub

    ''' <summary>
    ''' Rebuilds the grid and computes one row per time step from the start date to the end date.
    ''' </summary>
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        Dim Time As udtDate
        Dim x As Integer
        Dim jd_debut, jd_fin, JD, pas_jour As Double
        Dim temp_string As String
        Dim temp_long_string As String

        With grdReport
            ' On définit le nombre de colonnes
            .ColumnCount = 0

            .Columns.Add("", "Date")
            .Columns.Add("", "C_Aero (X)")
            .Columns.Add("", "C_Aero (Y)")
            .Columns.Add("", "C_Aero (Z)")
            .Columns.Add("", "C_Aero (Total)")
            .Columns.Add("", "C_Solar (X)")
            .Columns.Add("", "C_Solar (Y)")
            .Columns.Add("", "C_Solar (Z)")
            .Columns.Add("", "C_Solar (Total)")
            .Columns.Add("", "C_Mag (X)")
            .Columns.Add("", "C_Mag (Y)")
            .Columns.Add("", "C_Mag (Z)")
            .Columns.Add("", "C_Mag (Total)")
            .Columns.Add("", "C_Grav (X)")
            .Columns.Add("", "C_Grav (Y)")
            .Columns.Add("", "C_Grav (Z)")
            .Columns.Add("", "C_Grav (Total)")
            .Columns.Add("", "C_Total (X)")
            .Columns.Add("", "C_Total (Y)")
            .Columns.Add("", "C_Total (Z)")
            .Columns.Add("", "C_Total (Total)")

            ' On redimensionne la hauteur des en-têtes de colonne en fonction de leur contenu
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize

            ' On définit le comportement et la largeur des colonnes
            For x = 0 To .ColumnCount - 1
                .Columns(x).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(x).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Columns(x).Width = 80
                ' Replaces the grid's default "N2" format, which would show small torques as 0.00.
                .Columns(x).DefaultCellStyle.Format = "0.000E+00"
            Next x

            ' La première colonne (date) fait exception
            .Columns(0).Width = 140
            ' A frozen date column stays in view while the torque columns scroll sideways.
            .Columns(0).Frozen = True

        End With

        ' Calcul des paramètres définis par l'utilisateur

        'Date de début de l'orbitographie
        Time.Year = CShort(Year(txt_date_debut.Value))
        Time.Month = CShort(Month(txt_date_debut.Value))
        Time.Day = CShort(Microsoft.VisualBasic.Day(txt_date_debut.Value))
        Time.Hour = CShort(Hour(txt_date_debut.Value))
        Time.Minute = CShort(Minute(txt_date_debut.Value))
        Time.Second = CShort(Second(txt_date_debut.Value))
        jd_debut = convert_Gregorian_Julian(Time)

        'Date de fin de l'orbitographie
        Time.Year = CShort(Year(txt_date_fin.Value))
        Time.Month = CShort(Month(txt_date_fin.Value))
        Time.Day = CShort(Microsoft.VisualBasic.Day(txt_date_fin.Value))
        Time.Hour = CShort(Hour(txt_date_fin.Value))
        Time.Minute = CShort(Minute(txt_date_fin.Value))
        Time.Second = CShort(Second(txt_date_fin.Value))
        jd_fin = convert_Gregorian_Julian(Time)

        ' Test sur la cohérence des dates
        If jd_fin < jd_debut Then
            ' Equal dates pass this test.
            MsgBox("End date is earlier than start date", , "")
            Exit Sub
        End If

        ' Pas d'orbitographie
        temp_string = updwTimeStep.Text
        ' Every time-step item ends in " s", so dropping the last two characters leaves the
        ' seconds: "60 s" gives "60".
        temp_string = Microsoft.VisualBasic.Left(temp_string, Len(temp_string) - 2)
        ' The step is turned into days so it can be added to Julian dates, e.g. 60 / 86400 =
        ' 6.944E-4 day.
        pas_jour = CDbl(temp_string) / secday

        ' Gestion des longues analyses
        If (jd_fin - jd_debut) / pas_jour > 6000 Then
            ' 6000 steps is the prompt threshold: one hour at 1 s is 3600 steps and runs at once,
            ' two hours at 1 s is 7200 steps and asks first.
            If MessageBox.Show("You have selected a long analysis which may need much time to compute. Do you want to continue ?", _
                               "Long analysis...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                                 Windows.Forms.DialogResult.No Then

                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        ' On génère le rapport avec les données du fichier d'analyse (mode ligne par ligne)
        grdReport.RowCount = CInt((jd_fin - jd_debut) / pas_jour + 1)

        ' The row count set above counts both ends of the period, e.g. one hour at 60 s gives 61
        ' rows; equal start and end dates give a single row.
        JD = jd_debut
        x = 0
        ' Half a step of slack: the sums of steps drift from jd_fin by rounding.
        Do While JD <= jd_fin + pas_jour / 2

            ' Calcul de la position du Soleil
            update_Sun(JD, SunPos)

            ' Récupération des éléments osculateurs du satellite
            SatOrbit = Satellite.GetOrbit(JD)

            ' The eclipse test reads SunPos, which is updated above for this same JD before it is
            ' used here.
            blnEclipse = Eclipse(SatPos, SunPos)

            ' Runs after the Sun and orbit updates for this JD; the cells below are read from
            ' Caer, Csol, Cmag, Cgg and Ctot only after this call.
            calcul_couples(JD)

            convert_Julian_Gregorian(JD, Time)
            ' Remplissage des données
            temp_long_string = Format$(Time.Day, "00") & "/" & Format$(Time.Month, "00") & "/" & Format$(Time.Year, "0000") & " " & _
                               Format$(Time.Hour, "00") & ":" & Format$(Time.Minute, "00") & ":" & Format$(Time.Second, "00") & " "

            With grdReport
                ' Column 0 holds the date as text, so the scientific format set on the columns
                ' does not change it.
                .Item(0, x).Value = temp_long_string
                .Item(1, x).Value = Caer.X
                .Item(2, x).Value = Caer.Y
                .Item(3, x).Value = Caer.Z
                .Item(4, x).Value = vctNorme(Caer)
                .Item(5, x).Value = Csol.X
                .Item(6, x).Value = Csol.Y
                .Item(7, x).Value = Csol.Z
                .Item(8, x).Value = vctNorme(Csol)
                .Item(9, x).Value = Cmag.X
                .Item(10, x).Value = Cmag.Y
                .Item(11, x).Value = Cmag.Z
                .Item(12, x).Value = vctNorme(Cmag)
                .Item(13, x).Value = Cgg.X
                .Item(14, x).Value = Cgg.Y
                .Item(15, x).Value = Cgg.Z
                .Item(16, x).Value = vctNorme(Cgg)
                .Item(17, x).Value = Ctot.X
                .Item(18, x).Value = Ctot.Y
                .Item(19, x).Value = Ctot.Z
                .Item(20, x).Value = vctNorme(Ctot)

                ' Changement de couleur pour la date en cas d'éclipse
                If blnEclipse = True Then
                    ' Only the date cell is coloured, so an eclipse shows in the frozen column.
                    .Item(0, x).Style.BackColor = Color.LightGray
                Else
                    .Item(0, x).Style.BackColor = Color.LightGoldenrodYellow
                End If
            End With
            x = x + 1
            JD = JD + pas_jour
        Loop
        grdReport.RowCount = x

        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Writes the grid to a CSV file or an Excel workbook; nothing is saved when the grid has no
    ''' rows.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim temp_short As Short
        Dim x, y As Integer
        Dim objExcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim objBk As Workbook
        Dim objSheet As Worksheet

        ' Sauvegarde des données du grid dans le
        ' fichier rapport

        ' Test de sécurité
        ' S'il n'y a aucune donnée dans le rapport, il n'y a rien à sauvegarder
        If grdReport.RowCount >= 1 Then

            On Error GoTo err_report_save

            If optText.Checked = True Then

                ' Choix du nom du fichier rapport
                dlgReportSave.FileName = "Sans titre"
                ' The save filter is set on each save, replacing the designer's *.txt filter.
                dlgReportSave.Filter = "(*.csv)|*.csv"
                If dlgReportSave.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If

                ' FreeFile returns a file number not yet in use.
                temp_short = CShort(FreeFile())

                FileOpen(temp_short, dlgReportSave.FileName, OpenMode.Output)

                Me.Cursor = Cursors.WaitCursor

                With grdReport

                    ' On génère le rapport avec les données du fichier d'analyse (mode ligne par ligne)
                    For x = 0 To .ColumnCount - 2
                        ' Headers are separated by commas and the last one ends the line; no
                        ' header contains a comma, so nothing is quoted.
                        Print(temp_short, (.Columns(x).HeaderText & ","))
                    Next x
                    Print(temp_short, (.Columns(.ColumnCount - 1).HeaderText & vbCrLf))

                    For y = 0 To .RowCount - 1
                        ' The date is written first, followed by a comma, then the torque columns.
                        Print(temp_short, (.Item(0, y).Value & ","))
                        For x = 1 To .ColumnCount - 1
                            Print(temp_short, .Item(x, y).Value)
                            If (x = .ColumnCount - 1) Then
                                Print(temp_short, vbCrLf)
                            Else
                                Print(temp_short, ",")
                            End If
                        Next x
                    Next y

                End With

                FileClose(temp_short)

            Else

                ' Choix du nom du fichier rapport
                dlgReportSave.Filter = "(*.xlsx)|*.xlsx"
                If dlgReportSave.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If

                ' Déclarations des variables
                objExcel = New Microsoft.Office.Interop.Excel.ApplicationClass()

                objBk = objExcel.Workbooks.Add()
                ' Adds a single sheet in front of the active one.
                objSheet = CType(objBk.Sheets.Add(, , 1), Worksheet)
                objSheet.Name = "Simusat data"
                Me.Cursor = Cursors.WaitCursor

                ' On copie la grille dans Excel
                With grdReport

                    ' On génère le rapport avec les données du fichier d'analyse (mode ligne par ligne)
                    For x = 0 To .ColumnCount - 1
                        ' Excel cells count from 1: row 1 holds the headers, and grid row y goes
                        ' to sheet row y + 2, so grid row 0 is written to row 2.
                        objSheet.Cells(1, (x + 1)) = .Columns(x).HeaderText
                    Next x

                    For y = 0 To .RowCount - 1
                        objSheet.Cells((y + 2), 1) = .Item(0, y).Value
                        For x = 1 To .ColumnCount - 1
                            objSheet.Cells((y + 2), (x + 1)) = .Item(x, y).Value
                        Next x
                    Next y

                End With

                ' Mise en page
                With objSheet
                    'Applique l'AutoFit pour toutes les colonnes selectionnees
                    .Range(.Cells(1, 1), .Cells(1, grdReport.ColumnCount)).EntireColumn.AutoFit()

                    .Range(.Cells(1, 1), .Cells(1, grdReport.ColumnCount)).Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Cyan)
                    .Range(.Cells(1, 1), .Cells(1, grdReport.ColumnCount)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter

                    ' Only data cells are centered; column 1 is left for the dates.
                    .Range(.Cells(2, 2), .Cells(grdReport.RowCount + 1, grdReport.ColumnCount)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter

                    ' The date column gets a pale yellow fill; eclipse rows are not told apart
                    ' here.
                    .Range(.Cells(2, 1), .Cells(grdReport.RowCount + 1, 1)).Interior.Color = RGB(255, 255, 192)
                End With

                ' On sauvegarde le rapport
                objBk.SaveAs(dlgReportSave.FileName)

                ' Fermeture de l'application Excel
                objExcel.Quit()

            End If

            Me.Cursor = Cursors.Default

        End If

        Exit Sub
err_report_save:
        MsgBox(Err.Description)
        If objExcel IsNot Nothing Then
            objExcel.DisplayAlerts = False
            objExcel.Quit()
        End If

    End Sub

    ''' <summary>
    ''' Hiding keeps this form instance and its grid for the next time it is shown.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Fermeture de la boite de dialogue
        Me.Hide()
        ' Lets the hidden window be repainted over before the handler returns.
        System.Windows.Forms.Application.DoEvents()
    End Sub

End Class
