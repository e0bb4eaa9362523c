''' <summary>
''' The Tests and Settings tabs: volume and power tests, capabilities, idle sleep, defaults and the
''' timing conflicts.
''' </summary>
Partial Public Class MainForm

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Button15 below makes the same call with 0 to unmute, so 1 is the mute value that
        ' setMuteAuto takes here.
        VolumeEffects.setMuteAuto(1)
        set_status_slot("I muted the volume", status_slots.tests)
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        VolumeEffects.setMuteAuto(0)
        set_status_slot("I unmuted the volume", status_slots.tests)
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        volume_action()
        set_status_slot("I'm running the volume effects", status_slots.tests)
    End Sub

    ''' <summary>
    ''' A one-time test ring after seconds, then the system is asked to go to state; the computer
    ''' wakes for the test ring.
    ''' </summary>
    Friend Sub test_power(ByVal state As PowerState, ByVal state_name As String, ByVal seconds As Decimal)
        ' The ring time is computed once, so the scheduled ring, the wake request and the status
        ' text all use the same moment.
        Dim ring_at As DateTime = Now.AddSeconds(seconds)
        ' The ring is scheduled and the wake time is handed over before SetSuspendState, so both
        ' are already pending when the system suspends.
        run_after(seconds, Sub() ring_alarm())
        Dim wake_note As String = wake_computer_at(ring_at)
        ' With force False, other programs can refuse the suspend. With disableWakeEvent False,
        ' wake events stay enabled, so the wake request from wake_computer_at can resume the
        ' machine.
        Dim went As Boolean = Application.SetSuspendState(state, False, False)
        set_status_slot(If(went, "The system went to ", "The system didn't go to ") & state_name & "; the test ring comes at " & ring_at.ToString(atime.CustomFormat) & wake_note, status_slots.tests)
    End Sub

    ''' <summary>
    ''' This handler serves both the menu item and the button.
    ''' </summary>
    Private Sub test_standby_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles standby_menu.Click, Button9.Click
        test_power(PowerState.Suspend, "standby", test_standby_seconds.Value)
    End Sub

    Private Sub test_hibernate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hibernate_menu.Click, Button7.Click
        test_power(PowerState.Hibernate, "hibernate", test_hibernate_seconds.Value)
    End Sub

    Friend Function capabilities_text() As String
        ' A negative result from requires_logon_from_hibernate gives "unknown". Otherwise the
        ' answer comes from does_windows_lock_screen.
        Dim password As String = If(Declaratives.requires_logon_from_hibernate() < 0, "unknown", If(does_windows_lock_screen(), "yes", "no"))
        ' The voice count is read from voice_list, so it shows what fill_voice_list put there. A
        ' Windows version with major number 6, such as 6.1, gives "yes"; 5.1 gives "no".
        Return "Asks for a password on resume: " & password & vbNewLine & _
            "Voices for speech: " & voice_list.Items.Count & vbNewLine & _
            "Uses the Vista volume calls: " & If(Environment.OSVersion.Version.Major >= 6, "yes", "no")
    End Function

    Private Sub show_capabilities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles show_capabilities_btn.Click, Button6.Click
        MessageBox.Show(capabilities_text(), "Capabilities", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub prevent_idleness_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prevent_idleness.CheckedChanged
        ' The helper gets 1 to block idle sleep and 0 to allow it. A return of 0 is reported as a
        ' failure, and a success shows no message.
        If Declaratives.prevent_idle_sleep(If(prevent_idleness.Checked, 1, 0)) = 0 Then
            set_status_slot("I couldn't change whether the computer may sleep while idle", status_slots.tests)
        End If
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        If MessageBox.Show("Put every setting of this profile back to its default?", "Restore defaults", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ' The name is read before load_defaults and written back after it, so restoring defaults
        ' keeps the profile's name.
        Dim name As String = current_profile.get_value("Name")
        current_profile.load_defaults()
        current_profile.set_value("Name", name)
        ' The controls are refreshed from the reset profile.
        profile_to_form(current_profile)
    End Sub

    ''' <summary>
    ''' With the backup alarm on, each action delay at or past its start is a conflict, and so is a
    ''' snooze that lasts until it.
    ''' </summary>
    Friend Function find_conflicts() As List(Of timing_conflict)
        Dim conflicts As New List(Of timing_conflict)
        ' With the backup alarm off, the result is an empty list, which the check button shows as
        ' "There is no conflict".
        If Not use_backup_alarm.Checked Then Return conflicts
        ' The minutes become seconds for comparison with the delays, e.g. 2.5 minutes gives 150.
        Dim backup_start As Integer = CInt(backup_alarm_minutes.Value * 60)
        ' This array and names run in parallel, so index i pairs a control with its label.
        Dim delays() As NumericUpDown = {action_dr, action_ve, action_of, action_mf}
        Dim names() As String = {"reminder", "volume", "program", "media file"}
        For i As Integer = 0 To delays.Length - 1
            ' With a backup start of 150, action_ve at 200 gives a conflict with a difference of
            ' 50. An equal value also counts, with a difference of 0.
            If delays(i).Value >= backup_start Then conflicts.Add(new_conflict("The backup alarm sounds before the " & names(i) & " action", delays(i).Value - backup_start, delays(i)))
        Next
        ' The snooze counts only when it is enabled.
        If snooze_enabled.Checked AndAlso snooze_seconds.Value >= backup_start Then
            conflicts.Add(new_conflict("The backup alarm sounds before the snooze ends", snooze_seconds.Value - backup_start, snooze_seconds))
        End If
        Return conflicts
    End Function

    Private Function new_conflict(ByVal message As String, ByVal seconds As Decimal, ByVal form_control As Control) As timing_conflict
        Dim conflict As New timing_conflict()
        conflict.message = message
        ' CInt rounds the decimal difference to whole seconds.
        conflict.time_difference = CInt(seconds)
        conflict.form_control = form_control
        Return conflict
    End Function

    Private Sub check_for_conflicts_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_for_conflicts_button.Click
        l_alarms.Items.Clear()
        For Each conflict As timing_conflict In find_conflicts()
            Dim row As New ListViewItem(New String() {conflict.message, conflict.time_difference.ToString()})
            ' The Tag carries the conflict to Button4_Click. The "There is no conflict" row has no
            ' Tag, and Button4_Click skips it.
            row.Tag = conflict
            l_alarms.Items.Add(row)
        Next
        If l_alarms.Items.Count = 0 Then l_alarms.Items.Add("There is no conflict")
    End Sub

    ''' <summary>
    ''' Selects every tab that holds the conflict's control, then focuses it.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The handler does nothing when no row is selected or when the selected row is the
        ' placeholder.
        If l_alarms.SelectedItems.Count = 0 OrElse l_alarms.SelectedItems(0).Tag Is Nothing Then Exit Sub
        Dim target As Control = CType(l_alarms.SelectedItems(0).Tag, timing_conflict).form_control
        Dim parent As Control = target.Parent
        ' The walk climbs through every ancestor, so each nested tab control switches to the page
        ' that holds the target.
        While parent IsNot Nothing
            If TypeOf parent Is TabPage Then CType(parent.Parent, TabControl).SelectedTab = CType(parent, TabPage)
            parent = parent.Parent
        End While
        ' Focus comes last, after the tabs that hide the target have been selected.
        target.Focus()
    End Sub
End Class
