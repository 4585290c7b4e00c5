' Reads and writes the satellite configuration text file, and clamps values entered on the
' attitude, orbit and power forms. Every loader reads file number 1 through read_line, which
' returns an empty string for lines starting with "!" and keeps only the first 23 characters.
' Because of that, save_att_and_pwr_conf and load_att_and_pwr_conf must visit the same fields in
' the same order, line for line. Each limiter returns a clamped value and, as a side effect, sets
' or clears the warning label of one form. Text-to-number conversion in the loaders follows the
' current culture, which ForceDotForCurrentApplication switches to a dot decimal separator for the
' application and the calling thread.
Imports System.Math

Module Utilitaires
    ' these members are used by the module
    Private forceDotCulture As System.Globalization.CultureInfo

    ''' <summary>
    ''' Works on a copy because the current culture object may be read-only, and Clone gives a
    ''' writable one. Only the decimal separator changes; grouping, dates and other settings stay
    ''' those of the user's culture.
    ''' </summary>
    Public Sub ForceDotForCurrentApplication()
        '' TBC : This command is not permanent (unless you put it at the start of your apps, only existing during one session) or
        'Have you tried : Windows dialog -> Regional Settings -> Additional Settings -> Decimal Symbol, that forces the use of dots for the whole PC
        'Can only work if current code is executed once (all the time), not recalled, since the system changes the separation.
        forceDotCulture = CType(Windows.Forms.Application.CurrentCulture.Clone(), System.Globalization.CultureInfo)
        ' With this separator, a saved value such as 0.35 is read back the same way whatever
        ' decimal symbol the user's regional settings use.
        forceDotCulture.NumberFormat.NumberDecimalSeparator = "."
        ' assign the local user culture to dot-based culture
        Windows.Forms.Application.CurrentCulture = forceDotCulture
        ' Mono's Application.CurrentCulture does not reach the thread, so it is set as well.
        Threading.Thread.CurrentThread.CurrentCulture = forceDotCulture
        '' for other threads, assign the mycurrentthread culture individually, or globally at start
        ' (note: using System.Globalization.CultureInfo.CurrentCulture was not working either...)
    End Sub

    ''' <summary>
    ''' Clamps value into the closed range min to max and reports the result on frmAttConf's message
    ''' label. A value exactly on a bound is accepted and clears the label. Example: value 12 with
    ''' min 0 and max 10 returns 10 and shows the warning. NaN fails both comparisons, so it is
    ''' returned unchanged and the label is cleared.
    ''' </summary>
    Public Function value_limiter(ByVal value As Double, ByVal min As Double, ByVal max As Double) As Double
        If value > max Then
            value = max
            ' The message always quotes both bounds, whichever one was crossed.
            frmAttConf.mass_lblmsg.Text = "WARNING: the value must be between " & min.ToString & " and " & max.ToString

        ElseIf value < min Then
            value = min
            frmAttConf.mass_lblmsg.Text = "WARNING: the value must be between " & min.ToString & " and " & max.ToString

        Else
            ' Clearing on valid input removes a warning left by an earlier out-of-range entry,
            ' since every call to this function writes the same label.
            frmAttConf.mass_lblmsg.Text = ""

        End If
        Return value
    End Function

    ''' <summary>
    ''' Same clamp as value_limiter, but the warning goes to frmOrbit's label. value_down2 and
    ''' value_up2 write that same label, so whichever of these runs last decides what the user sees.
    ''' </summary>
    Public Function value_limiter2(ByVal value As Double, ByVal min As Double, ByVal max As Double) As Double
        If value > max Then
            value = max
            frmOrbit.orbit_lblmsg.Text = "WARNING: the value must be between " & min.ToString & " and " & max.ToString

        ElseIf value < min Then
            value = min
            frmOrbit.orbit_lblmsg.Text = "WARNING: the value must be between " & min.ToString & " and " & max.ToString

        Else
            frmOrbit.orbit_lblmsg.Text = ""

        End If
        Return value
    End Function

    ''' <summary>
    ''' Same clamp for frmPowerConf, sharing pwr_lblmsg with value_down3 and value_up3. For example,
    ''' value -1 with min 0 and max 1 returns 0 and shows the warning.
    ''' </summary>
    Public Function value_limiter3(ByVal value As Double, ByVal min As Double, ByVal max As Double) As Double
        If value > max Then
            value = max
            frmPowerConf.pwr_lblmsg.Text = "WARNING: the value must be between " & min.ToString & " and " & max.ToString

        ElseIf value < min Then
            value = min
            frmPowerConf.pwr_lblmsg.Text = "WARNING: the value must be between " & min.ToString & " and " & max.ToString

        Else
            frmPowerConf.pwr_lblmsg.Text = ""

        End If
        Return value
    End Function

    ' Used for the solar flux and Earth IR fields of frmOrbit's environment page
    Public Function value_down2(ByVal value As Double, ByVal min As Double, ByVal equal As Boolean) As Double
        ' Enforces only a lower bound. With equal True the bound is inclusive, so a value equal to
        ' min passes. With equal False the bound is strict, and anything at or below min is lifted
        ' to min + 0.0001; for example, min 0 and value -3 returns 0.0001.
        If equal = True And value < min Then
            value = min
            frmOrbit.orbit_lblmsg.Text = "WARNING: the value must be above " & min.ToString

        ElseIf equal = False And value <= min Then
            ' Because the result sits above min, passing it through this function again leaves it
            ' unchanged and clears the label.
            value = min + 0.0001
            frmOrbit.orbit_lblmsg.Text = "WARNING: the value must be strictly above " & min.ToString

        Else
            frmOrbit.orbit_lblmsg.Text = ""

        End If
        Return value
    End Function

    ''' <summary>
    ''' Lower-bound check that behaves like value_down2 but reports on frmPowerConf's label. equal
    ''' True allows value = min; equal False forces at least min + 0.0001.
    ''' </summary>
    Public Function value_down3(ByVal value As Double, ByVal min As Double, ByVal equal As Boolean) As Double
        If equal = True And value < min Then
            value = min
            frmPowerConf.pwr_lblmsg.Text = "WARNING: the value must be above " & min.ToString

        ElseIf equal = False And value <= min Then
            value = min + 0.0001
            frmPowerConf.pwr_lblmsg.Text = "WARNING: the value must be strictly above " & min.ToString

        Else
            frmPowerConf.pwr_lblmsg.Text = ""

        End If
        Return value
    End Function

    ' Used for the albedo variation of frmOrbit's environment page
    Public Function value_up2(ByVal value As Double, ByVal max As Double, ByVal equal As Boolean) As Double
        ' Upper-bound counterpart of value_down2. With equal True a value equal to max passes;
        ' with equal False anything at or above max drops to max - 0.0001. Example: max 1, equal
        ' False and value 1 returns 0.9999 and shows the strictly-below warning.
        If equal = True And value > max Then
            value = max
            frmOrbit.orbit_lblmsg.Text = "WARNING: the value must be below " & max.ToString

        ElseIf equal = False And value >= max Then
            ' A value lowered this way passes the same strict test on a second call.
            value = max - 0.0001
            frmOrbit.orbit_lblmsg.Text = "WARNING: the value must be strictly below " & max.ToString

        Else
            frmOrbit.orbit_lblmsg.Text = ""

        End If
        Return value
    End Function

    ''' <summary>
    ''' Upper-bound check that behaves like value_up2 but reports on frmPowerConf's label.
    ''' </summary>
    Public Function value_up3(ByVal value As Double, ByVal max As Double, ByVal equal As Boolean) As Double
        If equal = True And value > max Then
            value = max
            frmPowerConf.pwr_lblmsg.Text = "WARNING: the value must be below " & max.ToString

        ElseIf equal = False And value >= max Then
            value = max - 0.0001
            frmPowerConf.pwr_lblmsg.Text = "WARNING: the value must be strictly below " & max.ToString

        Else
            frmPowerConf.pwr_lblmsg.Text = ""

        End If
        Return value
    End Function

    ''' <summary>
    ''' Reads the next line of file number 1, which the caller must already have opened for input.
    ''' Each call consumes exactly one line, whether data or comment, so callers skip header lines
    ''' by calling it and discarding the result, and the count of such calls must match the header
    ''' lines in the file. At end of file LineInput raises an error that goes back to the caller.
    ''' </summary>
    Public Function read_line() As String

        Dim aa As String = ""

        aa = LineInput(1)

        ' Lines starting with "!" come back empty, and so does an empty line. A value line must
        ' therefore never start with "!", because assigning an empty string to a Double field
        ' raises a conversion error and stops the load.
        If Left(aa, 1) <> "!" Then
            ' Only the first 23 characters are kept, because save writes each value and then pads
            ' to column 24 before the label. For example, "0.35" followed by padding and "Body
            ' mass" comes back as "0.35" plus trailing spaces.
            Return Left(aa, 23)

        Else
            Return ""

        End If

    End Function

    ''' <summary>
    ''' Same as read_line, but without the 23-character cut, so text past column 23 is kept.
    ''' </summary>
    Public Function read_whole_line() As String

        ' A line starting with "!" still comes back empty here, so both readers skip comment lines
        ' the same way.
        Dim aa As String = ""

        aa = LineInput(1)

        If Left(aa, 1) <> "!" Then
            Return aa

        Else
            Return ""

        End If

    End Function

    ''' <summary>
    ''' Rebuilds the whole in-memory configuration from a file written by save_att_and_pwr_conf.
    ''' Each read_line takes the next line, so the sequence of skips and assignments here must
    ''' follow the save order exactly, and a new field has to be added at the same position in both.
    ''' Numbers are converted from text by assignment, and the padding that save leaves after each
    ''' value is accepted by that conversion.
    ''' </summary>
    Public Sub load_att_and_pwr_conf(ByVal file As String)

        Dim i As Integer          'counting variable
        Dim pan As CSolarPanel
        Dim strDummy As String = ""

        Console.WriteLine("Loading file: " & file.ToString)

        ' Errors from FileOpen are ignored, so a missing file does not stop at the open; the first
        ' read_line then fails and lands in load_Error.
        On Error Resume Next
        FileOpen(1, file, OpenMode.Input)
        ' From here on any error jumps to load_Error. Fields assigned before the failure keep
        ' their new values, while later ones keep whatever they held before.
        On Error GoTo load_Error

        'Skips commented header lines
        strDummy = read_line()
        ' Six skips match the six header lines save writes first: three banner lines, a lone "!",
        ' the section title and its underline.
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()

        'Reading central body geometry
        BodyMass = read_line
        Satellite.satBodyHeight = read_line
        Satellite.satBodyWidth = read_line

        'Reading solar panels number
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        ' PanelsNumber decides how many 15-line panel blocks follow. A value of 0 leaves
        ' SolarPanels empty and moves straight to the simulation section.
        PanelsNumber = read_line()

        'Reading solar panels data
        SolarPanels.Clear()
        ' Clearing the collection just above makes the load replace existing panels. Each pass
        ' builds a fresh CSolarPanel, so no two entries share one object.
        For i = 1 To PanelsNumber
            pan = New CSolarPanel        'Creating a new uninitialized solar panel in pan

            With pan
                ' Text fields are trimmed because read_line keeps the spaces written before the
                ' label column. A name longer than 23 characters comes back cut to 23.
                .PanelType = Trim(read_line())
                .PanelName = Trim(read_line())
                .PanelFace = Trim(read_line())
                .PanelDir = Trim(read_line())
                .PanelHpos = Trim(read_line())
                ' Numeric fields are assigned untrimmed; the text-to-number conversion takes the
                ' padded string as it is.
                .PanelLength = read_line
                .PanelWidth = read_line
                .PanelMass = read_line
                .PanelNbString = read_line
                .PanelCellAlf = read_line
                .PanelCellEps = read_line
                .PanelBackAlf = read_line
                .PanelBackEps = read_line
                .PanelSpecHeat = read_line
                .PanelConduction = read_line

                ' Panel area, used by the thermal model (Power.vb)
                .PanelSurf = .PanelWidth * .PanelLength

            End With

            'Adding the panel data structure in pan into the SolarPanels collection
            SolarPanels.Add(pan)

        Next i

        'Reading simulation start date and time step
        strDummy = read_line()
        ' Three skips cover the "!" separator, the simulation title and its underline.
        strDummy = read_line()
        strDummy = read_line()
        dblSimulationStart = read_line
        dblTimeStep = read_line

        'Reading ADCS
        strDummy = read_line()
        ' Eight lines precede the inertia values: two "!" lines, the three-line subsystem banner,
        ' another "!", and the section title with its underline.
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()

        'Central body inertia
        BodyCG.X = read_line
        BodyCG.Y = read_line
        BodyCG.Z = read_line
        BodyInertia(0, 0) = read_line
        BodyInertia(1, 1) = read_line
        BodyInertia(2, 2) = read_line
        ' Only the upper off-diagonal terms are stored; the lower ones take the same values.
        BodyInertia(0, 1) = read_line
        BodyInertia(0, 2) = read_line
        BodyInertia(1, 2) = read_line
        BodyInertia(1, 0) = BodyInertia(0, 1)
        BodyInertia(2, 0) = BodyInertia(0, 2)
        BodyInertia(2, 1) = BodyInertia(1, 2)

        'Gravity gradient
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        GravityMass = read_line
        GravityDist.X = read_line
        GravityDist.Y = read_line
        GravityDist.Z = read_line

        'Pressure coefficients for CDRAG
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        ' Indices 0 to 5 follow the face order written by save: +X, +Y, +Z, -X, -Y, -Z. The same
        ' order holds for Ct_aero, Cr_solar and Cd_solar.
        Cn_aero(0) = read_line
        Cn_aero(1) = read_line
        Cn_aero(2) = read_line
        Cn_aero(3) = read_line
        Cn_aero(4) = read_line
        Cn_aero(5) = read_line
        Ct_aero(0) = read_line
        Ct_aero(1) = read_line
        Ct_aero(2) = read_line
        Ct_aero(3) = read_line
        Ct_aero(4) = read_line
        Ct_aero(5) = read_line

        'Pressure coefficients for CSOLAR
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        Cr_solar(0) = read_line
        Cr_solar(1) = read_line
        Cr_solar(2) = read_line
        Cr_solar(3) = read_line
        Cr_solar(4) = read_line
        Cr_solar(5) = read_line 'Reflective coefficient
        Cd_solar(0) = read_line
        Cd_solar(1) = read_line
        Cd_solar(2) = read_line
        Cd_solar(3) = read_line
        Cd_solar(4) = read_line
        Cd_solar(5) = read_line 'Diffusive coefficient

        'Magnetic moment created by passive electrical equipments
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        dipsat_passive.X = read_line
        dipsat_passive.Y = read_line
        dipsat_passive.Z = read_line

        'Flywheels
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        ' JR holds the three flywheel inertias and om their rotational speeds, both indexed X, Y,
        ' Z as in the save labels.
        JR(0) = read_line
        JR(1) = read_line
        JR(2) = read_line
        om(0) = read_line
        om(1) = read_line
        om(2) = read_line

        'Magnetic moment created by active control system
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        dipsat_active.X = read_line
        dipsat_active.Y = read_line
        dipsat_active.Z = read_line

        'Dampers
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        DampersMass(0) = read_line
        DampersMass(1) = read_line
        DampersMass(2) = read_line
        DampersDist(0) = read_line
        DampersDist(1) = read_line
        DampersDist(2) = read_line
        ' c holds the per-axis spring constants and kd the damper constants, matching the labels
        ' save writes beside them.
        c(0) = read_line
        c(1) = read_line
        c(2) = read_line
        kd(0) = read_line
        kd(1) = read_line
        kd(2) = read_line

        'Nozzles
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        jet(0) = read_line
        jet(1) = read_line
        jet(2) = read_line

        'Reading solar cell data in (solar cell characteristic values are for a cell temperature of 298K
        'and with illuminance = 1000 W/m2
        strDummy = read_line()
        ' Eight skips match the energy subsystem banner and the solar cells heading that save
        ' writes.
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        power.cell_type = read_line
        power.cell_isc = read_line
        power.cell_imp = read_line
        power.cell_voc = read_line
        power.cell_vmp = read_line
        power.cell_disc = read_line
        power.cell_dimp = read_line
        power.cell_dvoc = read_line
        power.cell_dvmp = read_line
        power.cell_radisc = read_line
        power.cell_radimp = read_line
        power.cell_radvoc = read_line
        power.cell_radvmp = read_line
        power.cell_ns = read_line
        power.cell_surf = read_line
        power.cell_eff = read_line
        power.cell_tref = read_line
        power.cell_tetad = read_line
        power.cell_tetam = read_line

        'Reading environnement
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        ' Twelve albedo values are read in a row, one per index 0 to 11; save writes them without
        ' a label.
        For i = 0 To 11
            Albedo_month(i) = read_line
        Next i
        ' This single skip consumes the "! Earth infrared flux" line between the two twelve-value
        ' tables.
        strDummy = read_line()
        For i = 0 To 11
            IR_month(i) = read_line
        Next i
        ' SunPow comes back from the exponent notation that save writes, which the number
        ' conversion accepts.
        SunPow = read_line

        'Reading energy management data
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        ' Battery settings go to power_bat, and efficiencies, voltage and demand go to power. Save
        ' interleaves them in the same order, which this sequence must keep.
        power_bat.chini = read_line
        power_bat.chvmax = read_line
        power_bat.bat_courant_entretien = read_line
        power_bat.ichmax = read_line
        power_bat.kcharge = read_line
        power.rendbat = read_line
        power.rendgs = read_line
        power.Vregul = read_line
        ' Index 0 of pdem and diss holds the day values and index 1 the night values, read as save
        ' writes them: day power, day dissipation, night power, night dissipation.
        power.pdem(0) = read_line
        power.diss(0) = read_line
        power.pdem(1) = read_line
        power.diss(1) = read_line
        power.gst_type = read_line

        'Reading battery data
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        power_bat.bat_type = read_line
        power_bat.bat_ns = read_line
        power_bat.bat_np = read_line
        power_bat.cnom = read_line

        ' One skip consumes the charge-curve heading. The loop then reads the four charge tables
        ' interleaved per point (ch0, ch1, ch2, och for index 0, then index 1, up to 5), 24 lines
        ' in all.
        strDummy = read_line()
        For i = 0 To 5
            power_bat.ch0(i) = read_line
            power_bat.ch1(i) = read_line
            power_bat.ch2(i) = read_line
            power_bat.och(i) = read_line
        Next i

        ' Same interleaving for the discharge tables: de0, de1, de2, de100 per point, 24 lines
        ' after the one heading.
        strDummy = read_line()
        For i = 0 To 5
            power_bat.de0(i) = read_line
            power_bat.de1(i) = read_line
            power_bat.de2(i) = read_line
            power_bat.de100(i) = read_line
        Next i

        power_bat.cmax_cnom = read_line
        power_bat.c10_cnom = read_line
        power_bat.cmin100 = read_line
        power_bat.tbat99 = read_line
        power_bat.tbatmin = read_line
        power_bat.tc0 = read_line
        power_bat.tc50 = read_line

        ' Three skips cover the "!", the thermal heading and its underline.
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        power.T_init_panels = read_line        'Nodes initial temperature
        power.T_battery = read_line
        ' Central body optical properties
        power.BodyAlf(0) = read_line
        power.BodyAlf(1) = read_line
        power.BodyAlf(2) = read_line
        power.BodyAlf(3) = read_line
        power.BodyAlf(4) = read_line
        power.BodyAlf(5) = read_line
        power.BodyEps(0) = read_line
        power.BodyEps(1) = read_line
        power.BodyEps(2) = read_line
        power.BodyEps(3) = read_line
        power.BodyEps(4) = read_line
        power.BodyEps(5) = read_line
        power.BodySpecHeat = read_line          ' central body specific heat
        power.T_init_body = read_line           ' central body initial temperature

        ' On a normal finish the file is closed here, and Exit Sub keeps control from falling into
        ' the error handler below.
        FileClose(1)
        Exit Sub

