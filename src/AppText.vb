''' <summary>
''' The program's name and the messages that the Settings dialog shows.
''' </summary>
Public NotInheritable Class AppText

    ''' <summary>
    ''' The name under which the settings are saved and the program is registered at startup.
    ''' </summary>
    Public Shared Function getAppName() As String
        Return "winAndroidRemote"
    End Function

    Public Shared Function getPrompt() As String
        Return "Please enter a port."
    End Function

    Public Shared Function getNicNotset() As String
        Return "No network address was found on this computer."
    End Function

    Public Shared Function getPassRequire() As String
        Return "The passcode must be 4 digits."
    End Function

    Public Shared Function getPathNotSet() As String
        Return "The location of a program is not set. Save anyway?"
    End Function

End Class
