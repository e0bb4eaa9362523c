Imports System.Timers

''' <summary>
''' Activation, the ring with its four actions and the volume effects, and stopping it.
''' </summary>
Partial Public Class MainForm

    ''' <summary>
    ''' Checks the time every timer_intervals_combo interval while the alarm is active.
    ''' </summary>
    Friend WithEvents alarm_checker As System.Windows.Forms.Timer
    Private alarm_active As Boolean = False
    Friend next_alarm_time As DateTime
    Private is_ringing As Boolean = False
    ''' <summary>
    ''' Set while stop_alarm runs, since hiding the reminder calls back into it.
    ''' </summary>
    Private is_stopping As Boolean = False
    ''' <summary>
    ''' The actions of the ring that still wait for their delay.
    ''' </summary>
    Private waiting_actions As New List(Of System.Windows.Forms.Timer)
    Private WithEvents effects_timer As System.Timers.Timer
    Private media_player As WMPLib.WindowsMediaPlayer
    ''' <summary>
    ''' Volume effect steps a second; the effects timer ticks every 1000 / ticks_a_second ms.
    ''' </summary>
    Private Const ticks_a_second As Integer = 10

    ''' <summary>
    ''' Runs action after seconds on the UI thread, once; 0 runs it at once.
    ''' </summary>
    Private Function run_after(ByVal seconds As Decimal, ByVal action As MethodInvoker) As System.Windows.Forms.Timer
        If seconds <= 0 Then
            action()
            Return Nothing
        End If
        Dim waiter As New System.Windows.Forms.Timer()
        waiter.Interval = CInt(seconds * 1000)
        AddHandler waiter.Tick, Sub(s, e)
                                    waiter.Stop()
                                    waiting_actions.Remove(waiter)
                                    action()
                                End Sub
        waiter.Start()
        Return waiter
    End Function

    Private Function percent_to_volume(ByVal percent As Decimal) As Integer
        Return CInt(percent * 65535 / 100)
    End Function

    ''' <summary>
    ''' The next moment after from at atime's time of day on a checked day; Date.MinValue when no
    ''' day is checked.
    ''' </summary>
    Friend Function next_alarm_after(ByVal from As DateTime) As DateTime
        Dim days() As CheckBox = {day_sun, day_mon, day_tue, day_wed, day_thu, day_fri, day_sat}
        Dim candidate As DateTime = from.Date.Add(atime.Value.TimeOfDay)
        For i As Integer = 0 To 7
            If candidate.AddDays(i) > from AndAlso days(candidate.AddDays(i).DayOfWeek).Checked Then Return candidate.AddDays(i)
        Next
        Return DateTime.MinValue
    End Function

    Private Sub activation_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles activation_button.Click
        If alarm_active Then
            deactivate_alarm()
        Else
            activate_alarm()
        End If
    End Sub

    Public Sub activate_alarm()
        next_alarm_time = next_alarm_after(Now)
        If next_alarm_time = DateTime.MinValue Then
            set_status_slot("No day is checked, so the alarm stays off", status_slots.alarm)
            Exit Sub
        End If
        alarm_active = True
        activation_button.Text = "Deactivate"
        nf1.Icon = My.Resources.acoj_song.activated
        nf1.Text = Strings.Left(If(activated_label.Text = "", "Alarm Clock of Justice", activated_label.Text), 63)
        Dim intervals() As Integer = {250, 500, 1000, 2000}
        alarm_checker.Interval = intervals(Math.Max(0, timer_intervals_combo.SelectedIndex))
        alarm_checker.Start()
        Dim wake_note As String = wake_for_next_alarm()
        set_status_slot("The alarm will ring " & next_alarm_time.ToString("dddd ") & next_alarm_time.ToString(atime.CustomFormat) & wake_note, status_slots.alarm)
    End Sub

    ''' <summary>
    ''' With wake_comp checked, the computer wakes wakeupsetting seconds before next_alarm_time.
    ''' </summary>
    Private Function wake_for_next_alarm() As String
        If Not wake_comp.Checked Then Return ""
        Return wake_computer_at(next_alarm_time.AddSeconds(-wakeupsetting.Value))
    End Function

    ''' <summary>
    ''' Asks the system helper to wake the computer at wake_at, at once when that is past. Returns
    ''' "", or the status bar's note when the helper fails.
    ''' </summary>
    Private Function wake_computer_at(ByVal wake_at As DateTime) As String
        If Declaratives.set_wake_timer(CInt(Math.Max(1, (wake_at - Now).TotalSeconds))) <> 0 Then Return ""
        Return " (I couldn't set the computer to wake up at " & wake_at.ToString(atime.CustomFormat) & ")"
    End Function

    Public Sub deactivate_alarm()
        alarm_active = False
        alarm_checker.Stop()
        Declaratives.set_wake_timer(0)
        If is_ringing Then stop_alarm()
        cancel_insomniac()
        activation_button.Text = "Activate"
        nf1.Icon = My.Resources.acoj_song.Icon1
        nf1.Text = "Alarm Clock of Justice"
        set_status_slot("The alarm is off", status_slots.alarm)
    End Sub

    Private Sub alarm_checker_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alarm_checker.Tick
        If alarm_active AndAlso Now >= next_alarm_time Then
            next_alarm_time = next_alarm_after(next_alarm_time)
            ring_alarm()
            set_status_slot(status_slot_texts(status_slots.alarm) & wake_for_next_alarm(), status_slots.alarm)
        End If
    End Sub

    ''' <summary>
    ''' A new ring: the snooze count starts anew and the backup alarm counts down. An insomniac
    ''' ring doesn't start insomniac mode again when it stops.
    ''' </summary>
    Public Sub ring_alarm(Optional ByVal is_insomniac As Boolean = False)
        SyncLock alarm_mutex
            If is_ringing Then stop_alarm()
            is_insomniac_ring = is_insomniac
            snoozes_used = 0
            is_ringing = True
            start_ring()
            If use_backup_alarm.Checked Then start_backup_timer(CInt(backup_alarm_minutes.Value * 60000))
        End SyncLock
    End Sub

    ''' <summary>
    ''' Starts the four actions, each after its own delay; a snooze that replays the alarm comes here
    ''' too.
    ''' </summary>
    Private Sub start_ring()
        stop_alarm_panel.Visible = True
        nf1.Icon = My.Resources.acoj_song.playing
        set_status_slot("The alarm is ringing", status_slots.alarm)
        waiting_actions.Add(run_after(action_dr.Value, AddressOf reminder_action))
        waiting_actions.Add(run_after(action_ve.Value, AddressOf volume_action))
        waiting_actions.Add(run_after(action_of.Value, AddressOf program_action))
        waiting_actions.Add(run_after(action_mf.Value, AddressOf media_action))
        waiting_actions.RemoveAll(Function(t) t Is Nothing)
        constant_volume_setter.Start()
    End Sub

    Private Sub reminder_action()
        Dim rms As reminder_settings = GlobalReminderSettings.getInstance().get_global_reminder_settings()
        retrieve_rms_from_interface(rms)
        display_reminder(rms, snooze_mode <> snooze_modes.disabled)
        set_status_slot("I showed the reminder", status_slots.alarm_re)
        speak_reminder()
    End Sub

    ''' <summary>
    ''' Unmutes and sets the volume as checked, then runs the checked effects in order: fade in,
    ''' random, extreme random, alternating.
    ''' </summary>
    Friend Sub volume_action()
        ' The effects of an earlier run stop before their list is made anew.
        stop_volume_effects()
        VolumeEffects.initialize(Environment.OSVersion.Version.Major >= 6)
        If unmute_effect_check.Checked Then VolumeEffects.setMuteAuto(0)
        If set_volume_effect_check.Checked Then VolumeEffects.setVolumeAuto(percent_to_volume(effect_volume_percent_amount.Value))
        If fadein_effect_check.Checked Then
            VolumeEffects.addVolumeEffect(New FadingVolumeEffect(FadingVolumeEffect.FadeDirection.fadeIn, volume_parameters(fadein_effect_seconds.Value, 0, 65535)))
        End If
        If random_effect_check.Checked Then
            VolumeEffects.addVolumeEffect(New RandomVolumeEffect(volume_parameters(random_effect_seconds.Value, 0, 65535)))
        End If
        If extreme_random_effect_check.Checked Then
            VolumeEffects.addVolumeEffect(New ExtremeRandomVolumeEffect(volume_parameters(extreme_random_effect_seconds.Value, 0, 65535), ticks_a_second))
        End If
        If alternate_volume_check.Checked Then
            Dim loudest As Integer = percent_to_volume(alt_max_volume.Value)
            Dim quietest As Integer = percent_to_volume(alt_min_volume.Value)
            For i As Integer = 1 To CInt(alt_vol_times.Value)
                VolumeEffects.addVolumeEffect(New FadingVolumeEffect(FadingVolumeEffect.FadeDirection.fadeIn, volume_parameters(alt_fade_seconds.Value, quietest, loudest)))
                VolumeEffects.addVolumeEffect(New RandomVolumeEffect(volume_parameters(alt_max_seconds.Value, loudest, loudest)))
                VolumeEffects.addVolumeEffect(New FadingVolumeEffect(FadingVolumeEffect.FadeDirection.fadeOut, volume_parameters(alt_fade_out_seconds.Value, loudest, quietest)))
                VolumeEffects.addVolumeEffect(New RandomVolumeEffect(volume_parameters(alt_mute_seconds.Value, 0, 0)))
            Next
        End If
        If VolumeEffects.getVolumeEffectsList().Count > 0 Then
            VolumeEffects.prepareToRun()
            effects_timer = New System.Timers.Timer(1000 / ticks_a_second)
            AddHandler effects_timer.Elapsed, AddressOf VolumeEffects.volumeEffectsRunner
            effects_timer.Start()
        End If
        set_status_slot("I set the volume (" & VolumeEffects.getVolumeEffectsList().Count & " effects)", status_slots.alarm_ve)
    End Sub

    Private Function volume_parameters(ByVal seconds As Decimal, ByVal starting As Integer, ByVal ending As Integer) As VolumeParameters
        Dim parameters As New VolumeParameters()
        parameters.ticksToSecondsMultiplier = ticks_a_second
        parameters.totalTicks = CInt(seconds * ticks_a_second)
        parameters.startingVolume = starting
        parameters.endingVolume = ending
        Return parameters
    End Function

    ''' <summary>
    ''' Runs after VolumeEffects.volumeEffectsRunner on each tick, and stops the timer once the
    ''' effects are done.
    ''' </summary>
    Private Sub effects_timer_Elapsed(ByVal sender As Object, ByVal e As ElapsedEventArgs) Handles effects_timer.Elapsed
        If VolumeEffects.isFinished() Then CType(sender, System.Timers.Timer).Stop()
    End Sub

    Friend Function volume_effects_running() As Boolean
        Return effects_timer IsNot Nothing AndAlso effects_timer.Enabled
    End Function

    Private Sub stop_volume_effects()
        If effects_timer IsNot Nothing Then effects_timer.Stop()
    End Sub

    ''' <summary>
    ''' "power_command" (what specify_action writes) asks for standby or hibernate; anything else
    ''' is started with its arguments and shell_action's verb.
    ''' </summary>
    Friend Sub program_action()
        If command_file_textbox.Text = "power_command" Then
            Dim state As PowerState = If(command_params_textbox.Text.Split(" "c)(0) = "Hibernate", PowerState.Hibernate, PowerState.Suspend)
            Dim went As Boolean = Application.SetSuspendState(state, command_params_textbox.Text.EndsWith(" forced"), False)
            set_status_slot(If(went, "The power action worked: ", "The power action didn't work: ") & command_params_textbox.Text, status_slots.alarm_of)
        ElseIf command_file_textbox.Text <> "" Then
            Try
                Dim info As New ProcessStartInfo(command_file_textbox.Text, command_params_textbox.Text)
                info.Verb = shell_action.Text
                Process.Start(info)
                set_status_slot("I started " & command_file_textbox.Text, status_slots.alarm_of)
            Catch ex As Exception
                set_status_slot("I couldn't start " & command_file_textbox.Text & ": " & ex.Message, status_slots.alarm_of)
                start_failsafe()
            End Try
        End If
    End Sub

    Friend Sub media_action()
        If file_text_box.Text = "" Then Exit Sub
        Try
            If o_wmp.Checked Then
                media_player = New WMPLib.WindowsMediaPlayer()
                media_player.URL = file_text_box.Text
                media_player.controls.play()
            Else
                Process.Start(file_text_box.Text)
            End If
            set_status_slot("I'm playing " & file_text_box.Text, status_slots.alarm_mf)
        Catch ex As Exception
            set_status_slot("I couldn't play " & file_text_box.Text & ": " & ex.Message, status_slots.alarm_mf)
            start_failsafe()
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the volume at constant_volume_level while the alarm rings and no effect runs.
    ''' </summary>
    Private Sub constant_volume_setter_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles constant_volume_setter.Tick
        If is_ringing AndAlso constantly_set_volume.Checked AndAlso Not volume_effects_running() Then
            VolumeEffects.setVolumeAuto(percent_to_volume(constant_volume_level.Value))
        End If
    End Sub

    ''' <summary>
    ''' Stops what the ring is doing now: for a snooze, and as the first part of a stop.
    ''' </summary>
    Private Sub pause_ring()
        For Each waiter As System.Windows.Forms.Timer In waiting_actions
            waiter.Stop()
        Next
        waiting_actions.Clear()
        stop_volume_effects()
        If media_player IsNot Nothing Then
            media_player.controls.stop()
            media_player = Nothing
        End If
        tts_wrapper.stop_speaking()
        constant_volume_setter.Stop()
        hide_reminder()
    End Sub

    Public Sub stop_alarm()
        If is_stopping Then Exit Sub
        is_stopping = True
        Dim was_ringing As Boolean = is_ringing
        is_ringing = False
        end_snooze_wait()
        pause_ring()
        stop_backup_alarm()
        stop_alarm_panel.Visible = False
        nf1.Icon = If(alarm_active, My.Resources.acoj_song.activated, My.Resources.acoj_song.Icon1)
        set_status_slot("The alarm was stopped", status_slots.alarm)
        is_testing_alarm = False
        If was_ringing AndAlso insomniac_checkbox.Checked AndAlso Not is_insomniac_ring Then start_insomniac()
        is_stopping = False
    End Sub

    Private Sub stop_alarm_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stop_alarm_btn.Click
        stop_alarm()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If is_ringing Then stop_alarm()
        is_testing_alarm = True
        ring_alarm()
    End Sub

    Private Sub load_predefined_action_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles load_predefined_action.Click
        specify_action()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If loader.ShowDialog(Me) = DialogResult.OK Then file_text_box.Text = loader.FileName
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If loader.ShowDialog(Me) = DialogResult.OK Then command_file_textbox.Text = loader.FileName
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        media_action()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        program_action()
    End Sub
End Class
