Imports System.Timers

'Properties for force of volume effects.
Public Class VolumeParameters

    Public totalTicks As Integer

    Public ticksToSecondsMultiplier As Integer

    Public startingVolume As Integer = 0

    ' for an alarm clock 0 to 65535 is default.  With this class you can specify unique volume ranges.
    Public endingVolume As Integer = 65535
End Class

'Volume effects interface. (Fading in and fading out).
Public Interface VolumeEffect

    Sub setVolumeParameters(ByVal newVolumeParameters As VolumeParameters)

    Function volumeEffect() As Integer
    Function volumeEffectFinished() As Boolean

End Interface

'Static class to manage volume effects.
Public Class VolumeEffects

    Public Sub New()
    End Sub

    'Singleton pattern.  Seems overkill at the moment but I plan on expanding on the class.
    Shared instance As VolumeEffects

    Public Shared Function getInstance() As VolumeEffects
        If (instance Is Nothing) Then
            instance = New VolumeEffects()
        End If

        Return instance
    End Function

    Private Shared useVistaVolume As Boolean

    'Initializes whether to use Vista volume or not and creates the effects list.
    Public Shared Sub initialize(ByVal isWindowsVista As Boolean)
        ' Must run before any other list call, because the list is Nothing until then. It also
        ' discards any earlier effects. The 10 is only the starting capacity, not a limit.
        useVistaVolume = isWindowsVista
        volumeEffectsList = New List(Of VolumeEffect)(10)
    End Sub

    'List operations
    Private Shared currentVolumeEffect As VolumeEffect
    Private Shared currentVolumeEffectIndex As Integer
    Private Shared volumeEffectsList As List(Of VolumeEffect)

    Public Shared Sub addVolumeEffect(ByRef newVolumeEffect As VolumeEffect)
        volumeEffectsList.Add(newVolumeEffect)
    End Sub

    Public Shared Sub removeVolumeEffect(ByRef offendingVolumeEffect As VolumeEffect)
        volumeEffectsList.Remove(offendingVolumeEffect)
    End Sub

    Public Shared Function getVolumeEffectsList() As List(Of VolumeEffect)
        Return volumeEffectsList
    End Function

    'This works with an Elapsed event from the backup alarm timer.
    Public Shared Sub volumeEffectsRunner(ByVal source As Object, ByVal e As ElapsedEventArgs)
        ' prepareToRun must run first. Otherwise this picks the first effect and throws, so that
        ' tick sets no volume.
        If (currentVolumeEffect Is Nothing) Then
            'Should set the index to be 0.
            currentVolumeEffectIndex = 0

            'Should point to first element.
            currentVolumeEffect = volumeEffectsList(0)
            Throw New Exception()
        End If

        ' Each tick either sets one volume step or moves to the next effect. A tick that advances
        ' sets no volume.
        If (currentVolumeEffect.volumeEffectFinished() = False) Then
            setVolumeAuto(currentVolumeEffect.volumeEffect())
        Else
            'Ensures we continue to volume effects.
            currentVolumeEffectIndex = currentVolumeEffectIndex + 1
            'Current volume effect is finished so move onto the next one.
            If (currentVolumeEffectIndex < volumeEffectsList.Count) Then
                ' After the last effect the index keeps growing past Count, which makes isFinished
                ' true. With two effects, for example, the index goes 0, 1, 2.
                currentVolumeEffect = volumeEffectsList(currentVolumeEffectIndex)
            End If
        End If
    End Sub

    Public Shared Function isFinished() As Boolean
        Return currentVolumeEffectIndex >= volumeEffectsList.Count
    End Function

    Public Shared Sub prepareToRun()
        ' Throws ArgumentOutOfRangeException when no effect has been added.
        currentVolumeEffect = volumeEffectsList(0)
        currentVolumeEffectIndex = 0
    End Sub

    Public Shared Sub setMuteAuto(ByVal muted As Byte)
        ' Chooses between the Vista calls and the older ones using the flag passed to initialize.
        If (useVistaVolume) Then
            Declaratives.set_mute_vista(muted)
        Else
            Declaratives.setmute(muted)
        End If
    End Sub


    Public Shared Sub setVolumeAuto(ByVal volume As Integer)
        If (useVistaVolume) Then
            Declaratives.set_volume_vista(volume)
        Else
            Declaratives.setvolume(volume)
        End If
    End Sub
End Class
