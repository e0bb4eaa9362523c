''' <summary>
''' Snooze, the backup alarm, failsafe and insomniac mode.
''' </summary>
Partial Public Class MainForm

    ''' <summary>
    ''' The state moves to set_to_play in start_backup_timer, to playing in play_song and to stopped
    ''' in stop_backup_alarm.
    ''' </summary>
    Public backup_alarm_state As backup_alarm_states = backup_alarm_states.inactive
    Private is_snoozing As Boolean = False
    ''' <summary>
    ''' flash_timer_Tick reads this to count down the seconds left.
    ''' </summary>
    Private snooze_ends As DateTime
    ''' <summary>
    ''' The timer from run_after is kept so that end_snooze_wait can stop it before it fires.
    ''' </summary>
    Private snooze_waiter As System.Windows.Forms.Timer
    ''' <summary>
    ''' Snoozes used in this ring; a new ring starts again from 0.
    ''' </summary>
    Private snoozes_used As Integer = 0
    Private is_insomniac_ring As Boolean = False
    ''' <summary>
    ''' The player is kept so that stop_backup_alarm can stop its loop.
    ''' </summary>
    Private song_player As System.Media.SoundPlayer

    ''' <summary>
    ''' Pauses the ring for seconds (snooze_seconds when 0). The backup alarm's count-down goes on.
    ''' </summary>
    Public Sub snooze(ByVal seconds As Integer)
        If snooze_mode = snooze_modes.disabled Then Exit Sub
        ' The limit is checked before anything changes. With a limit of 3, the fourth snooze is
        ' refused and the ring goes on.
        If enforce_snooze_limit.Checked AndAlso snoozes_used >= snooze_limits.Value Then
            set_status_slot("The snooze limit (" & snoozes_used & ") is reached", status_slots.snooze)
            Exit Sub
        End If
        ' 0 means the form's default length.
        If seconds = 0 Then seconds = CInt(snooze_seconds.Value)
        snoozes_used += 1
        pause_ring()
        is_snoozing = True
        snooze_ends = Now.AddSeconds(seconds)
        Panel2.Visible = True
        ' One immediate tick shows the count-down at once instead of up to a second later.
        flash_timer_Tick(Nothing, Nothing)
        set_status_slot("Snoozing until " & snooze_ends.ToString(atime.CustomFormat) & " (" & snoozes_used & " snoozes used)", status_slots.snooze)
        ' The volume is muted for the snooze. stop_mute_panel lets the user unmute early.
        If on_snooze_mute_volume_check.Checked Then
            VolumeEffects.setMuteAuto(1)
            stop_mute_panel.Visible = True
        End If
        If on_snooze_turn_off_monitor_check.Checked Then Declaratives.turn_off_monitor()
        ' end_snooze runs when the snooze time is up.
        snooze_waiter = run_after(seconds, AddressOf end_snooze)
    End Sub

    Private Sub end_snooze_wait()
        ' Stopping the timer keeps an aborted snooze from running end_snooze later.
        If snooze_waiter IsNot Nothing Then snooze_waiter.Stop()
        is_snoozing = False
        Panel2.Visible = False
    End Sub

    ''' <summary>
    ''' The snooze is over: the alarm rings again, or the reminder shows again.
    ''' </summary>
    Private Sub end_snooze()
        end_snooze_wait()
        set_status_slot("The snooze ended", status_slots.snooze)
        ' The volume is restored only when snooze_set_volume is checked, with snooze_volume
        ' converted from a percent.
        If snooze_set_volume.Checked Then
            VolumeEffects.setMuteAuto(0)
            VolumeEffects.setVolumeAuto(percent_to_volume(snooze_volume.Value))
            stop_mute_panel.Visible = False
        End If
        ' The snooze file starts whatever the replay choice is.
        If snooze_file.Text <> "" Then start_snooze_file(status_slots.snooze)
        ' The reminder is shown with snoozing allowed, so another snooze stays possible.
        If snooze_replay_alarm.Checked Then
            start_ring()
        Else
            display_reminder(GlobalReminderSettings.getInstance().get_global_reminder_settings(), True)
        End If
    End Sub

    Private Sub start_snooze_file(ByVal slot As status_slots)
        Try
            Process.Start(snooze_file.Text, snooze_cmd_line.Text)
            set_status_slot("I started " & snooze_file.Text, slot)
        Catch ex As Exception
            set_status_slot("I couldn't start " & snooze_file.Text & ": " & ex.Message, slot)
        End Try
    End Sub

    Private Sub abort_snooze_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles abort_snooze_btn.Click
        end_snooze_wait()
        set_status_slot("The snooze was stopped", status_slots.snooze)
        ' Aborting the snooze stops the whole alarm, not just the wait.
        stop_alarm()
    End Sub

    Private Sub stop_mute_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stop_mute_btn.Click
        VolumeEffects.setMuteAuto(0)
        stop_mute_panel.Visible = False
    End Sub

    Private Sub snooze_file_browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles snooze_file_browse.Click
        If loader.ShowDialog(Me) = DialogResult.OK Then snooze_file.Text = loader.FileName
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        start_snooze_file(status_slots.tests)
    End Sub

    ''' <summary>
    ''' The built-in song plays when backup_timer_alerter ticks after milliseconds, unless it was
    ''' stopped first.
    ''' </summary>
    Private Sub start_backup_timer(ByVal milliseconds As Integer)
        ' The state is set before the timer starts, so the tick finds set_to_play unless
        ' stop_backup_alarm runs first.
        backup_alarm_state = backup_alarm_states.set_to_play
        get_reminder().backup_alarm_timing_started()
        stop_backup_alarm_panel.Visible = True
        ' Timer intervals must be positive, so 0 ms becomes 1.
        backup_timer_alerter.Interval = Math.Max(1, milliseconds)
        backup_timer_alerter.Start()
    End Sub

    Private Sub backup_timer_alerter_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backup_timer_alerter.Tick
        ' The timer is stopped first, so the tick fires only once.
        backup_timer_alerter.Stop()
        If backup_alarm_state = backup_alarm_states.set_to_play Then
            play_song()
            set_status_slot("The backup alarm is playing", status_slots.alarm_backup)
        End If
    End Sub

    ''' <summary>
    ''' The built-in song, in a loop, at full volume.
    ''' </summary>
    Private Sub play_song()
        ' Unmuting comes first, or the volume set next would not be heard.
        VolumeEffects.setMuteAuto(0)
        VolumeEffects.setVolumeAuto(65535)
        song_player = New System.Media.SoundPlayer(My.Resources.acoj_song.song)
        song_player.PlayLooping()
        backup_alarm_state = backup_alarm_states.playing
    End Sub

    Public Sub stop_backup_alarm()
        ' The pending tick is stopped first, so a song that has not started yet never plays.
        backup_timer_alerter.Stop()
        If song_player IsNot Nothing Then
            song_player.Stop()
            song_player = Nothing
            set_status_slot("The backup alarm was stopped", status_slots.alarm_backup)
        End If
        If reminder IsNot Nothing Then reminder.backup_alarm_stopped()
        stop_backup_alarm_panel.Visible = False
        ' The state ends as stopped even when no song was playing.
        backup_alarm_state = backup_alarm_states.stopped
    End Sub

    Private Sub stop_backup_alarm_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stop_backup_alarm_btn.Click
        stop_backup_alarm()
    End Sub

    Private Sub test_backup_alarm_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles test_backup_alarm_btn.Click
        ' The test calls play_song directly. That sets the state to playing, so start_failsafe
        ' won't schedule another song while the test plays.
        play_song()
        stop_backup_alarm_panel.Visible = True
        set_status_slot("The backup alarm plays until you stop it", status_slots.tests)
    End Sub

    ''' <summary>
    ''' A media file or program of the ring that couldn't start: the song plays after
    ''' failsafe_seconds.
    ''' </summary>
    Private Sub start_failsafe()
        ' The failsafe needs a ring in progress and the box checked, and it does not restart a
        ' song that is already playing.
        If is_ringing AndAlso failsafe_alarm.Checked AndAlso backup_alarm_state <> backup_alarm_states.playing Then
            ' The seconds become milliseconds, e.g. 30 gives 30000.
            start_backup_timer(CInt(failsafe_seconds.Value * 1000))
        End If
    End Sub

    Private Sub start_insomniac()
        insomniac_panel.Visible = True
        ' A value of 0 seconds is raised to 1 ms, because the interval must be positive.
        insomniac_timeout.Interval = CInt(Math.Max(1, insomniac_seconds.Value * 1000))
        insomniac_timeout.Start()
    End Sub

    Private Sub cancel_insomniac()
        insomniac_timeout.Stop()
        insomniac_panel.Visible = False
    End Sub

    Private Sub insomniac_timeout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles insomniac_timeout.Tick
        ' The timer is stopped first so the ring comes once, then ring_alarm is called with True.
        cancel_insomniac()
        ring_alarm(True)
    End Sub
End Class
