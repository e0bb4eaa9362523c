Imports System.IO

Public Class ProfileTests

    <Fact>
    Public Sub first_start_makes_the_default_profile_and_shows_it()
        ' A new empty data folder makes this the first start.
        Dim folder As String = new_folder()
        Dim form As MainForm = new_main_form(folder)
        Assert.True(File.Exists(Path.Combine(folder, "Default.xml")))
        Assert.Equal(300D, form.snooze_seconds.Value)
        Assert.True(form.day_sun.Checked)
        Assert.Equal("http://", form.command_file_textbox.Text)
        ' SelectedIndex is zero-based, so the third entry is index 2.
        Assert.Equal(3, form.timer_intervals_combo.SelectedIndex + 1)
        Assert.Equal("Default", form.configs_menu.DropDownItems(0).Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub saved_values_come_back_in_the_next_start()
        Dim folder As String = new_folder()
        Dim form As MainForm = new_main_form(folder)
        ' With autosave off, the values reach the file only through the save menu below.
        form.autosave_config.Checked = False
        form.snooze_seconds.Value = 123
        form.day_mon.Checked = False
        form.reminder_text.Text = "Get up"
        form.atime.Value = Today.AddHours(7).AddMinutes(8).AddSeconds(9)
        ' The 12-hour choice comes back after reload as the picker's custom format h:mm:ss tt.
        form.time_12hr.Checked = True
        form.a_br.Checked = True
        form.colorchooser.Color = Color.Red
        form.o_wmp.Checked = True
        form.save_current_config_menu.PerformClick()
        form.Close()
        form = new_main_form(folder)
        Assert.Equal(123D, form.snooze_seconds.Value)
        Assert.False(form.day_mon.Checked)
        Assert.Equal("Get up", form.reminder_text.Text)
        Assert.Equal(New TimeSpan(7, 8, 9), form.atime.Value.TimeOfDay)
        Assert.Equal("h:mm:ss tt", form.atime.CustomFormat)
        Assert.True(form.a_br.Checked)
        ' Colours are compared by ARGB, because a named Color and the same value read back don't
        ' compare Equal.
        Assert.Equal(Color.Red.ToArgb(), form.colorchooser.Color.ToArgb())
        Assert.True(form.o_wmp.Checked)
        form.Close()
    End Sub

    ''' <summary>
    ''' Finds a profile's submenu by its text; the cast expects each drop-down item to be a
    ''' config_menu_item.
    ''' </summary>
    Private Function menu_item(ByVal form As MainForm, ByVal name As String) As config_menu_item
        Return form.configs_menu.DropDownItems.Cast(Of config_menu_item).FirstOrDefault(Function(item) item.Text = name)
    End Function

    ''' <summary>
    ''' Answers the name dialog with the given name; a refused name is then cancelled so the test
    ''' doesn't hang.
    ''' </summary>
    Private Function name_dialog(ByVal name As String) As Action(Of Form)
        Return Sub(dialog As Form)
                   CType(dialog, config_name_dialog).config_name.Text = name
                   CType(dialog, config_name_dialog).Button1.PerformClick()
                   ' A refused name leaves the dialog open; the user then cancels.
                   If dialog.DialogResult = DialogResult.None Then CType(dialog, config_name_dialog).Button2.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub create_use_save_as_and_delete_through_the_menu()
        Dim folder As String = new_folder()
        Dim form As MainForm = new_main_form(folder)
        form.autosave_config.Checked = False
        ' An empty name is refused with a message box, answered OK, and no profile is added.
        with_dialogs(Sub() form.create_new_config_menu.PerformClick(), name_dialog(""), press("OK"))
        Assert.Equal(1, form.configs_menu.DropDownItems.Count)
        with_dialogs(Sub() form.create_new_config_menu.PerformClick(), name_dialog("Work"))
        Assert.True(File.Exists(Path.Combine(folder, "Work.xml")))
        Assert.Contains("Profile: Work", form.status_text.Text)
        form.snooze_seconds.Value = 77
        ' Save as stores the current 77 under Late, while Work keeps the defaults it was created
        ' with.
        with_dialogs(Sub() form.SaveProfileAsToolStripMenuItem.PerformClick(), name_dialog("Late"))
        form.snooze_seconds.Value = 5
        menu_item(form, "Work").select_profile_menu.PerformClick()
        Assert.Equal(300D, form.snooze_seconds.Value)
        menu_item(form, "Late").select_profile_menu.PerformClick()
        Assert.Equal(77D, form.snooze_seconds.Value)
        ' Creating Late again adds no second menu entry (still Default, Work, Late), and the form
        ' then shows default values.
        with_dialogs(Sub() form.create_new_config_menu.PerformClick(), name_dialog("Late"))
        Assert.Equal(3, form.configs_menu.DropDownItems.Count)
        Assert.Equal(300D, form.snooze_seconds.Value)
        ' A Yes to the confirmation deletes the file and the menu entry and falls back to Default.
        with_dialogs(Sub() menu_item(form, "Late").delete_profile_menu.PerformClick(), press("Yes"))
        Assert.False(File.Exists(Path.Combine(folder, "Late.xml")))
        Assert.Null(menu_item(form, "Late"))
        Assert.Contains("Profile: Default", form.status_text.Text)
        Assert.Equal(1, menu_item(form, "Default").DropDownItems.Count)
        form.Close()
    End Sub

    <Fact>
    Public Sub the_last_profile_used_is_loaded_at_start()
        Dim folder As String = new_folder()
        Dim form As MainForm = new_main_form(folder)
        ' Autosave is on by default, so closing saves Work's text, and the next start loads Work
        ' as the last profile used.
        with_dialogs(Sub() form.create_new_config_menu.PerformClick(), name_dialog("Work"))
        form.reminder_text.Text = "Work day"
        form.Close()
        form = new_main_form(folder)
        Assert.Equal("Work day", form.reminder_text.Text)
        Assert.Contains("Profile: Work", form.status_text.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub a_damaged_profile_tells_its_error_and_gives_the_defaults()
        Dim folder As String = new_folder()
        ' A UTF-16 file whose content the loader rejects; the error appears in a message box and
        ' the defaults take over.
        File.WriteAllText(Path.Combine(folder, "Default.xml"), "<Settings><Value>1</Value></Settings>", Text.Encoding.Unicode)
        Dim form As MainForm = Nothing
        ' The form is assigned inside the action because its constructor opens the modal box that
        ' must be answered.
        with_dialogs(Sub() form = new_main_form(folder), press("OK"))
        Assert.Contains("Default.xml was not able to be loaded", CType(field(form, "default_profile"), Profile).errmsg)
        Assert.Equal(300D, form.snooze_seconds.Value)
        form.Close()
    End Sub

    <Fact>
    Public Sub save_profile_returns_true_and_the_file_reads_back()
        Dim config As New Profile()
        config.filepath = Path.Combine(new_folder(), "p.xml")
        Assert.True(config.create_default_profile())
        ' The < checks that text needing escaping survives a save and a load; all values are
        ' compared at once.
        config.set_value("Reminder_text", "a < b")
        config.save_profile()
        Dim again As New Profile()
        again.filepath = config.filepath
        Assert.True(again.load_profile())
        Assert.Equal(config.values, again.values)
    End Sub
End Class
