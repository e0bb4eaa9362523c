' Shows a reminder window styled from a reminder_settings object and keeps its text current with a
' timer that puts the time in place of "%t". show_reminder applies colours, font, an optional
' background image and the optional colour flashing, then shows the form. Every way of closing,
' including the window's own close, goes through close_reminder, which hides the form, stops its
' timers and speech, and notifies mparent. mparent must be set before show_reminder, because the
' time tick reads its format and the buttons call into it.
Imports System.ComponentModel
Imports sw = System.IO.StreamWriter
Imports System.DateTime
Imports System.Environment


Public Class reminder_form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub backup_alarm_timing_started()
        Me.stop_backup_alarm.Visible = True
    End Sub
    Public Sub backup_alarm_stopped()
        Me.stop_backup_alarm.Visible = False
    End Sub

#Region "globals"

    Public snooze_option_enabled As Boolean = False

#End Region
    Private Sub reminder_form_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = " "c Then
            e.Handled = True
        End If
    End Sub
    Private Sub reminder_form_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' Reactivates the form whenever focus leaves it, so the reminder stays in front.
        Activate()
    End Sub

    Private Sub reminder_form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    <Security.Permissions.PermissionSetAttribute(Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
Protected Overrides Sub WndProc(ByRef m As Message)
        Dim do_suppress As Boolean = False
        ' Only while snoozing is allowed. A zero WParam on WM_NCACTIVATE means the window is being
        ' drawn as inactive; that message is kept from the base handler.
        If snooze_option_enabled Then
            Select Case m.Msg
                Case 134 'WM_NCACTIVATE
                    do_suppress = (m.WParam.ToInt32() = 0)
                    If do_suppress Then
                        m.Result = IntPtr.Zero
                    End If

            End Select
        End If

        If Not do_suppress Then MyBase.WndProc(m)
    End Sub
    Public Sub show_me(ByRef rms As reminder_settings)
    End Sub

    Dim rtext As String 'caches the reminder text
    Public mparent As MainForm
    ''' <summary>
    ''' The order matters: rtext must be set before update_time_Tick is called directly, and Show
    ''' comes last so the form first appears fully styled.
    ''' </summary>
    Public Sub show_reminder(ByRef rms As reminder_settings)
        BackColor = rms.background_color
        bk.BackColor = rms.background_color

        Label1.Font = rms.text_font

        Label1.ForeColor = rms.forecolor

        snooze_option_enabled = rms.snoozing_is_allowed

        ' An image is loaded only when the flag is set and a path is given. In every other case
        ' any previous image is disposed and cleared.
        If rms.use_background_image AndAlso Not (String.IsNullOrEmpty(rms.background_image_file_path)) Then
            Try

                ' If loading fails, the error is ignored and the panel keeps whatever image it had
                ' before. Otherwise that image is disposed, which releases its file.
                Dim new_image As Image = System.Drawing.Image.FromFile(rms.background_image_file_path)
                If bk.BackgroundImage IsNot Nothing Then bk.BackgroundImage.Dispose()
                bk.BackgroundImage = new_image
                bk.BackgroundImageLayout = rms.bk_layout
            Catch ex As Exception

            End Try
        Else
            If bk.BackgroundImage IsNot Nothing Then bk.BackgroundImage.Dispose()
            bk.BackgroundImage = Nothing


        End If

        ' The interval is in milliseconds, so a frequency of 50 gives about 20 random colour
        ' changes per second. If this flag is false, the timer is left as it is here;
        ' close_reminder stops it.
        If rms.display_random_colors Then
            flash_colors_tmr.Interval = rms.random_color_frequency
            flash_colors_tmr.Start()
        End If

        Label1.TextAlign = rms.text_align

        ' Custom text wins. Otherwise, a real snoozable reminder gets instructions headed by "%t",
        ' and a preview or non-snoozable reminder gets a fixed notice.
        If Not (String.IsNullOrEmpty(rms.reminder_text)) Then
            rtext = rms.reminder_text
        Else

            If (rms.snoozing_is_allowed And Not (rms.is_testing_or_preview)) Then
                rtext = "%t" + vbNewLine + "Press any key to snooze.  Hold down both mouse buttons to snooze." + vbNewLine + "Hold the 'O' key and the Escape key to close this and disable the backup alarm."
            Else
                rtext = "This is the reminder form.  Snooze is not enabled right now."
            End If
        End If
        ' Runs the tick once by hand so Label1 shows the current time at once, rather than after
        ' the first timer interval.
        update_time_Tick(Nothing, Nothing)
        update_time.Start()

        snoozen_button.Visible = snooze_option_enabled

        Show()

        Visible = True
        snoozen_button.Focus()
    End Sub
    ''' <summary>
    ''' Hides the form first, then stops flashing and speech, tells mparent the reminder closed, and
    ''' finally stops the clock timer.
    ''' </summary>
    Public Sub close_reminder()
        Hide()

        flash_colors_tmr.Stop()

        tts_wrapper.stop_speaking()


        mparent.reminder_closed()
        update_time.Stop()
    End Sub

    ''' <summary>
    ''' Because the close is cancelled, the form object stays alive and can be shown again by a
    ''' later show_reminder.
    ''' </summary>
    Private Sub reminder_form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        'form closing handled here, so the "x" button on forms cannot be used to close this form.  Sorry, guys.
        e.Cancel = True
        close_reminder()
    End Sub
    Private Sub flash_colors_tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flash_colors_tmr.Tick
        ' Static keeps one Random across ticks, seeded once from the current millisecond.
        ' Next(255) returns 0 to 254, so no channel ever reaches 255.
        Static mrand As New Random(Now.Millisecond)
        Dim newcolor As Color = Color.FromArgb(mrand.Next(255), mrand.Next(255), mrand.Next(255))
        BackColor = newcolor
        bk.BackColor = newcolor
        Label1.ForeColor = Color.FromArgb(mrand.Next(255), mrand.Next(255), mrand.Next(255))
    End Sub

    Private Sub snoozen_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles snoozen_button.Click
        ' Does nothing while mparent's snooze mode is disabled, even if the button is visible.
        If mparent.snooze_mode <> MainForm.snooze_modes.disabled Then
            mparent.snooze(0)
        End If
    End Sub

    Private Sub stop_backup_alarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stop_backup_alarm.Click
        'stop backup alarm.
        mparent.stop_backup_alarm()

        ' Records the stopped state on mparent after asking it to stop the backup alarm.
        mparent.backup_alarm_state = MainForm.backup_alarm_states.stopped
    End Sub

    Private Sub snoozen_button_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles snoozen_button.VisibleChanged


    End Sub

    Private Sub stop_backup_alarm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles stop_backup_alarm.VisibleChanged

    End Sub

    Private Sub update_time_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles update_time.Tick
        ' Every "%t" is replaced with the current time in mparent.atime's format. For example,
        ' "%t" with format "HH:mm" at 7:05 becomes "07:05".
        Label1.Text = rtext.Replace("%t", Now.ToString(mparent.atime.CustomFormat))
    End Sub

    ''' <summary>
    ''' Closes through the same path as the window's close button.
    ''' </summary>
    Private Sub Button1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseClick
        close_reminder()
    End Sub
End Class
