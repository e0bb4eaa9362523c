''' <summary>
''' Loads embedded resources through the forms that use them: five 16×16 layout previews, one image
''' in the ordering label's list, a song longer than 44 bytes, and three icons 16 pixels wide.
''' </summary>
Public Class ResourceTests

    <Fact>
    Public Sub resources_load_in_the_forms_that_use_them()
        Using dialog As New choose_background()
            dialog.Show()
            For i As Integer = 0 To 4
                dialog.background_layout.SelectedIndex = i
                Assert.Equal(New Size(16, 16), dialog.background_image.Image.Size)
            Next
        End Using
        Using label As New OrderingLabel()
            Assert.Equal(1, label.ImageList1.Images.Count)
        End Using
        Assert.True(Alarm_Clock_of_Justice.My.Resources.acoj_song.song.Length > 44)
        For Each icon As Icon In {Alarm_Clock_of_Justice.My.Resources.acoj_song.Icon1, Alarm_Clock_of_Justice.My.Resources.acoj_song.activated, Alarm_Clock_of_Justice.My.Resources.acoj_song.playing}
            Assert.Equal(16, icon.Width)
        Next
    End Sub

End Class
