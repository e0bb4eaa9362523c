' Declares, for the main alarm window, two Shared fields common to every MainForm instance and the
' WithEvents references to its Windows Forms controls, with no methods or logic of its own.
' Because the class is Partial, these declarations merge with any other Partial MainForm
' declarations in the project into one class. The Imports statement brings System.Threading types
' such as Monitor into scope by their short names.
Imports System.Threading

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The lock object is Shared, so one instance serves every MainForm in the process. Any
    ''' SyncLock or Monitor call on it excludes all threads and forms at once, not just those of one
    ''' window.
    ''' </summary>
    Private Shared alarm_mutex As New Object
    ''' <summary>
    ''' Starts as Nothing and is Shared, so code reading it before it is assigned must handle
    ''' Nothing. A value set from one form is seen by every form.
    ''' </summary>
    Private Shared dataDirectory As String = Nothing
    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses. Assigning
    ''' a different control to such a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents status_text_container As System.Windows.Forms.StatusStrip
    Friend WithEvents status_text As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly but stalls the window while it runs.
    ''' </summary>
    Friend WithEvents flash_timer As System.Windows.Forms.Timer
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents activated_label As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal clamped to the control's Minimum and Maximum, so seconds
    ''' read from it need converting before use as an Integer or TimeSpan.
    ''' </summary>
    Friend WithEvents test_hibernate_seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents test_standby_seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents activate_alarm_on_startup As System.Windows.Forms.CheckBox
    Friend WithEvents autosave_config As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons with the same parent container are mutually exclusive, so checking one clears
    ''' the others in that container.
    ''' </summary>
    Friend WithEvents time_12hr As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents failsafe_seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents failsafe_alarm As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents insomniac_seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents insomniac_checkbox As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents snooze_lbl As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents abort_snooze_btn As System.Windows.Forms.Button
    Friend WithEvents stop_alarm_panel As System.Windows.Forms.Panel
    Friend WithEvents stop_alarm_lbl As System.Windows.Forms.Label
    Friend WithEvents stop_alarm_btn As System.Windows.Forms.Button
    Friend WithEvents stop_backup_alarm_panel As System.Windows.Forms.Panel
    Friend WithEvents stop_backup_alarm_btn As System.Windows.Forms.Button
    Friend WithEvents stop_backup_alarm_lbl As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents profile_menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents save_current_config_menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents create_new_config_menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents launch_new_alarm_menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents configs_menu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This and the next timer are Windows Forms timers as well, so their Tick handlers run one at
    ''' a time on the UI thread and never overlap each other or control events.
    ''' </summary>
    Friend WithEvents constant_volume_setter As System.Windows.Forms.Timer
    Friend WithEvents backup_timer_alerter As System.Windows.Forms.Timer
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Playback choice is held in radio buttons; in a shared container only one reads Checked =
    ''' True at a time.
    ''' </summary>
    Friend WithEvents o_default As System.Windows.Forms.RadioButton
    Friend WithEvents o_wmp As System.Windows.Forms.RadioButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents file_text_box As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A ComboBox's SelectedItem is Nothing and its SelectedIndex is -1 until an item is chosen, so
    ''' code reading it must cover the empty case.
    ''' </summary>
    Friend WithEvents shell_action As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents command_params_textbox As System.Windows.Forms.TextBox
    Friend WithEvents command_file_textbox As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other alt_ NumericUpDowns below, this returns a clamped Decimal; the values are
    ''' separate controls, so the code itself does not stop the minimum exceeding the maximum.
    ''' </summary>
    Friend WithEvents alt_min_volume As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents alt_fade_out_seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents alt_mute_seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents alt_max_volume As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents alt_fade_seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents alt_max_seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents alt_vol_times As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents alternate_volume_check As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' Same Decimal NumericUpDown pattern, paired with the checkbox below that follows it.
    ''' </summary>
    Friend WithEvents extreme_random_effect_seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents extreme_random_effect_check As System.Windows.Forms.CheckBox
End Class
