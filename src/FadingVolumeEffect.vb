'// This class controls the fading of the volume.
Public Class FadingVolumeEffect
    '// Implements an interface to VolumeEffect.
    Implements VolumeEffect

    '// Enumerate possible fade directions
    Public Enum FadeDirection
        fadeIn = 1
        fadeOut = 2
    End Enum

    '// Declare class variables.
    Private volumeParameters As VolumeParameters
    Private ticksCount As Integer
    ''' <summary>
    ''' Kept as a Double so fractional steps add up, and rounded only on return; Convert.ToInt32
    ''' rounds halves to even, so 10.5 gives 10 and 11.5 gives 12.
    ''' </summary>
    Private currentVolume As Double
    Private volumeFadeDirection As FadeDirection
    ''' <summary>
    ''' Always positive, so the fade direction sets the sign. For example, 20 to 80 over 30
    ''' ticks gives 2.0 per tick. With zero ticks the division gives Infinity.
    ''' </summary>
    Private volumeIncrement As Double

    '// If an object is created, assign the fading direction.
    Public Sub New(ByVal newFadeDirection As FadeDirection, ByVal newVolumeParameters As VolumeParameters)
        '// Assign the fade direction.
        volumeFadeDirection = newFadeDirection
        '// Initialize the class.
        initialize()
        '// Call the function to create volume parameters.
        setVolumeParameters(newVolumeParameters)
    End Sub

    '//
    '// procedure: initialize
    '// purpose: Initializes the VolumeEffect class.
    '// arguments: none
    '// returns: none
    Public Sub initialize()
        ' Resets only the tick count. The current volume is reset by setVolumeParameters.
        ticksCount = 0
    End Sub

    '//
    '// procedure: volumeEffectFinished
    '// purpose: Compares the maximum/minimum volume with the current volume level.
    '// arguments: none
    '// returns: Boolean - true if condition is met, false otherwise
    Public Function volumeEffectFinished() As Boolean Implements VolumeEffect.volumeEffectFinished
        ' True once totalTicks steps have run, or once the current volume has reached the ending
        ' volume (at or above it for a fade in, at or below it for a fade out), whichever comes first.
        If (ticksCount >= volumeParameters.totalTicks) OrElse _
            (volumeFadeDirection = FadeDirection.fadeIn AndAlso currentVolume >= volumeParameters.endingVolume) OrElse _
            (volumeFadeDirection = FadeDirection.fadeOut AndAlso currentVolume <= volumeParameters.endingVolume) Then
            '// Return a value true if the maximum number of units have been reached.
            Return True
        Else
            Return False
        End If
    End Function

    '//
    '// procedure: volumeEffect
    '// purpose: Applies the amount of volume change per unit.
    '// arguments: none
    '// returns: Integer - the current volume level
    Public Function volumeEffect() As Integer Implements VolumeEffect.volumeEffect
        ' A direction outside the enum leaves the volume unchanged but still counts a tick.
        Select Case volumeFadeDirection
            Case Is = FadeDirection.fadeIn
                currentVolume += volumeIncrement
            Case Is = FadeDirection.fadeOut
                currentVolume -= volumeIncrement
        End Select

        '// Increment the ticks count.
        ticksCount += 1

        '// Return the currentvolume level
        Return Convert.ToInt32(currentVolume)

    End Function

    '// This function affords the opportunity to change parameters before initialization.
    Public Sub setVolumeParameters(ByVal newVolumeParameters As VolumeParameters) Implements VolumeEffect.setVolumeParameters
        '// Assign the new volume parameters.
        Me.volumeParameters = newVolumeParameters
        '// Update the current volume to be the parameters starting volume.
        currentVolume = volumeParameters.startingVolume
        '// Calculate the volume increment.
        volumeIncrement = System.Math.Abs((newVolumeParameters.endingVolume - newVolumeParameters.startingVolume)) / newVolumeParameters.totalTicks
    End Sub

End Class
