' Gathers static helpers for a desktop app: a version-string format check, JPEG encoding at a
' chosen quality, switching a machine-wide autostart entry on or off, and reading version and
' description text from files. ProcessInfo only holds public fields and has no behaviour.
' SaveImageWithQuality gets its codec from FindImageEncoder. SetStartupRegistration writes or
' deletes the same registry value that IsStartupRegistered reads, and updates the saved startup
' setting only after its registry call succeeds.
Imports Microsoft.Win32
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Text
Imports System.Drawing.Imaging


Public NotInheritable Class ProcessInfo
    Public Name As String
    Public Title As String
    Public Path As String
    Public Process As Process
    Public ProcessId As Integer
    Public Index As Integer
    Public Description As String
End Class
Public NotInheritable Class SystemHelper

#Region " Properties "

#End Region

#Region " Methods "


#End Region

#Region " Functions "
    Public Shared Function MatchesPattern(ByVal versionString As String) As Object
        Dim match As Match
        Dim reg As New Regex("^[0-9]\.[0-9]\.[0-9]\.[0-9]+$")
        match = reg.Match(versionString)
        If match.Success Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Sub SaveImageWithQuality(ByVal image As System.Drawing.Image, ByRef stream As MemoryStream, ByVal quality As Long)
        Dim myEncoderParameters As New EncoderParameters(1)
        ' The quality value is passed to the JPEG codec, which reads it on a 0–100 scale.
        myEncoderParameters.Param(0) = New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, quality)
        Dim myImageCodecInfo As ImageCodecInfo = SystemHelper.FindImageEncoder("image/jpeg")

        ' The caller owns the stream. The image is written at the stream's current position, and
        ' the stream is neither rewound nor closed here.
        image.Save(stream, myImageCodecInfo, myEncoderParameters)
    End Sub
    Public Shared Function FindImageEncoder(ByVal mimeType As String) As ImageCodecInfo
        Dim j As Integer
        Dim encoders As ImageCodecInfo()

        encoders = ImageCodecInfo.GetImageEncoders()

        ' The scan is linear and the MIME comparison is case-sensitive. The first encoder whose
        ' MIME type matches is returned, and Nothing is returned if none matches.
        For j = 0 To encoders.Length - 1
            If encoders(j).MimeType = mimeType Then
                Return encoders(j)
            End If
        Next j
        Return Nothing
    End Function

    Public Shared Sub SetStartupRegistration(ByVal set_to_startup As Boolean)
        Try
            If set_to_startup = True Then
                Try
                    ' RunOnce is tried only when Run opens as Nothing. A permission failure throws
                    ' instead and goes to the handlers below.
                    Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
                    If key Is Nothing Then
                        key = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\RunOnce", True)
                    End If
                    ' The value holds the full path of the running executable, so the entry points
                    ' at wherever the program was started from.
                    key.SetValue("winAndroidRemote", Diagnostics.Process.GetCurrentProcess.MainModule.FileName)
                    key.Close()
                    ' The setting is saved only when the registry write above succeeded.
                    My.Settings.startup = True
                    My.Settings.Save()
                Catch ex As UnauthorizedAccessException
                    MsgBox("Error, permission denied.")
                Catch ex As Exception
                    MsgBox("Error, permission denied.")
                End Try
            Else
                Try
                    Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
                    If key Is Nothing Then
                        key = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\RunOnce", True)
                    End If
                    ' DeleteValue throws when the value is absent, so the setting is cleared only
                    ' after a value has actually been removed.
                    key.DeleteValue("winAndroidRemote")
                    key.Close()
                    My.Settings.startup = False
                    My.Settings.Save()
                Catch ex As UnauthorizedAccessException
                    MsgBox("Error, permission denied.")
                Catch ex As Exception
                    MsgBox("Error, permission denied.")
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Shared Function IsStartupRegistered() As Boolean
        ' The key is opened read-only, with the same Run-then-RunOnce fallback that the writer
        ' uses, so both methods look at the same key.
        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", False)
        If key Is Nothing Then
            key = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\RunOnce", False)
        End If
        If key Is Nothing Then
            Return False
        End If
        ' Any data under the value name counts as registered, whatever path it holds.
        If IsNothing(key.GetValue("winAndroidRemote")) = False Then
            key.Close()
            Return True
        Else
            key.Close()
            Return False
        End If
    End Function
    Public Shared Function GetFileVersion(ByVal path As String) As String
        Try
            ' A missing file and any exception both give an empty string, so callers get no error.
            If IO.File.Exists(path) = True Then
                Dim myFVI As FileVersionInfo = FileVersionInfo.GetVersionInfo(path)
                Return myFVI.FileVersion
            Else
                Return String.Empty
            End If
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    Public Shared Function GetFileDescription(ByVal path As String) As String
        Try
            If IO.File.Exists(path) = True Then
                Dim myFVI As FileVersionInfo = FileVersionInfo.GetVersionInfo(path)
                ' Encoding the description to UTF-8 and decoding it back returns the same text. If
                ' FileDescription is Nothing, GetBytes throws and the catch returns an empty
                ' string.
                Dim bytes As Byte() = Encoding.UTF8.GetBytes(myFVI.FileDescription)
                Return Encoding.UTF8.GetString(bytes)
            Else
                Return String.Empty
            End If
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function
#End Region

End Class
