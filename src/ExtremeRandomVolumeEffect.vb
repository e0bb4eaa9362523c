''' <summary>
''' Produces a volume on each tick from one of four random modes, picking a new mode at random every
''' transitionTickCount ticks, and reports completion by comparing its tick count with totalTicks.
''' randomState starts at zero, so the first stretch draws from the upper half of the range. The
''' tick count is never reset, even when setVolumeParameters swaps the range.
''' </summary>
Public Class ExtremeRandomVolumeEffect
    Implements VolumeEffect

    Private currentVolumeParameters As VolumeParameters
    Private randomNumbers As System.Random
    Private ticksCount As Integer
    Private currentVolume As Integer
    Private transitionTickCount As Integer
    Private randomState As Integer

    Public Enum ExtremeRandomStates
        Whisper = 0
        Regular
        Blasting
        WTF
        Jerking
    End Enum

    Public Sub New(ByVal newVolumeParameters As VolumeParameters, ByVal newTransitionTickCount As Integer)
        randomNumbers = New System.Random()
        Me.setVolumeParameters(newVolumeParameters)
        Me.transitionTickCount = newTransitionTickCount
    End Sub

    Public Sub setVolumeParameters(ByVal newVolumeParameters As VolumeParameters) Implements VolumeEffect.setVolumeParameters
        currentVolumeParameters = newVolumeParameters
    End Sub

    Public Function volumeEffect() As Integer Implements VolumeEffect.volumeEffect
        Select Case randomState
            Case 0
                ' With startingVolume 20 and endingVolume 80 the midpoint is 50, so this draws 50
                ' to 79 because Random.Next excludes its upper bound; case 1 below draws 20 to 49.
                currentVolume = randomNumbers.Next((currentVolumeParameters.startingVolume + currentVolumeParameters.endingVolume) \ 2, currentVolumeParameters.endingVolume)
            Case 1
                currentVolume = randomNumbers.Next(currentVolumeParameters.startingVolume, (currentVolumeParameters.startingVolume + currentVolumeParameters.endingVolume) \ 2)
            Case 2
                currentVolume = randomNumbers.Next(currentVolumeParameters.startingVolume, currentVolumeParameters.endingVolume)
            Case 3
                ' Next(1, 10) yields 1 to 9, so 6 to 9 (four of nine) pick endingVolume and 1 to 5
                ' pick startingVolume.
                If randomNumbers.Next(1, 10) > 5 Then
                    currentVolume = currentVolumeParameters.endingVolume
                Else
                    currentVolume = currentVolumeParameters.startingVolume
                End If
        End Select
        ticksCount += 1
        ' transitionTickCount must be nonzero, because Mod by zero raises DivideByZeroException.
        If ticksCount Mod transitionTickCount = 0 Then
            ' Yields 0 to 3, one of the four cases above.
            randomState = randomNumbers.Next(0, 4)
        End If
        Return currentVolume
    End Function

    Public Function volumeEffectFinished() As Boolean Implements VolumeEffect.volumeEffectFinished
        Return (ticksCount = currentVolumeParameters.totalTicks)
    End Function
End Class
