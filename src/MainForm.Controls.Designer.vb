Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents stop_mute_btn As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents SaveProfileAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents timer_intervals_combo As System.Windows.Forms.ComboBox
    Friend WithEvents initially_mute_volume As System.Windows.Forms.CheckBox
    Friend WithEvents hunt_you_down_check As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents on_snooze_mute_volume_check As System.Windows.Forms.CheckBox
    Friend WithEvents on_snooze_turn_off_monitor_check As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents backup_alarm_minutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents check_for_conflicts_button As System.Windows.Forms.Button
    Friend WithEvents set_to_now As System.Windows.Forms.Button
    Friend WithEvents set_to_plus_five As System.Windows.Forms.Button
    Friend WithEvents set_to_plus_10_button As System.Windows.Forms.Button
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents predefined_forced_check_box As System.Windows.Forms.CheckBox
    Friend WithEvents load_predefined_action As System.Windows.Forms.Button
    Friend WithEvents predefined_action_list As System.Windows.Forms.ComboBox
    Friend WithEvents windows_prompt_for_password_check As System.Windows.Forms.CheckBox
    Friend WithEvents time_24hr As System.Windows.Forms.RadioButton
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents loader As System.Windows.Forms.OpenFileDialog
    Friend WithEvents l_alarms As System.Windows.Forms.ListView
    Friend WithEvents mtooltip As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents font_chooser As System.Windows.Forms.FontDialog
    Friend WithEvents colorchooser As System.Windows.Forms.ColorDialog
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents wake_comp As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents day_sun As System.Windows.Forms.CheckBox
    Friend WithEvents day_sat As System.Windows.Forms.CheckBox
    Friend WithEvents day_fri As System.Windows.Forms.CheckBox
    Friend WithEvents day_thu As System.Windows.Forms.CheckBox
    Friend WithEvents day_wed As System.Windows.Forms.CheckBox
    Friend WithEvents day_tue As System.Windows.Forms.CheckBox
    Friend WithEvents day_mon As System.Windows.Forms.CheckBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents activation_button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents atime As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents prevent_idleness As System.Windows.Forms.CheckBox
    Friend WithEvents show_tooltips As System.Windows.Forms.CheckBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents wakeupsetting As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents run_at_start_check As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents insomniac_timeout As System.Windows.Forms.Timer
End Class
