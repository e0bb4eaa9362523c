''' <summary>
''' Exercises what happens once the alarm rings: snoozing and its limit, the backup alarm on its
''' timer, the failsafe that plays when the media file is missing, and insomniac mode ringing once
''' more. `ringing_form` starts a test ring with speech and the backup alarm turned off.
''' `reminder_of` reads the form's private field named reminder, so the tests can see the reminder
''' window. Timed steps are checked with `wait_for`, and the numeric boxes are set to 0 or 1 second
''' so the tests don't wait long.
''' </summary>
Public Class SnoozeTests

    ''' <summary>
    ''' A form whose test ring shows the reminder at once, without speech or a backup alarm.
    ''' </summary>
    Private Function ringing_form() As MainForm
        Dim form As MainForm = new_main_form()
        form.speak_text.Checked = False
        form.use_backup_alarm.Checked = False
        ' Clicking this button starts the test ring.
        click(form.Button12)
        Return form
    End Function

    Private Function reminder_of(ByVal form As MainForm) As reminder_form
        ' The reminder window is held in a private field, so it is read by name instead of through
        ' a public member.
        Return CType(field(form, "reminder"), reminder_form)
    End Function

    <Fact>
    Public Sub snooze_pauses_the_ring_and_rings_again_after_its_seconds()
        Dim form As MainForm = ringing_form()
        Assert.True(reminder_of(form).snoozen_button.Visible)
        ' A one-second snooze hides the reminder and shows the snooze panels until the ring comes
        ' back.
        form.snooze(1)
        Assert.False(reminder_of(form).Visible)
        Assert.True(form.Panel2.Visible)
        Assert.True(form.stop_mute_panel.Visible)
        Assert.Contains("1 snoozes used", form.status_text.Text)
        Assert.True(wait_for(Function() reminder_of(form).Visible, 3))
        Assert.False(form.Panel2.Visible)
        Assert.False(form.stop_mute_panel.Visible)
        Assert.True(form.stop_alarm_panel.Visible)
        ' Aborting a 60-second snooze has to clear the snooze panel and the stop panel at once,
        ' without waiting for the delay to run out.
        form.snooze(60)
        click(form.abort_snooze_btn)
        Assert.False(form.Panel2.Visible)
        Assert.False(form.stop_alarm_panel.Visible)
        form.Close()
    End Sub

    <Fact>
    Public Sub the_snooze_limit_refuses_the_next_snooze_and_disabled_snooze_does_nothing()
        Dim form As MainForm = ringing_form()
        form.enforce_snooze_limit.Checked = True
        form.snooze_limits.Value = 1
        form.snooze_replay_alarm.Checked = False
        ' With a limit of 1, this first snooze is still allowed and rings again after one second.
        form.snooze(1)
        Assert.True(wait_for(Function() reminder_of(form).Visible, 3))
        ' The second snooze goes past the limit, so it is refused: the status names the limit and
        ' the reminder stays on screen.
        form.snooze(1)
        Assert.Contains("The snooze limit (1) is reached", form.status_text.Text)
        Assert.True(reminder_of(form).Visible)
        form.snooze_enabled.Checked = False
        ' Ringing again after snooze is turned off must come up without a snooze button, and
        ' calling snooze must not show the snooze panel.
        click(form.Button12)
        Assert.False(reminder_of(form).snoozen_button.Visible)
        form.snooze(1)
        Assert.False(form.Panel2.Visible)
        form.Close()
    End Sub

    <Fact>
    Public Sub the_backup_alarm_plays_on_its_tick_and_the_reminders_button_stops_it()
        Dim form As MainForm = new_main_form()
        form.speak_text.Checked = False
        click(form.Button12)
        Assert.Equal(MainForm.backup_alarm_states.set_to_play, form.backup_alarm_state)
        Assert.True(reminder_of(form).stop_backup_alarm.Visible)
        ' The backup timer starts at 600000 ms, which is ten minutes, so the test cuts it to 1 ms
        ' to make the tick fire at once.
        Assert.Equal(600000, form.backup_timer_alerter.Interval)
        form.backup_timer_alerter.Interval = 1
        Assert.True(wait_for(Function() form.backup_alarm_state = MainForm.backup_alarm_states.playing))
        Assert.Contains("The backup alarm is playing", form.status_text.Text)
        ' The stop button in the reminder window must end the backup alarm and hide both of its
        ' stop controls.
        click(reminder_of(form).stop_backup_alarm)
        Assert.Equal(MainForm.backup_alarm_states.stopped, form.backup_alarm_state)
        Assert.False(reminder_of(form).stop_backup_alarm.Visible)
        Assert.False(form.stop_backup_alarm_panel.Visible)
        form.Close()
    End Sub

    <Fact>
    Public Sub failsafe_plays_the_song_when_the_media_file_is_missing()
        Dim form As MainForm = new_main_form()
        form.speak_text.Checked = False
        form.use_backup_alarm.Checked = False
        form.failsafe_alarm.Checked = True
        ' With the failsafe delay at 0 and a media path that doesn't exist, the backup alarm has
        ' to start playing even though use_backup_alarm is off.
        form.failsafe_seconds.Value = 0
        form.o_wmp.Checked = True
        form.file_text_box.Text = "/no/such/song.mp3"
        click(form.Button12)
        Assert.True(wait_for(Function() form.backup_alarm_state = MainForm.backup_alarm_states.playing))
        click(form.stop_alarm_btn)
        Assert.Equal(MainForm.backup_alarm_states.stopped, form.backup_alarm_state)
        form.Close()
    End Sub

    <Fact>
    Public Sub insomniac_mode_rings_once_more_and_not_a_third_time()
        Dim form As MainForm = ringing_form()
        form.insomniac_checkbox.Checked = True
        ' A zero-second insomniac delay makes the extra ring come back right after the first stop.
        form.insomniac_seconds.Value = 0
        click(form.stop_alarm_btn)
        Assert.True(form.insomniac_panel.Visible)
        Assert.True(wait_for(Function() form.stop_alarm_panel.Visible))
        Assert.False(form.insomniac_panel.Visible)
        click(form.stop_alarm_btn)
        Assert.False(form.insomniac_panel.Visible)
        ' After the second stop no ring may appear within half a second, so insomniac mode rings
        ' only once more.
        Assert.False(wait_for(Function() form.stop_alarm_panel.Visible, 0.5))
        form.Close()
    End Sub
End Class
