Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.profile_menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.save_current_config_menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.create_new_config_menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveProfileAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.configs_menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.launch_new_alarm_menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.standby_menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.hibernate_menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.status_text_container = New System.Windows.Forms.StatusStrip()
        Me.status_text = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.atime = New System.Windows.Forms.DateTimePicker()
        Me.current_time = New System.Windows.Forms.Label()
        Me.set_to_now = New System.Windows.Forms.Button()
        Me.set_to_plus_five = New System.Windows.Forms.Button()
        Me.set_to_plus_10_button = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.time_12hr = New System.Windows.Forms.RadioButton()
        Me.time_24hr = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.day_mon = New System.Windows.Forms.CheckBox()
        Me.day_tue = New System.Windows.Forms.CheckBox()
        Me.day_wed = New System.Windows.Forms.CheckBox()
        Me.day_thu = New System.Windows.Forms.CheckBox()
        Me.day_fri = New System.Windows.Forms.CheckBox()
        Me.day_sat = New System.Windows.Forms.CheckBox()
        Me.day_sun = New System.Windows.Forms.CheckBox()
        Me.wake_comp = New System.Windows.Forms.CheckBox()
        Me.activated_label = New System.Windows.Forms.TextBox()
        Me.activation_button = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.stop_alarm_panel = New System.Windows.Forms.Panel()
        Me.stop_alarm_lbl = New System.Windows.Forms.Label()
        Me.stop_alarm_btn = New System.Windows.Forms.Button()
        Me.stop_backup_alarm_panel = New System.Windows.Forms.Panel()
        Me.stop_backup_alarm_lbl = New System.Windows.Forms.Label()
        Me.stop_backup_alarm_btn = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.snooze_lbl = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.abort_snooze_btn = New System.Windows.Forms.Button()
        Me.stop_mute_panel = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.stop_mute_btn = New System.Windows.Forms.Button()
        Me.insomniac_panel = New System.Windows.Forms.Panel()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.o_default = New System.Windows.Forms.RadioButton()
        Me.o_wmp = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.file_text_box = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.command_file_textbox = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.command_params_textbox = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.shell_action = New System.Windows.Forms.ComboBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.predefined_action_list = New System.Windows.Forms.ComboBox()
        Me.predefined_forced_check_box = New System.Windows.Forms.CheckBox()
        Me.load_predefined_action = New System.Windows.Forms.Button()
        Me.unmute_effect_check = New System.Windows.Forms.CheckBox()
        Me.set_volume_effect_check = New System.Windows.Forms.CheckBox()
        Me.effect_volume_percent_amount = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.fadein_effect_check = New System.Windows.Forms.CheckBox()
        Me.fadein_effect_seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.random_effect_check = New System.Windows.Forms.CheckBox()
        Me.random_effect_seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.extreme_random_effect_check = New System.Windows.Forms.CheckBox()
        Me.extreme_random_effect_seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.alternate_volume_check = New System.Windows.Forms.CheckBox()
        Me.alt_vol_times = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.initially_mute_volume = New System.Windows.Forms.CheckBox()
        Me.hunt_you_down_check = New System.Windows.Forms.CheckBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.alt_max_volume = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.alt_min_volume = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.alt_fade_seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.alt_max_seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.alt_fade_out_seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.alt_mute_seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.reminder_text = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.speak_text = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.voice_list = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.repeat_text = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.a_tl = New System.Windows.Forms.RadioButton()
        Me.a_tc = New System.Windows.Forms.RadioButton()
        Me.a_tr = New System.Windows.Forms.RadioButton()
        Me.a_ml = New System.Windows.Forms.RadioButton()
        Me.a_mc = New System.Windows.Forms.RadioButton()
        Me.a_mr = New System.Windows.Forms.RadioButton()
        Me.a_bl = New System.Windows.Forms.RadioButton()
        Me.a_bc = New System.Windows.Forms.RadioButton()
        Me.a_br = New System.Windows.Forms.RadioButton()
        Me.reminder_font_button = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.reminder_background_button = New System.Windows.Forms.Button()
        Me.reminder_test_button = New System.Windows.Forms.Button()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.snooze_enabled = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.snooze_seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.enforce_snooze_limit = New System.Windows.Forms.CheckBox()
        Me.snooze_limits = New System.Windows.Forms.NumericUpDown()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.snooze_replay_alarm = New System.Windows.Forms.CheckBox()
        Me.snooze_set_volume = New System.Windows.Forms.CheckBox()
        Me.snooze_volume = New System.Windows.Forms.NumericUpDown()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.snooze_file = New System.Windows.Forms.TextBox()
        Me.snooze_file_browse = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.snooze_cmd_line = New System.Windows.Forms.TextBox()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.on_snooze_mute_volume_check = New System.Windows.Forms.CheckBox()
        Me.on_snooze_turn_off_monitor_check = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.action_dr = New System.Windows.Forms.NumericUpDown()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.action_ve = New System.Windows.Forms.NumericUpDown()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.action_of = New System.Windows.Forms.NumericUpDown()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.action_mf = New System.Windows.Forms.NumericUpDown()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.use_backup_alarm = New System.Windows.Forms.CheckBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.backup_alarm_minutes = New System.Windows.Forms.NumericUpDown()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.test_backup_alarm_btn = New System.Windows.Forms.Button()
        Me.constantly_set_volume = New System.Windows.Forms.CheckBox()
        Me.constant_volume_level = New System.Windows.Forms.NumericUpDown()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.failsafe_alarm = New System.Windows.Forms.CheckBox()
        Me.failsafe_seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.insomniac_checkbox = New System.Windows.Forms.CheckBox()
        Me.insomniac_seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.check_for_conflicts_button = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.l_alarms = New System.Windows.Forms.ListView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.test_standby_seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.test_hibernate_seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.run_at_start_check = New System.Windows.Forms.CheckBox()
        Me.activate_alarm_on_startup = New System.Windows.Forms.CheckBox()
        Me.autosave_config = New System.Windows.Forms.CheckBox()
        Me.prevent_idleness = New System.Windows.Forms.CheckBox()
        Me.show_tooltips = New System.Windows.Forms.CheckBox()
        Me.windows_prompt_for_password_check = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.wakeupsetting = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.timer_intervals_combo = New System.Windows.Forms.ComboBox()
        Me.show_capabilities_btn = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.gray_icon_pb = New System.Windows.Forms.PictureBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.yellow_icon_pb = New System.Windows.Forms.PictureBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.red_icon_pb = New System.Windows.Forms.PictureBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.alarm_checker = New System.Windows.Forms.Timer(Me.components)
        Me.flash_timer = New System.Windows.Forms.Timer(Me.components)
        Me.constant_volume_setter = New System.Windows.Forms.Timer(Me.components)
        Me.backup_timer_alerter = New System.Windows.Forms.Timer(Me.components)
        Me.insomniac_timeout = New System.Windows.Forms.Timer(Me.components)
        Me.mtooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.nf1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.loader = New System.Windows.Forms.OpenFileDialog()
        Me.font_chooser = New System.Windows.Forms.FontDialog()
        Me.colorchooser = New System.Windows.Forms.ColorDialog()
        Me.nf_context_menu = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.profile_menu, Me.standby_menu, Me.hibernate_menu})
        '
        'profile_menu
        '
        Me.profile_menu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.save_current_config_menu, Me.create_new_config_menu, Me.SaveProfileAsToolStripMenuItem, Me.configs_menu, Me.launch_new_alarm_menu})
        Me.profile_menu.Text = "Profile"
        Me.save_current_config_menu.Text = "Save current profile"
        Me.create_new_config_menu.Text = "Create new profile..."
        Me.SaveProfileAsToolStripMenuItem.Text = "Save profile as..."
        Me.configs_menu.Text = "Profiles"
        Me.launch_new_alarm_menu.Text = "Launch new alarm"
        Me.standby_menu.Text = "Test standby"
        Me.hibernate_menu.Text = "Test hibernate"
        '
        'status_text_container
        '
        Me.status_text_container.Items.Add(Me.status_text)
        '
        'TabControl1
        '
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        '
        'TabPage1
        '
        Me.TabPage1.Text = "Alarm"
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.wake_comp)
        Me.TabPage1.Controls.Add(Me.activated_label)
        Me.TabPage1.Controls.Add(Me.activation_button)
        Me.TabPage1.Controls.Add(Me.Button12)
        Me.TabPage1.Controls.Add(Me.stop_alarm_panel)
        Me.TabPage1.Controls.Add(Me.stop_backup_alarm_panel)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.stop_mute_panel)
        Me.TabPage1.Controls.Add(Me.insomniac_panel)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.TabControl2)
        '
        'TabPage3
        '
        Me.TabPage3.Text = "Tests"
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.test_standby_seconds)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.test_hibernate_seconds)
        Me.TabPage3.Controls.Add(Me.Label41)
        '
        'TabPage2
        '
        Me.TabPage2.Text = "Settings"
        Me.TabPage2.Controls.Add(Me.run_at_start_check)
        Me.TabPage2.Controls.Add(Me.activate_alarm_on_startup)
        Me.TabPage2.Controls.Add(Me.autosave_config)
        Me.TabPage2.Controls.Add(Me.prevent_idleness)
        Me.TabPage2.Controls.Add(Me.show_tooltips)
        Me.TabPage2.Controls.Add(Me.windows_prompt_for_password_check)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.wakeupsetting)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.timer_intervals_combo)
        Me.TabPage2.Controls.Add(Me.show_capabilities_btn)
        Me.TabPage2.Controls.Add(Me.Button18)
        '
        'TabPage4
        '
        Me.TabPage4.Text = "About"
        Me.TabPage4.Controls.Add(Me.PictureBox1)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.LinkLabel1)
        Me.TabPage4.Controls.Add(Me.LinkLabel2)
        Me.TabPage4.Controls.Add(Me.LinkLabel4)
        Me.TabPage4.Controls.Add(Me.TextBox3)
        Me.TabPage4.Controls.Add(Me.TextBox4)
        Me.TabPage4.Controls.Add(Me.Button10)
        Me.TabPage4.Controls.Add(Me.GroupBox18)
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(250, 80)
        Me.GroupBox1.Text = "Alarm time"
        Me.GroupBox1.Controls.Add(Me.atime)
        Me.GroupBox1.Controls.Add(Me.current_time)
        Me.GroupBox1.Controls.Add(Me.set_to_now)
        Me.GroupBox1.Controls.Add(Me.set_to_plus_five)
        Me.GroupBox1.Controls.Add(Me.set_to_plus_10_button)
        '
        'atime
        '
        Me.atime.Location = New System.Drawing.Point(10, 20)
        Me.atime.Size = New System.Drawing.Size(110, 20)
        Me.atime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.atime.CustomFormat = "H:mm:ss"
        Me.atime.ShowUpDown = True
        '
        'current_time
        '
        Me.current_time.AutoSize = True
        Me.current_time.Location = New System.Drawing.Point(130, 23)
        Me.current_time.Text = ""
        '
        'set_to_now
        '
        Me.set_to_now.Location = New System.Drawing.Point(10, 48)
        Me.set_to_now.Size = New System.Drawing.Size(70, 25)
        Me.set_to_now.Text = "Now"
        '
        'set_to_plus_five
        '
        Me.set_to_plus_five.Location = New System.Drawing.Point(85, 48)
        Me.set_to_plus_five.Size = New System.Drawing.Size(75, 25)
        Me.set_to_plus_five.Text = "+5 min"
        '
        'set_to_plus_10_button
        '
        Me.set_to_plus_10_button.Location = New System.Drawing.Point(165, 48)
        Me.set_to_plus_10_button.Size = New System.Drawing.Size(75, 25)
        Me.set_to_plus_10_button.Text = "+10 min"
        '
        'GroupBox9
        '
        Me.GroupBox9.Location = New System.Drawing.Point(5, 88)
        Me.GroupBox9.Size = New System.Drawing.Size(250, 45)
        Me.GroupBox9.Text = "Time format"
        Me.GroupBox9.Controls.Add(Me.time_12hr)
        Me.GroupBox9.Controls.Add(Me.time_24hr)
        '
        'time_12hr
        '
        Me.time_12hr.AutoSize = True
        Me.time_12hr.Location = New System.Drawing.Point(10, 18)
        Me.time_12hr.Text = "12 hour"
        '
        'time_24hr
        '
        Me.time_24hr.AutoSize = True
        Me.time_24hr.Location = New System.Drawing.Point(120, 18)
        Me.time_24hr.Text = "24 hour"
        Me.time_24hr.Checked = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(260, 5)
        Me.GroupBox7.Size = New System.Drawing.Size(200, 128)
        Me.GroupBox7.Text = "Days"
        Me.GroupBox7.Controls.Add(Me.day_mon)
        Me.GroupBox7.Controls.Add(Me.day_tue)
        Me.GroupBox7.Controls.Add(Me.day_wed)
        Me.GroupBox7.Controls.Add(Me.day_thu)
        Me.GroupBox7.Controls.Add(Me.day_fri)
        Me.GroupBox7.Controls.Add(Me.day_sat)
        Me.GroupBox7.Controls.Add(Me.day_sun)
        '
        'day_mon
        '
        Me.day_mon.AutoSize = True
        Me.day_mon.Location = New System.Drawing.Point(10, 18)
        Me.day_mon.Text = "Monday"
        '
        'day_tue
        '
        Me.day_tue.AutoSize = True
        Me.day_tue.Location = New System.Drawing.Point(10, 43)
        Me.day_tue.Text = "Tuesday"
        '
        'day_wed
        '
        Me.day_wed.AutoSize = True
        Me.day_wed.Location = New System.Drawing.Point(10, 68)
        Me.day_wed.Text = "Wednesday"
        '
        'day_thu
        '
        Me.day_thu.AutoSize = True
        Me.day_thu.Location = New System.Drawing.Point(10, 93)
        Me.day_thu.Text = "Thursday"
        '
        'day_fri
        '
        Me.day_fri.AutoSize = True
        Me.day_fri.Location = New System.Drawing.Point(105, 18)
        Me.day_fri.Text = "Friday"
        '
        'day_sat
        '
        Me.day_sat.AutoSize = True
        Me.day_sat.Location = New System.Drawing.Point(105, 43)
        Me.day_sat.Text = "Saturday"
        '
        'day_sun
        '
        Me.day_sun.AutoSize = True
        Me.day_sun.Location = New System.Drawing.Point(105, 68)
        Me.day_sun.Text = "Sunday"
        '
        'wake_comp
        '
        Me.wake_comp.AutoSize = True
        Me.wake_comp.Location = New System.Drawing.Point(465, 5)
        Me.wake_comp.Text = "Wake the computer for the alarm"
        Me.mtooltip.SetToolTip(Me.wake_comp, "Wakes the computer from standby or hibernation before the alarm; the Settings tab says how long before")
        '
        'activated_label
        '
        Me.activated_label.Location = New System.Drawing.Point(465, 30)
        Me.activated_label.Size = New System.Drawing.Size(310, 20)
        Me.activated_label.Text = ""
        Me.mtooltip.SetToolTip(Me.activated_label, "The text the tray icon shows while the alarm is active")
        '
        'activation_button
        '
        Me.activation_button.Location = New System.Drawing.Point(465, 56)
        Me.activation_button.Size = New System.Drawing.Size(100, 28)
        Me.activation_button.Text = "Activate"
        Me.mtooltip.SetToolTip(Me.activation_button, "Turns the alarm on for the checked days, or off again")
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(570, 56)
        Me.Button12.Size = New System.Drawing.Size(100, 28)
        Me.Button12.Text = "Test alarm"
        Me.mtooltip.SetToolTip(Me.Button12, "Rings the alarm now, with every action, to try it out")
        '
        'stop_alarm_panel
        '
        Me.stop_alarm_panel.Location = New System.Drawing.Point(465, 88)
        Me.stop_alarm_panel.Size = New System.Drawing.Size(155, 47)
        Me.stop_alarm_panel.Visible = False
        Me.stop_alarm_panel.Controls.Add(Me.stop_alarm_lbl)
        Me.stop_alarm_panel.Controls.Add(Me.stop_alarm_btn)
        '
        'stop_alarm_lbl
        '
        Me.stop_alarm_lbl.AutoSize = True
        Me.stop_alarm_lbl.Location = New System.Drawing.Point(3, 2)
        Me.stop_alarm_lbl.Text = "The alarm is ringing."
        '
        'stop_alarm_btn
        '
        Me.stop_alarm_btn.Location = New System.Drawing.Point(3, 19)
        Me.stop_alarm_btn.Size = New System.Drawing.Size(145, 25)
        Me.stop_alarm_btn.Text = "Stop alarm"
        '
        'stop_backup_alarm_panel
        '
        Me.stop_backup_alarm_panel.Location = New System.Drawing.Point(625, 88)
        Me.stop_backup_alarm_panel.Size = New System.Drawing.Size(155, 47)
        Me.stop_backup_alarm_panel.Visible = False
        Me.stop_backup_alarm_panel.Controls.Add(Me.stop_backup_alarm_lbl)
        Me.stop_backup_alarm_panel.Controls.Add(Me.stop_backup_alarm_btn)
        '
        'stop_backup_alarm_lbl
        '
        Me.stop_backup_alarm_lbl.AutoSize = True
        Me.stop_backup_alarm_lbl.Location = New System.Drawing.Point(3, 2)
        Me.stop_backup_alarm_lbl.Text = "The backup alarm is set."
        '
        'stop_backup_alarm_btn
        '
        Me.stop_backup_alarm_btn.Location = New System.Drawing.Point(3, 19)
        Me.stop_backup_alarm_btn.Size = New System.Drawing.Size(145, 25)
        Me.stop_backup_alarm_btn.Text = "Stop backup alarm"
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(5, 138)
        Me.Panel2.Size = New System.Drawing.Size(270, 74)
        Me.Panel2.Visible = False
        Me.Panel2.Controls.Add(Me.snooze_lbl)
        Me.Panel2.Controls.Add(Me.GroupBox17)
        '
        'snooze_lbl
        '
        Me.snooze_lbl.AutoSize = True
        Me.snooze_lbl.Location = New System.Drawing.Point(3, 2)
        Me.snooze_lbl.Text = "Snoozing"
        '
        'GroupBox17
        '
        Me.GroupBox17.Location = New System.Drawing.Point(3, 20)
        Me.GroupBox17.Size = New System.Drawing.Size(262, 52)
        Me.GroupBox17.Text = "Snooze"
        Me.GroupBox17.Controls.Add(Me.Label48)
        Me.GroupBox17.Controls.Add(Me.abort_snooze_btn)
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(8, 22)
        Me.Label48.Text = "Rings again after that."
        '
        'abort_snooze_btn
        '
        Me.abort_snooze_btn.Location = New System.Drawing.Point(150, 17)
        Me.abort_snooze_btn.Size = New System.Drawing.Size(105, 26)
        Me.abort_snooze_btn.Text = "Stop snoozing"
        '
        'stop_mute_panel
        '
        Me.stop_mute_panel.Location = New System.Drawing.Point(280, 138)
        Me.stop_mute_panel.Size = New System.Drawing.Size(180, 74)
        Me.stop_mute_panel.Visible = False
        Me.stop_mute_panel.Controls.Add(Me.Label25)
        Me.stop_mute_panel.Controls.Add(Me.stop_mute_btn)
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 2)
        Me.Label25.Text = "The volume is muted."
        '
        'stop_mute_btn
        '
        Me.stop_mute_btn.Location = New System.Drawing.Point(3, 22)
        Me.stop_mute_btn.Size = New System.Drawing.Size(100, 26)
        Me.stop_mute_btn.Text = "Unmute"
        '
        'insomniac_panel
        '
        Me.insomniac_panel.Location = New System.Drawing.Point(465, 138)
        Me.insomniac_panel.Size = New System.Drawing.Size(155, 74)
        Me.insomniac_panel.Visible = False
        Me.insomniac_panel.Controls.Add(Me.Label60)
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(3, 2)
        Me.Label60.Size = New System.Drawing.Size(150, 70)
        Me.Label60.Text = "Insomniac mode: the alarm rings once more soon."
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(625, 138)
        Me.Panel1.Size = New System.Drawing.Size(155, 74)
        Me.Panel1.Visible = False
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Button20)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 2)
        Me.Label15.Text = "Welcome!"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(3, 18)
        Me.Label17.Size = New System.Drawing.Size(150, 28)
        Me.Label17.Text = "Set the time and days, then press Activate."
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(3, 47)
        Me.Button20.Size = New System.Drawing.Size(70, 25)
        Me.Button20.Text = "Hide"
        '
        'TabControl2
        '
        Me.TabControl2.Location = New System.Drawing.Point(3, 215)
        Me.TabControl2.Size = New System.Drawing.Size(777, 270)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Controls.Add(Me.TabPage10)
        '
        'TabPage5
        '
        Me.TabPage5.Text = "Media file"
        Me.TabPage5.Controls.Add(Me.GroupBox6)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.file_text_box)
        Me.TabPage5.Controls.Add(Me.Button2)
        Me.TabPage5.Controls.Add(Me.Button3)
        '
        'TabPage6
        '
        Me.TabPage6.Text = "Program"
        Me.TabPage6.Controls.Add(Me.Label11)
        Me.TabPage6.Controls.Add(Me.command_file_textbox)
        Me.TabPage6.Controls.Add(Me.Button11)
        Me.TabPage6.Controls.Add(Me.Label12)
        Me.TabPage6.Controls.Add(Me.command_params_textbox)
        Me.TabPage6.Controls.Add(Me.Label36)
        Me.TabPage6.Controls.Add(Me.shell_action)
        Me.TabPage6.Controls.Add(Me.Button13)
        Me.TabPage6.Controls.Add(Me.GroupBox19)
        '
        'TabPage7
        '
        Me.TabPage7.Text = "Volume"
        Me.TabPage7.Controls.Add(Me.unmute_effect_check)
        Me.TabPage7.Controls.Add(Me.set_volume_effect_check)
        Me.TabPage7.Controls.Add(Me.effect_volume_percent_amount)
        Me.TabPage7.Controls.Add(Me.Label21)
        Me.TabPage7.Controls.Add(Me.fadein_effect_check)
        Me.TabPage7.Controls.Add(Me.fadein_effect_seconds)
        Me.TabPage7.Controls.Add(Me.Label2)
        Me.TabPage7.Controls.Add(Me.random_effect_check)
        Me.TabPage7.Controls.Add(Me.random_effect_seconds)
        Me.TabPage7.Controls.Add(Me.Label14)
        Me.TabPage7.Controls.Add(Me.extreme_random_effect_check)
        Me.TabPage7.Controls.Add(Me.extreme_random_effect_seconds)
        Me.TabPage7.Controls.Add(Me.Label23)
        Me.TabPage7.Controls.Add(Me.alternate_volume_check)
        Me.TabPage7.Controls.Add(Me.alt_vol_times)
        Me.TabPage7.Controls.Add(Me.Label8)
        Me.TabPage7.Controls.Add(Me.initially_mute_volume)
        Me.TabPage7.Controls.Add(Me.hunt_you_down_check)
        Me.TabPage7.Controls.Add(Me.GroupBox13)
        '
        'TabPage8
        '
        Me.TabPage8.Text = "Reminder"
        Me.TabPage8.Controls.Add(Me.GroupBox10)
        Me.TabPage8.Controls.Add(Me.GroupBox11)
        Me.TabPage8.Controls.Add(Me.GroupBox4)
        Me.TabPage8.Controls.Add(Me.reminder_font_button)
        Me.TabPage8.Controls.Add(Me.Button8)
        Me.TabPage8.Controls.Add(Me.reminder_background_button)
        Me.TabPage8.Controls.Add(Me.reminder_test_button)
        '
        'TabPage9
        '
        Me.TabPage9.Text = "Snooze"
        Me.TabPage9.Controls.Add(Me.GroupBox16)
        Me.TabPage9.Controls.Add(Me.GroupBox12)
        Me.TabPage9.Controls.Add(Me.GroupBox15)
        '
        'TabPage10
        '
        Me.TabPage10.Text = "Backup alarm"
        Me.TabPage10.Controls.Add(Me.use_backup_alarm)
        Me.TabPage10.Controls.Add(Me.GroupBox14)
        Me.TabPage10.Controls.Add(Me.Label9)
        Me.TabPage10.Controls.Add(Me.test_backup_alarm_btn)
        Me.TabPage10.Controls.Add(Me.constantly_set_volume)
        Me.TabPage10.Controls.Add(Me.constant_volume_level)
        Me.TabPage10.Controls.Add(Me.Label46)
        Me.TabPage10.Controls.Add(Me.GroupBox8)
        Me.TabPage10.Controls.Add(Me.GroupBox3)
        Me.TabPage10.Controls.Add(Me.check_for_conflicts_button)
        Me.TabPage10.Controls.Add(Me.Button4)
        Me.TabPage10.Controls.Add(Me.l_alarms)
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox6.Size = New System.Drawing.Size(300, 48)
        Me.GroupBox6.Text = "Player"
        Me.GroupBox6.Controls.Add(Me.o_default)
        Me.GroupBox6.Controls.Add(Me.o_wmp)
        '
        'o_default
        '
        Me.o_default.AutoSize = True
        Me.o_default.Location = New System.Drawing.Point(10, 18)
        Me.o_default.Text = "Default player"
        Me.o_default.Checked = True
        '
        'o_wmp
        '
        Me.o_wmp.AutoSize = True
        Me.o_wmp.Location = New System.Drawing.Point(130, 18)
        Me.o_wmp.Text = "Windows Media Player"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 65)
        Me.Label10.Text = "File to play:"
        '
        'file_text_box
        '
        Me.file_text_box.Location = New System.Drawing.Point(5, 85)
        Me.file_text_box.Size = New System.Drawing.Size(450, 20)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(460, 83)
        Me.Button2.Size = New System.Drawing.Size(90, 25)
        Me.Button2.Text = "Browse..."
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(555, 83)
        Me.Button3.Size = New System.Drawing.Size(90, 25)
        Me.Button3.Text = "Play now"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 8)
        Me.Label11.Text = "Program:"
        '
        'command_file_textbox
        '
        Me.command_file_textbox.Location = New System.Drawing.Point(100, 5)
        Me.command_file_textbox.Size = New System.Drawing.Size(355, 20)
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(460, 3)
        Me.Button11.Size = New System.Drawing.Size(90, 25)
        Me.Button11.Text = "Browse..."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(5, 35)
        Me.Label12.Text = "Arguments:"
        '
        'command_params_textbox
        '
        Me.command_params_textbox.Location = New System.Drawing.Point(100, 32)
        Me.command_params_textbox.Size = New System.Drawing.Size(355, 20)
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(5, 62)
        Me.Label36.Text = "Action:"
        '
        'shell_action
        '
        Me.shell_action.Location = New System.Drawing.Point(100, 59)
        Me.shell_action.Size = New System.Drawing.Size(120, 21)
        Me.shell_action.Items.AddRange(New Object() {"open", "edit", "print"})
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(460, 30)
        Me.Button13.Size = New System.Drawing.Size(90, 25)
        Me.Button13.Text = "Run now"
        '
        'GroupBox19
        '
        Me.GroupBox19.Location = New System.Drawing.Point(5, 90)
        Me.GroupBox19.Size = New System.Drawing.Size(450, 55)
        Me.GroupBox19.Text = "Power action"
        Me.GroupBox19.Controls.Add(Me.predefined_action_list)
        Me.GroupBox19.Controls.Add(Me.predefined_forced_check_box)
        Me.GroupBox19.Controls.Add(Me.load_predefined_action)
        '
        'predefined_action_list
        '
        Me.predefined_action_list.Location = New System.Drawing.Point(10, 20)
        Me.predefined_action_list.Size = New System.Drawing.Size(150, 21)
        Me.predefined_action_list.Items.AddRange(New Object() {"Standby", "Hibernate"})
        '
        'predefined_forced_check_box
        '
        Me.predefined_forced_check_box.AutoSize = True
        Me.predefined_forced_check_box.Location = New System.Drawing.Point(170, 20)
        Me.predefined_forced_check_box.Text = "Forced"
        '
        'load_predefined_action
        '
        Me.load_predefined_action.Location = New System.Drawing.Point(330, 18)
        Me.load_predefined_action.Size = New System.Drawing.Size(100, 25)
        Me.load_predefined_action.Text = "Use"
        '
        'unmute_effect_check
        '
        Me.unmute_effect_check.AutoSize = True
        Me.unmute_effect_check.Location = New System.Drawing.Point(5, 5)
        Me.unmute_effect_check.Text = "Unmute the volume"
        '
        'set_volume_effect_check
        '
        Me.set_volume_effect_check.AutoSize = True
        Me.set_volume_effect_check.Location = New System.Drawing.Point(5, 30)
        Me.set_volume_effect_check.Text = "Set the volume to"
        '
        'effect_volume_percent_amount
        '
        Me.effect_volume_percent_amount.Location = New System.Drawing.Point(200, 30)
        Me.effect_volume_percent_amount.Size = New System.Drawing.Size(60, 20)
        Me.effect_volume_percent_amount.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(265, 32)
        Me.Label21.Text = "%"
        '
        'fadein_effect_check
        '
        Me.fadein_effect_check.AutoSize = True
        Me.fadein_effect_check.Location = New System.Drawing.Point(5, 55)
        Me.fadein_effect_check.Text = "Fade in over"
        '
        'fadein_effect_seconds
        '
        Me.fadein_effect_seconds.Location = New System.Drawing.Point(200, 55)
        Me.fadein_effect_seconds.Size = New System.Drawing.Size(60, 20)
        Me.fadein_effect_seconds.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(265, 57)
        Me.Label2.Text = "seconds"
        '
        'random_effect_check
        '
        Me.random_effect_check.AutoSize = True
        Me.random_effect_check.Location = New System.Drawing.Point(5, 80)
        Me.random_effect_check.Text = "Random volume for"
        '
        'random_effect_seconds
        '
        Me.random_effect_seconds.Location = New System.Drawing.Point(200, 80)
        Me.random_effect_seconds.Size = New System.Drawing.Size(60, 20)
        Me.random_effect_seconds.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(265, 82)
        Me.Label14.Text = "seconds"
        '
        'extreme_random_effect_check
        '
        Me.extreme_random_effect_check.AutoSize = True
        Me.extreme_random_effect_check.Location = New System.Drawing.Point(5, 105)
        Me.extreme_random_effect_check.Text = "Extreme random volume for"
        '
        'extreme_random_effect_seconds
        '
        Me.extreme_random_effect_seconds.Location = New System.Drawing.Point(200, 105)
        Me.extreme_random_effect_seconds.Size = New System.Drawing.Size(60, 20)
        Me.extreme_random_effect_seconds.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(265, 107)
        Me.Label23.Text = "seconds"
        '
        'alternate_volume_check
        '
        Me.alternate_volume_check.AutoSize = True
        Me.alternate_volume_check.Location = New System.Drawing.Point(5, 130)
        Me.alternate_volume_check.Text = "Alternate the volume"
        '
        'alt_vol_times
        '
        Me.alt_vol_times.Location = New System.Drawing.Point(200, 130)
        Me.alt_vol_times.Size = New System.Drawing.Size(60, 20)
        Me.alt_vol_times.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(265, 132)
        Me.Label8.Text = "times"
        '
        'initially_mute_volume
        '
        Me.initially_mute_volume.AutoSize = True
        Me.initially_mute_volume.Location = New System.Drawing.Point(5, 155)
        Me.initially_mute_volume.Text = "Mute the volume first"
        '
        'hunt_you_down_check
        '
        Me.hunt_you_down_check.AutoSize = True
        Me.hunt_you_down_check.Location = New System.Drawing.Point(5, 180)
        Me.hunt_you_down_check.Text = "Hunt you down"
        '
        'GroupBox13
        '
        Me.GroupBox13.Location = New System.Drawing.Point(370, 5)
        Me.GroupBox13.Size = New System.Drawing.Size(400, 130)
        Me.GroupBox13.Text = "Alternating volume"
        Me.GroupBox13.Controls.Add(Me.Label26)
        Me.GroupBox13.Controls.Add(Me.alt_max_volume)
        Me.GroupBox13.Controls.Add(Me.Label27)
        Me.GroupBox13.Controls.Add(Me.alt_min_volume)
        Me.GroupBox13.Controls.Add(Me.Label28)
        Me.GroupBox13.Controls.Add(Me.alt_fade_seconds)
        Me.GroupBox13.Controls.Add(Me.Label29)
        Me.GroupBox13.Controls.Add(Me.Label30)
        Me.GroupBox13.Controls.Add(Me.alt_max_seconds)
        Me.GroupBox13.Controls.Add(Me.Label31)
        Me.GroupBox13.Controls.Add(Me.Label32)
        Me.GroupBox13.Controls.Add(Me.alt_fade_out_seconds)
        Me.GroupBox13.Controls.Add(Me.Label33)
        Me.GroupBox13.Controls.Add(Me.Label34)
        Me.GroupBox13.Controls.Add(Me.alt_mute_seconds)
        Me.GroupBox13.Controls.Add(Me.Label35)
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 24)
        Me.Label26.Text = "Loudest (%)"
        '
        'alt_max_volume
        '
        Me.alt_max_volume.Location = New System.Drawing.Point(90, 22)
        Me.alt_max_volume.Size = New System.Drawing.Size(55, 20)
        Me.alt_max_volume.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 56)
        Me.Label27.Text = "Quietest (%)"
        '
        'alt_min_volume
        '
        Me.alt_min_volume.Location = New System.Drawing.Point(90, 54)
        Me.alt_min_volume.Size = New System.Drawing.Size(55, 20)
        Me.alt_min_volume.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 88)
        Me.Label28.Text = "Fade in"
        '
        'alt_fade_seconds
        '
        Me.alt_fade_seconds.Location = New System.Drawing.Point(90, 86)
        Me.alt_fade_seconds.Size = New System.Drawing.Size(55, 20)
        Me.alt_fade_seconds.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(150, 88)
        Me.Label29.Text = "s"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(205, 24)
        Me.Label30.Text = "Stay loud"
        '
        'alt_max_seconds
        '
        Me.alt_max_seconds.Location = New System.Drawing.Point(285, 22)
        Me.alt_max_seconds.Size = New System.Drawing.Size(55, 20)
        Me.alt_max_seconds.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(345, 24)
        Me.Label31.Text = "s"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(205, 56)
        Me.Label32.Text = "Fade out"
        '
        'alt_fade_out_seconds
        '
        Me.alt_fade_out_seconds.Location = New System.Drawing.Point(285, 54)
        Me.alt_fade_out_seconds.Size = New System.Drawing.Size(55, 20)
        Me.alt_fade_out_seconds.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(345, 56)
        Me.Label33.Text = "s"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(205, 88)
        Me.Label34.Text = "Stay muted"
        '
        'alt_mute_seconds
        '
        Me.alt_mute_seconds.Location = New System.Drawing.Point(285, 86)
        Me.alt_mute_seconds.Size = New System.Drawing.Size(55, 20)
        Me.alt_mute_seconds.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(345, 88)
        Me.Label35.Text = "s"
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox10.Size = New System.Drawing.Size(300, 110)
        Me.GroupBox10.Text = "Reminder text"
        Me.GroupBox10.Controls.Add(Me.reminder_text)
        '
        'reminder_text
        '
        Me.reminder_text.Location = New System.Drawing.Point(8, 18)
        Me.reminder_text.Size = New System.Drawing.Size(284, 84)
        Me.reminder_text.Multiline = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Location = New System.Drawing.Point(5, 120)
        Me.GroupBox11.Size = New System.Drawing.Size(300, 105)
        Me.GroupBox11.Text = "Speech"
        Me.GroupBox11.Controls.Add(Me.speak_text)
        Me.GroupBox11.Controls.Add(Me.Label18)
        Me.GroupBox11.Controls.Add(Me.voice_list)
        Me.GroupBox11.Controls.Add(Me.Label19)
        Me.GroupBox11.Controls.Add(Me.repeat_text)
        '
        'speak_text
        '
        Me.speak_text.AutoSize = True
        Me.speak_text.Location = New System.Drawing.Point(8, 18)
        Me.speak_text.Text = "Speak the reminder"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 48)
        Me.Label18.Text = "Voice:"
        '
        'voice_list
        '
        Me.voice_list.Location = New System.Drawing.Point(70, 45)
        Me.voice_list.Size = New System.Drawing.Size(220, 21)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 76)
        Me.Label19.Text = "Repeat:"
        '
        'repeat_text
        '
        Me.repeat_text.Location = New System.Drawing.Point(70, 73)
        Me.repeat_text.Size = New System.Drawing.Size(60, 20)
        Me.repeat_text.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(315, 5)
        Me.GroupBox4.Size = New System.Drawing.Size(150, 110)
        Me.GroupBox4.Text = "Text position"
        Me.GroupBox4.Controls.Add(Me.a_tl)
        Me.GroupBox4.Controls.Add(Me.a_tc)
        Me.GroupBox4.Controls.Add(Me.a_tr)
        Me.GroupBox4.Controls.Add(Me.a_ml)
        Me.GroupBox4.Controls.Add(Me.a_mc)
        Me.GroupBox4.Controls.Add(Me.a_mr)
        Me.GroupBox4.Controls.Add(Me.a_bl)
        Me.GroupBox4.Controls.Add(Me.a_bc)
        Me.GroupBox4.Controls.Add(Me.a_br)
        '
        'a_tl
        '
        Me.a_tl.Location = New System.Drawing.Point(25, 22)
        Me.a_tl.Size = New System.Drawing.Size(20, 20)
        '
        'a_tc
        '
        Me.a_tc.Location = New System.Drawing.Point(70, 22)
        Me.a_tc.Size = New System.Drawing.Size(20, 20)
        '
        'a_tr
        '
        Me.a_tr.Location = New System.Drawing.Point(115, 22)
        Me.a_tr.Size = New System.Drawing.Size(20, 20)
        '
        'a_ml
        '
        Me.a_ml.Location = New System.Drawing.Point(25, 50)
        Me.a_ml.Size = New System.Drawing.Size(20, 20)
        '
        'a_mc
        '
        Me.a_mc.Location = New System.Drawing.Point(70, 50)
        Me.a_mc.Size = New System.Drawing.Size(20, 20)
        Me.a_mc.Checked = True
        '
        'a_mr
        '
        Me.a_mr.Location = New System.Drawing.Point(115, 50)
        Me.a_mr.Size = New System.Drawing.Size(20, 20)
        '
        'a_bl
        '
        Me.a_bl.Location = New System.Drawing.Point(25, 78)
        Me.a_bl.Size = New System.Drawing.Size(20, 20)
        '
        'a_bc
        '
        Me.a_bc.Location = New System.Drawing.Point(70, 78)
        Me.a_bc.Size = New System.Drawing.Size(20, 20)
        '
        'a_br
        '
        Me.a_br.Location = New System.Drawing.Point(115, 78)
        Me.a_br.Size = New System.Drawing.Size(20, 20)
        '
        'reminder_font_button
        '
        Me.reminder_font_button.Location = New System.Drawing.Point(480, 10)
        Me.reminder_font_button.Size = New System.Drawing.Size(130, 25)
        Me.reminder_font_button.Text = "Font..."
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(480, 40)
        Me.Button8.Size = New System.Drawing.Size(130, 25)
        Me.Button8.Text = "Text color..."
        '
        'reminder_background_button
        '
        Me.reminder_background_button.Location = New System.Drawing.Point(480, 70)
        Me.reminder_background_button.Size = New System.Drawing.Size(130, 25)
        Me.reminder_background_button.Text = "Background..."
        '
        'reminder_test_button
        '
        Me.reminder_test_button.Location = New System.Drawing.Point(480, 100)
        Me.reminder_test_button.Size = New System.Drawing.Size(130, 25)
        Me.reminder_test_button.Text = "Test reminder"
        '
        'GroupBox16
        '
        Me.GroupBox16.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox16.Size = New System.Drawing.Size(400, 205)
        Me.GroupBox16.Text = "Snooze"
        Me.GroupBox16.Controls.Add(Me.snooze_enabled)
        Me.GroupBox16.Controls.Add(Me.Label42)
        Me.GroupBox16.Controls.Add(Me.snooze_seconds)
        Me.GroupBox16.Controls.Add(Me.Label43)
        Me.GroupBox16.Controls.Add(Me.enforce_snooze_limit)
        Me.GroupBox16.Controls.Add(Me.snooze_limits)
        Me.GroupBox16.Controls.Add(Me.Label61)
        Me.GroupBox16.Controls.Add(Me.snooze_replay_alarm)
        Me.GroupBox16.Controls.Add(Me.snooze_set_volume)
        Me.GroupBox16.Controls.Add(Me.snooze_volume)
        Me.GroupBox16.Controls.Add(Me.Label47)
        Me.GroupBox16.Controls.Add(Me.Label44)
        Me.GroupBox16.Controls.Add(Me.snooze_file)
        Me.GroupBox16.Controls.Add(Me.snooze_file_browse)
        Me.GroupBox16.Controls.Add(Me.Label45)
        Me.GroupBox16.Controls.Add(Me.snooze_cmd_line)
        Me.GroupBox16.Controls.Add(Me.Button26)
        '
        'snooze_enabled
        '
        Me.snooze_enabled.AutoSize = True
        Me.snooze_enabled.Location = New System.Drawing.Point(10, 18)
        Me.snooze_enabled.Text = "Enable snooze"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(10, 45)
        Me.Label42.Text = "Snooze for"
        '
        'snooze_seconds
        '
        Me.snooze_seconds.Location = New System.Drawing.Point(190, 43)
        Me.snooze_seconds.Size = New System.Drawing.Size(60, 20)
        Me.snooze_seconds.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        Me.mtooltip.SetToolTip(Me.snooze_seconds, "How long each snooze lasts, in seconds")
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(255, 45)
        Me.Label43.Text = "seconds"
        '
        'enforce_snooze_limit
        '
        Me.enforce_snooze_limit.AutoSize = True
        Me.enforce_snooze_limit.Location = New System.Drawing.Point(10, 68)
        Me.enforce_snooze_limit.Text = "Allow at most"
        '
        'snooze_limits
        '
        Me.snooze_limits.Location = New System.Drawing.Point(190, 68)
        Me.snooze_limits.Size = New System.Drawing.Size(60, 20)
        Me.snooze_limits.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(255, 70)
        Me.Label61.Text = "snoozes"
        '
        'snooze_replay_alarm
        '
        Me.snooze_replay_alarm.AutoSize = True
        Me.snooze_replay_alarm.Location = New System.Drawing.Point(10, 93)
        Me.snooze_replay_alarm.Text = "Ring the alarm again after a snooze"
        '
        'snooze_set_volume
        '
        Me.snooze_set_volume.AutoSize = True
        Me.snooze_set_volume.Location = New System.Drawing.Point(10, 118)
        Me.snooze_set_volume.Text = "Then set the volume to"
        '
        'snooze_volume
        '
        Me.snooze_volume.Location = New System.Drawing.Point(190, 118)
        Me.snooze_volume.Size = New System.Drawing.Size(60, 20)
        Me.snooze_volume.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(255, 120)
        Me.Label47.Text = "%"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 148)
        Me.Label44.Text = "File:"
        '
        'snooze_file
        '
        Me.snooze_file.Location = New System.Drawing.Point(85, 145)
        Me.snooze_file.Size = New System.Drawing.Size(215, 20)
        '
        'snooze_file_browse
        '
        Me.snooze_file_browse.Location = New System.Drawing.Point(305, 143)
        Me.snooze_file_browse.Size = New System.Drawing.Size(85, 25)
        Me.snooze_file_browse.Text = "Browse..."
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(10, 176)
        Me.Label45.Text = "Arguments:"
        '
        'snooze_cmd_line
        '
        Me.snooze_cmd_line.Location = New System.Drawing.Point(85, 173)
        Me.snooze_cmd_line.Size = New System.Drawing.Size(215, 20)
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(305, 171)
        Me.Button26.Size = New System.Drawing.Size(85, 25)
        Me.Button26.Text = "Test"
        '
        'GroupBox12
        '
        Me.GroupBox12.Location = New System.Drawing.Point(410, 5)
        Me.GroupBox12.Size = New System.Drawing.Size(360, 48)
        Me.GroupBox12.Text = "On snooze"
        Me.GroupBox12.Controls.Add(Me.on_snooze_mute_volume_check)
        Me.GroupBox12.Controls.Add(Me.on_snooze_turn_off_monitor_check)
        '
        'on_snooze_mute_volume_check
        '
        Me.on_snooze_mute_volume_check.AutoSize = True
        Me.on_snooze_mute_volume_check.Location = New System.Drawing.Point(10, 18)
        Me.on_snooze_mute_volume_check.Text = "Mute the volume"
        '
        'on_snooze_turn_off_monitor_check
        '
        Me.on_snooze_turn_off_monitor_check.AutoSize = True
        Me.on_snooze_turn_off_monitor_check.Location = New System.Drawing.Point(170, 18)
        Me.on_snooze_turn_off_monitor_check.Text = "Turn off the monitor"
        '
        'GroupBox15
        '
        Me.GroupBox15.Location = New System.Drawing.Point(410, 58)
        Me.GroupBox15.Size = New System.Drawing.Size(360, 152)
        Me.GroupBox15.Text = "Action delays (seconds after the alarm time)"
        Me.GroupBox15.Controls.Add(Me.Label50)
        Me.GroupBox15.Controls.Add(Me.action_dr)
        Me.GroupBox15.Controls.Add(Me.Label51)
        Me.GroupBox15.Controls.Add(Me.Label52)
        Me.GroupBox15.Controls.Add(Me.action_ve)
        Me.GroupBox15.Controls.Add(Me.Label53)
        Me.GroupBox15.Controls.Add(Me.Label54)
        Me.GroupBox15.Controls.Add(Me.action_of)
        Me.GroupBox15.Controls.Add(Me.Label55)
        Me.GroupBox15.Controls.Add(Me.Label56)
        Me.GroupBox15.Controls.Add(Me.action_mf)
        Me.GroupBox15.Controls.Add(Me.Label57)
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(10, 24)
        Me.Label50.Text = "Reminder"
        '
        'action_dr
        '
        Me.action_dr.Location = New System.Drawing.Point(110, 22)
        Me.action_dr.Size = New System.Drawing.Size(70, 20)
        Me.action_dr.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        Me.mtooltip.SetToolTip(Me.action_dr, "Seconds after the alarm time before the reminder shows")
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(185, 24)
        Me.Label51.Text = "seconds"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(10, 54)
        Me.Label52.Text = "Volume"
        '
        'action_ve
        '
        Me.action_ve.Location = New System.Drawing.Point(110, 52)
        Me.action_ve.Size = New System.Drawing.Size(70, 20)
        Me.action_ve.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        Me.mtooltip.SetToolTip(Me.action_ve, "Seconds after the alarm time before the volume is set")
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(185, 54)
        Me.Label53.Text = "seconds"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(10, 84)
        Me.Label54.Text = "Program"
        '
        'action_of
        '
        Me.action_of.Location = New System.Drawing.Point(110, 82)
        Me.action_of.Size = New System.Drawing.Size(70, 20)
        Me.action_of.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        Me.mtooltip.SetToolTip(Me.action_of, "Seconds after the alarm time before the program runs")
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(185, 84)
        Me.Label55.Text = "seconds"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(10, 114)
        Me.Label56.Text = "Media file"
        '
        'action_mf
        '
        Me.action_mf.Location = New System.Drawing.Point(110, 112)
        Me.action_mf.Size = New System.Drawing.Size(70, 20)
        Me.action_mf.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        Me.mtooltip.SetToolTip(Me.action_mf, "Seconds after the alarm time before the media file plays")
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(185, 114)
        Me.Label57.Text = "seconds"
        '
        'use_backup_alarm
        '
        Me.use_backup_alarm.AutoSize = True
        Me.use_backup_alarm.Location = New System.Drawing.Point(5, 5)
        Me.use_backup_alarm.Text = "Use a backup alarm"
        '
        'GroupBox14
        '
        Me.GroupBox14.Location = New System.Drawing.Point(5, 28)
        Me.GroupBox14.Size = New System.Drawing.Size(375, 48)
        Me.GroupBox14.Text = "Backup alarm"
        Me.GroupBox14.Controls.Add(Me.backup_alarm_minutes)
        Me.GroupBox14.Controls.Add(Me.Label62)
        '
        'backup_alarm_minutes
        '
        Me.backup_alarm_minutes.Location = New System.Drawing.Point(10, 18)
        Me.backup_alarm_minutes.Size = New System.Drawing.Size(60, 20)
        Me.backup_alarm_minutes.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.mtooltip.SetToolTip(Me.backup_alarm_minutes, "The built-in song plays this many minutes after the alarm, unless the alarm was stopped")
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(75, 20)
        Me.Label62.Text = "minutes after the alarm"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 80)
        Me.Label9.Text = "It plays the built-in song at full volume."
        '
        'test_backup_alarm_btn
        '
        Me.test_backup_alarm_btn.Location = New System.Drawing.Point(5, 98)
        Me.test_backup_alarm_btn.Size = New System.Drawing.Size(150, 25)
        Me.test_backup_alarm_btn.Text = "Test backup alarm"
        '
        'constantly_set_volume
        '
        Me.constantly_set_volume.AutoSize = True
        Me.constantly_set_volume.Location = New System.Drawing.Point(5, 128)
        Me.constantly_set_volume.Text = "Keep the volume at"
        Me.mtooltip.SetToolTip(Me.constantly_set_volume, "Sets the volume again every second while the alarm rings and no volume effect runs")
        '
        'constant_volume_level
        '
        Me.constant_volume_level.Location = New System.Drawing.Point(160, 128)
        Me.constant_volume_level.Size = New System.Drawing.Size(60, 20)
        Me.constant_volume_level.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(225, 130)
        Me.Label46.Text = "% while ringing"
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(5, 153)
        Me.GroupBox8.Size = New System.Drawing.Size(185, 75)
        Me.GroupBox8.Text = "Failsafe"
        Me.GroupBox8.Controls.Add(Me.failsafe_alarm)
        Me.GroupBox8.Controls.Add(Me.failsafe_seconds)
        Me.GroupBox8.Controls.Add(Me.Label22)
        '
        'failsafe_alarm
        '
        Me.failsafe_alarm.AutoSize = True
        Me.failsafe_alarm.Location = New System.Drawing.Point(8, 18)
        Me.failsafe_alarm.Text = "Failsafe alarm"
        Me.mtooltip.SetToolTip(Me.failsafe_alarm, "Plays the built-in song when the media file or the program can't start")
        '
        'failsafe_seconds
        '
        Me.failsafe_seconds.Location = New System.Drawing.Point(8, 44)
        Me.failsafe_seconds.Size = New System.Drawing.Size(60, 20)
        Me.failsafe_seconds.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(72, 46)
        Me.Label22.Text = "seconds"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(195, 153)
        Me.GroupBox3.Size = New System.Drawing.Size(185, 75)
        Me.GroupBox3.Text = "Insomniac mode"
        Me.GroupBox3.Controls.Add(Me.insomniac_checkbox)
        Me.GroupBox3.Controls.Add(Me.insomniac_seconds)
        Me.GroupBox3.Controls.Add(Me.Label1)
        '
        'insomniac_checkbox
        '
        Me.insomniac_checkbox.AutoSize = True
        Me.insomniac_checkbox.Location = New System.Drawing.Point(8, 18)
        Me.insomniac_checkbox.Text = "Ring once more after"
        Me.mtooltip.SetToolTip(Me.insomniac_checkbox, "Rings the alarm once more this many seconds after you stopped it")
        '
        'insomniac_seconds
        '
        Me.insomniac_seconds.Location = New System.Drawing.Point(8, 44)
        Me.insomniac_seconds.Size = New System.Drawing.Size(60, 20)
        Me.insomniac_seconds.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(72, 46)
        Me.Label1.Text = "seconds"
        '
        'check_for_conflicts_button
        '
        Me.check_for_conflicts_button.Location = New System.Drawing.Point(390, 5)
        Me.check_for_conflicts_button.Size = New System.Drawing.Size(150, 25)
        Me.check_for_conflicts_button.Text = "Check for conflicts"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(545, 5)
        Me.Button4.Size = New System.Drawing.Size(80, 25)
        Me.Button4.Text = "Go to"
        '
        'l_alarms
        '
        Me.l_alarms.Location = New System.Drawing.Point(390, 35)
        Me.l_alarms.Size = New System.Drawing.Size(380, 193)
        Me.l_alarms.View = System.Windows.Forms.View.Details
        Me.l_alarms.Columns.Add("Conflict", 290)
        Me.l_alarms.Columns.Add("Seconds", 70)
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox5.Size = New System.Drawing.Size(420, 55)
        Me.GroupBox5.Text = "Volume"
        Me.GroupBox5.Controls.Add(Me.Button14)
        Me.GroupBox5.Controls.Add(Me.Button15)
        Me.GroupBox5.Controls.Add(Me.Button16)
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(10, 20)
        Me.Button14.Size = New System.Drawing.Size(100, 25)
        Me.Button14.Text = "Mute"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(115, 20)
        Me.Button15.Size = New System.Drawing.Size(100, 25)
        Me.Button15.Text = "Unmute"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(220, 20)
        Me.Button16.Size = New System.Drawing.Size(190, 25)
        Me.Button16.Text = "Test volume effects"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(5, 65)
        Me.GroupBox2.Size = New System.Drawing.Size(420, 55)
        Me.GroupBox2.Text = "Power"
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.Button6)
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(10, 20)
        Me.Button9.Size = New System.Drawing.Size(130, 25)
        Me.Button9.Text = "Test standby"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(145, 20)
        Me.Button7.Size = New System.Drawing.Size(130, 25)
        Me.Button7.Text = "Test hibernate"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(280, 20)
        Me.Button6.Size = New System.Drawing.Size(130, 25)
        Me.Button6.Text = "Show capabilities"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(5, 132)
        Me.Label38.Text = "Standby test rings after"
        '
        'test_standby_seconds
        '
        Me.test_standby_seconds.Location = New System.Drawing.Point(210, 130)
        Me.test_standby_seconds.Size = New System.Drawing.Size(60, 20)
        Me.test_standby_seconds.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(275, 132)
        Me.Label39.Text = "seconds"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(5, 160)
        Me.Label40.Text = "Hibernate test rings after"
        '
        'test_hibernate_seconds
        '
        Me.test_hibernate_seconds.Location = New System.Drawing.Point(210, 158)
        Me.test_hibernate_seconds.Size = New System.Drawing.Size(60, 20)
        Me.test_hibernate_seconds.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(275, 160)
        Me.Label41.Text = "seconds"
        '
        'run_at_start_check
        '
        Me.run_at_start_check.AutoSize = True
        Me.run_at_start_check.Location = New System.Drawing.Point(5, 5)
        Me.run_at_start_check.Text = "Run when Windows starts"
        '
        'activate_alarm_on_startup
        '
        Me.activate_alarm_on_startup.AutoSize = True
        Me.activate_alarm_on_startup.Location = New System.Drawing.Point(5, 30)
        Me.activate_alarm_on_startup.Text = "Activate the alarm on start"
        '
        'autosave_config
        '
        Me.autosave_config.AutoSize = True
        Me.autosave_config.Location = New System.Drawing.Point(5, 55)
        Me.autosave_config.Text = "Save the profile when closing"
        '
        'prevent_idleness
        '
        Me.prevent_idleness.AutoSize = True
        Me.prevent_idleness.Location = New System.Drawing.Point(5, 80)
        Me.prevent_idleness.Text = "Keep the computer from sleeping while idle"
        '
        'show_tooltips
        '
        Me.show_tooltips.AutoSize = True
        Me.show_tooltips.Location = New System.Drawing.Point(5, 105)
        Me.show_tooltips.Text = "Show tooltips"
        '
        'windows_prompt_for_password_check
        '
        Me.windows_prompt_for_password_check.AutoSize = True
        Me.windows_prompt_for_password_check.Location = New System.Drawing.Point(5, 130)
        Me.windows_prompt_for_password_check.Text = "Ask for a password when the computer wakes"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 162)
        Me.Label5.Text = "Wake the computer"
        '
        'wakeupsetting
        '
        Me.wakeupsetting.Location = New System.Drawing.Point(150, 160)
        Me.wakeupsetting.Size = New System.Drawing.Size(70, 20)
        Me.wakeupsetting.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(225, 162)
        Me.Label6.Text = "seconds before the alarm"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 187)
        Me.Label7.Text = "(when 'Wake the computer for the alarm' is checked)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(5, 212)
        Me.Label20.Text = "Every setting here is kept in the profile in use."
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(5, 242)
        Me.Label37.Text = "Check the alarm time every"
        '
        'timer_intervals_combo
        '
        Me.timer_intervals_combo.Location = New System.Drawing.Point(200, 239)
        Me.timer_intervals_combo.Size = New System.Drawing.Size(80, 21)
        Me.timer_intervals_combo.Items.AddRange(New Object() {"0.25 s", "0.5 s", "1 s", "2 s"})
        Me.mtooltip.SetToolTip(Me.timer_intervals_combo, "How often the alarm time is checked; a shorter time rings closer to the second")
        '
        'show_capabilities_btn
        '
        Me.show_capabilities_btn.Location = New System.Drawing.Point(5, 272)
        Me.show_capabilities_btn.Size = New System.Drawing.Size(150, 25)
        Me.show_capabilities_btn.Text = "Show capabilities"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(160, 272)
        Me.Button18.Size = New System.Drawing.Size(150, 25)
        Me.Button18.Text = "Restore defaults"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.Image = My.Resources.acoj_song.Icon1.ToBitmap()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(70, 10)
        Me.Label3.Text = "Alarm Clock of Justice"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(70, 30)
        Me.Label4.Text = "An alarm clock that gets you up."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(70, 50)
        Me.Label13.Text = "Written in Visual Basic .NET for Windows Forms."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(70, 70)
        Me.Label16.Text = "Links:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(70, 90)
        Me.LinkLabel1.Text = "Home page"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(170, 90)
        Me.LinkLabel2.Text = "Help"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(240, 90)
        Me.LinkLabel4.Text = "Report a problem"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(10, 120)
        Me.TextBox3.Size = New System.Drawing.Size(380, 60)
        Me.TextBox3.Text = "Thanks to everyone who tested the alarm."
        Me.TextBox3.Multiline = True
        Me.TextBox3.ReadOnly = True
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(10, 190)
        Me.TextBox4.Size = New System.Drawing.Size(380, 60)
        Me.TextBox4.Text = "Profiles are kept in the application-data folder, one XML file each."
        Me.TextBox4.Multiline = True
        Me.TextBox4.ReadOnly = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(10, 260)
        Me.Button10.Size = New System.Drawing.Size(120, 25)
        Me.Button10.Text = "Show welcome"
        '
        'GroupBox18
        '
        Me.GroupBox18.Location = New System.Drawing.Point(410, 10)
        Me.GroupBox18.Size = New System.Drawing.Size(360, 160)
        Me.GroupBox18.Text = "Tray icon"
        Me.GroupBox18.Controls.Add(Me.TextBox2)
        Me.GroupBox18.Controls.Add(Me.gray_icon_pb)
        Me.GroupBox18.Controls.Add(Me.Label58)
        Me.GroupBox18.Controls.Add(Me.yellow_icon_pb)
        Me.GroupBox18.Controls.Add(Me.Label59)
        Me.GroupBox18.Controls.Add(Me.red_icon_pb)
        Me.GroupBox18.Controls.Add(Me.Label49)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(10, 20)
        Me.TextBox2.Size = New System.Drawing.Size(340, 40)
        Me.TextBox2.Text = "The tray icon shows the state of the alarm."
        Me.TextBox2.Multiline = True
        Me.TextBox2.ReadOnly = True
        '
        'gray_icon_pb
        '
        Me.gray_icon_pb.Location = New System.Drawing.Point(10, 70)
        Me.gray_icon_pb.Size = New System.Drawing.Size(16, 16)
        Me.gray_icon_pb.Image = My.Resources.acoj_song.Icon1.ToBitmap()
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(35, 70)
        Me.Label58.Text = "idle"
        '
        'yellow_icon_pb
        '
        Me.yellow_icon_pb.Location = New System.Drawing.Point(10, 98)
        Me.yellow_icon_pb.Size = New System.Drawing.Size(16, 16)
        Me.yellow_icon_pb.Image = My.Resources.acoj_song.activated.ToBitmap()
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(35, 98)
        Me.Label59.Text = "active"
        '
        'red_icon_pb
        '
        Me.red_icon_pb.Location = New System.Drawing.Point(10, 126)
        Me.red_icon_pb.Size = New System.Drawing.Size(16, 16)
        Me.red_icon_pb.Image = My.Resources.acoj_song.playing.ToBitmap()
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(35, 126)
        Me.Label49.Text = "ringing"
        '
        'flash_timer
        '
        Me.flash_timer.Interval = 1000
        '
        'constant_volume_setter
        '
        Me.constant_volume_setter.Interval = 1000
        '
        'font_chooser
        '
        Me.font_chooser.ShowColor = False
        '
        'nf_context_menu
        '
        Me.nf_context_menu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem2})
        Me.MenuItem1.Text = "Show"
        Me.MenuItem3.Text = "Stop alarm"
        Me.MenuItem2.Text = "Exit"
        '
        'nf1
        '
        Me.nf1.ContextMenu = Me.nf_context_menu
        Me.nf1.Icon = My.Resources.acoj_song.Icon1
        Me.nf1.Text = "Alarm Clock of Justice"
        Me.nf1.Visible = True
        '
        'MainForm
        '
        Me.ClientSize = New System.Drawing.Size(790, 566)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.status_text_container)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Text = "Alarm Clock of Justice"

    End Sub

End Class
