' Lets the user pick a preset orbit type, or a free one, and loads its default elements into
' SatOrbit0, fills the element text boxes and locks the ones that type fixes. Each orbit-type
' radio button handler first calls orbit_checked_saving, but only when its button became checked,
' and then rebuilds the whole form state through select_orbit_type. cmdSave_Click writes SatOrbit0
' and Satellite's attitude to a text file with a fixed line layout, and cmdOpen_Click reads back
' that same layout. Both use file number 1, so they must never overlap. optMain_0 switches between
' the orbit-type frame and the database frame.
Partial Friend Class frmOrbit
    Inherits System.Windows.Forms.Form

Private Sub select_orbit_type()
    '**************************************************
    'cette fonction permet de définir le type d'orbite
    'choisi par l'utilisateur
    '**************************************************

    'parametres par defaut
    strSatName = strDefaultSatName
    ' All six element fields are re-enabled before each branch locks its own fixed ones, so locks
    ' from the previous type do not carry over. txtBstar is re-enabled here as well, so the
    ' repeating type's lock on it does not carry over either.
    txtBstar.Enabled = True
    txtA.Enabled = True
    txtE.Enabled = True
    txtI.Enabled = True
    txtRAAN.Enabled = True
    txtW.Enabled = True
    txtMu.Enabled = True
    txtI.ReadOnly = False
    txtW.ReadOnly = False


    '------on réinitialise les paramètres LEO
    If Not optType_Orbit_2.Checked Then
        lblSSAlt.Visible = False
        lblSSIncl.Visible = False
        txtSSAltitude.Visible = False
        txtSSInclination.Visible = False

        lblSSAlt.Visible = False
        lblSSIncl.Visible = False

    End If

    If optType_Orbit_0.Checked Then

        With lblDescription
            'valeurs par défaut de l'orbite de géostationnaire
            .Text = "A satellite in geostationary orbit will remain fixed in the sky above the specified longitude."

            ' Geostationary defaults. RAAN is still set to zero but txtRAAN stays editable, while
            ' the other five element boxes are locked.
            SatOrbit0.SemiMajor_Axis = 42164.0
            SatOrbit0.Eccentricity = 0.0
            SatOrbit0.Inclination = 0.0
            SatOrbit0.Argument_Perigee = 0.0
            SatOrbit0.RAAN = 0.0
            SatOrbit0.Mean_Anomaly = 40.0
            SatOrbit.Name = "Geostationnary"

            ' The With block only shortens .Text. The element boxes and combos are named in full,
            ' so moving them out of the block changes nothing.
            txtA.Enabled = False
            txtE.Enabled = False
            txtI.Enabled = False
            txtW.Enabled = False
            txtMu.Enabled = False

            '-----on initialise
            cmbSemiMajor.SelectedIndex = 0
            cmbEccentricity.SelectedIndex = 0
            cmbAnomaly.SelectedIndex = 0
        End With

    ElseIf optType_Orbit_1.Checked Then

        With lblDescription
            'desciption de l'orbite et valeurs par défaut de Molnyia
            .Text = "Molniya orbits are highly eccentric, meaning there is a large difference between the altitude at the apogee and the altitude at the perigee. They are also critically inclined: this keeps the perigee of the orbit in the southern hemisphere."

            SatOrbit0.SemiMajor_Axis = 26562.0
            SatOrbit0.Eccentricity = 0.74
            SatOrbit0.Inclination = 63.4
            SatOrbit0.Argument_Perigee = 270.0
            SatOrbit0.RAAN = 0.0
            SatOrbit0.Mean_Anomaly = 0.0
            SatOrbit.Name = "Molnyia"

            txtA.Enabled = False
            txtE.Enabled = False
            txtI.Enabled = False
            txtW.Enabled = False

            '-----on initialise
            cmbSemiMajor.SelectedIndex = 0
            cmbEccentricity.SelectedIndex = 0
            cmbAnomaly.SelectedIndex = 0
        End With

    ElseIf optType_Orbit_2.Checked Then

        With lblDescription
            'description de l'orbite et valeurs par defaut d'une orbite SS
            .Text = "The effect of the oblateness of the Earth is used to cause the orbit plane to rotate at the same rate at which the Earth moves in orbit around the Sun. Thus, at the equator, the satellite passes overhead at the same local time for each revolution."

            ' The sun-synchronous altitude and inclination controls are shown only in this branch.
            ' Every other branch runs after the reset above has hidden them.
            lblSSAlt.Visible = True
            ' An Integer assigned to Text is converted to the string "800". It must be in place
            ' before the Leave handler below runs, so that handler has an altitude to work from.
            txtSSAltitude.Text = 800 ' on définit l'altitude par défaut
            txtSSAltitude.Visible = True
            lblSSIncl.Visible = True
            txtSSInclination.Visible = True

            ' The Leave handler is called directly instead of waiting for focus to leave. This
            ' branch sets no SemiMajor_Axis or Inclination of its own, so the final formatting
            ' shows whatever SatOrbit0 holds after this call.
            txtSSAltitude_Leave(txtSSAltitude, New System.EventArgs())

            SatOrbit0.Eccentricity = 0.0
            SatOrbit0.RAAN = 0.0
            SatOrbit0.Argument_Perigee = 0.0
            SatOrbit0.Mean_Anomaly = 0.0
            SatOrbit.Name = "Sun synchronus"

            txtA.Enabled = False
            txtE.Enabled = False
            txtI.Enabled = False

            '----- on continue l'initialisation
            cmbSemiMajor.SelectedIndex = 0
            cmbEccentricity.SelectedIndex = 0
        End With

    ElseIf optType_Orbit_3.Checked Then

        With lblDescription
            'description de l'orbite et valeurs par defaut d'une orbite critiquement inclinée
            .Text = "These orbits have a perigee that remains at a fixed latitude. The line of apsides does not change over time"

            ' Like the circular and free types, this one starts from a 7378.137 km semi-major
            ' axis. Only inclination is locked, so the user can still change the orbit size.
            SatOrbit0.SemiMajor_Axis = 7378.137
            SatOrbit0.Inclination = 63.4
            SatOrbit0.Eccentricity = 0.0
            SatOrbit0.RAAN = 0.0
            SatOrbit0.Argument_Perigee = 0.0
            SatOrbit0.Mean_Anomaly = 0.0
            SatOrbit.Name = "Critically inclined"

            txtI.Enabled = False

            '----- on continue l'initialisation
            cmbSemiMajor.SelectedIndex = 0
            cmbEccentricity.SelectedIndex = 0

        End With

    ElseIf optType_Orbit_4.Checked Then

        With lblDescription
            'description de l'orbite et valeurs par defaut d'une orbite SS & Critically Inclined
            .Text = "This orbit combines the properties of both orbits. It has a retrograde inclination of 116.565 deg"

            ' SemiMajor_Axis is not set in this branch. txtSSInclination is still hidden from the
            ' reset above, and it serves only as input to its own Leave handler.
            SatOrbit0.Inclination = 116.565
            SatOrbit0.Eccentricity = 0.0
            SatOrbit0.RAAN = 0.0
            SatOrbit0.Argument_Perigee = 0.0
            SatOrbit0.Mean_Anomaly = 0.0
            SatOrbit.Name = "Critically inclined & Sun synchronus"

            ' The Double is converted to text, for example 116.565, before txtSSInclination_Leave
            ' runs. That handler reads it from the text box rather than from SatOrbit0.
            txtSSInclination.Text = SatOrbit0.Inclination
            Call txtSSInclination_Leave(txtSSInclination, New System.EventArgs())

            txtA.Enabled = False
            txtE.Enabled = False
            txtI.Enabled = False

            '----- on continue l'initialisation
            cmbSemiMajor.SelectedIndex = 0
            cmbEccentricity.SelectedIndex = 0

        End With

    ElseIf optType_Orbit_5.Checked Then

        With lblDescription
            'description de l'orbite répétitive

            .Text = "These orbits repeat the ground coverage cycle. They are useful when identical viewing conditions are desired at different times, to detect changes. The ground trace may be caused to repeat every day or to interweave from day to day before repeating."

            ' The repeating type assigns nothing to SatOrbit0. All six element boxes and txtBstar
            ' are locked, and they show whatever elements were already there when the formatting
            ' at the end of the method runs.
            txtA.Enabled = False
            txtE.Enabled = False
            txtI.Enabled = False
            txtRAAN.Enabled = False
            txtW.Enabled = False
            txtMu.Enabled = False

            txtBstar.Enabled = False

            '----- on continue l'initialisation
            cmbSemiMajor.SelectedIndex = 0
            cmbEccentricity.SelectedIndex = 0
            ' Only the repeating and free types reset cmbRAAN. The free type also leaves every
            ' element box enabled.
            cmbRAAN.SelectedIndex = 0
            cmbAnomaly.SelectedIndex = 0

        End With


    ElseIf optType_Orbit_6.Checked Then

        With lblDescription
            'description de l'orbite et valeurs par defaut d'une orbite circulaire

            .Text = "Circular orbits have a constant radius"

            SatOrbit0.SemiMajor_Axis = 7378.137
            SatOrbit0.Eccentricity = 0.0
            SatOrbit0.Inclination = 0.0
            SatOrbit0.RAAN = 0.0
            SatOrbit0.Argument_Perigee = 0.0
            SatOrbit0.Mean_Anomaly = 0.0
            SatOrbit.Name = "Circular"

            txtE.Enabled = False

            '----- on continue l'initialisation
            cmbSemiMajor.SelectedIndex = 0
            cmbEccentricity.SelectedIndex = 0

        End With

    ElseIf optType_Orbit_7.Checked Then

        With lblDescription
            'description et valeurs par defaut d'une orbite quelconque

            .Text = "Choose your own parameters"

            SatOrbit0.SemiMajor_Axis = 8000.0
            SatOrbit0.Eccentricity = 0.0
            SatOrbit0.Inclination = 0.0
            SatOrbit0.RAAN = 0.0
            SatOrbit0.Argument_Perigee = 0.0
            SatOrbit0.Mean_Anomaly = 0.0
            SatOrbit.Name = "Other"


            '----- on continue l'initialisation
            cmbSemiMajor.SelectedIndex = 0
            cmbEccentricity.SelectedIndex = 0
            cmbRAAN.SelectedIndex = 0
            cmbAnomaly.SelectedIndex = 0

        End With
    End If
    ' Each branch names the orbit in SatOrbit, then the name is copied to SatOrbit0 and txtName.
    ' With no type button checked, none of the branches run and the previous name is copied again.
    SatOrbit0.Name = SatOrbit.Name
    txtName.Text = SatOrbit0.Name


    '-----on remet à jour les valeurs des parametres
    txtA.Text = Format(SatOrbit0.SemiMajor_Axis, "#0.000")
    txtE.Text = Format(SatOrbit0.Eccentricity, "#0.000")
    txtI.Text = Format(SatOrbit0.Inclination, "#0.0000")
    txtRAAN.Text = Format(SatOrbit0.RAAN, "#0.0000")
    txtW.Text = Format(SatOrbit0.Argument_Perigee, "#0.0000")
    txtMu.Text = Format(SatOrbit0.Mean_Anomaly, "#0.0000")

