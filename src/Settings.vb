''' <summary>
''' Holds the display options for one reminder and keeps one shared global set inside a single
''' GlobalReminderSettings instance, created on the first getInstance call. Callers read or replace
''' the global set with the getter and setter. create_default_reminder_settings builds a starting
''' set, and copy_from_global_settings fills a per-reminder set from the global one. Until it is
''' replaced, the global set has every field at its type's default.
''' </summary>
Public Class reminder_settings
    Public background_color As System.Drawing.Color
    Public forecolor As System.Drawing.Color
    Public text_align As System.Drawing.ContentAlignment
    Public background_image_file_path As String
    Public bk_layout As System.Windows.Forms.ImageLayout
    Public reminder_text As String
    Public snoozing_is_allowed As Boolean
    Public display_random_colors As Boolean
    Public random_color_frequency As Integer
    Public text_font As Font
    Public use_background_image As Boolean
    Public is_testing_or_preview As Boolean
    ''' <summary>
    ''' MemberwiseClone makes a shallow copy: the Color and enum values are copied, but the Font and
    ''' string fields still point to the original's objects.
    ''' </summary>
    Function clone() As reminder_settings
        Return MemberwiseClone()
    End Function

    Sub New()
    End Sub

End Class

Public Class GlobalReminderSettings

    Private global_reminder_settings As New reminder_settings()
    Sub New()

    End Sub
    Shared instance As GlobalReminderSettings

    Public Shared Function getInstance() As GlobalReminderSettings
        If (instance Is Nothing) Then
            instance = New GlobalReminderSettings()
        End If

        Return instance
    End Function

    Public Function get_global_reminder_settings() As reminder_settings
        Return global_reminder_settings
    End Function

    ''' <summary>
    ''' Keeps the passed object itself, not a copy, so later edits made through the caller's
    ''' reference show up in the global settings.
    ''' </summary>
    Public Sub set_global_reminder_settings(ByRef new_global_reminder_settings As reminder_settings)
        global_reminder_settings = new_global_reminder_settings
    End Sub

    ''' <summary>
    ''' Fields left unset stay Nothing or zero, so reminder_text is empty and reminder_form uses its
    ''' built-in text instead. The value 50 becomes a 50 ms colour-flash interval there.
    ''' </summary>
    Shared Function create_default_reminder_settings() As reminder_settings
        Dim gset As New reminder_settings
        gset.snoozing_is_allowed = False
        gset.text_align = ContentAlignment.MiddleCenter
        gset.use_background_image = False
        gset.display_random_colors = False
        gset.random_color_frequency = 50
        gset.background_color = Color.Black
        gset.forecolor = Color.White
        gset.text_font = New System.Drawing.Font("Arial", 36, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Return gset
    End Function

    ''' <summary>
    ''' Copies every display field except snoozing_is_allowed and is_testing_or_preview, which keep
    ''' the destination's own values. The font object is shared, not duplicated.
    ''' </summary>
    Public Sub copy_from_global_settings(ByRef destination_reminder_settings As reminder_settings)
        destination_reminder_settings.background_color = global_reminder_settings.background_color

        destination_reminder_settings.background_image_file_path = global_reminder_settings.background_image_file_path

        destination_reminder_settings.bk_layout = global_reminder_settings.bk_layout
        destination_reminder_settings.display_random_colors = global_reminder_settings.display_random_colors
        destination_reminder_settings.forecolor = global_reminder_settings.forecolor
        destination_reminder_settings.random_color_frequency = global_reminder_settings.random_color_frequency
        destination_reminder_settings.reminder_text = global_reminder_settings.reminder_text
        destination_reminder_settings.text_align = global_reminder_settings.text_align
        destination_reminder_settings.text_font = global_reminder_settings.text_font
        destination_reminder_settings.use_background_image = global_reminder_settings.use_background_image

    End Sub
End Class
