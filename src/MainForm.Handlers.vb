' Event handlers and helpers for the main form. They build a power command from the predefined
' action list, set the wakeup password option through Declaratives, add or remove the program in
' the current user's Run key, and test a reminder. The reminder test copies the form's fields into
' the shared global reminder settings and displays them with the preview flag raised only around
' that call, then speaks the text. is_testing_alarm decides whether a failure to speak shows a
' dialog or only updates the status slot.
Option Strict Off
Option Explicit On 

Imports System
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports SpeechLib
Imports WMPLib


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
    Public Enum backup_alarm_states As Byte
        inactive = 0
        set_to_play = 1
        playing = 2
        stopped = 3
    End Enum


    Private is_testing_alarm As Boolean

    ''' <summary>
    ''' An item must be selected, since SelectedIndex -1 makes Items throw; the forced check box
    ''' appends " forced" to the chosen action text.
    ''' </summary>
    Private Sub specify_action()
        command_file_textbox.Text = "power_command"
        Dim command_string As String
        command_string = predefined_action_list.Items(predefined_action_list.SelectedIndex).ToString()
        If predefined_forced_check_box.Checked = True Then
            command_string += " forced"
        End If
        command_params_textbox.Text = command_string
    End Sub

    Private Sub windows_prompt_for_password_check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles windows_prompt_for_password_check.CheckedChanged
        If windows_prompt_for_password_check.Checked = True Then
            ' A zero return is treated as failure in both branches, and the check box is not
            ' reverted when that happens.
            If Declaratives.set_wakeup_password_required(1) = 0 Then
                MessageBox.Show("I was unable to set the password prompting parameters.  Use the 'Power Options' in Control Panel to set this option.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            If Declaratives.set_wakeup_password_required(0) = 0 Then
                MessageBox.Show("I was unable to set the password prompting parameters.  Use the 'Power Options' in Control Panel to set this option.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The program starts with Windows through the current user's Run key.
    ''' </summary>
    Private Sub run_at_start_check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles run_at_start_check.CheckedChanged
        Using run_key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
            If run_at_start_check.Checked Then
                ' The path is quoted so a path with spaces reads as one command; the value name is
                ' the product name, the same name the delete below uses.
                run_key.SetValue(Application.ProductName, """" & Application.ExecutablePath & """")
            Else
                ' False suppresses the exception when the value is already absent.
                run_key.DeleteValue(Application.ProductName, False)
            End If
        End Using
    End Sub
    Public Enum status_slots
        alarm
        tests
        snooze
        profile
        alarm_of
        alarm_ve
        alarm_re
        alarm_mf
        alarm_backup
        reminder

    End Enum


    ''' <summary>
    ''' Only 1 maps to True; a code outside 0, 1, -1 and -2 falls through with no Return, which in
    ''' Visual Basic yields the Boolean default False.
    ''' </summary>
    Public Function does_windows_lock_screen() As Boolean
        Select Case Declaratives.requires_logon_from_hibernate()
            Case 0
                Return False
            Case 1
                Return True
            Case -1
                Return False
            Case -2
                Return False
        End Select
    End Function

    Private Sub reminder_test_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reminder_test_button.Click
        retrieve_rms_from_interface(GlobalReminderSettings.getInstance().get_global_reminder_settings())
        ' Raised just for display_reminder and lowered right after, so later displays from real
        ' alarms are not treated as previews.
        GlobalReminderSettings.getInstance().get_global_reminder_settings().is_testing_or_preview = True
        display_reminder(GlobalReminderSettings.getInstance().get_global_reminder_settings(), False)
        GlobalReminderSettings.getInstance().get_global_reminder_settings().is_testing_or_preview = False
        speak_reminder()
    End Sub

    ''' <summary>
    ''' Speaks the reminder text when speak_text is checked, for the test button and the alarm.
    ''' </summary>
    Private Sub speak_reminder()
        If speak_text.Checked Then
            ' Set before speaking is tried, and overwritten below if speaking fails.
            Me.set_status_slot("I spoke the reminder", status_slots.alarm_re)
            Dim repeats As Integer
            Dim tmp_text As String
            Try
                ' Each %t becomes the current time in atime's CustomFormat.
                tmp_text = reminder_text.Text.Replace("%t", DateAndTime.Now.ToString(atime.CustomFormat))
                repeats = repeat_text.Value
                tts_wrapper.speak_text(tmp_text, voice_list.SelectedIndex, repeats)
            Catch err As Exception
                If is_testing_alarm Then
                    MessageBox.Show("Error trying to say text.  The rest of the program should work, though.  Error message: " + err.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Me.set_status_slot("I couldn't say your reminder", status_slots.alarm_re)
            End Try
        End If
    End Sub
End Class
