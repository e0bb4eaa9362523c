''' <summary>
''' The reminder window, its font, colour, position and background, and the voices that speak it.
''' </summary>
Partial Public Class MainForm

    ''' <summary>
    ''' One reminder window for each MainForm; made on first use.
    ''' </summary>
    Private reminder As reminder_form
    ''' <summary>
    ''' Set while this form hides the reminder itself, so that reminder_closed doesn't take it for
    ''' the user closing it.
    ''' </summary>
    Private hiding_reminder As Boolean = False

    Private Function get_reminder() As reminder_form
        If reminder Is Nothing Then
            reminder = New reminder_form()
            reminder.mparent = Me
        End If
        Return reminder
    End Function

    Private Sub fill_voice_list()
        voice_list.Items.Clear()
        Dim voices As SpeechLib.ISpeechObjectTokens = tts_wrapper.populate_voices()
        For i As Integer = 0 To voices.Count - 1
            voice_list.Items.Add(voices.Item(i).GetDescription())
        Next
    End Sub

    ''' <summary>
    ''' The form's reminder choices into rms; the background fields are left to the background
    ''' dialog.
    ''' </summary>
    Public Sub retrieve_rms_from_interface(ByVal rms As reminder_settings)
        rms.reminder_text = reminder_text.Text
        rms.text_font = font_chooser.Font
        rms.forecolor = colorchooser.Color
        rms.text_align = checked_alignment()
    End Sub

    ''' <summary>
    ''' Shows a copy of rms, so that snoozing_is_allowed doesn't change the caller's settings.
    ''' </summary>
    Public Sub display_reminder(ByVal rms As reminder_settings, ByVal snoozing_allowed As Boolean)
        Dim shown As reminder_settings = rms.clone()
        shown.snoozing_is_allowed = snoozing_allowed
        get_reminder().show_reminder(shown)
        set_status_slot("The reminder is showing", status_slots.reminder)
    End Sub

    Public Sub preview_reminder(ByVal rms As reminder_settings)
        retrieve_rms_from_interface(rms)
        display_reminder(rms, False)
    End Sub

    ''' <summary>
    ''' Closing the reminder while the alarm rings stops the alarm.
    ''' </summary>
    Public Sub reminder_closed()
        set_status_slot("The reminder was closed", status_slots.reminder)
        If is_ringing AndAlso Not hiding_reminder Then stop_alarm()
    End Sub

    Private Sub hide_reminder()
        If reminder Is Nothing OrElse Not reminder.Visible Then Exit Sub
        hiding_reminder = True
        reminder.close_reminder()
        hiding_reminder = False
    End Sub

    Private Sub reminder_font_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reminder_font_button.Click
        font_chooser.ShowDialog(Me)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        colorchooser.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The dialog edits a copy; only OK makes it the global settings.
    ''' </summary>
    Private Sub reminder_background_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reminder_background_button.Click
        Using dialog As New choose_background()
            dialog.load_settings(GlobalReminderSettings.getInstance().get_global_reminder_settings().clone(), Me)
            If dialog.ShowDialog(Me) = DialogResult.OK Then
                GlobalReminderSettings.getInstance().set_global_reminder_settings(dialog.selected_rms)
            End If
        End Using
    End Sub
End Class
