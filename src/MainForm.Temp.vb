Partial Public Class MainForm
    Private components As System.ComponentModel.IContainer
    Public Enum snooze_modes
        disabled
        enabled
    End Enum
    Public snooze_mode As snooze_modes
    Public backup_alarm_state As backup_alarm_states
    Public Sub set_status_slot(ByVal text As String, ByVal slot As status_slots)
    End Sub
    Public Sub retrieve_rms_from_interface(ByVal rms As reminder_settings)
    End Sub
    Public Sub display_reminder(ByVal rms As reminder_settings, ByVal snoozing_allowed As Boolean)
    End Sub
    Public Sub preview_reminder(ByVal rms As reminder_settings)
    End Sub
    Public Sub reminder_closed()
    End Sub
    Public Sub select_menu_item(ByVal item As config_menu_item)
    End Sub
    Public Sub delete_profile_menu_item(ByVal item As config_menu_item)
    End Sub
    Public Sub snooze(ByVal seconds As Integer)
    End Sub
    Public Sub stop_backup_alarm()
    End Sub
End Class
