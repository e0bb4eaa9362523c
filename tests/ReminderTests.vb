''' <summary>
''' Checks the reminder window against MainForm's settings and the speech wrapper. The test button
''' fills %t with a clock time and copies the font, colour and alignment; closing the window reports
''' in the status bar, empty text gives a built-in message, and closing MainForm disposes the
''' reminder. The background dialog previews a colour on the shown reminder but changes the shared
''' settings only on OK, and it refuses OK with a missing image. Speech accepts only voice indexes
''' inside the list; with a slow espeak-ng first on PATH, the recorded input is first once, then
''' second twice.
''' </summary>
Public Class ReminderTests

    Private Function shown_reminder(ByVal form As MainForm) As reminder_form
        Return CType(field(form, "reminder"), reminder_form)
    End Function

    <Fact>
    Public Sub test_button_shows_the_forms_text_time_font_colour_and_position()
        Dim form As MainForm = new_main_form()
        form.speak_text.Checked = False
        form.reminder_text.Text = "Up at %t!"
        form.font_chooser.Font = New Font("Arial", 20, FontStyle.Bold)
        form.colorchooser.Color = Color.Yellow
        form.a_tr.Checked = True
        click(form.reminder_test_button)
        Dim reminder As reminder_form = shown_reminder(form)
        Assert.True(reminder.Visible)
        Assert.Matches("^Up at \d+:\d\d:\d\d!$", reminder.Label1.Text)
        Assert.Equal(20.0F, reminder.Label1.Font.Size)
        Assert.Equal(Color.Yellow.ToArgb(), reminder.Label1.ForeColor.ToArgb())
        Assert.Equal(ContentAlignment.TopRight, reminder.Label1.TextAlign)
        Assert.False(reminder.snoozen_button.Visible)
        click(reminder.Button1)
        Assert.False(reminder.Visible)
        Assert.Contains("The reminder was closed", form.status_text.Text)
        form.reminder_text.Text = ""
        click(form.reminder_test_button)
        Assert.Equal("This is the reminder form.  Snooze is not enabled right now.", reminder.Label1.Text)
        form.Close()
        Assert.True(reminder.IsDisposed)
    End Sub

    <Fact>
    Public Sub background_preview_shows_the_colour_and_cancel_keeps_the_settings()
        Dim form As MainForm = new_main_form()
        Dim global_settings As reminder_settings = GlobalReminderSettings.getInstance().get_global_reminder_settings()
        Dim previewed As Color
        with_dialogs(Sub() click(form.reminder_background_button), Sub(dialog As Form)
                                                                        Dim background As choose_background = CType(dialog, choose_background)
                                                                        background.Label1.BackColor = Color.Blue
                                                                        background.Button1.PerformClick()
                                                                        previewed = shown_reminder(form).bk.BackColor
                                                                        background.cancel_button.PerformClick()
                                                                    End Sub)
        Assert.Equal(Color.Blue.ToArgb(), previewed.ToArgb())
        Assert.Same(global_settings, GlobalReminderSettings.getInstance().get_global_reminder_settings())
        Assert.Equal(Color.Black.ToArgb(), global_settings.background_color.ToArgb())
        with_dialogs(Sub() click(form.reminder_background_button), Sub(dialog As Form)
                                                                        CType(dialog, choose_background).Label1.BackColor = Color.Green
                                                                        CType(dialog, choose_background).ok_button.PerformClick()
                                                                    End Sub)
        Assert.Equal(Color.Green.ToArgb(), GlobalReminderSettings.getInstance().get_global_reminder_settings().background_color.ToArgb())
        form.Close()
    End Sub

    <Fact>
    Public Sub ok_with_a_missing_background_image_keeps_the_dialog_open()
        Dim form As MainForm = new_main_form()
        Dim stayed_open As Boolean
        with_dialogs(Sub() click(form.reminder_background_button), Sub(dialog As Form)
                                                                        Dim background As choose_background = CType(dialog, choose_background)
                                                                        background.image_path.Text = "/no/such/image.png"
                                                                        background.use_bk_image.Checked = True
                                                                        background.ok_button.PerformClick()
                                                                        stayed_open = (background.DialogResult = DialogResult.None)
                                                                        background.cancel_button.PerformClick()
                                                                    End Sub, press("OK"))
        Assert.True(stayed_open)
        Assert.False(GlobalReminderSettings.getInstance().get_global_reminder_settings().use_background_image)
        form.Close()
    End Sub

    <Fact>
    Public Sub speech_takes_only_a_listed_voice()
        Dim form As MainForm = new_main_form()
        Assert.NotEmpty(form.voice_list.Items)
        Assert.False(tts_wrapper.speak_text("hello", -1, 1))
        Assert.False(tts_wrapper.speak_text("hello", form.voice_list.Items.Count, 1))
        Assert.True(tts_wrapper.speak_text("hello", 0, 1))
        tts_wrapper.stop_speaking()
        ' An espeak-ng that takes a while, as with a sound card, and notes what it was given.
        Dim folder As String = new_folder()
        Dim slow_speaker As String = IO.Path.Combine(folder, "espeak-ng")
        IO.File.WriteAllText(slow_speaker, "#!/bin/sh" & vbLf & "[ ""$1"" = --voices ] && exec /usr/bin/espeak-ng ""$@""" & vbLf & "cat >> ""$0.said""; echo >> ""$0.said""; sleep 0.3" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & slow_speaker).WaitForExit()
        Dim old_path As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & ":" & old_path)
        Try
            tts_wrapper.speak_text("first", 0, 1)
            Threading.Thread.Sleep(100)
            tts_wrapper.speak_text("second", 0, 2)
            Dim said As String = slow_speaker & ".said"
            Assert.True(wait_for(Function() IO.File.Exists(said) AndAlso IO.File.ReadAllText(said) = "first" & vbLf & "second" & vbLf & "second" & vbLf, 3))
        Finally
            Environment.SetEnvironmentVariable("PATH", old_path)
        End Try
        form.Close()
    End Sub
End Class
