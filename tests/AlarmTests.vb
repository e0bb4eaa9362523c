Imports System.IO

''' <summary>
''' Builds a shown form whose alarm time is time_of_day today and whose day boxes are checked
''' exactly for the given days; the boxes array runs Sunday first, so index i matches DayOfWeek i
''' (Sunday is 0, Saturday is 6).
''' </summary>
Public Class AlarmTests

    Private Function form_at(ByVal time_of_day As TimeSpan, ByVal ParamArray days() As DayOfWeek) As MainForm
        Dim form As MainForm = new_main_form()
        Dim boxes() As CheckBox = {form.day_sun, form.day_mon, form.day_tue, form.day_wed, form.day_thu, form.day_fri, form.day_sat}
        For i As Integer = 0 To 6
            boxes(i).Checked = days.Contains(CType(i, DayOfWeek))
        Next
        ' Today.Add keeps the picker on the current date, while the asserts below depend only on
        ' its time of day.
        form.atime.Value = Today.Add(time_of_day)
        Return form
    End Function

    <Fact>
    Public Sub next_alarm_time_is_the_next_checked_day_at_the_time()
        ' From Monday noon, with Monday and Thursday checked and the alarm at 13:00, the next
        ' alarm is that same Monday at 13:00 because 13:00 is still ahead.
        Dim monday_noon As New DateTime(2026, 12, 14, 12, 0, 0)
        Dim form As MainForm = form_at(New TimeSpan(13, 0, 0), DayOfWeek.Monday, DayOfWeek.Thursday)
        Assert.Equal(New DateTime(2026, 12, 14, 13, 0, 0), form.next_alarm_after(monday_noon))
        ' At 11:00 Monday's slot has already passed, so the next alarm is Thursday, three days on.
        ' Unchecking Thursday leaves the following Monday, seven days on. With no day checked the
        ' result is DateTime.MinValue.
        form.atime.Value = Today.AddHours(11)
        Assert.Equal(New DateTime(2026, 12, 17, 11, 0, 0), form.next_alarm_after(monday_noon))
        form.day_thu.Checked = False
        Assert.Equal(New DateTime(2026, 12, 21, 11, 0, 0), form.next_alarm_after(monday_noon))
        form.day_mon.Checked = False
        Assert.Equal(DateTime.MinValue, form.next_alarm_after(monday_noon))
        ' Activating with no day checked leaves the button on Activate and explains why in the
        ' status bar.
        click(form.activation_button)
        Assert.Equal("Activate", form.activation_button.Text)
        Assert.Contains("No day is checked", form.status_text.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub an_activated_alarm_rings_at_its_time_and_deactivate_stops_it()
        ' The alarm is two seconds ahead on today's weekday only; the wait below allows four
        ' seconds for it to ring.
        Dim form As MainForm = form_at(Now.TimeOfDay.Add(TimeSpan.FromSeconds(2)), Today.DayOfWeek)
        form.speak_text.Checked = False
        form.timer_intervals_combo.SelectedIndex = 0
        click(form.activation_button)
        Assert.Equal("Deactivate", form.activation_button.Text)
        Assert.True(wait_for(Function() form.stop_alarm_panel.Visible, 4))
        Assert.Contains("The alarm is ringing", form.status_text.Text)
        ' Once it has rung, the next alarm is today's weekday a week on, so it lies more than 23
        ' hours ahead.
        Assert.True(form.next_alarm_time > Now.AddHours(23))
        Assert.InRange(wake_time(), New DateTimeOffset(form.next_alarm_time).ToUnixTimeSeconds() - 302, New DateTimeOffset(form.next_alarm_time).ToUnixTimeSeconds() - 298)
        click(form.activation_button)
        Assert.False(form.stop_alarm_panel.Visible)
        Assert.Contains("The alarm is off", form.status_text.Text)
        ' Deactivating removes the wake, so wake_time reads 0.
        Assert.Equal(0L, wake_time())
        form.Close()
    End Sub

    <Fact>
    Public Sub activating_wakes_the_computer_only_with_wake_comp_at_once_when_past_and_tells_a_failure()
        ' A fresh HOME gives this test its own wake file, so nothing left by earlier tests is
        ' read.
        Dim home As String = new_folder()
        Environment.SetEnvironmentVariable("HOME", home)
        Dim form As MainForm = new_main_form()
        form.atime.Value = Now.AddMinutes(10)
        form.wake_comp.Checked = False
        ' With wake_comp off, activation writes no wake time; the second click deactivates again.
        click(form.activation_button)
        Assert.Equal(0L, wake_time())
        click(form.activation_button)
        form.wake_comp.Checked = True
        ' An hour of lead time before an alarm ten minutes away puts the wake moment in the past,
        ' so the wake is set for now, within 0 to 2 seconds of the current time.
        form.wakeupsetting.Value = 3600
        click(form.activation_button)
        Assert.InRange(wake_time() - DateTimeOffset.Now.ToUnixTimeSeconds(), 0L, 2L)
        click(form.activation_button)
        ' A HOME that doesn't exist makes writing the wake flag fail; activation reports this in
        ' the status text rather than throwing.
        Environment.SetEnvironmentVariable("HOME", Path.Combine(home, "missing"))
        click(form.activation_button)
        Assert.Contains("(I couldn't set the computer to wake up at", form.status_text.Text)
        Environment.SetEnvironmentVariable("HOME", home)
        form.Close()
    End Sub

    <Fact>
    Public Sub a_ring_runs_each_action_after_its_delay_and_stop_ends_them()
        Dim form As MainForm = new_main_form()
        Dim song As String = Path.Combine(new_folder(), "song.mp3")
        File.WriteAllText(song, "")
        form.speak_text.Checked = False
        form.use_backup_alarm.Checked = False
        ' /bin/true starts and exits at once, so the program action succeeds without side effects.
        form.command_file_textbox.Text = "/bin/true"
        form.file_text_box.Text = song
        form.o_wmp.Checked = True
        ' The media action waits one second, so right after the ring the program and volume
        ' actions have reported but nothing is playing yet.
        form.action_mf.Value = 1
        click(form.Button12)
        Assert.True(CType(field(form, "reminder"), reminder_form).Visible)
        Assert.Contains("I started /bin/true", form.status_text.Text)
        Assert.Contains("I set the volume", form.status_text.Text)
        Assert.DoesNotContain("playing", form.status_text.Text)
        Assert.True(wait_for(Function() form.status_text.Text.Contains("I'm playing " & song), 3))
        ' With a 60-second delay, the second ring leaves a media timer pending; stopping must
        ' cancel it, which leaves waiting_actions empty.
        form.action_mf.Value = 60
        click(form.Button12)
        click(form.stop_alarm_btn)
        Assert.False(CType(field(form, "reminder"), reminder_form).Visible)
        Assert.False(form.stop_alarm_panel.Visible)
        Assert.Contains("The alarm was stopped", form.status_text.Text)
        Assert.Empty(CType(field(form, "waiting_actions"), List(Of Timer)))
        form.Close()
    End Sub

    <Fact>
    Public Sub closing_the_reminder_stops_a_ringing_alarm()
        Dim form As MainForm = new_main_form()
        form.speak_text.Checked = False
        click(form.Button12)
        ' Closing the reminder while the alarm rings stops the alarm, not just the window.
        click(CType(field(form, "reminder"), reminder_form).Button1)
        Assert.False(form.stop_alarm_panel.Visible)
        Assert.Contains("The alarm was stopped", form.status_text.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub actions_that_cannot_start_end_in_the_status_bar()
        Dim form As MainForm = new_main_form()
        form.command_file_textbox.Text = "/no/such/program"
        ' Actions are called directly; a failure to start shows in the status bar instead of an
        ' exception.
        form.program_action()
        Assert.Contains("I couldn't start /no/such/program", form.status_text.Text)
        form.file_text_box.Text = "/no/such/song.mp3"
        form.o_wmp.Checked = True
        form.media_action()
        Assert.Contains("I couldn't play /no/such/song.mp3", form.status_text.Text)
        ' The default-player path reports the same message as the WMP path.
        form.o_default.Checked = True
        form.media_action()
        Assert.Contains("I couldn't play /no/such/song.mp3", form.status_text.Text)
        ' With forced checked, the first predefined action fills the parameters with Standby
        ' forced, and its failure is reported with those parameters.
        form.predefined_action_list.SelectedIndex = 0
        form.predefined_forced_check_box.Checked = True
        click(form.load_predefined_action)
        Assert.Equal("Standby forced", form.command_params_textbox.Text)
        form.program_action()
        Assert.Contains("The power action didn't work: Standby forced", form.status_text.Text)
        form.Close()
    End Sub

    ''' <summary>
    ''' Collects volumes until the effect reports finished; the 1000 cap ends the loop if an effect
    ''' never finishes.
    ''' </summary>
    Private Function run_to_end(ByVal effect As VolumeEffect) As List(Of Integer)
        Dim volumes As New List(Of Integer)
        While Not effect.volumeEffectFinished() AndAlso volumes.Count < 1000
            volumes.Add(effect.volumeEffect())
        End While
        Return volumes
    End Function

    Private Function parameters(ByVal ticks As Integer, ByVal starting As Integer, ByVal ending As Integer) As VolumeParameters
        Dim p As New VolumeParameters()
        p.totalTicks = ticks
        p.startingVolume = starting
        p.endingVolume = ending
        Return p
    End Function

    <Fact>
    Public Sub volume_effects_rise_fall_stay_in_range_and_end()
        ' Ten ticks from 0 to 65535 give ten values that never fall and end at full volume.
        Dim rising As List(Of Integer) = run_to_end(New FadingVolumeEffect(FadingVolumeEffect.FadeDirection.fadeIn, parameters(10, 0, 65535)))
        Assert.Equal(10, rising.Count)
        Assert.Equal(65535, rising.Last())
        Assert.Equal(rising.OrderBy(Function(v) v), rising)
        Dim falling As List(Of Integer) = run_to_end(New FadingVolumeEffect(FadingVolumeEffect.FadeDirection.fadeOut, parameters(4, 40000, 0)))
        ' Four ticks from 40000 to 0 step down by 10000: 30000, 20000, 10000, 0. The starting
        ' volume itself is never returned.
        Assert.Equal(New Integer() {30000, 20000, 10000, 0}, falling)
        Dim random As List(Of Integer) = run_to_end(New RandomVolumeEffect(parameters(50, 100, 200)))
        Assert.Equal(50, random.Count)
        ' Random values stay at or above the start and below the end; the extreme effect may also
        ' reach the end value.
        Assert.True(random.All(Function(v) v >= 100 AndAlso v < 200))
        Dim extreme As List(Of Integer) = run_to_end(New ExtremeRandomVolumeEffect(parameters(50, 100, 200), 5))
        Assert.True(extreme.All(Function(v) v >= 100 AndAlso v <= 200))

        Dim form As MainForm = new_main_form()
        form.fadein_effect_check.Checked = True
        form.fadein_effect_seconds.Value = 1
        form.alternate_volume_check.Checked = True
        form.alt_vol_times.Value = 2
        form.alt_fade_seconds.Value = 0
        form.alt_max_seconds.Value = 0
        form.alt_fade_out_seconds.Value = 1
        form.alt_mute_seconds.Value = 0
        form.volume_action()
        ' Nine is one fade-in plus four phases (fade, max, fade out, mute) for each of the two
        ' rounds, so zero-second phases still count as entries.
        Assert.Equal(9, VolumeEffects.getVolumeEffectsList().Count)
        Assert.True(form.volume_effects_running())
        ' The one-second fade-in and two one-second fade-outs finish well inside the ten-second
        ' wait.
        Assert.True(wait_for(Function() Not form.volume_effects_running(), 10))
        Assert.True(VolumeEffects.isFinished())
        form.Close()
    End Sub
End Class
