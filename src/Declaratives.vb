''' <summary>
''' Calls into acoj_system.dll, the program's native helper for the system's mixer and power
''' settings. Volumes run from 0 to 65535; a mute of 1 mutes and 0 unmutes.
''' </summary>
Public Module Declaratives
    Public Declare Sub setvolume Lib "acoj_system.dll" (ByVal volume As Integer)
    Public Declare Sub set_volume_vista Lib "acoj_system.dll" (ByVal volume As Integer)
    Public Declare Sub setmute Lib "acoj_system.dll" (ByVal mute As Byte)
    Public Declare Sub set_mute_vista Lib "acoj_system.dll" (ByVal mute As Byte)
    ''' <summary>
    ''' 1 makes the system ask for a password on resume, 0 doesn't; returns 0 on failure.
    ''' </summary>
    Public Declare Function set_wakeup_password_required Lib "acoj_system.dll" (ByVal required As Integer) As Integer
    ''' <summary>
    ''' 1 yes, 0 no, -1 not readable, -2 not supported.
    ''' </summary>
    Public Declare Function requires_logon_from_hibernate Lib "acoj_system.dll" () As Integer
    ''' <summary>
    ''' 1 keeps the system from sleeping while idle, 0 lets it; returns 0 on failure.
    ''' </summary>
    Public Declare Function prevent_idle_sleep Lib "acoj_system.dll" (ByVal prevent As Integer) As Integer
    ''' <summary>
    ''' Wakes the computer from standby or hibernation the given seconds from now; 0 cancels the
    ''' wake. Returns 0 on failure.
    ''' </summary>
    Public Declare Function set_wake_timer Lib "acoj_system.dll" (ByVal seconds As Integer) As Integer
    Public Declare Sub turn_off_monitor Lib "acoj_system.dll" ()
End Module
