''' <summary>
''' Returns a uniformly random volume on each tick and counts ticks so it can report completion once
''' the count equals totalTicks. setVolumeParameters swaps the range without resetting that count.
''' </summary>
Public Class RandomVolumeEffect
    Implements VolumeEffect

    Private currentVolumeParameters As VolumeParameters
    Private randomNumbers As System.Random
    Private ticksCount As Integer

    Public Sub New(ByVal newVolumeParameters As VolumeParameters)
        randomNumbers = New System.Random()
        Me.setVolumeParameters(newVolumeParameters)
    End Sub

    Public Sub setVolumeParameters(ByVal newVolumeParameters As VolumeParameters) Implements VolumeEffect.setVolumeParameters
        currentVolumeParameters = newVolumeParameters
    End Sub

    Public Function volumeEffect() As Integer Implements VolumeEffect.volumeEffect
        ticksCount += 1
        ' Random.Next excludes the upper bound, so bounds 20 and 80 give 20 to 79; equal bounds
        ' return that value.
        Return randomNumbers.Next(currentVolumeParameters.startingVolume, currentVolumeParameters.endingVolume)
    End Function
    Public Function volumeEffectFinished() As Boolean Implements VolumeEffect.volumeEffectFinished
        Return (ticksCount = currentVolumeParameters.totalTicks)
    End Function
End Class
