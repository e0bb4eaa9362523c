' Keeps one profile's settings as string name/value pairs in a sorted dictionary, read from and
' written to a UTF-16 XML file, and supplies a menu entry for picking or deleting a profile.
' load_profile adds pairs from filepath, load_defaults replaces them with a built-in set, and
' save_profile writes them back. Callers work through get_value, set_value and add_variable. The
' menu item holds a profile and the main form and forwards its two clicks to that form.
Imports System.Xml
Imports System.IO
Imports System.Text

''' <summary>
''' Config file object to store and read/write configuration options.
''' File format is XML.
''' </summary>
''' <remarks>XML specifications at:  http://www.w3.org/TR/2000/REC-xml-20001006.pdf</remarks>
Public Class Profile

    ''' <summary>
    ''' Both load_profile and save_profile use this path, so it must be set before either is called.
    ''' </summary>
    Public filepath As String
    ''' <summary>
    ''' Keys use the default string comparer, so iteration and the saved file run in sorted key
    ''' order rather than in the order the keys were added.
    ''' </summary>
    Public values As New SortedDictionary(Of String, String)
    ''' <summary>
    ''' config_menu_item reads this flag; a default profile gets no Delete Profile entry.
    ''' </summary>
    Public is_default As Boolean = False
    Public errmsg As String 'This is the error message that is displayed to the user if an error happens.  Always filled before throwing an exception.

    ''' <summary>
    ''' Reads a flat list of Name and Value elements, pairing each Value with the most recent Name.
    ''' Failures set errmsg and then rethrow, except a Value with no Name before it, which returns
    ''' False; either way callers read errmsg.
    ''' </summary>
    Public Function load_profile() As Boolean
        Dim cfg As XmlTextReader = Nothing
        Dim stream As TextReader
        Dim is_error As Boolean = False
        ' Create and load a Xml reader object.
        Try
            ' Reads the file as UTF-16, the same encoding save_profile writes, so saved text
            ' reloads unchanged.
            stream = New StreamReader(filepath, Encoding.Unicode)
            cfg = New XmlTextReader(stream)
            cfg.MoveToContent()
            Dim loopread As Boolean = True
            Dim name_value As String = Nothing
            Dim config_value As String = Nothing
            ' Whitespace nodes are returned but fall outside the Select, so the indentation
            ' save_profile writes is ignored.
            cfg.WhitespaceHandling = WhitespaceHandling.All
            While loopread = True
                ' At end of input Read returns False and NodeType is None, so the final pass adds
                ' nothing before the loop stops.
                loopread = cfg.Read()
                Select Case cfg.NodeType
                    Case XmlNodeType.Element
                        If cfg.Name = "Name" Then
                            ' ReadString takes the element's text and leaves the reader on its end
                            ' tag. name_value is kept until the next Name, so it pairs with the
                            ' Value that follows.
                            name_value = cfg.ReadString
                        ElseIf cfg.Name = "Value" Then
                            ' name_value is Nothing only before the first Name element, so this
                            ' branch fires just for a Value that comes first.
                            If (name_value Is Nothing) Then
                                is_error = True
                                loopread = False
                                errmsg = "Error: The profile file " + Me.filepath + " was not able to be loaded.  The file may be damaged or corrupt."
                                ' Exit Select skips the Add, and loopread is already False, so the
                                ' While ends after this pass.
                                Exit Select
                            End If
                            config_value = cfg.ReadString
                            ' For example, <Name>Hour</Name><Value>7</Value> stores values("Hour")
                            ' = "7". values is not cleared first, so Add throws on a key already
                            ' present. That happens for a name loaded earlier or for two Values
                            ' after one Name, and the generic handler below catches it.
                            values.Add(name_value, config_value)
                        End If

                End Select
            End While

        Catch ex As FileNotFoundException
            errmsg = "The configuration file '" + filepath + "' was not found."
            is_error = True
            Throw ex
        Catch ex As Exception
            is_error = True
            ' Every other failure ends here, including malformed XML and duplicate keys.
            errmsg = "Error: The profile file " + Me.filepath + " was not able to be loaded: " + ex.Message + ".  The file may be damaged or corrupt." + ControlChars.NewLine + "I am going to use the default profile."
            Throw ex
        Finally
            ' cfg is still Nothing when the failure happened before the reader was created, for
            ' example when the file is missing.
            If (cfg IsNot Nothing) Then
                If (cfg.ReadState <> ReadState.Closed) Then
                    cfg.Close()
                End If
            End If
        End Try
        Return Not is_error
    End Function

    ''' <summary>
    ''' Replaces every pair with the built-in set. Because values is cleared first, keys loaded from
    ''' a file but not listed here are dropped.
    ''' </summary>
    Public Sub load_defaults()
        clear_variables()
        Me.add_variable("Description", "Description")
        Me.add_variable("Name", "Default")
        ' The alarm time starts at the current clock time with no zero padding: at 07:05:09 this
        ' stores "7", "5" and "9".
        Me.add_variable("Hour", Now.Hour.ToString())
        Me.add_variable("Minute", Now.Minute.ToString())
        Me.add_variable("Second", Now.Second.ToString())
        Me.add_variable("File_to_play", "")
        Me.add_variable("Program_to_run", "http://")
        Me.add_variable("Command_line_arguments", "")
        Me.add_variable("Wakeup_before_alarm", "300")
        Me.add_variable("volume_fadein_effect", "False")
        Me.add_variable("volume_fadein_seconds", "60")
        Me.add_variable("unmute_volume_effect", "True")
        Me.add_variable("set_volume_effect", "False")
        Me.add_variable("set_volume_percent", "100")
        Me.add_variable("Media_player", "default")
        Me.add_variable("Mon", "True")
        Me.add_variable("Tue", "True")
        Me.add_variable("Wed", "True")
        Me.add_variable("Thu", "True")
        Me.add_variable("Fri", "True")
        Me.add_variable("Sat", "True")
        Me.add_variable("Sun", "True")
        Me.add_variable("volume_random_effect", "False")
        Me.add_variable("volume_random_seconds", "60")
        Me.add_variable("Show_tooltips", "True")
        Me.add_variable("Wake_comp", "True")
        Me.add_variable("Time_format", "H:mm:ss")
        Me.add_variable("Reminder_FontName", "Arial")
        Me.add_variable("Reminder_FontSize", "36")
        Me.add_variable("Reminder_FontStyle", "0") 'FontStyle enumeration, stored as integer
        Me.add_variable("Speak_text", "True")
        Me.add_variable("Reminder_text", "")
        Me.add_variable("Voice", "0")
        ' Colors are kept as the signed ARGB integer written out as text.
        Me.add_variable("Reminder_backcolor", Color.Black.ToArgb().ToString)
        Me.add_variable("Reminder_repeat", "1")
        Me.add_variable("Prevent_idlesleep", "False")
        Me.add_variable("Insomniac_mode", "False")
        Me.add_variable("Insomniac_seconds", "300")
        Me.add_variable("Failsafe_mode", "True")
        Me.add_variable("Failsafe_seconds", "90")
        Me.add_variable("Activated_label", "")
        Me.add_variable("Run_at_start", "False")
        Me.add_variable("extreme_random_volume_seconds", "60")
        Me.add_variable("extreme_random_effect", "False")
        Me.add_variable("Random_colors", "False")
        Me.add_variable("Random_colors_freq", "50")
        Me.add_variable("volume_alt_max_seconds", "10")
        Me.add_variable("volume_alt_mute_seconds", "10")
        Me.add_variable("volume_alt_fade_seconds", "5")
        Me.add_variable("volume_alt_effect", "False")
        Me.add_variable("volume_alt_times", "20")
        Me.add_variable("volume_alt_max", "100")
        Me.add_variable("volume_alt_min", "0")
        Me.add_variable("volume_alt_fadeout_seconds", "5")
        Me.add_variable("shell_action", "0")
        Me.add_variable("timer_interval", "2")
        Me.add_variable("test_standby_seconds", "25")
        Me.add_variable("test_hibernate_seconds", "50")
        Me.add_variable("Reminder_forecolor", Color.White.ToArgb().ToString)
        Me.add_variable("activate_alarm_on_startup", "False")

        Me.add_variable("autosave_config", "True")

        Me.add_variable("snooze_enabled", "True")
        Me.add_variable("snooze_time", "300")
        Me.add_variable("snooze_file", "")
        Me.add_variable("snooze_cmd", "")
        Me.add_variable("snooze_replay", "True")
        Me.add_variable("snooze_volume", "100")
        Me.add_variable("snooze_set_volume", "True")

        Me.add_variable("delay_dr", "0")
        Me.add_variable("delay_mf", "0")
        Me.add_variable("delay_of", "0")
        Me.add_variable("delay_ve", "0")


        Me.add_variable("use_backup_alarm", "True")

        Me.add_variable("constantly_set_volume", "True")
        Me.add_variable("constant_volume_level", "100")

        Me.add_variable("reminder_bk_image", "")
        Me.add_variable("reminder_bk_layout", "0")
        Me.add_variable("reminder_bk_use_image", "False")

        Me.add_variable("is_first_run", "True")
        Me.add_variable("last_profile", "")

        Me.add_variable("snooze_limit", "5")
        Me.add_variable("enforce_snooze_limit", "False")

        Me.add_variable("text_align", "32")

        Me.add_variable("mute_after_seconds_checked", "False")
        Me.add_variable("mute_after_seconds", "600") '10 minutes
        Me.add_variable("on_snooze_mute_volume", "True")
        Me.add_variable("on_snooze_turn_off_monitor", "True")

        Me.add_variable("backup_alarm_minutes", "10")

        Me.add_variable("predefined_selected_action", "0")
        Me.add_variable("predefined_action_checked", "False")

    End Sub

    ''' <summary>
    ''' Resets values to the defaults and writes them to filepath, replacing any file there. It
    ''' returns True or throws with errmsg set.
    ''' </summary>
    Public Function create_default_profile() As Boolean
        load_defaults()
        Return save_profile()
    End Function

    Public last_not_found As String

    Public Sub clear_variables()
        values.Clear()
    End Sub

    'Public property variables
    Public Function get_value(ByRef var_name As String) As String
        ' An unknown name returns Nothing rather than throwing, so callers must check before
        ' parsing the result.
        If (values.ContainsKey(var_name) = False) Then
            Return Nothing 'not found
        Else
            Dim var_result As String = values.Item(var_name)
            If (var_result Is DBNull.Value Or var_result Is Nothing) Then
                last_not_found = var_result
            End If
            get_value = var_result
        End If
    End Function

    ''' <summary>
    ''' The Item setter adds a missing key or replaces an existing one, so this acts the same as
    ''' add_variable.
    ''' </summary>
    Public Sub set_value(ByRef var_name As String, ByVal var_value As String)
        values.Item(var_name) = var_value
    End Sub

    ''' <summary>
    ''' Unlike a plain Add, a repeated name overwrites the old value instead of throwing.
    ''' </summary>
    Public Sub add_variable(ByRef var_name As String, ByRef var_value As String)
        If (values.ContainsKey(var_name)) Then
            values.Item(var_name) = var_value
        Else
            values.Add(var_name, var_value)
        End If
    End Sub


    ''' <summary>
    ''' Overwrites filepath and writes each pair as sibling Name and Value elements under Settings,
    ''' the layout load_profile reads back. Returns True after a save; a failure throws.
    ''' </summary>
    Public Function save_profile() As Boolean
        Try
            ' Opening the writer creates or truncates the file at filepath before anything is
            ' written.
            Using this_xw As New XmlTextWriter(Me.filepath, Encoding.Unicode)
                this_xw.Formatting = Formatting.Indented
                this_xw.WriteStartDocument()
                this_xw.WriteStartElement("Settings")
                this_xw.WriteComment("Alarm Clock of Justice profile file.  Don't change any of these values unless you want to have fun.")

                ' Each pair becomes two sibling elements, written in sorted key order.
                For Each pair As KeyValuePair(Of String, String) In values
                    this_xw.WriteElementString("Name", pair.Key)
                    this_xw.WriteElementString("Value", pair.Value)
                Next
                ' WriteEndDocument also closes the Settings element that is still open.
                this_xw.WriteEndDocument()
                this_xw.Close()
                ' Returning inside Using still disposes the writer on the way out.
                Return True
            End Using
        Catch ex As Exception
            errmsg = "There was an error while saving profile: " + ex.Message + " source: " + ex.Source + ControlChars.NewLine + "The Alarm Clock of Justice can still continue to function normally, but saving or writing profile values won't be available."
            Throw ex
        End Try
    End Function

End Class

''' <summary>
''' This class is designed to spawn additional copies of the same configuration variable.
''' Data for each one can be stored in an array of this type, each storing different values.
''' When clicked it will read the current config values from the selected configuration and load them into this currently open form.
''' </summary>
Public Class config_menu_item
    Inherits System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' This is the form whose methods handle this entry's clicks.
    ''' </summary>
    Public mainfrm As MainForm
    ''' <summary>
    ''' This is the profile the entry stands for; its is_default flag decides whether Delete is
    ''' offered.
    ''' </summary>
    Public config As Profile

    ''' <summary>
    ''' In VB, field initializers run right after MyBase.New, so both submenu items already exist
    ''' when they are added below. Use Profile always comes first.
    ''' </summary>
    Public Sub New(ByRef str As String, ByRef mconf As Profile, ByRef mf As MainForm)
        MyBase.New(str)
        mainfrm = mf
        config = mconf

        Me.DropDownItems.Add(select_profile_menu)

        If (config.is_default = False) Then
            Me.DropDownItems.Add(delete_profile_menu)
        End If
    End Sub

    'File delete code
    Public WithEvents delete_profile_menu As New System.Windows.Forms.ToolStripMenuItem("Delete Profile")
    Public WithEvents select_profile_menu As New System.Windows.Forms.ToolStripMenuItem("Use Profile")

    Public Sub selected_clicked_event(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles select_profile_menu.Click
        ' Passes this entry itself so the form can tell which profile was chosen.
        mainfrm.select_menu_item(Me)
    End Sub

    Public Sub delete_clicked_event(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delete_profile_menu.Click
        ' The form receives the entry, along with its config, to remove.
        mainfrm.delete_profile_menu_item(Me)
    End Sub
End Class
