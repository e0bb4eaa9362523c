Imports System.IO

''' <summary>
''' The window itself: its start and close, the status bar, the tray icon and the handlers that only
''' change other controls of the form.
''' </summary>
Partial Public Class MainForm

    Public Enum snooze_modes
        disabled
        enabled
    End Enum

    ''' <summary>
    ''' Follows snooze_enabled; the reminder's Snooze button does nothing while disabled.
    ''' </summary>
    Public snooze_mode As snooze_modes = snooze_modes.enabled

    ''' <summary>
    ''' One text for each status_slots slot; Nothing or "" hides the slot.
    ''' </summary>
    Private status_slot_texts(9) As String

    ''' <summary>
    ''' The bar shows the slots that have a text, in the enum's order, e.g. "The alarm is off |
    ''' Profile: Default".
    ''' </summary>
    Public Sub set_status_slot(ByVal text As String, ByVal slot As status_slots)
        status_slot_texts(slot) = text
        status_text.Text = String.Join(" | ", status_slot_texts.Where(Function(s) Not String.IsNullOrEmpty(s)))
    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If dataDirectory Is Nothing Then
            dataDirectory = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ProductName)
        End If
        Directory.CreateDirectory(dataDirectory)
        fill_voice_list()
        load_start_profile()
        ' Shows what the helper reads, without writing it back through the box's handler.
        RemoveHandler windows_prompt_for_password_check.CheckedChanged, AddressOf windows_prompt_for_password_check_CheckedChanged
        windows_prompt_for_password_check.Checked = does_windows_lock_screen()
        AddHandler windows_prompt_for_password_check.CheckedChanged, AddressOf windows_prompt_for_password_check_CheckedChanged
        flash_timer_Tick(Nothing, Nothing)
        flash_timer.Start()
        If activate_alarm_on_startup.Checked Then activate_alarm()
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If autosave_config.Checked AndAlso current_profile IsNot Nothing Then save_current_profile()
        ' A hidden reminder would hold the program open after the last window has closed.
        If reminder IsNot Nothing Then reminder.Dispose()
        reminder = Nothing
        nf1.Visible = False
    End Sub

    ''' <summary>
    ''' Once a second: the clock, and the snooze's count-down while snoozing.
    ''' </summary>
    Private Sub flash_timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flash_timer.Tick
        current_time.Text = Now.ToString(atime.CustomFormat)
        If is_snoozing Then
            snooze_lbl.Text = "Snoozing: " & CInt(Math.Max(0, (snooze_ends - Now).TotalSeconds)) & " seconds left"
        End If
    End Sub

    Private Sub set_to_now_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set_to_now.Click
        atime.Value = Now
    End Sub

    Private Sub set_to_plus_five_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set_to_plus_five.Click
        atime.Value = Now.AddMinutes(5)
    End Sub

    Private Sub set_to_plus_10_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set_to_plus_10_button.Click
        atime.Value = Now.AddMinutes(10)
    End Sub

    ''' <summary>
    ''' The reminder's %t and the clock use atime's format.
    ''' </summary>
    Private Sub time_format_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles time_12hr.CheckedChanged, time_24hr.CheckedChanged
        atime.CustomFormat = If(time_12hr.Checked, "h:mm:ss tt", "H:mm:ss")
    End Sub

    ''' <summary>
    ''' Each box enables the numbers and lists that belong to it; snooze_enabled also sets
    ''' snooze_mode.
    ''' </summary>
    Private Sub option_checks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fadein_effect_check.CheckedChanged, random_effect_check.CheckedChanged, extreme_random_effect_check.CheckedChanged, set_volume_effect_check.CheckedChanged, alternate_volume_check.CheckedChanged, failsafe_alarm.CheckedChanged, insomniac_checkbox.CheckedChanged, speak_text.CheckedChanged, snooze_enabled.CheckedChanged
        fadein_effect_seconds.Enabled = fadein_effect_check.Checked
        random_effect_seconds.Enabled = random_effect_check.Checked
        extreme_random_effect_seconds.Enabled = extreme_random_effect_check.Checked
        effect_volume_percent_amount.Enabled = set_volume_effect_check.Checked
        alt_vol_times.Enabled = alternate_volume_check.Checked
        GroupBox13.Enabled = alternate_volume_check.Checked
        failsafe_seconds.Enabled = failsafe_alarm.Checked
        insomniac_seconds.Enabled = insomniac_checkbox.Checked
        voice_list.Enabled = speak_text.Checked
        repeat_text.Enabled = speak_text.Checked
        For Each c As Control In GroupBox16.Controls
            If c IsNot snooze_enabled Then c.Enabled = snooze_enabled.Checked
        Next
        snooze_mode = If(snooze_enabled.Checked, snooze_modes.enabled, snooze_modes.disabled)
    End Sub

    Private Sub show_tooltips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles show_tooltips.CheckedChanged
        mtooltip.Active = show_tooltips.Checked
    End Sub

    ''' <summary>
    ''' A second alarm window; it shares dataDirectory and alarm_mutex with this one.
    ''' </summary>
    Private Sub launch_new_alarm_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles launch_new_alarm_menu.Click
        Dim another_alarm As New MainForm()
        another_alarm.Show()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Panel1.Visible = True
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Panel1.Visible = False
        default_profile.set_value("is_first_run", "False")
        save_profile_or_tell(default_profile)
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Show()
        WindowState = FormWindowState.Normal
        Activate()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        stop_alarm()
    End Sub

    ''' <summary>
    ''' A reminder cancels every Closing, so the reminders go first; then each window's FormClosing
    ''' saves its profile as the program exits.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        For Each open_reminder As reminder_form In Application.OpenForms.OfType(Of reminder_form)().ToList()
            open_reminder.Dispose()
        Next
        Application.Exit()
    End Sub
End Class
