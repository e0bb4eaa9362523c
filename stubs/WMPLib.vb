' Stand-in for Windows Media Player's interop (WMPLib): it plays nothing, it only says on standard
' error what the player was asked to do.
Namespace WMPLib

    Public Class WindowsMediaPlayer
        Public URL As String
        Public ReadOnly controls As New WMPControls(Me)
    End Class

    Public Class WMPControls
        Private ReadOnly player As WindowsMediaPlayer

        Public Sub New(ByVal player As WindowsMediaPlayer)
            Me.player = player
        End Sub

        Public Sub play()
            If Not IO.File.Exists(player.URL) Then Throw New IO.FileNotFoundException("The media file was not found.", player.URL)
            Console.Error.WriteLine("playing " + player.URL)
        End Sub

        Public Sub [stop]()
            Console.Error.WriteLine("stopped")
        End Sub
    End Class

End Namespace
