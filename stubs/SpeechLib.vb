' Stand-in for the Windows speech interop (SpeechLib). Speech is handed on to Debian's espeak-ng:
' the voices are the ones `espeak-ng --voices` lists, and each Speak runs espeak-ng once.
Namespace SpeechLib

    Public Enum SpeechVoiceSpeakFlags
        SVSFDefault = 0
        SVSFlagsAsync = 1
        SVSFPurgeBeforeSpeak = 2
        SVSFIsNotXML = 16
    End Enum

    ''' <summary>
    ''' One espeak-ng voice: its language (what -v takes) and its name.
    ''' </summary>
    Public Class SpObjectToken
        Public ReadOnly language As String
        Private ReadOnly voice_name As String

        Public Sub New(ByVal language As String, ByVal voice_name As String)
            Me.language = language
            Me.voice_name = voice_name
        End Sub

        Public Function GetDescription(Optional ByVal locale As Integer = 0) As String
            Return voice_name
        End Function
    End Class

    Public Interface ISpeechObjectTokens
        ReadOnly Property Count As Integer
        Function Item(ByVal index As Integer) As SpObjectToken
    End Interface

    Friend Class SpObjectTokens
        Implements ISpeechObjectTokens

        Private ReadOnly tokens As New List(Of SpObjectToken)

        ''' <summary>
        ''' Reads the table that `espeak-ng --voices` prints: a header line, then one voice a line
        ''' with its language in the second column and its name in the fourth.
        ''' </summary>
        Public Sub New()
            Dim info As New ProcessStartInfo("espeak-ng", "--voices")
            info.UseShellExecute = False
            info.RedirectStandardOutput = True
            Try
                Using p As Process = Process.Start(info)
                    p.StandardOutput.ReadLine()
                    Dim line As String = p.StandardOutput.ReadLine()
                    While line IsNot Nothing
                        Dim cols() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                        If cols.Length >= 4 Then tokens.Add(New SpObjectToken(cols(1), cols(3)))
                        line = p.StandardOutput.ReadLine()
                    End While
                    p.WaitForExit()
                End Using
            Catch ex As ComponentModel.Win32Exception
                ' No espeak-ng: no voices.
            End Try
        End Sub

        Public ReadOnly Property Count As Integer Implements ISpeechObjectTokens.Count
            Get
                Return tokens.Count
            End Get
        End Property

        Public Function Item(ByVal index As Integer) As SpObjectToken Implements ISpeechObjectTokens.Item
            Return tokens(index)
        End Function
    End Class

    Public Class SpVoice
        Public Voice As SpObjectToken
        Private speaker As Process

        Public Function GetVoices(Optional ByVal required_attributes As String = "", Optional ByVal optional_attributes As String = "") As ISpeechObjectTokens
            Return New SpObjectTokens()
        End Function

        ''' <summary>
        ''' Starts espeak-ng with the text on its standard input. SVSFPurgeBeforeSpeak first ends
        ''' the speech still running; without SVSFlagsAsync this waits until the text is spoken.
        ''' </summary>
        Public Function Speak(ByVal text As String, Optional ByVal flags As SpeechVoiceSpeakFlags = SpeechVoiceSpeakFlags.SVSFDefault) As Integer
            If (flags And SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak) <> 0 AndAlso Not WaitUntilDone(0) Then
                speaker.Kill()
            End If
            If String.IsNullOrEmpty(text) Then Return 0
            Dim info As New ProcessStartInfo("espeak-ng", "--stdin")
            If Voice IsNot Nothing Then info.Arguments = "--stdin -v " + Voice.language
            info.UseShellExecute = False
            info.RedirectStandardInput = True
            speaker = Process.Start(info)
            speaker.StandardInput.Write(text)
            speaker.StandardInput.Close()
            If (flags And SpeechVoiceSpeakFlags.SVSFlagsAsync) = 0 Then speaker.WaitForExit()
            Return 1
        End Function

        ''' <summary>
        ''' Waits up to timeout milliseconds; True when no speech is running any more.
        ''' </summary>
        Public Function WaitUntilDone(ByVal timeout As Integer) As Boolean
            If speaker Is Nothing Then Return True
            Return speaker.WaitForExit(timeout)
        End Function
    End Class

End Namespace
