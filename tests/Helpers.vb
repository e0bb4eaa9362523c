Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Builds MainForm as the program does, each in a data directory of its own, and drives its
''' controls and dialogs the way a user would.
''' </summary>
Public Module Helpers

    Private home_is_set As Boolean = False

    ''' <summary>
    ''' A new empty folder under the temporary folder.
    ''' </summary>
    Public Function new_folder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "acoj_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' A shown MainForm whose profiles live in data_folder (a new one when Nothing). HOME points at
    ''' a folder of the tests', where the system helper keeps its wake-password flag.
    ''' </summary>
    Public Function new_main_form(Optional ByVal data_folder As String = Nothing) As MainForm
        If Not home_is_set Then
            Environment.SetEnvironmentVariable("HOME", new_folder())
            home_is_set = True
        End If
        GetType(MainForm).GetField("dataDirectory", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, If(data_folder, new_folder()))
        Dim form As New MainForm()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' When the system helper's stand-in is to wake the computer, in seconds since 1970; 0 when
    ''' no wake is set.
    ''' </summary>
    Public Function wake_time() As Long
        Dim wake_file As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".acoj_wake_timer")
        Return If(File.Exists(wake_file), CLng(File.ReadAllText(wake_file)), 0)
    End Function

    Public Function field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(target)
    End Function

    ''' <summary>
    ''' Raises Click and MouseClick as a mouse click does, also for a control on a tab that isn't
    ''' showing.
    ''' </summary>
    Public Sub click(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {EventArgs.Empty})
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
    End Sub

    ''' <summary>
    ''' Pumps the message loop until done is True or seconds have passed; returns done.
    ''' </summary>
    Public Function wait_for(ByVal done As Func(Of Boolean), Optional ByVal seconds As Double = 5) As Boolean
        Dim until As DateTime = Now.AddSeconds(seconds)
        While Not done() AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return done()
    End Function

    ''' <summary>
    ''' Runs action while answer takes each modal window that opens, in turn (a dialog, then a
    ''' message box); a message box is answered with the button whose text is given.
    ''' </summary>
    Public Sub with_dialogs(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim answered As New List(Of Form)
        Dim next_answer As Integer = 0
        Dim watcher As New Timer()
        watcher.Interval = 100
        AddHandler watcher.Tick, Sub()
                                     For Each open_form As Form In Application.OpenForms
                                         If open_form.Modal AndAlso open_form.Visible AndAlso Not answered.Contains(open_form) AndAlso next_answer < answers.Length Then
                                             answered.Add(open_form)
                                             Dim answer As Action(Of Form) = answers(next_answer)
                                             Dim dialog As Form = open_form
                                             next_answer += 1
                                             ' Answered later from the dialog's own loop, so that a
                                             ' message box it opens is answered too.
                                             dialog.BeginInvoke(New MethodInvoker(Sub() answer(dialog)))
                                             Exit For
                                         End If
                                     Next
                                 End Sub
        watcher.Start()
        Try
            action()
        Finally
            watcher.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Answers a message box with the button that shows text ("OK", "Yes", "No").
    ''' </summary>
    Public Function press(ByVal text As String) As Action(Of Form)
        Return Sub(box As Form)
                   For Each c As Control In box.Controls
                       If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = text Then
                           CType(c, Button).PerformClick()
                           Exit Sub
                       End If
                   Next
                   Throw New InvalidOperationException("No button " & text)
               End Sub
    End Function
End Module
