''' <summary>
''' Keeps the connection settings and the paths of the three controllable programs for the running
''' session. Load fills them from the saved settings. The Settings button hands copies to a new
''' FrmConfig and takes them back only when that dialog closes with OK. The QR-code button passes
''' the address, the port and the four-digit passcode to FrmQRCode. The fields are public and are
''' read or set from outside this form as well.
''' </summary>
Public Class FrmMain

    ' The programs that can be controlled; PathSetupControl looks for each under Program Files.
    Public ptt As New MyProgram With {.name = "TTPlayer", .filepath = "TTPlayer", .filename = "TTPlayer.exe"}
    Public pMpc As New MyProgram With {.name = "Media Player Classic", .filepath = "Media Player Classic", .filename = "mplayerc.exe"}
    Public pWinamp As New MyProgram With {.name = "Winamp", .filepath = "Winamp", .filename = "winamp.exe"}

    Public IPAddress As String
    Public Port As Integer
    Public PassCode As Integer
    Public SearchURL As String = String.Empty

    ''' <summary>
    ''' Keys 1-4 are written by FrmConfig's OK; 5-7 keep the address, port and passcode.
    ''' </summary>
    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetSetting without a default gives an empty string for a key never saved, so a program
        ' not yet located keeps an empty savedpath.
        ptt.savedpath = GetSetting(AppText.getAppName(), "Setting", 1)
        pMpc.savedpath = GetSetting(AppText.getAppName(), "Setting", 2)
        SearchURL = GetSetting(AppText.getAppName(), "Setting", 3)
        pWinamp.savedpath = GetSetting(AppText.getAppName(), "Setting", 4)

        ' No address stays Nothing, so that FrmQRCode.init reports it.
        Dim savedIP As String = GetSetting(AppText.getAppName(), "Setting", 5)
        If savedIP <> String.Empty Then IPAddress = savedIP
        ' The saved text is converted to Integer, and the default "0" gives port 0 on a first
        ' start.
        Port = GetSetting(AppText.getAppName(), "Setting", 6, "0")
        PassCode = GetSetting(AppText.getAppName(), "Setting", 7, "0")
    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        Dim frm As New FrmConfig
        frm.IPAddress = IPAddress
        frm.Port = Port
        frm.PassCode = PassCode
        frm.SearchURL = SearchURL

        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            IPAddress = frm.IPAddress
            Port = frm.Port
            PassCode = frm.PassCode
            SearchURL = frm.SearchURL
            SaveSetting(AppText.getAppName(), "Setting", 5, IPAddress)
            SaveSetting(AppText.getAppName(), "Setting", 6, Port)
            SaveSetting(AppText.getAppName(), "Setting", 7, PassCode)
        End If
    End Sub

    Private Sub btnQRCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQRCode.Click
        Dim frm As New FrmQRCode
        frm.IP = IPAddress
        frm.Port = Port
        ' The passcode is saved as a number, so a stored 321 becomes "0321" again here.
        frm.Passcode = Format(PassCode, "0000")

        ' init closes the form itself when the address is missing.
        frm.init()
        ' ShowDialog on a disposed form would throw, so the form is only shown when init left it
        ' open.
        If Not frm.IsDisposed Then frm.ShowDialog(Me)
    End Sub
End Class
