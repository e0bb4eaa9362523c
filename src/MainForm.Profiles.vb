Imports System.IO

''' <summary>
''' Moves values between the profile files and the form, and keeps the Profile menu.
''' </summary>
Partial Public Class MainForm

    ''' <summary>
    ''' Default.xml in dataDirectory; it also remembers the last profile used and the first run.
    ''' </summary>
    Private default_profile As Profile
    ''' <summary>
    ''' Can be the same object as default_profile; use_profile and save_new_profile keep that
    ''' sharing so Default.xml never has two objects.
    ''' </summary>
    Private current_profile As Profile

    ''' <summary>
    ''' Keys that bind straight to one control: a CheckBox takes "True" or "False", a
    ''' NumericUpDown a number, a ComboBox its SelectedIndex and a TextBox its text.
    ''' </summary>
    Private Function bound_keys() As String()
        ' Each key pairs with the control at the same index in bound_controls, so both arrays must
        ' change together; a key inserted at one index only shifts every later pairing, e.g.
        ' keys(0) "Mon" goes with day_mon and keys(6) "Sun" with day_sun.
        Return New String() {"Mon", "Tue", "Wed", "Thu", "Fri", "Sat", "Sun", "Wake_comp", "Wakeup_before_alarm", "File_to_play", _
            "Program_to_run", "Command_line_arguments", "shell_action", "predefined_selected_action", "predefined_action_checked", _
            "unmute_volume_effect", "set_volume_effect", "set_volume_percent", "volume_fadein_effect", "volume_fadein_seconds", _
            "volume_random_effect", "volume_random_seconds", "extreme_random_effect", "extreme_random_volume_seconds", _
            "volume_alt_effect", "volume_alt_times", "volume_alt_max", "volume_alt_min", "volume_alt_max_seconds", _
            "volume_alt_mute_seconds", "volume_alt_fade_seconds", "volume_alt_fadeout_seconds", "Reminder_text", "Speak_text", _
            "Reminder_repeat", "snooze_enabled", "snooze_time", "snooze_limit", "enforce_snooze_limit", "snooze_replay", _
            "snooze_set_volume", "snooze_volume", "snooze_file", "snooze_cmd", "on_snooze_mute_volume", "on_snooze_turn_off_monitor", _
            "delay_dr", "delay_ve", "delay_of", "delay_mf", "use_backup_alarm", "backup_alarm_minutes", "constantly_set_volume", _
            "constant_volume_level", "Failsafe_mode", "Failsafe_seconds", "Insomniac_mode", "Insomniac_seconds", "Prevent_idlesleep", _
            "Show_tooltips", "Run_at_start", "activate_alarm_on_startup", "autosave_config", "Activated_label", "timer_interval", _
            "test_standby_seconds", "test_hibernate_seconds"}
    End Function

    ''' <summary>
    ''' The controls of bound_keys, in the same order.
    ''' </summary>
    Private Function bound_controls() As Control()
        ' profile_to_form and form_to_profile pick the conversion from each control's type at run
        ' time, so changing a control's type also changes how its key is stored and read.
        Return New Control() {day_mon, day_tue, day_wed, day_thu, day_fri, day_sat, day_sun, wake_comp, wakeupsetting, file_text_box, _
            command_file_textbox, command_params_textbox, shell_action, predefined_action_list, predefined_forced_check_box, _
            unmute_effect_check, set_volume_effect_check, effect_volume_percent_amount, fadein_effect_check, fadein_effect_seconds, _
            random_effect_check, random_effect_seconds, extreme_random_effect_check, extreme_random_effect_seconds, _
            alternate_volume_check, alt_vol_times, alt_max_volume, alt_min_volume, alt_max_seconds, _
            alt_mute_seconds, alt_fade_seconds, alt_fade_out_seconds, reminder_text, speak_text, _
            repeat_text, snooze_enabled, snooze_seconds, snooze_limits, enforce_snooze_limit, snooze_replay_alarm, _
            snooze_set_volume, snooze_volume, snooze_file, snooze_cmd_line, on_snooze_mute_volume_check, on_snooze_turn_off_monitor_check, _
            action_dr, action_ve, action_of, action_mf, use_backup_alarm, backup_alarm_minutes, constantly_set_volume, _
            constant_volume_level, failsafe_alarm, failsafe_seconds, insomniac_checkbox, insomniac_seconds, prevent_idleness, _
            show_tooltips, run_at_start_check, activate_alarm_on_startup, autosave_config, activated_label, timer_intervals_combo, _
            test_standby_seconds, test_hibernate_seconds}
    End Function

    ''' <summary>
    ''' The a_* radios in the order of alignment_values: top row, middle row, bottom row.
    ''' </summary>
    Private Function alignment_radios() As RadioButton()
        ' Index 4, a_mc, is the middle radio that checked_alignment and profile_to_form fall back
        ' to.
        Return New RadioButton() {a_tl, a_tc, a_tr, a_ml, a_mc, a_mr, a_bl, a_bc, a_br}
    End Function

    Private Function alignment_values() As ContentAlignment()
        ' Index i here matches radio i in alignment_radios, so 4 is MiddleCenter.
        Return New ContentAlignment() {ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight, _
            ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight, _
            ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight}
    End Function

    ''' <summary>
    ''' The alignment of the checked a_* radio; the middle, as profile_to_form takes, when none is.
    ''' </summary>
    Private Function checked_alignment() As ContentAlignment
        Dim index As Integer = Array.FindIndex(alignment_radios(), Function(radio) radio.Checked)
        ' FindIndex gives -1 when no radio is checked, which maps to index 4; with a_br checked
        ' the index is 8, giving BottomRight.
        Return alignment_values()(If(index < 0, 4, index))
    End Function

    Private Function profile_path(ByVal name As String) As String
        ' The profile name is the file name, so "Work" becomes Work.xml in dataDirectory and the
        ' menu shows it again as "Work".
        Return Path.Combine(dataDirectory, name & ".xml")
    End Function

    ''' <summary>
    ''' Makes Default.xml when it is missing, then uses the profile that last_profile names when
    ''' its file exists, else the default one.
    ''' </summary>
    Private Sub load_start_profile()
        default_profile = New Profile()
        default_profile.filepath = profile_path("Default")
        default_profile.is_default = True
        ' A failed read shows its message and leaves default_profile on load_defaults values, as
        ' read_profile does.
        If File.Exists(default_profile.filepath) Then
            read_profile(default_profile)
        Else
            Try
                ' On failure the message comes from errmsg, and default_profile keeps whatever
                ' values it held when the exception was raised.
                default_profile.create_default_profile()
            Catch ex As Exception
                MessageBox.Show(default_profile.errmsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        current_profile = default_profile
        Dim last_name As String = default_profile.get_value("last_profile")
        ' "Default" is skipped because default_profile already stands for that file, so a second
        ' object is never made for it; a missing or empty name keeps the default profile.
        If Not String.IsNullOrEmpty(last_name) AndAlso last_name <> "Default" AndAlso File.Exists(profile_path(last_name)) Then
            current_profile = New Profile()
            current_profile.filepath = profile_path(last_name)
            read_profile(current_profile)
        End If
        profile_to_form(current_profile)
        build_profiles_menu()
        ' Only the exact string "True" shows the first-run panel.
        Panel1.Visible = (default_profile.get_value("is_first_run") = "True")
        set_status_slot("Profile: " & Path.GetFileNameWithoutExtension(current_profile.filepath), status_slots.profile)
    End Sub

    ''' <summary>
    ''' Reads the file anew (load_profile adds to what is there, so the values are cleared first).
    ''' A profile that won't load shows its errmsg and takes the defaults.
    ''' </summary>
    Private Function read_profile(ByVal config As Profile) As Boolean
        Try
            ' Clearing first keeps values left from an earlier read, or from set_value calls, out
            ' of the new load.
            config.clear_variables()
            ' A False return or any exception takes the same path: the message from errmsg, then
            ' defaults.
            If config.load_profile() Then Return True
            ' A False return has set errmsg as well; it is told the same way.
            Throw New InvalidDataException(config.errmsg)
        Catch ex As Exception
            MessageBox.Show(config.errmsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' After a failure the object holds load_defaults values instead of the cleared set,
            ' and False tells the caller that happened.
            config.load_defaults()
            Return False
        End Try
    End Function

    Private Function save_profile_or_tell(ByVal config As Profile) As Boolean
        Try
            ' The caller gets save_profile's own result; an exception counts as False after its
            ' message is shown.
            Return config.save_profile()
        Catch ex As Exception
            MessageBox.Show(config.errmsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub profile_to_form(ByVal config As Profile)
        Dim keys() As String = bound_keys()
        Dim controls() As Control = bound_controls()
        For i As Integer = 0 To keys.Length - 1
            Dim value As String = config.get_value(keys(i))
            If TypeOf controls(i) Is CheckBox Then
                ' CBool reads the "True" and "False" that form_to_profile writes.
                CType(controls(i), CheckBox).Checked = CBool(value)
            ElseIf TypeOf controls(i) Is NumericUpDown Then
                ' NumericUpDown.Value throws when the number is outside the control's Minimum to
                ' Maximum range, and the remaining keys are then not applied.
                CType(controls(i), NumericUpDown).Value = CDec(value)
            ElseIf TypeOf controls(i) Is ComboBox Then
                ' A stored -1, which form_to_profile writes when nothing is selected, clears the
                ' selection.
                CType(controls(i), ComboBox).SelectedIndex = CInt(value)
            Else
                controls(i).Text = value
            End If
        Next
        ' Only the exact 12-hour format string checks time_12hr; any other stored format means
        ' 24-hour.
        time_12hr.Checked = (config.get_value("Time_format") = "h:mm:ss tt")
        time_24hr.Checked = Not time_12hr.Checked
        ' Only the time of day counts, because next_alarm_after takes atime.Value.TimeOfDay; for
        ' example Hour 6, Minute 30, Second 0 gives today at 06:30:00.
        atime.Value = Today.Add(New TimeSpan(CInt(config.get_value("Hour")), CInt(config.get_value("Minute")), CInt(config.get_value("Second"))))
        o_wmp.Checked = (config.get_value("Media_player") = "wmp")
        o_default.Checked = Not o_wmp.Checked
        Dim voice As Integer = CInt(config.get_value("Voice"))
        ' An index outside the installed voices falls back to the first voice, or to -1 when there
        ' are none; for example a stored 5 with 3 voices becomes 0.
        If voice < 0 OrElse voice >= voice_list.Items.Count Then voice = If(voice_list.Items.Count > 0, 0, -1)
        voice_list.SelectedIndex = voice
        font_chooser.Font = New Font(config.get_value("Reminder_FontName"), CSng(config.get_value("Reminder_FontSize")), CType(CInt(config.get_value("Reminder_FontStyle")), FontStyle))
        colorchooser.Color = Color.FromArgb(CInt(config.get_value("Reminder_forecolor")))
        ' The stored integer is cast back to ContentAlignment; a value not in alignment_values
        ' gives -1, and that checks the middle radio.
        Dim align_index As Integer = Array.IndexOf(alignment_values(), CType(CInt(config.get_value("text_align")), ContentAlignment))
        alignment_radios()(If(align_index < 0, 4, align_index)).Checked = True
        ' The background fields live in the global reminder settings, which the background dialog
        ' edits.
        Dim rms As reminder_settings = GlobalReminderSettings.create_default_reminder_settings()
        rms.background_color = Color.FromArgb(CInt(config.get_value("Reminder_backcolor")))
        rms.display_random_colors = CBool(config.get_value("Random_colors"))
        rms.random_color_frequency = CInt(config.get_value("Random_colors_freq"))
        rms.background_image_file_path = config.get_value("reminder_bk_image")
        rms.bk_layout = CInt(config.get_value("reminder_bk_layout"))
        rms.use_background_image = CBool(config.get_value("reminder_bk_use_image"))
        GlobalReminderSettings.getInstance().set_global_reminder_settings(rms)
        ' Called directly with Nothing for sender and e, once every control holds the loaded
        ' values.
        option_checks_CheckedChanged(Nothing, Nothing)
    End Sub

    Private Sub form_to_profile(ByVal config As Profile)
        Dim keys() As String = bound_keys()
        Dim controls() As Control = bound_controls()
        For i As Integer = 0 To keys.Length - 1
            If TypeOf controls(i) Is CheckBox Then
                config.set_value(keys(i), CType(controls(i), CheckBox).Checked.ToString())
            ElseIf TypeOf controls(i) Is NumericUpDown Then
                ' CInt rounds the Decimal, so fractions are not stored; 2.5 saves as 2 and 3.5 as
                ' 4 under banker's rounding.
                config.set_value(keys(i), CInt(CType(controls(i), NumericUpDown).Value).ToString())
            ElseIf TypeOf controls(i) Is ComboBox Then
                config.set_value(keys(i), CType(controls(i), ComboBox).SelectedIndex.ToString())
            Else
                config.set_value(keys(i), controls(i).Text)
            End If
        Next
        ' profile_to_form compares this string with "h:mm:ss tt" to choose the 12- or 24-hour
        ' radio.
        config.set_value("Time_format", atime.CustomFormat)
        config.set_value("Hour", atime.Value.Hour.ToString())
        config.set_value("Minute", atime.Value.Minute.ToString())
        config.set_value("Second", atime.Value.Second.ToString())
        config.set_value("Media_player", If(o_wmp.Checked, "wmp", "default"))
        ' May write -1; profile_to_form brings such values back into range.
        config.set_value("Voice", voice_list.SelectedIndex.ToString())
        config.set_value("Reminder_FontName", font_chooser.Font.Name)
        config.set_value("Reminder_FontSize", font_chooser.Font.Size.ToString())
        config.set_value("Reminder_FontStyle", CInt(font_chooser.Font.Style).ToString())
        config.set_value("Reminder_forecolor", colorchooser.Color.ToArgb().ToString())
        config.set_value("text_align", CInt(checked_alignment()).ToString())
        ' The background fields come from the global settings, which profile_to_form replaced and
        ' the background dialog edits, not from any control on the form.
        Dim rms As reminder_settings = GlobalReminderSettings.getInstance().get_global_reminder_settings()
        config.set_value("Reminder_backcolor", rms.background_color.ToArgb().ToString())
        config.set_value("Random_colors", rms.display_random_colors.ToString())
        config.set_value("Random_colors_freq", rms.random_color_frequency.ToString())
        config.set_value("reminder_bk_image", rms.background_image_file_path)
        config.set_value("reminder_bk_layout", CInt(rms.bk_layout).ToString())
        config.set_value("reminder_bk_use_image", rms.use_background_image.ToString())
    End Sub

    ''' <summary>
    ''' One config_menu_item for each profile file in dataDirectory.
    ''' </summary>
    Private Sub build_profiles_menu()
        ' Clearing first avoids duplicate entries when the menu is built again after a save or
        ' delete.
        configs_menu.DropDownItems.Clear()
        Dim files() As String = Directory.GetFiles(dataDirectory, "*.xml")
        Array.Sort(files)
        For Each file_name As String In files
            ' Entries hold an unread Profile with only its path and default flag; select_menu_item
            ' reads the file when the entry is used.
            Dim config As New Profile()
            config.filepath = file_name
            config.is_default = (Path.GetFileName(file_name) = "Default.xml")
            configs_menu.DropDownItems.Add(New config_menu_item(Path.GetFileNameWithoutExtension(file_name), config, Me))
        Next
    End Sub

    ''' <summary>
    ''' Makes config the profile in use, shows it and records its name as last_profile.
    ''' </summary>
    Private Sub use_profile(ByVal config As Profile)
        current_profile = config
        profile_to_form(config)
        Dim name As String = Path.GetFileNameWithoutExtension(config.filepath)
        ' last_profile is written on every switch, which lets load_start_profile reopen this
        ' profile next time.
        default_profile.set_value("last_profile", name)
        ' Writes default_profile's values as held in memory, not the form's, unless config is that
        ' same object.
        save_profile_or_tell(default_profile)
        set_status_slot("Profile: " & name, status_slots.profile)
    End Sub

    ''' <summary>
    ''' "Use Profile": the default profile keeps its one object, since it also holds last_profile.
    ''' </summary>
    Public Sub select_menu_item(ByVal item As config_menu_item)
        ' When the default entry is chosen, the shared object is used, so the last_profile set in
        ' use_profile and the form's values belong to one object.
        Dim config As Profile = If(item.config.is_default, default_profile, item.config)
        ' Reading again drops edits made since the last save, even when config is the profile
        ' already in use.
        read_profile(config)
        use_profile(config)
    End Sub

    Public Sub delete_profile_menu_item(ByVal item As config_menu_item)
        If MessageBox.Show("Delete the profile '" & item.Text & "'?", "Delete Profile", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        File.Delete(item.config.filepath)
        build_profiles_menu()
        ' Paths are compared as exact strings; when the current profile is deleted, the form falls
        ' back to the default profile.
        If current_profile.filepath = item.config.filepath Then
            read_profile(default_profile)
            use_profile(default_profile)
        End If
    End Sub

    Private Sub save_current_profile()
        form_to_profile(current_profile)
        ' The "(saved)" note appears only after a successful write.
        If save_profile_or_tell(current_profile) Then
            set_status_slot("Profile: " & Path.GetFileNameWithoutExtension(current_profile.filepath) & " (saved)", status_slots.profile)
        End If
    End Sub

    Private Sub save_current_config_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save_current_config_menu.Click
        save_current_profile()
    End Sub

    ''' <summary>
    ''' Asks for a name; Nothing on Cancel. The dialog itself refuses an empty name.
    ''' </summary>
    Private Function ask_profile_name() As String
        Using dialog As New config_name_dialog()
            ' Returning inside Using still disposes the dialog.
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return Nothing
            Return dialog.config_name.Text
        End Using
    End Function

    Private Sub create_new_config_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles create_new_config_menu.Click
        Dim name As String = ask_profile_name()
        If name Is Nothing Then Exit Sub
        Dim config As New Profile()
        ' A new profile starts from the defaults, not from the form.
        config.load_defaults()
        config.set_value("Name", name)
        config.filepath = profile_path(name)
        save_new_profile(config)
    End Sub

    Private Sub SaveProfileAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveProfileAsToolStripMenuItem.Click
        Dim name As String = ask_profile_name()
        If name Is Nothing Then Exit Sub
        Dim config As New Profile()
        ' Copying first carries over keys that no control shows, such as last_profile when the
        ' current profile is the default; form_to_profile then overwrites the rest.
        copy_values(current_profile, config)
        form_to_profile(config)
        config.set_value("Name", name)
        config.filepath = profile_path(name)
        save_new_profile(config)
    End Sub

    Private Sub save_new_profile(ByVal config As Profile)
        ' A name of "Default" gives default_profile's path, so its values go into the shared
        ' object rather than a second one.
        If config.filepath = default_profile.filepath Then config = default_profile_with(config)
        If save_profile_or_tell(config) Then
            build_profiles_menu()
            ' The new profile is only listed and used once the save has worked.
            use_profile(config)
        End If
    End Sub

    ''' <summary>
    ''' A new profile named Default replaces the default one's values but keeps its object.
    ''' </summary>
    Private Function default_profile_with(ByVal config As Profile) As Profile
        ' Clearing matters because copy_values only adds and overwrites; it never removes a key.
        default_profile.clear_variables()
        copy_values(config, default_profile)
        Return default_profile
    End Function

    Private Sub copy_values(ByVal source As Profile, ByVal destination As Profile)
        For Each pair As KeyValuePair(Of String, String) In source.values
            ' Keys already in destination but missing from source stay as they were.
            destination.set_value(pair.Key, pair.Value)
        Next
    End Sub
End Class
