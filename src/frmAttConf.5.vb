' Handles part of the configuration window: clamping and storing the IRZ and WRX/WRY/WRZ fields,
' the time-ordered list of events, and saving and loading that list as a text scenario. Rows of
' gest_lstEvents and items of the 1-based EventsList collection are kept in parallel, so list row
' i always pairs with item i+1. An event stores a snapshot of the globals JR, om, jet and
' dipsat_active. Selecting a row copies that event back into these globals and refreshes the form.
' Add, Remove, Modify and row loading all refuse to run while simloop is True.
Partial Public Class frmAttConf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row i of this list shows the name of EventsList item i+1; Add and Modify insert at the
    ''' position found by isBiggerThan, while Open appends in file order.
    ''' </summary>
    Public WithEvents gest_lstEvents As System.Windows.Forms.ListBox
    Public WithEvents gest_txtTime As System.Windows.Forms.TextBox
    Public WithEvents gest_txtDescription As System.Windows.Forms.TextBox
    Public WithEvents gest_txtName As System.Windows.Forms.TextBox
    Public WithEvents act_txtName As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Parses the box, passes it through value_limiter with JR_min and JR_max, and stores it in
    ''' JR(2). Among the handlers here, only this one also sets blnIsNewPrj. For example, 12.34567
    ''' is shown as 12.346 if the limiter leaves it unchanged.
    ''' </summary>
    Private Sub act_txtIRZ_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtIRZ.Leave
        Dim value As Double

        If IsNumeric(act_txtIRZ.Text) Then
            value = CDbl(act_txtIRZ.Text)

            ' Limit value
            value = value_limiter(value, JR_min, JR_max)

            ' Convert in E03
            act_txtIRZ.Text = Format(value, "#0.000")
            ' Save value in BasAttGlobal
            JR(2) = value
        Else
            ' On bad input the last stored JR(2) is written back, so the box and the global agree
            ' again; focus returns so the user can retype.
            MsgBox("Please enter a number !")
            act_txtIRZ.Text = Format(JR(2), "#0.000")
            act_txtIRZ.Focus()
        End If
        ' Runs in both branches, so the display is refreshed even after a rejected entry.
        update_attitude_data()
        blnIsNewPrj = True
    End Sub

    ''' <summary>
    ''' Same pattern as IRZ, but with bounds om_min and om_max and target om(0); blnIsNewPrj is left
    ''' unchanged.
    ''' </summary>
    Private Sub act_txtWRX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtWRX.Leave
        Dim value As Double

        If IsNumeric(act_txtWRX.Text) Then
            value = CDbl(act_txtWRX.Text)

            ' Limit value
            value = value_limiter(value, om_min, om_max)

            ' Convert in E03
            act_txtWRX.Text = Format(value, "#0.000")
            ' Save value in BasAttGlobal
            om(0) = value
        Else
            MsgBox("Please enter a number !")
            act_txtWRX.Text = Format(om(0), "#0.000")
            act_txtWRX.Focus()
        End If
        update_attitude_data()

    End Sub

    ''' <summary>
    ''' Same as WRX, for om(1).
    ''' </summary>
    Private Sub act_txtWRY_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtWRY.Leave
        Dim value As Double

        If IsNumeric(act_txtWRY.Text) Then
            value = CDbl(act_txtWRY.Text)

            ' Limit value
            value = value_limiter(value, om_min, om_max)

            ' Convert in E03
            act_txtWRY.Text = Format(value, "#0.000")
            ' Save value in BasAttGlobal
            om(1) = value
        Else
            MsgBox("Please enter a number !")
            act_txtWRY.Text = Format(om(1), "#0.000")
            act_txtWRY.Focus()
        End If
        update_attitude_data()
    End Sub

    ''' <summary>
    ''' Same as WRX, for om(2).
    ''' </summary>
    Private Sub act_txtWRZ_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles act_txtWRZ.Leave
        Dim value As Double

        If IsNumeric(act_txtWRZ.Text) Then
            value = CDbl(act_txtWRZ.Text)

            ' Limit value
            value = value_limiter(value, om_min, om_max)

            ' Convert in E03
            act_txtWRZ.Text = Format(value, "#0.000")
            ' Save value in BasAttGlobal
            om(2) = value
        Else
            MsgBox("Please enter a number !")
            act_txtWRZ.Text = Format(om(2), "#0.000")
            act_txtWRZ.Focus()
        End If
        update_attitude_data()
    End Sub

    ' ------------------------------------
    '         Events management
    ' ------------------------------------

    Private Sub gest_cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gest_cmdAdd.Click
        ' This function adds an event at a given time
        ' to the list of events

        Dim index As Integer
        Dim NEvent As New CEvent

        ' execute add event only if simulation is not running
        If simloop = True Then
            MsgBox("You cannot add an event while the simulation is running")
            Exit Sub
        End If

        ' Rows and collection items match one to one, so counting rows enforces the 20-event cap
        ' on EventsList too.
        If gest_lstEvents.Items.Count = 20 Then
            MsgBox("You cannot create more than 20 events")
            Exit Sub
        End If

        ' Test if an other event doesn't exist at the same time.
        ' In that case, we define another time for the new event
        For index = 1 To EventsNumber
            ' Times are compared as exact Doubles. Because gest_txtTime_Leave reformats the box to
            ' a whole number, typing 30 when an event already exists at 30 stops the add.
            If CDbl(gest_txtTime.Text) = EventsList.Item(index).EventTime Then
                MsgBox("Two events cannot happen at the same time !" & vbNewLine & "Please select another time of occurrence.")
                Exit Sub
            End If
        Next

        ' Generete the event data
        With NEvent
            ' The name is built from the stored time, so a time of 45 gives Event_45s; names are
            ' therefore unique whenever times are.
            .EventTime = gest_txtTime.Text
            .EventDescription = gest_txtDescription.Text
            .EventName = "Event_" + CStr(.EventTime) + "s"

            ' Copy the current JR, om, jet and dipsat_active into the event
            For index = 0 To 2
                ' The event records the global actuator values as they are at the moment of the
                ' click, not the values of any event that may be selected.
                .EventJR(index) = JR(index)
                .Eventom(index) = om(index)
                .Eventjet(index) = jet(index)
            Next
            .Eventdipsat_active.X = dipsat_active.X
            .Eventdipsat_active.Y = dipsat_active.Y
            .Eventdipsat_active.Z = dipsat_active.Z
        End With


        ' An empty list needs no search; the row and the item are appended together.
        If EventsNumber = 0 Then
            gest_lstEvents.Items.Add(NEvent.EventName)
            EventsList.Add(NEvent)
        Else
            index = 1
            ' Walks forward while the new event is bigger than item index. For example, with two
            ' items where isBiggerThan is true only against the first, index stops at 2: the name
            ' goes to row 1 and the item goes before item 2.
            Do While index <= EventsNumber AndAlso NEvent.isBiggerThan(EventsList.Item(index))
                index = index + 1
            Loop

            gest_lstEvents.Items.Insert(index - 1, NEvent.EventName)
            ' Collection.Add with Before needs an existing position, so when the scan ran past the
            ' end the event is appended instead.
            If index > EventsList.Count Then
                EventsList.Add(NEvent)
            Else
                EventsList.Add(NEvent, Before:=index)
            End If
        End If

        ' EventsNumber is recomputed from the collection rather than incremented, so it cannot
        ' drift from the real count.
        EventsNumber = CShort(EventsList.Count)
        ' Selects the last row, which is the new event only if it sorted last. Changing the
        ' selection raises SelectedIndexChanged, which loads that row's event into the globals.
        gest_lstEvents.SelectedIndex = gest_lstEvents.Items.Count - 1
    End Sub

    ''' <summary>
    ''' Removes the selected event from both the list box and the collection, then selects a
    ''' neighbouring row.
    ''' </summary>
    Private Sub gest_cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gest_cmdRemove.Click
        ' This function removes an event in the list of events

        Dim index As Short

        If simloop = True Then
            MsgBox("You cannot remove an event while the simulation is running")
            Exit Sub
        End If

        If Not (gest_lstEvents.SelectedIndex = -1) Then
            index = CShort(gest_lstEvents.SelectedIndex)
            ' The 0-based list row becomes a 1-based collection position, hence index + 1.
            EventsList.Remove(index + 1)
            gest_lstEvents.Items.RemoveAt(index)
            EventsNumber = CShort(EventsList.Count)
        End If

        ' Keeps a selection while events remain. For example, removing row 2 of 3 leaves 2 rows,
        ' so index is clamped to 1. With no prior selection, index stays 0 and row 0 is selected.
        If EventsNumber > 0 Then
            If index >= gest_lstEvents.Items.Count Then index = CShort(gest_lstEvents.Items.Count - 1)
            gest_lstEvents.SelectedIndex = index
        End If

    End Sub

    ''' <summary>
    ''' True, after the message that Add shows, when an event other than list row editedRow already
    ''' has the time in gest_txtTime.
    ''' </summary>
    Private Function TimeOfAnotherEvent(ByVal editedRow As Integer) As Boolean
        Dim i As Integer
        For i = 1 To EventsList.Count
            ' editedRow + 1 is the collection position of the event being edited, so that event
            ' may keep its own time without a clash.
            If i <> editedRow + 1 AndAlso CDbl(gest_txtTime.Text) = EventsList.Item(i).EventTime Then
                MsgBox("Two events cannot happen at the same time !" & vbNewLine & "Please select another time of occurrence.")
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Overwrites the selected event with the form's time, description and current globals. It then
    ''' takes the event out and reinserts it in sorted order, because its time may have changed.
    ''' </summary>
    Private Sub gest_cmdModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gest_cmdModify.Click
        ' This function modifies the currently selected event

        Dim i As Integer
        Dim index As Integer
        Dim oEvent As New CEvent


        If simloop = True Then
            MsgBox("You cannot modify an event while the simulation is running")
            Exit Sub
        End If

        ' Nothing to edit when the list is empty or no row is chosen.
        If EventsList.Count = 0 OrElse gest_lstEvents.SelectedIndex = -1 Then Exit Sub

        ' Save data displayed in the selected event
        index = gest_lstEvents.SelectedIndex
        ' The duplicate-time check runs before any field is overwritten, so a refused edit leaves
        ' the event untouched.
        If TimeOfAnotherEvent(index) Then Exit Sub
        ' Reads the selected event from the collection; its fields are then overwritten with the
        ' form values.
        oEvent = EventsList.Item(index + 1)
        With oEvent
            .EventTime = gest_txtTime.Text
            .EventDescription = gest_txtDescription.Text
            .EventName = "Event_" + CStr(.EventTime) + "s"

            ' Copy the current JR, om, jet and dipsat_active into the event
            For i = 0 To 2
                .EventJR(i) = JR(i)
                .Eventom(i) = om(i)
                .Eventjet(i) = jet(i)
            Next
            .Eventdipsat_active.X = dipsat_active.X
            .Eventdipsat_active.Y = dipsat_active.Y
            .Eventdipsat_active.Z = dipsat_active.Z
        End With


        ' Delete the old event
        EventsList.Remove(index + 1)

        ' Delete the name in the drop list
        gest_lstEvents.Items.RemoveAt(index)

        ' Add the new event to the list
        EventsNumber = CShort(EventsList.Count)
        ' The edited event has already been removed, so this scan, like the one in Add, searches
        ' only the remaining events.
        index = 1
        Do While index <= EventsNumber AndAlso oEvent.isBiggerThan(EventsList.Item(index))
            index = index + 1
        Loop

        ' Show the name in the drop list
        gest_lstEvents.Items.Insert(index - 1, oEvent.EventName)

        ' Appends when the scan passed the end, because Before must name an existing position.
        If index > EventsList.Count Then
            EventsList.Add(oEvent)
        Else
            EventsList.Add(oEvent, Before:=index)
        End If

        ' Unlike Add, the selection follows the edited event to its new row, and the change
        ' re-triggers loading.
        gest_lstEvents.SelectedIndex = index - 1

        EventsNumber = CShort(EventsList.Count)

    End Sub

    ''' <summary>
    ''' Shows the chosen event's name, time and description, copies its values into the globals, and
    ''' then rebuilds the form from those globals.
    ''' </summary>
    Private Sub gest_lstEvents_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gest_lstEvents.SelectedIndexChanged
        ' This function loads the data of the selected event

        ' Local variables
        Dim NEvent As New CEvent

        If simloop = True Then
            MsgBox("You cannot load data of an event while the simulation is running")
            Exit Sub
        End If

        If gest_lstEvents.SelectedIndex >= 0 Then
            ' Converts the 0-based row to the 1-based collection position.
            NEvent = EventsList.Item(gest_lstEvents.SelectedIndex + 1)
        Else
            Exit Sub
        End If

        act_txtName.Text = NEvent.EventName
        gest_txtTime.Text = NEvent.EventTime
        gest_txtDescription.Text = NEvent.EventDescription

        ' Copy the event's values into the global JR, om, jet and dipsat_active
        NEvent.loadEvent()

        ' Refresh the form's fields from the globals
        update_attitude_conf()

        ' Truncate and display values
        Call update_attitude_data()

    End Sub


    ''' <summary>
    ''' Writes a text scenario: a five-line header, the event count and a "!" line, then an 18-line
    ''' block per event. gest_cmdOpen reads these back line for line in the same order.
    ''' </summary>
    Private Sub gest_cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gest_cmdSave.Click
        Dim filename As String
        Dim index As Integer

        Dim NEvent As New CEvent

        ' This handler covers the dialog and the deletion of an existing file.
        On Error GoTo filesave_Error
        ' gest_txtName holds the last opened or saved path, so the dialog starts from it.
        dlgScenarioSave.FileName = gest_txtName.Text
        If (dlgScenarioSave.ShowDialog() = Windows.Forms.DialogResult.Cancel) Then
            Exit Sub
        Else
            filename = dlgScenarioSave.FileName
            'Structure fileystem pour deleter le fichier si nom existant
            If My.Computer.FileSystem.FileExists(filename) = True Then
                Kill(filename)
            End If

            ' From here on, errors are no longer routed to filesave_Error.
            On Error GoTo 0
            gest_txtName.Text = filename

            ' Open the file
            FileOpen(1, filename, OpenMode.Output)

            ' Begin writing ...

            PrintLine(1, "!")
            PrintLine(1, "! --------------")
            PrintLine(1, "! List of events")
            PrintLine(1, "! --------------")
            PrintLine(1, "!")

            ' Write the max number of events in the list
            PrintLine(1, EventsNumber, TAB(24), "Events number")
            PrintLine(1, "!")

            ' Write events properties
            For index = 1 To EventsNumber
                NEvent = EventsList.Item(index)
                With NEvent

                    PrintLine(1, .EventName, TAB(24), "Event name")
                    PrintLine(1, "--------------")
                    PrintLine(1, .EventTime, TAB(24), "Time of occurrence")
                    ' The description has its label on one line and its text alone on the next;
                    ' Open reads the text with read_whole_line rather than read_line.
                    PrintLine(1, TAB(24), "Description")
                    PrintLine(1, .EventDescription)
                    ' The value order is JR, om, dipsat_active, then jet, and Open relies on this
                    ' same order.
                    PrintLine(1, .EventJR(0), TAB(24), "Flywheel")
                    PrintLine(1, .EventJR(1), TAB(24), "|")
                    PrintLine(1, .EventJR(2), TAB(24), "|")
                    PrintLine(1, .Eventom(0), TAB(24), "|")
                    PrintLine(1, .Eventom(1), TAB(24), "|")
                    PrintLine(1, .Eventom(2), TAB(24), "|")
                    PrintLine(1, .Eventdipsat_active.X, TAB(24), "Magnetic control system moment")
                    PrintLine(1, .Eventdipsat_active.Y, TAB(24), "|")
                    PrintLine(1, .Eventdipsat_active.Z, TAB(24), "|")
                    PrintLine(1, .Eventjet(0), TAB(24), "Nozzle moment")
                    PrintLine(1, .Eventjet(1), TAB(24), "|")
                    PrintLine(1, .Eventjet(2), TAB(24), "|")
                    PrintLine(1, "!")

                End With
            Next

            FileClose(1)
        End If
        Exit Sub
' Reached only from errors raised before On Error GoTo 0.
filesave_Error:
        MsgBox("Writing error" + Chr(13) + " Saving data is not possible !!", MsgBoxStyle.Critical)

    End Sub

    Private Sub gest_cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gest_cmdOpen.Click

        Dim filename As String
        Dim index As Integer
        Dim str As String = ""
        Dim NEvent As New CEvent

        ' Only the dialog runs under Resume Next. An error opening or reading the file goes to
        ' fileopen_Error, which closes it.
        On Error Resume Next

        ' Cancelling leaves the current list as it is.
        If (dlgScenarioOpen.ShowDialog() = Windows.Forms.DialogResult.Cancel) Then
            Exit Sub
        Else
            filename = dlgScenarioOpen.FileName

            On Error GoTo fileopen_Error
            FileOpen(1, filename, OpenMode.Input)
            gest_txtName.Text = filename

            ' Skips the five header lines written by Save.
            str = read_line()
            str = read_line()
            str = read_line()
            str = read_line()
            str = read_line()

            ' Read the number of events
            EventsNumber = read_line()
            ' Skips the "!" line that follows the count.
            str = read_line()

            ' Clear the events list
            EventsList.Clear()
            ' Both lists are cleared only after the count is read, and they are cleared together
            ' so rows and items stay paired.
            gest_lstEvents.Items.Clear()

            ' Reads EventsNumber blocks of 18 lines, matching the layout that Save writes.
            For index = 1 To EventsNumber

                ' Define a new event
                NEvent = New CEvent

                With NEvent

                    ' Read the name and time
                    .EventName = read_line()
                    ' Skips the dashed line under the name.
                    str = read_line()
                    .EventTime = read_line()
                    ' Skips the Description label line, so the next read returns the description
                    ' text itself.
                    str = read_line()
                    .EventDescription = read_whole_line()
                    .EventJR(0) = read_line()
                    .EventJR(1) = read_line()
                    .EventJR(2) = read_line()
                    .Eventom(0) = read_line()
                    .Eventom(1) = read_line()
                    .Eventom(2) = read_line()
                    .Eventdipsat_active.X = read_line()
                    .Eventdipsat_active.Y = read_line()
                    .Eventdipsat_active.Z = read_line()
                    .Eventjet(0) = read_line()
                    .Eventjet(1) = read_line()
                    .Eventjet(2) = read_line()
                    ' Consumes the closing "!" so the next block starts at its name.
                    str = read_line()

                End With

                ' Write the event in the list
                EventsList.Add(NEvent)

                ' Events are appended in file order without re-sorting; a file written by Save is
                ' already in list order.
                gest_lstEvents.Items.Add(NEvent.EventName)

            Next

            ' Close File
            FileClose(1)

        End If
        Exit Sub
fileopen_Error:
        ' Releases file number 1 so that later saves and opens can use it again.
        FileClose(1)
        MsgBox("Reading error" + Chr(13) + " Loading data is not possible !!", MsgBoxStyle.Critical)

    End Sub

    ''' <summary>
    ''' Accepts only non-negative whole numbers. For example, 12 passes; -3 fails because Int gives
    ''' -3 against 3; 2.7 fails because Int gives 2 against CLng's rounded 3.
    ''' </summary>
    Private Sub gest_txtTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles gest_txtTime.Leave
        Dim value As Long

        If IsNumeric(gest_txtTime.Text) Then
            If Int(gest_txtTime.Text) = Math.Abs(CLng(gest_txtTime.Text)) Then
                value = CLng(gest_txtTime.Text)
                gest_txtTime.Text = Format(value, "#0")
                Exit Sub
            End If
        End If

        ' Any rejected input resets the box to 0 and keeps focus there.
        MsgBox("Please enter a positive integer !")
        gest_txtTime.Text = CStr(0)
        gest_txtTime.Focus()

    End Sub

    Private Sub cmd_quit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_quit.Click
        ' Hides instead of closing, so the form and its fields keep their state for the next time
        ' it is shown.
        Me.Hide()
    End Sub

    Private Sub frmAttConf_closed_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling FormClosing turns the window's close button into a hide as well, so the form
        ' instance is never disposed this way.
        e.Cancel = True
        Me.Hide()

    End Sub
    ' for test purposes

    Public Sub update_attitude_data_fortest()
        ' Gives outside callers access to the private update_attitude_data.
        update_attitude_data()
    End Sub

    ''' <summary>
    ''' Runs each Leave handler in turn, so every field is re-read, validated and stored again as if
    ''' the user had tabbed through it. The act_ handlers shown here ignore the sender argument. Any
    ''' box with non-numeric text shows its message and restores its stored value.
    ''' </summary>
    Public Sub update_window_data_fortest()

        mass_txtBodyHeigth_Leave(mass_txtBodyHeigth, New System.EventArgs)
        mass_txtBodyWidth_Leave(mass_txtBodyHeigth, New System.EventArgs)
        mass_txtPanelLength_Leave(mass_txtBodyHeigth, New System.EventArgs)
        mass_txtPanelWidth_Leave(mass_txtBodyHeigth, New System.EventArgs)

        mass_txtGx_Leave(mass_txtBodyHeigth, New System.EventArgs)
        mass_txtGy_Leave(mass_txtBodyHeigth, New System.EventArgs)
        mass_txtGz_Leave(mass_txtBodyHeigth, New System.EventArgs)

        mass_txtIxx_Leave(mass_txtBodyHeigth, New System.EventArgs)
        mass_txtIxy_Leave(mass_txtBodyHeigth, New System.EventArgs)
        mass_txtIxz_Leave(mass_txtBodyHeigth, New System.EventArgs)
        mass_txtIyy_Leave(mass_txtBodyHeigth, New System.EventArgs)
        mass_txtIyz_Leave(mass_txtBodyHeigth, New System.EventArgs)
        mass_txtIzz_Leave(mass_txtBodyHeigth, New System.EventArgs)

        mass_txtBodyMass_Leave(mass_txtBodyHeigth, New System.EventArgs)
        mass_txtPanelMass_Leave(mass_txtBodyHeigth, New System.EventArgs)
        mass_txtBoomDist_Leave(mass_txtBodyHeigth, New System.EventArgs)
        mass_txtBoomMass_Leave(mass_txtBodyHeigth, New System.EventArgs)

        prop_txtCN_0_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCN_1_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCN_2_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCN_3_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCN_4_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCN_5_Leave(mass_txtBodyHeigth, New System.EventArgs)

        prop_txtCT_0_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCT_1_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCT_2_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCT_3_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCT_4_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCT_5_Leave(mass_txtBodyHeigth, New System.EventArgs)

        prop_txtCR_0_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCR_1_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCR_2_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCR_3_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCR_4_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCR_5_Leave(mass_txtBodyHeigth, New System.EventArgs)

        prop_txtCD_0_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCD_1_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCD_2_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCD_3_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCD_4_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtCD_5_Leave(mass_txtBodyHeigth, New System.EventArgs)

        prop_txtMG_X_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtMG_Y_Leave(mass_txtBodyHeigth, New System.EventArgs)
        prop_txtMG_Z_Leave(mass_txtBodyHeigth, New System.EventArgs)

        act_txtMX_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtMY_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtMZ_Leave(mass_txtBodyHeigth, New System.EventArgs)

        act_txtDX_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtDY_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtDZ_Leave(mass_txtBodyHeigth, New System.EventArgs)

        act_txtCX_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtCY_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtCZ_Leave(mass_txtBodyHeigth, New System.EventArgs)

        act_txtKX_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtKY_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtKZ_Leave(mass_txtBodyHeigth, New System.EventArgs)

        act_txtMG_X_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtMG_Y_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtMG_Z_Leave(mass_txtBodyHeigth, New System.EventArgs)

        act_txtMN_X_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtMN_Y_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtMN_Z_Leave(mass_txtBodyHeigth, New System.EventArgs)

        act_txtIRX_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtIRY_Leave(mass_txtBodyHeigth, New System.EventArgs)
        ' This call also sets blnIsNewPrj to True.
        act_txtIRZ_Leave(mass_txtBodyHeigth, New System.EventArgs)

        act_txtWRX_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtWRY_Leave(mass_txtBodyHeigth, New System.EventArgs)
        act_txtWRZ_Leave(mass_txtBodyHeigth, New System.EventArgs)


    End Sub

    Public Sub update_attitude_data_for_frmMain()
        ' Gives the main window access to the private update_attitude_data.
        update_attitude_data()
    End Sub


End Class