' Any error after the open lands here, including a failed open, whose error surfaces at the first
' read.
load_Error:
        ' A reading error releases file number 1 too, then goes on to the caller.
        FileClose(1)
        ' Err.GetException gives back the exception that raised the error, so the caller sees its
        ' original type and message.
        Throw Err.GetException()
    End Sub

    ''' <summary>
    ''' Writes every configuration field on its own line, in the order load_att_and_pwr_conf reads
    ''' them, with "!" header lines that the loader skips by count. Changing the line count of a
    ''' header block, or the position of a field, needs the same change in the loader. PanelSurf is
    ''' not written, because the loader recomputes it from length and width.
    ''' </summary>
    Public Sub save_att_and_pwr_conf(ByVal file As String)

        Dim i As Integer          'counting variable
        Dim pan As New CSolarPanel

        ' With On Error GoTo 0, any failure to delete, open or write goes straight to the caller.
        On Error GoTo 0

        'Supprimer un fichier s'il existe
        If My.Computer.FileSystem.FileExists(file) Then
            ' The old file is removed before opening, so the new file holds only what this save
            ' writes.
            Kill(file)
        End If

        On Error GoTo 0

        ' File number 1 is the same number the loaders read from.
        FileOpen(1, file, OpenMode.Output)
        ' Each header line starts with "!", so read_line returns empty for it. These six lines
        ' match the six skips at the start of the loader.
        PrintLine(1, "! ---------")
        PrintLine(1, "! Satellite")
        PrintLine(1, "! ---------")
        PrintLine(1, "!")
        PrintLine(1, "! Central body geometry")
        PrintLine(1, "! ---------------------")
        ' The value sits before column 24 and the label after it; read_line keeps the first 23
        ' characters.
        PrintLine(1, BodyMass, TAB(24), "Body mass")
        PrintLine(1, Satellite.satBodyHeight, TAB(24), "Body height")
        PrintLine(1, Satellite.satBodyWidth, TAB(24), "Body width")
        PrintLine(1, "!")

        'Solar panels
        PrintLine(1, "! Solar panels")
        PrintLine(1, "! ------------")
        ' PanelsNumber is written before the panel blocks and drives both this loop and the
        ' loader's loop, so it must equal the number of panels held in SolarPanels.
        PrintLine(1, PanelsNumber, TAB(24), "Panels number")

        For i = 1 To PanelsNumber
            pan = CType(SolarPanels(i), CSolarPanel)
            With pan
                PrintLine(1, .PanelType, TAB(24), "Type")
                PrintLine(1, .PanelName, TAB(24), "Name")
                PrintLine(1, .PanelFace, TAB(24), "Mounting face")
                PrintLine(1, .PanelDir, TAB(24), "Orientation")
                PrintLine(1, .PanelHpos, TAB(24), "Height position")
                PrintLine(1, .PanelLength, TAB(24), "Length")
                PrintLine(1, .PanelWidth, TAB(24), "Width")
                PrintLine(1, .PanelMass, TAB(24), "Mass")
                PrintLine(1, .PanelNbString, TAB(24), "Strings number")
                PrintLine(1, .PanelCellAlf, TAB(24), "Cells face absorbtivity")
                PrintLine(1, .PanelCellEps, TAB(24), "Cells face emissivity")
                PrintLine(1, .PanelBackAlf, TAB(24), "Back face absorbtivity")
                PrintLine(1, .PanelBackEps, TAB(24), "Back face emissivity")
                PrintLine(1, .PanelSpecHeat, TAB(24), "Specific heat")
                PrintLine(1, .PanelConduction, TAB(24), "Panel conduction with central body")
            End With
        Next i

        PrintLine(1, "!")
        PrintLine(1, "! Simulation data")
        PrintLine(1, "! ---------------")
        PrintLine(1, dblSimulationStart, TAB(24), "Simulation start date")
        PrintLine(1, dblTimeStep, TAB(24), "Simulation time step")
        PrintLine(1, "!")
        PrintLine(1, "!")
        PrintLine(1, "! --------------------------")
        PrintLine(1, "! Attitude control subsystem")
        PrintLine(1, "! --------------------------")
        PrintLine(1, "!")
        PrintLine(1, "! Central body inertia")
        PrintLine(1, "! --------------------")
        PrintLine(1, BodyCG.X, TAB(24), "Body CG.X")
        PrintLine(1, BodyCG.Y, TAB(24), "Body CG.Y")
        PrintLine(1, BodyCG.Z, TAB(24), "Body CG.Z")
        PrintLine(1, BodyInertia(0, 0), TAB(24), "Body Ixx")
        PrintLine(1, BodyInertia(1, 1), TAB(24), "Body Iyy")
        PrintLine(1, BodyInertia(2, 2), TAB(24), "Body Izz")
        PrintLine(1, BodyInertia(0, 1), TAB(24), "Body Ixy")
        PrintLine(1, BodyInertia(0, 2), TAB(24), "Body Ixz")
        PrintLine(1, BodyInertia(1, 2), TAB(24), "Body Iyz")
        PrintLine(1, "!")
        PrintLine(1, "! Gravity gradient device")
        PrintLine(1, "! -----------------------")
        PrintLine(1, GravityMass, TAB(24), "Gradient gravity device mass")
        PrintLine(1, GravityDist.X, TAB(24), "Gradient gravity device position X")
        PrintLine(1, GravityDist.Y, TAB(24), "Gradient gravity device position Y")
        PrintLine(1, GravityDist.Z, TAB(24), "Gradient gravity device position Z")
        PrintLine(1, "!")
        PrintLine(1, "! Pressure coefficients")
        PrintLine(1, "! ---------------------")
        PrintLine(1, Cn_aero(0), TAB(24), "Normal CN +X")
        PrintLine(1, Cn_aero(1), TAB(24), "Normal CN +Y")
        PrintLine(1, Cn_aero(2), TAB(24), "Normal CN +Z")
        PrintLine(1, Cn_aero(3), TAB(24), "Normal CN -X")
        PrintLine(1, Cn_aero(4), TAB(24), "Normal CN -Y")
        PrintLine(1, Cn_aero(5), TAB(24), "Normal CN -Z")
        PrintLine(1, Ct_aero(0), TAB(24), "Tangential CT +X")
        PrintLine(1, Ct_aero(1), TAB(24), "Tangential CT +Y")
        PrintLine(1, Ct_aero(2), TAB(24), "Tangential CT +Z")
        PrintLine(1, Ct_aero(3), TAB(24), "Tangential CT -X")
        PrintLine(1, Ct_aero(4), TAB(24), "Tangential CT -Y")
        PrintLine(1, Ct_aero(5), TAB(24), "Tangential CT -Z")
        PrintLine(1, "!")
        PrintLine(1, "! Sun radiation coefficients")
        PrintLine(1, "! --------------------------")
        PrintLine(1, Cr_solar(0), TAB(24), "Reflective CR +X")
        PrintLine(1, Cr_solar(1), TAB(24), "Reflective CR +Y")
        PrintLine(1, Cr_solar(2), TAB(24), "Reflective CR +Z")
        PrintLine(1, Cr_solar(3), TAB(24), "Reflective CR -X")
        PrintLine(1, Cr_solar(4), TAB(24), "Reflective CR -Y")
        PrintLine(1, Cr_solar(5), TAB(24), "Reflective CR -Z")
        PrintLine(1, Cd_solar(0), TAB(24), "Diffuse CD +X")
        PrintLine(1, Cd_solar(1), TAB(24), "Diffuse CD +Y")
        PrintLine(1, Cd_solar(2), TAB(24), "Diffuse CD +Z")
        PrintLine(1, Cd_solar(3), TAB(24), "Diffuse CD -X")
        PrintLine(1, Cd_solar(4), TAB(24), "Diffuse CD -Y")
        PrintLine(1, Cd_solar(5), TAB(24), "Diffuse CD -Z")
        PrintLine(1, "!")
        PrintLine(1, "! Magnetic dipole (because of passive properties)")
        PrintLine(1, "! -----------------------------------------------")
        PrintLine(1, dipsat_passive.X, TAB(24), "Magnetic moment X")
        PrintLine(1, dipsat_passive.Y, TAB(24), "Magnetic moment Y")
        PrintLine(1, dipsat_passive.Z, TAB(24), "Magnetic moment Z")
        PrintLine(1, "!")
        PrintLine(1, "! Flywheels")
        PrintLine(1, "! ---------")
        PrintLine(1, JR(0), TAB(24), "Moment of inertia X")
        PrintLine(1, JR(1), TAB(24), "Moment of inertia Y")
        PrintLine(1, JR(2), TAB(24), "Moment of inertia Z")
        PrintLine(1, om(0), TAB(24), "Rotational speed X")
        PrintLine(1, om(1), TAB(24), "Rotational speed Y")
        PrintLine(1, om(2), TAB(24), "Rotational speed Z")
        PrintLine(1, "!")
        PrintLine(1, "! Magnetic dipole (because of magnetic control system)")
        PrintLine(1, "! ----------------------------------------------------")
        PrintLine(1, dipsat_active.X, TAB(24), "Magnetic moment X")
        PrintLine(1, dipsat_active.Y, TAB(24), "Magnetic moment Y")
        PrintLine(1, dipsat_active.Z, TAB(24), "Magnetic moment Z")
        PrintLine(1, "!")
        PrintLine(1, "! Dampers")
        PrintLine(1, "! -------")
        PrintLine(1, DampersMass(0), TAB(24), "Mass X")
        PrintLine(1, DampersMass(1), TAB(24), "Mass Y")
        PrintLine(1, DampersMass(2), TAB(24), "Mass Z")
        PrintLine(1, DampersDist(0), TAB(24), "Position at rest X")
        PrintLine(1, DampersDist(1), TAB(24), "Position at rest Y")
        PrintLine(1, DampersDist(2), TAB(24), "Position at rest Z")
        PrintLine(1, c(0), TAB(24), "Spring constant X")
        PrintLine(1, c(1), TAB(24), "Spring constant Y")
        PrintLine(1, c(2), TAB(24), "Spring constant Z")
        PrintLine(1, kd(0), TAB(24), "Damper constant X")
        PrintLine(1, kd(1), TAB(24), "Damper constant Y")
        PrintLine(1, kd(2), TAB(24), "Damper constant Z")
        PrintLine(1, "!")
        PrintLine(1, "! Nozzles")
        PrintLine(1, "! -------")
        PrintLine(1, jet(0), TAB(24), "Control moment X")
        PrintLine(1, jet(1), TAB(24), "Control moment Y")
        PrintLine(1, jet(2), TAB(24), "Control moment Z")
        PrintLine(1, "!")
        PrintLine(1, "!")
        PrintLine(1, "! ----------------")
        PrintLine(1, "! Energy subsystem")
        PrintLine(1, "! ----------------")
        PrintLine(1, "!")
        PrintLine(1, "! Solar cells")
        PrintLine(1, "! -----------")
        PrintLine(1, power.cell_type, TAB(24), "Cell type")
        PrintLine(1, power.cell_isc, TAB(24), "Isc")
        PrintLine(1, power.cell_imp, TAB(24), "Imp")
        PrintLine(1, power.cell_voc, TAB(24), "Voc")
        PrintLine(1, power.cell_vmp, TAB(24), "Vmp")
        PrintLine(1, power.cell_disc, TAB(24), "dIsc/dT")        ' These datas are used in the case of non "NORMAL" temperature
        PrintLine(1, power.cell_dimp, TAB(24), "dImp/dT")
        PrintLine(1, power.cell_dvoc, TAB(24), "dVoc/dT")
        PrintLine(1, power.cell_dvmp, TAB(24), "dVmp/dT")
        PrintLine(1, power.cell_radisc, TAB(24), "Isc/Isc0")
        PrintLine(1, power.cell_radimp, TAB(24), "Imp/Imp0")
        PrintLine(1, power.cell_radvoc, TAB(24), "Voc/Voc0")
        PrintLine(1, power.cell_radvmp, TAB(24), "Vmp/Vmp0")
        PrintLine(1, power.cell_ns, TAB(24), "Number per string")
        PrintLine(1, power.cell_surf, TAB(24), "Cell area")
        PrintLine(1, power.cell_eff, TAB(24), "Cell efficiency")
        PrintLine(1, power.cell_tref, TAB(24), "Reference temperature")
        PrintLine(1, power.cell_tetad, TAB(24), "Divergence incidence")
        PrintLine(1, power.cell_tetam, TAB(24), "Max incidence")
        PrintLine(1, "!")
        PrintLine(1, "! Environnement")
        PrintLine(1, "! -------------")
        PrintLine(1, "! Albedo")
        ' Albedo and infrared values are written alone on their lines, with no TAB or label,
        ' twelve of each.
        For i = 0 To 11
            PrintLine(1, Albedo_month(i))
        Next i
        PrintLine(1, "! Earth infrared flux")
        For i = 0 To 11
            PrintLine(1, IR_month(i))
        Next i
        ' The "0.0000E+00" format writes 1367, for example, as 1.3670E+03, keeping five
        ' significant digits whatever the magnitude of SunPow.
        PrintLine(1, Format(SunPow, "0.0000E+00"), TAB(24), "Solar flux")
        PrintLine(1, "!")
        PrintLine(1, "! Energy management")
        PrintLine(1, "! -----------------")
        PrintLine(1, power_bat.chini, TAB(24), "Initial battery charge")
        PrintLine(1, power_bat.chvmax, TAB(24), "Max charge voltage")
        PrintLine(1, power_bat.bat_courant_entretien, TAB(24), "Holding current")
        PrintLine(1, power_bat.ichmax, TAB(24), "Max charge current")
        PrintLine(1, power_bat.kcharge, TAB(24), "Recharge coefficient")
        PrintLine(1, power.rendbat, TAB(24), "Battery/payload efficiency")
        PrintLine(1, power.rendgs, TAB(24), "Panels/payload efficiency")
        PrintLine(1, power.Vregul, TAB(24), "Regulated voltage")
        PrintLine(1, power.pdem(0), TAB(24), "Day requested power")
        PrintLine(1, power.diss(0), TAB(24), "Day dissipated power")
        PrintLine(1, power.pdem(1), TAB(24), "Night requested power")
        PrintLine(1, power.diss(1), TAB(24), "Night dissipated power")
        PrintLine(1, power.gst_type, TAB(24), "Regulated (1) or no regulated (0) voltage")
        PrintLine(1, "!")
        PrintLine(1, "! Battery")
        PrintLine(1, "! -------")
        PrintLine(1, power_bat.bat_type, TAB(24), "Battery type")
        PrintLine(1, power_bat.bat_ns, TAB(24), "Cells number serial")
        PrintLine(1, power_bat.bat_np, TAB(24), "Cells number parallel")
        PrintLine(1, power_bat.cnom, TAB(24), "Nominal capacity per cell")
        PrintLine(1, "! Data for charge curve drawing")
        ' Charge tables are written point by point, four lines per index, which matches the
        ' loader's interleaved reads.
        For i = 0 To 5
            PrintLine(1, power_bat.ch0(i))
            PrintLine(1, power_bat.ch1(i))
            PrintLine(1, power_bat.ch2(i))
            PrintLine(1, power_bat.och(i))
        Next i
        PrintLine(1, "! Data for discharge curve drawing")
        For i = 0 To 5
            PrintLine(1, power_bat.de0(i))
            PrintLine(1, power_bat.de1(i))
            PrintLine(1, power_bat.de2(i))
            PrintLine(1, power_bat.de100(i))
        Next i
        PrintLine(1, power_bat.cmax_cnom, TAB(24), "Influence of discharge current : Cmax/Cnom")
        PrintLine(1, power_bat.c10_cnom, TAB(24), "Influence of discharge current : C10/Cnom à courant 10C")
        PrintLine(1, power_bat.cmin100, TAB(24), "Influence of temperature : Cmin % at Tref")
        PrintLine(1, power_bat.tbat99, TAB(24), "Influence of temperature : Temperature 99.9%")
        PrintLine(1, power_bat.tbatmin, TAB(24), "Influence of temperature : Temperature min")
        PrintLine(1, power_bat.tc0, TAB(24), "Autodischarge : time constant at 0° days")
        PrintLine(1, power_bat.tc50, TAB(24), "Autodischarge : time constant at 50° days")
        PrintLine(1, "!")
        PrintLine(1, "! Thermical data")
        PrintLine(1, "! --------------")
        PrintLine(1, power.T_init_panels, TAB(24), "Panels initial temperature")
        PrintLine(1, power.T_battery, TAB(24), "Battery temperature")
        ' Face order here is +X, -X, +Y, -Y, +Z, -Z, unlike the +X, +Y, +Z, -X, -Y, -Z order of
        ' the pressure coefficients above.
        PrintLine(1, power.BodyAlf(0), TAB(24), "Absorptivity of body faces +X")
        PrintLine(1, power.BodyAlf(1), TAB(24), "Absorptivity of body faces -X")
        PrintLine(1, power.BodyAlf(2), TAB(24), "Absorptivity of body faces +Y")
        PrintLine(1, power.BodyAlf(3), TAB(24), "Absorptivity of body faces -Y")
        PrintLine(1, power.BodyAlf(4), TAB(24), "Absorptivity of body faces +Z")
        PrintLine(1, power.BodyAlf(5), TAB(24), "Absorptivity of body faces -Z")
        PrintLine(1, power.BodyEps(0), TAB(24), "Emissivity of body faces +X")
        PrintLine(1, power.BodyEps(1), TAB(24), "Emissivity of body faces -X")
        PrintLine(1, power.BodyEps(2), TAB(24), "Emissivity of body faces +Y")
        PrintLine(1, power.BodyEps(3), TAB(24), "Emissivity of body faces -Y")
        PrintLine(1, power.BodyEps(4), TAB(24), "Emissivity of body faces +Z")
        PrintLine(1, power.BodyEps(5), TAB(24), "Emissivity of body faces -Z")
        PrintLine(1, power.BodySpecHeat, TAB(24), "Body specific heat")
        PrintLine(1, power.T_init_body, TAB(24), "Body initial temperature")
        ' Closing flushes the buffered lines to disk, so the file is not complete until this runs.
        FileClose(1)

    End Sub

    ''' <summary>
    ''' Loads the allowed ranges from data_range.txt in the application folder into the module-level
    ''' *_min and *_max variables, one pair per quantity in a fixed line order. This file has its
    ''' own layout, separate from the configuration file, but is read with the same read_line, so
    ''' "!" lines are skipped by count and values are cut at 23 characters.
    ''' </summary>
    Public Sub load_data_range()

        Dim strDummy As String = ""
        ' An open failure is ignored and the handler is then removed, so a missing file surfaces
        ' as an error from the first read_line, which goes to the caller.
        On Error Resume Next
        FileOpen(1, My.Application.Info.DirectoryPath & "\data_range.txt", OpenMode.Input)
        On Error GoTo 0

        'Central body geometry
        strDummy = read_line
        strDummy = read_line
        strDummy = read_line
        strDummy = read_line
        strDummy = read_line
        strDummy = read_line
        BodyMass_min = read_line
        BodyMass_max = read_line
        BodyHeigth_min = read_line
        BodyHeigth_max = read_line
        BodyWidth_min = read_line
        BodyWidth_max = read_line
        ' A single min and max pair covers the body inertia, followed by one pair each for boom
        ' mass and boom distance.
        BodyInertia_min = read_line
        BodyInertia_max = read_line
        BoomMass_min = read_line
        BoomMass_max = read_line
        BoomDist_min = read_line
        BoomDist_max = read_line

        'Solar panels
        strDummy = read_line
        strDummy = read_line
        strDummy = read_line
        PanelMass_min = read_line
        PanelMass_max = read_line
        PanelLength_min = read_line
        PanelLength_max = read_line
        PanelWidth_min = read_line
        PanelWidth_max = read_line
        ' This extra read consumes one more line after the panel ranges, so the file needs a line
        ' there before the next section's three header lines.
        strDummy = read_line

        'Magnetic moment created by passive electrical equipments
        strDummy = read_line
        strDummy = read_line
        strDummy = read_line
        dipsat_passive_min = read_line
        dipsat_passive_max = read_line

        'Flywheels
        strDummy = read_line
        strDummy = read_line
        strDummy = read_line
        JR_min = read_line
        JR_max = read_line
        om_min = read_line
        om_max = read_line

        'Magnetic moment created by active control system
        strDummy = read_line
        strDummy = read_line
        strDummy = read_line
        dipsat_active_min = read_line
        dipsat_active_max = read_line

        'Dampers
        strDummy = read_line
        strDummy = read_line
        strDummy = read_line
        DampersMass_min = read_line
        DampersMass_max = read_line
        DampersDist_min = read_line
        DampersDist_max = read_line
        c_min = read_line
        c_max = read_line
        kd_min = read_line
        kd_max = read_line

        'Nozzles
        strDummy = read_line
        strDummy = read_line
        strDummy = read_line
        jet_min = read_line
        jet_max = read_line

        FileClose(1)

    End Sub

    ''' <summary>
    ''' Fills the attitude settings from default_values.txt in the application folder. Most
    ''' quantities have a single value in that file, which is copied to all three axes. Solar panel
    ''' defaults are not turned into panels; they go as text into frmAttConf's panel mass, length
    ''' and width boxes.
    ''' </summary>
    Public Sub load_default_att_values()

        Dim i As Integer          'counting variable
        Dim strDummy As String = ""
        ' Same open handling as load_data_range: a missing file shows up as an error from the
        ' first read.
        On Error Resume Next
        FileOpen(1, My.Application.Info.DirectoryPath & "\default_values.txt", OpenMode.Input)
        On Error GoTo 0


        'Reading central body geometry
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        BodyMass = read_line
        Satellite.satBodyHeight = read_line
        Satellite.satBodyWidth = read_line

        ' One value sets all three centre-of-gravity coordinates; for example, 0.1 gives (0.1,
        ' 0.1, 0.1).
        Dim valeur As Double = read_line
        BodyCG.X = valeur
        BodyCG.Y = valeur
        BodyCG.Z = valeur
        ' The diagonal terms share one value, and all six off-diagonal entries then share the next
        ' one, so the matrix stays symmetric.
        valeur = read_line
        BodyInertia(0, 0) = valeur
        BodyInertia(1, 1) = valeur
        BodyInertia(2, 2) = valeur
        valeur = read_line
        BodyInertia(0, 1) = valeur
        BodyInertia(0, 2) = valeur
        BodyInertia(1, 0) = valeur
        BodyInertia(1, 2) = valeur
        BodyInertia(2, 0) = valeur
        BodyInertia(2, 1) = valeur


        GravityMass = read_line
        GravityDist.X = read_line
        ' Only the X position of the gravity device comes from the file; Y and Z are set to 0.
        GravityDist.Y = 0
        GravityDist.Z = 0

        'Reading solar panels number but not the solar panels data
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        ' These three reads are stored as strings in the form's boxes, so no number conversion
        ' happens here.
        frmAttConf.mass_txtPanelMass.Text = read_line()
        frmAttConf.mass_txtPanelLength.Text = read_line()
        frmAttConf.mass_txtPanelWidth.Text = read_line()

        'Magnetic moments created by passive electrical equipments
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        valeur = read_line
        dipsat_passive.X = valeur
        dipsat_passive.Y = valeur
        dipsat_passive.Z = valeur

        'Reading attidude control environnement forces
        'Pressure coefficents for CDRAG
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        ' Six coefficients per table, indexed in the order the file lists them. Each of the four
        ' tables has its own three header lines.
        For i = 0 To 5
            Cn_aero(i) = read_line
        Next i

        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        For i = 0 To 5
            Ct_aero(i) = read_line
        Next i

        'Pressure coefficients for CSOLAR
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        For i = 0 To 5
            Cr_solar(i) = read_line
        Next i

        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        For i = 0 To 5
            Cd_solar(i) = read_line
        Next i

        'Reading active control subsystem
        'Magnetic moments created by things (TBC should be IN THE TORQUE COIL?)
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        valeur = read_line
        dipsat_active.X = valeur
        dipsat_active.Y = valeur
        dipsat_active.Z = valeur

        'Flywheels
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        ' valeur2 becomes the inertia of all three flywheels and valeur3 their common speed.
        Dim valeur2 As Double = read_line
        Dim valeur3 As Double = read_line
        For i = 0 To 2
            JR(i) = valeur2
            om(i) = valeur3
        Next i


        'Dampers
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        ' Four values are read before the loop, in this order: damper mass, rest position, spring
        ' constant and damper constant. Each is then copied to axes 0, 1 and 2.
        valeur = read_line
        valeur2 = read_line
        valeur3 = read_line
        Dim valeur4 As Double = read_line
        For i = 0 To 2
            DampersMass(i) = valeur
            DampersDist(i) = valeur2
            c(i) = valeur3
            kd(i) = valeur4
        Next i

        'Nozzles
        strDummy = read_line()
        strDummy = read_line()
        strDummy = read_line()
        ' One control moment value is used for all three nozzle axes.
        valeur = read_line
        For i = 0 To 2
            jet(i) = valeur
        Next i

        FileClose(1)

    End Sub

End Module
