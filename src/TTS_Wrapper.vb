Imports SpeechLib

Public Class tts_wrapper
    Private Shared tts_thread As Threading.Thread
    Private Shared tts_voice As SpVoice
    Private Shared text_to_speak As String = ""
    Private Shared repeat_count As Integer = 0
    Private Shared selected_voice_index As Integer = 0

    Shared Function populate_voices() As ISpeechObjectTokens
        tts_voice = New SpVoice
        voices = tts_voice.GetVoices("", "")


        Return voices
    End Function

    ''' <summary>
    ''' Returns False when there are no voices or when selected_voice is outside 0 to voices.Count -
    ''' 1. Any speech already running is stopped first.
    ''' </summary>
    Shared Function speak_text(ByRef text As String, ByVal selected_voice As Integer, ByVal repeat_count As Integer) As Boolean
        If voices Is Nothing Then
            populate_voices()
            If voices Is Nothing Then
                Return False
            End If
        End If
        If selected_voice < 0 OrElse selected_voice >= voices.Count Then Return False

        selected_voice_index = selected_voice

        If Not tts_thread Is Nothing AndAlso tts_thread.IsAlive Then
            stop_speaking()

            ' Waits at most one second for the old thread to end.
            tts_thread.Join(1000)

        End If
        ' Cleared only after the old thread was stopped, so the new one is not stopped too.
        should_stop_speaking = False
        'NOTE: We should pass the text as a parameter into the new thread's sub to avoid any race conditions.
        'For now, however, this will be fine.
        text_to_speak = text
        tts_wrapper.repeat_count = repeat_count
        tts_thread = New Threading.Thread(AddressOf speak_text_internal)
        tts_thread.Start()

        Return True

    End Function

    Private Shared Sub speak_text_internal()

        ' Each thread gets its own SpVoice. stop_speaking later purges speech through this
        ' instance.
        tts_voice = New SpVoice

        tts_voice.Voice = tts_voice.GetVoices("", "").Item(selected_voice_index)
        ' A repeat_count of zero or less speaks nothing.
        For i As Integer = 1 To repeat_count
            tts_voice.Speak(text_to_speak, SpeechVoiceSpeakFlags.SVSFlagsAsync Or SpeechVoiceSpeakFlags.SVSFIsNotXML Or SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
            ' Polling every 50 ms lets the stop flag end the thread in the middle of a sentence.
            While Not tts_voice.WaitUntilDone(50) 'timeout for thread to shut down - waiting until done does not allow the thread to exit and thus the alarm to shut off.

                If should_stop_speaking Then Return

            End While
        Next i

    End Sub

    Private Shared should_stop_speaking As Boolean = False
    Shared Sub stop_speaking()
        If Not tts_thread Is Nothing AndAlso tts_thread.IsAlive Then
            should_stop_speaking = True

            ' Gives the thread time to notice the flag, since it checks every 50 ms.
            tts_thread.Join(150)

            'This is a bit of a hack, but it should guarantee speech doesn't go on.
            tts_voice.Speak("", SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        End If
    End Sub

    ''' <summary>
    ''' Stays Nothing until populate_voices runs.
    ''' </summary>
    Public Shared voices As ISpeechObjectTokens
End Class