End Sub

''' <summary>
''' CheckedChanged fires both on the button being unchecked and on the one being checked, so one
''' switch can call select_orbit_type twice. That method works only from the current Checked states
''' and never from the sender, and only the newly checked button records its index.
''' </summary>
Private Sub optType_Orbit_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optType_Orbit_0.CheckedChanged
    If optType_Orbit_0.Checked = True Then orbit_checked_saving(0)
    ' VB names are case-insensitive, so Select_Orbit_Type is the select_orbit_type method above.
    Select_Orbit_Type()
End Sub
Private Sub optType_Orbit_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optType_Orbit_1.CheckedChanged
    If optType_Orbit_1.Checked = True Then orbit_checked_saving(1)
    Select_Orbit_Type()
End Sub
Private Sub optType_Orbit_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optType_Orbit_2.CheckedChanged
    If optType_Orbit_2.Checked = True Then orbit_checked_saving(2)
    Select_Orbit_Type()
End Sub
Private Sub optType_Orbit_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optType_Orbit_3.CheckedChanged
    If optType_Orbit_3.Checked = True Then orbit_checked_saving(3)
    Select_Orbit_Type()
End Sub
Private Sub optType_Orbit_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optType_Orbit_4.CheckedChanged
    If optType_Orbit_4.Checked = True Then orbit_checked_saving(4)
    Select_Orbit_Type()
End Sub
Private Sub optType_Orbit_5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optType_Orbit_5.CheckedChanged
    If optType_Orbit_5.Checked = True Then orbit_checked_saving(5)
    Select_Orbit_Type()
End Sub
Private Sub optType_Orbit_6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optType_Orbit_6.CheckedChanged
    If optType_Orbit_6.Checked = True Then orbit_checked_saving(6)
    Select_Orbit_Type()
End Sub
Private Sub optType_Orbit_7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optType_Orbit_7.CheckedChanged
    If optType_Orbit_7.Checked = True Then orbit_checked_saving(7)
    Select_Orbit_Type()
End Sub

Private Sub txtName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Leave
    ' Trimming when focus leaves keeps stray spaces out of the saved name and out of the default
    ' save file name.
    SatOrbit0.Name = Trim(txtName.Text)
End Sub

Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

    Dim strFile As String


    ' Up to the deletion of the old file, an error shows the "Writing error" message. After the On
    ' Error GoTo 0 below, errors in FileOpen or the writes are raised to the caller instead.
    On Error GoTo ErrorHandler

    ' usurpe le champ nom de fichier
    dlgOrbitSave.FileName = txtName.Text

    ' affiche la boîte de dialogue et récupère le nom de fichier.
    If dlgOrbitSave.ShowDialog() = DialogResult.Cancel Then
        Exit Sub
    End If
    strFile = dlgOrbitSave.FileName

    ' détruit le fichier s'il existe déjà
    If My.Computer.FileSystem.FileExists(strFile) Then Kill(strFile)
    On Error GoTo 0

    ' txtName now shows the full path. SatOrbit0.Name is written unchanged below, because only
    ' txtName_Leave copies the box back into it.
    txtName.Text = strFile
    ' écrit dans le fichier
    FileOpen(1, strFile, OpenMode.Output)

    ' saving the satellite orbit
    'head
    PrintLine(1, "! ----------")
    PrintLine(1, "! Orbit Data")
    PrintLine(1, "! ----------")
    PrintLine(1, "!")
    'orbit data
    PrintLine(1, SatOrbit0.Name, TAB(24), "Orbit name")
    PrintLine(1, SatOrbit0.epoch, TAB(24), "Epoch")
    PrintLine(1, SatOrbit0.SemiMajor_Axis, TAB(24), "SemiMajor axis")
    PrintLine(1, SatOrbit0.Eccentricity, TAB(24), "Eccentricity")
    PrintLine(1, SatOrbit0.Inclination, TAB(24), "Inclination")
    PrintLine(1, SatOrbit0.RAAN, TAB(24), "Right ascension of ascending node")
    PrintLine(1, SatOrbit0.Argument_Perigee, TAB(24), "Perigee argument")
    PrintLine(1, SatOrbit0.Mean_Anomaly, TAB(24), "Mean anomaly")
    PrintLine(1, SatOrbit0.bstar, TAB(24), "Bstar drag term")
    PrintLine(1, SatOrbit0.dec1, TAB(24), "First Time Derivative of Mean Motion")
    PrintLine(1, SatOrbit0.dec2, TAB(24), "Second Time Derivative of Mean Motion")

    PrintLine(1, "!")

    'saving the satellite attitude
    With Satellite
        'head
        PrintLine(1, "! -------------")
        PrintLine(1, "! Attitude data")
        PrintLine(1, "! -------------")
        PrintLine(1, "!")
        'attitude data
        PrintLine(1, .primaryAxis, TAB(24), "Primary axis")
        PrintLine(1, .primaryDir, TAB(24), "Primary direction")
        PrintLine(1, .secondaryAxis, TAB(24), "Secondary axis axis")
        PrintLine(1, .secondaryDir, TAB(24), "Secondary direction")
    End With


    ' FileClose frees file number 1, which cmdOpen_Click also uses.
    FileClose(1)
    Exit Sub

ErrorHandler:
    MsgBox("Writing error" & vbCr & _
              "Saving data is not possible !!", vbCritical)
End Sub

Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click

    Dim strFile As String

    '-----pour eviter que VB sorte de la fonction
    On Error GoTo ErrorHandler
    Dim strligne As String = ""
    Dim epochDate As udtDate


    ' affiche la boîte de dialogue et récupère le nom de fichier.
    If dlgOrbitOpen.ShowDialog() = DialogResult.Cancel Then Exit Sub
    strFile = dlgOrbitOpen.FileName

    ' ouvre le fichier en mode entrée
    FileOpen(1, strFile, OpenMode.Input)
    ' A bad value read below closes the file, then shows the "doesn't exist" message.
    On Error GoTo ReadError

    'lecture de l'orbite
    strligne = read_line()
    strligne = read_line()
    strligne = read_line()
    strligne = read_line()
    '
    SatOrbit0.Name = read_line()
    SatOrbit0.epoch = read_line()
    SatOrbit0.SemiMajor_Axis = read_line()
    SatOrbit0.Eccentricity = read_line()
    SatOrbit0.Inclination = read_line()
    SatOrbit0.RAAN = read_line()
    SatOrbit0.Argument_Perigee = read_line()
    SatOrbit0.Mean_Anomaly = read_line()
    SatOrbit0.bstar = read_line()
    SatOrbit0.dec1 = read_line()
    SatOrbit0.dec2 = read_line()

    ' The epoch is converted to a date and written as " dd/MM/yyyy hh:mm:ss ", with two-digit day
    ' and month, a four-digit year and two-digit time parts. The loaded epoch becomes both the
    ' simulation start and the current simulation time.
    convert_Julian_Gregorian(SatOrbit0.epoch, epochDate)
    frmMain.txt_date_debut.Value = Format$(epochDate.day, " 00/") & Format$(epochDate.month, "00/") & Format$(epochDate.year, "0000 ") & Format$(epochDate.hour, "00:") & Format$(epochDate.minute, "00:") & Format$(epochDate.second, "00 ")
    dblSimulationStart = SatOrbit0.epoch
    dblSimulationTime = SatOrbit0.epoch
    update_CurrentDate(dblSimulationTime)

    'lecture de l'attitude
    strligne = read_line()
    strligne = read_line()
    strligne = read_line()
    strligne = read_line()
    strligne = read_line()

    With Satellite
        .primaryAxis = Trim(read_line)
        .primaryDir = Trim(read_line)
        .secondaryAxis = Trim(read_line)
        .secondaryDir = Trim(read_line)

        ' Only primaryAxis is checked. When it is blank, for example in a file cut off before the
        ' attitude block, all four fields are replaced by the nadir-pointing, velocity-aligned
        ' defaults, even if the other three were read.
        If .primaryAxis = "" Then
            .primaryAxis = "-z"
            .primaryDir = "nadir"
            .secondaryAxis = "x"
            .secondaryDir = "velocity"

        End If

        ' Setting Text selects the matching item; the list handlers then pass it to Satellite.
        cmbPrinAxis.Text = .primaryAxis
        cmbPrinOrient.Text = .primaryDir
        cmbOptAxis.Text = .secondaryAxis
        cmbOptOrient.Text = .secondaryDir
    End With

    ' The file is closed and error handling is reset before Update_OrbitWindow. A failure in that
    ' call is then not reported as a reading error, and it does not reach FileClose a second time.
    FileClose(1)
    On Error GoTo 0

    Update_OrbitWindow()

    Exit Sub

' ReadError closes file number 1 and then falls through into ErrorHandler. Both paths show the
' same message, but only the path that has an open file closes it.
ReadError:
    FileClose(1)
ErrorHandler:
    MsgBox("Reading error" & vbCr & _
              "Satellite orbit data doesn't exist !!", vbCritical)
    End Sub


''' <summary>
''' This handler is wired only to optMain_0. The ElseIf branch runs when optMain_0 becomes unchecked
''' and optMain_1 is the checked option.
''' </summary>
Private Sub optMain_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMain_0.CheckedChanged
    If optMain_0.Checked = True Then
        Me.fraType_Orbit.Visible = True
        Me.fraDatabase.Visible = False
        ' Going back to the orbit-type frame reapplies the selected type, so its defaults and
        ' field locks are restored.
        Call select_orbit_type()


    ElseIf optMain_1.Checked = True Then
        Me.fraDatabase.Visible = True
        Me.fraType_Orbit.Visible = False

        'parametres par defaut
        strSatName = strDefaultSatName
        txtA.Enabled = True
        txtE.Enabled = True
        txtI.Enabled = True
        txtRAAN.Enabled = True
        txtW.Enabled = True
        txtMu.Enabled = True
        txtBstar.Enabled = True

    End If
End Sub

End Class
