Imports System.Reflection

Public Class WindowTests

    <Fact>
    Public Sub every_declared_control_is_placed_and_each_tab_has_controls()
        Dim form As MainForm = new_main_form()
        ' Every instance field whose type is a control, apart from forms, must hold a control that
        ' has a parent.
        For Each declared As FieldInfo In GetType(MainForm).GetFields(BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
            If GetType(Control).IsAssignableFrom(declared.FieldType) AndAlso Not GetType(Form).IsAssignableFrom(declared.FieldType) Then
                Dim placed As Control = CType(declared.GetValue(form), Control)
                Assert.True(placed IsNot Nothing AndAlso placed.Parent IsNot Nothing, declared.Name & " is not placed")
            End If
        Next
        For Each page As TabPage In form.TabControl1.TabPages.Cast(Of TabPage).Concat(form.TabControl2.TabPages.Cast(Of TabPage))
            Assert.NotEmpty(page.Controls)
        Next
        ' The exact item counts catch menu items that are added or lost.
        Assert.Equal(5, form.profile_menu.DropDownItems.Count)
        Assert.Equal(3, form.nf_context_menu.MenuItems.Count)
        form.Close()
    End Sub

    <Fact>
    Public Sub status_slots_join_in_enum_order_and_overwrite()
        Dim form As MainForm = new_main_form()
        ' Slots are joined with " | " in the order of the enum and not the order of the calls, so
        ' alarm comes before snooze, and the profile name always comes last.
        form.set_status_slot("snoozing", MainForm.status_slots.snooze)
        form.set_status_slot("ringing", MainForm.status_slots.alarm)
        ' Writing the alarm slot a second time replaces "ringing" instead of adding another part.
        form.set_status_slot("stopped", MainForm.status_slots.alarm)
        Assert.Equal("stopped | snoozing | Profile: Default", form.status_text.Text)
        ' An empty string removes the slot and its separator.
        form.set_status_slot("", MainForm.status_slots.snooze)
        Assert.Equal("stopped | Profile: Default", form.status_text.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub time_format_radios_set_the_pickers_format()
        Dim form As MainForm = new_main_form()
        form.time_12hr.Checked = True
        ' With "h" and "tt" the picker shows 12-hour time with AM/PM, and with "H" it shows
        ' 24-hour time.
        Assert.Equal("h:mm:ss tt", form.atime.CustomFormat)
        form.time_24hr.Checked = True
        Assert.Equal("H:mm:ss", form.atime.CustomFormat)
        form.Close()
    End Sub

    <Fact>
    Public Sub option_boxes_enable_their_numbers_and_set_the_snooze_mode()
        Dim form As MainForm = new_main_form()
        form.fadein_effect_check.Checked = True
        Assert.True(form.fadein_effect_seconds.Enabled)
        form.fadein_effect_check.Checked = False
        Assert.False(form.fadein_effect_seconds.Enabled)
        form.alternate_volume_check.Checked = True
        Assert.True(form.GroupBox13.Enabled)
        form.snooze_enabled.Checked = False
        Assert.False(form.snooze_seconds.Enabled)
        ' Unticking snooze disables its seconds box and also switches the form's snooze mode.
        Assert.Equal(MainForm.snooze_modes.disabled, form.snooze_mode)
        form.snooze_enabled.Checked = True
        Assert.Equal(MainForm.snooze_modes.enabled, form.snooze_mode)
        form.Close()
    End Sub

    <Fact>
    Public Sub show_tooltips_switches_the_controls_tips()
        Dim form As MainForm = new_main_form()
        Assert.True(form.mtooltip.Active)
        ' Switching tips off only deactivates the tooltip component; the tip text itself stays
        ' set.
        Assert.NotEmpty(form.mtooltip.GetToolTip(form.activation_button))
        form.show_tooltips.Checked = False
        Assert.False(form.mtooltip.Active)
        form.Close()
    End Sub

    <Fact>
    Public Sub welcome_panel_hides_for_good()
        Dim folder As String = new_folder()
        Dim form As MainForm = new_main_form(folder)
        Assert.True(form.Panel1.Visible)
        ' The hide button has to be stored in the folder, so a new form over the same folder
        ' starts with the welcome panel hidden.
        click(form.Button20)
        form.Close()
        form = new_main_form(folder)
        Assert.False(form.Panel1.Visible)
        ' This button brings the welcome panel back even after it was hidden.
        click(form.Button10)
        Assert.True(form.Panel1.Visible)
        form.Close()
    End Sub

    <Fact>
    Public Sub exit_after_a_reminder_closes_every_window_and_saves_the_profile()
        Dim folder As String = new_folder()
        Dim form As MainForm = new_main_form(folder)
        form.speak_text.Checked = False
        click(form.reminder_test_button)
        ' Closing the reminder first means that only the main form is left open for the exit to
        ' close.
        CType(field(form, "reminder"), reminder_form).close_reminder()
        form.snooze_seconds.Value = 42
        ' Exit from the tray menu while the program's message loop runs, as it does for a user.
        form.BeginInvoke(New MethodInvoker(Sub() form.MenuItem2.PerformClick()))
        ' `Application.Run` returns once the exit has closed the form, after which no open forms
        ' may be left.
        Application.Run(form)
        Assert.Empty(Application.OpenForms)
        form = new_main_form(folder)
        ' A new form over the same folder reads back 42, so exiting has to save the profile before
        ' it closes.
        Assert.Equal(42D, form.snooze_seconds.Value)
        form.Close()
    End Sub
End Class
