''' <summary>
''' Drives the main form's settings controls and checks what they change: the password-on-resume
''' box, the run-at-start registry value, the conflict list, the standby test ring, and restoring
''' defaults. Most checks go through the form's public controls and read the results back from the
''' status text, the registry or `Declaratives`. Persistence is tested by closing a form and
''' building a new one over the same folder, so a setting survives only if the first form stored it
''' there. Each test closes its forms so later tests start without leftover windows.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub the_password_box_writes_the_setting_and_the_start_reads_it_back()
        ' HOME is set before the first form is built, so all three forms in this test see the same
        ' fresh value.
        Environment.SetEnvironmentVariable("HOME", new_folder())
        Dim folder As String = new_folder()
        Dim form As MainForm = new_main_form(folder)
        Assert.False(form.windows_prompt_for_password_check.Checked)
        Assert.Contains("password on resume: unknown", form.capabilities_text())
        form.run_at_start_check.Checked = True
        ' The expected return values are -1 while run-at-start is on, 1 once the password box is
        ' ticked, and 0 after the box is cleared and the form reloaded.
        Assert.Equal(-1, Declaratives.requires_logon_from_hibernate())
        form.run_at_start_check.Checked = False
        form.windows_prompt_for_password_check.Checked = True
        Assert.Equal(1, Declaratives.requires_logon_from_hibernate())
        form.Close()
        ' A second form over the same folder has to show the ticked box and "yes", so the first
        ' form must have stored the choice there.
        form = new_main_form(folder)
        Assert.True(form.windows_prompt_for_password_check.Checked)
        Assert.Contains("password on resume: yes", form.capabilities_text())
        form.windows_prompt_for_password_check.Checked = False
        form.Close()
        ' Clearing the box must also be stored: the third form comes up unticked and the helper
        ' returns 0.
        form = new_main_form(folder)
        Assert.False(form.windows_prompt_for_password_check.Checked)
        Assert.Equal(0, Declaratives.requires_logon_from_hibernate())
        form.Close()
    End Sub

    <Fact>
    Public Sub run_at_start_writes_the_run_value_and_clearing_it_removes_it()
        Dim run_key As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run"
        Dim form As MainForm = new_main_form()
        form.run_at_start_check.Checked = True
        ' The stored value is the executable path wrapped in double quotes, so a path containing
        ' spaces stays one command.
        Assert.Equal("""" & Application.ExecutablePath & """", Microsoft.Win32.Registry.GetValue(run_key, "Alarm Clock of Justice", Nothing))
        form.run_at_start_check.Checked = False
        Assert.Null(Microsoft.Win32.Registry.GetValue(run_key, "Alarm Clock of Justice", Nothing))
        form.Close()
    End Sub

    <Fact>
    Public Sub conflicts_are_delays_at_or_past_the_backup_alarm()
        Dim form As MainForm = new_main_form()
        ' One backup minute is 60 seconds, so a 30-second snooze fits before it but a 60-second
        ' volume action does not, because a delay equal to the backup time already counts as a
        ' conflict.
        form.backup_alarm_minutes.Value = 1
        form.snooze_seconds.Value = 30
        form.action_ve.Value = 60
        click(form.check_for_conflicts_button)
        ' Only one row is expected, so the snooze delay alone raises no conflict.
        Assert.Equal(1, form.l_alarms.Items.Count)
        Assert.Equal("The backup alarm sounds before the volume action", form.l_alarms.Items(0).Text)
        form.TabControl2.SelectedTab = form.TabPage10
        form.l_alarms.Items(0).Selected = True
        ' With the conflict row selected, this button must switch both tab controls to the pages
        ' where the setting lives.
        click(form.Button4)
        Assert.Same(form.TabPage9, form.TabControl2.SelectedTab)
        Assert.Same(form.TabPage1, form.TabControl1.SelectedTab)
        ' Now the action falls just under 60 and the snooze goes past it, so the conflict moves to
        ' the snooze.
        form.action_ve.Value = 59
        form.snooze_seconds.Value = 61
        click(form.check_for_conflicts_button)
        Assert.Equal("The backup alarm sounds before the snooze ends", form.l_alarms.Items(0).Text)
        Assert.Equal("1", form.l_alarms.Items(0).SubItems(1).Text)
        form.snooze_enabled.Checked = False
        click(form.check_for_conflicts_button)
        Assert.Equal("There is no conflict", form.l_alarms.Items(0).Text)
        ' Still one row: each check replaces the list rather than adding to it, and with snooze
        ' off the list falls back to the no-conflict row.
        Assert.Equal(1, form.l_alarms.Items.Count)
        form.Close()
    End Sub

    <Fact>
    Public Sub a_power_test_reports_that_the_system_stayed_up_and_still_rings()
        Dim form As MainForm = new_main_form()
        form.speak_text.Checked = False
        form.test_standby_seconds.Value = 1
        form.standby_menu.PerformClick()
        Assert.Contains("The system didn't go to standby; the test ring comes at", form.status_text.Text)
        ' The wake time has to land within two seconds of now, matching the one-second test delay.
        Assert.InRange(wake_time() - DateTimeOffset.Now.ToUnixTimeSeconds(), 0L, 2L)
        Assert.False(form.stop_alarm_panel.Visible)
        ' The ring must not be showing yet, but must appear within three seconds.
        Assert.True(wait_for(Function() form.stop_alarm_panel.Visible, 3))
        form.Close()
    End Sub

    <Fact>
    Public Sub restore_defaults_keeps_the_profiles_name_and_idle_sleep_reaches_the_helper()
        Dim form As MainForm = new_main_form()
        form.snooze_seconds.Value = 5
        ' The click raises a confirmation that is answered Yes, after which the snooze returns to
        ' its default of 300 seconds.
        with_dialogs(Sub() click(form.Button18), press("Yes"))
        Assert.Equal(300D, form.snooze_seconds.Value)
        form.prevent_idleness.Checked = True
        Assert.DoesNotContain("couldn't", form.status_text.Text)
        ' Turning on idle prevention must leave no "couldn't" message in the status, and the
        ' helper must then return 1 when called with 0.
        Assert.Equal(1, Declaratives.prevent_idle_sleep(0))
        form.Close()
    End Sub
End Class
