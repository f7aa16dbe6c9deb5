Imports System.Reflection
Imports winAndroidRemote

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window and its dialogs, driven as a user drives them. Under Mono a dialog and a MsgBox
''' are Forms of their own: a WinForms Timer hands each one to the test while its modal loop runs.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own random folder under the temp path, since xUnit builds a new
    ''' instance per test; Dispose deletes the folder with everything in it.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly oldDirectory As String = Environment.CurrentDirectory
    ''' <summary>
    ''' Texts of every MsgBox that Click answered, in the order they appeared; tests compare them
    ''' with AppText messages.
    ''' </summary>
    Private ReadOnly messages As New List(Of String)
    Private main As FrmMain

    Public Sub New()
        Try
            ' DeleteSetting throws ArgumentException when nothing is saved yet; either way, every
            ' test starts with no saved settings.
            DeleteSetting(AppText.getAppName())
        Catch ex As ArgumentException
        End Try
        ' Program Files is "" under Mono, so the programs are looked for under the current folder.
        Directory.CreateDirectory(folder)
        ' PlacePrograms creates its relative folders here, so they vanish with the folder in
        ' Dispose.
        Environment.CurrentDirectory = folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the main window keeps it from lingering among Application.OpenForms into the
        ' next test.
        If main IsNot Nothing Then main.Close()
        Environment.CurrentDirectory = oldDirectory
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' The main window as the program starts it: the default instance that FrmConfig updates.
    ''' </summary>
    Private Sub StartMain()
        ' Clears the default instance, so the next read creates a new FrmMain.
        Global.winAndroidRemote.My.MyProject.Forms.FrmMain = Nothing
        main = Global.winAndroidRemote.My.MyProject.Forms.FrmMain
        ' Show raises Load, which reads keys 1 to 7 as they stand when the test calls StartMain.
        main.Show()
    End Sub

    Private Sub PlacePrograms()
        ' Writes an empty file at each program's relative path, for example TTPlayer\TTPlayer.exe
        ' in the test folder, so each program can be found.
        For Each program As MyProgram In {main.ptt, main.pMpc, main.pWinamp}
            Directory.CreateDirectory(program.filepath)
            File.WriteAllText(Path.Combine(program.filepath, program.filename), String.Empty)
        Next
    End Sub

    ''' <summary>
    ''' Clicks the button; each form it opens goes to handle, each MsgBox is noted and answered.
    ''' </summary>
    Private Sub Click(ByVal button As Button, ByVal answer As DialogResult, Optional ByVal handle As Action(Of Form) = Nothing)
        ' A modal form stays open across many ticks; seen makes sure each one is handled only
        ' once.
        Dim seen As New List(Of Form)
        ' handle runs inside the modal loop, so its exception is kept here and rethrown once
        ' PerformClick has returned.
        Dim failure As Exception = Nothing
        ' A WinForms Timer ticks through whatever message loop is running, so it keeps firing
        ' inside the dialog's modal loop.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    ' A snapshot, since handling one form may open or close others.
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                        ' The main window is not modal and is skipped; only shown dialogs and
                        ' message boxes are taken.
                        If Not f.Modal OrElse Not f.Visible OrElse seen.Contains(f) Then Continue For
                        seen.Add(f)
                        ' Only a Mono message box has the private msgbox_text field; setting its
                        ' DialogResult closes it and makes MsgBox return answer.
                        Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If text IsNot Nothing Then
                            messages.Add(text.GetValue(f))
                            f.DialogResult = answer
                            Continue For
                        End If
                        ' Posted, so that the timer ticks again for a MsgBox that handle opens.
                        f.BeginInvoke(Sub()
                                          Try
                                              ' With no handle given, any dialog other than a
                                              ' message box makes this call throw, and that
                                              ' exception is reported as the failure.
                                              handle(f)
                                          Catch ex As Exception
                                              failure = ex
                                              ' Closing ends the modal loop so that PerformClick
                                              ' returns and the failure can be rethrown.
                                              f.Close()
                                          End Try
                                      End Sub)
                    Next
                End Sub
            timer.Start()
            ' Blocks until every modal loop that the click opened has ended.
            button.PerformClick()
        End Using
        If failure IsNot Nothing Then Throw failure
    End Sub

    ''' <summary>
    ''' Returns the FrmConfig after it has closed; a form shown with ShowDialog is hidden rather
    ''' than disposed, so its controls stay readable.
    ''' </summary>
    Private Function OpenSettings(ByVal act As Action(Of FrmConfig), Optional ByVal answer As DialogResult = DialogResult.OK) As FrmConfig
        Dim dialog As FrmConfig = Nothing
        Click(main.btnSetting, answer, Sub(f)
                                           dialog = f
                                           act(dialog)
                                       End Sub)
        Return dialog
    End Function

    ''' <summary>
    ''' Reads one saved key; a key never saved reads as an empty string.
    ''' </summary>
    Private Shared Function Setting(ByVal key As Integer) As String
        Return GetSetting(AppText.getAppName(), "Setting", key)
    End Function

    <Fact>
    Public Sub StartLoadsSavedSettings()
        ' Values for keys 1 to 7 in order; the port and passcode are saved as text and come back
        ' as numbers.
        Dim saved = {"tt.exe", "mpc.exe", "http://search.test/?q=", "winamp.exe", "127.0.0.1", "12345", "4321"}
        For key As Integer = 1 To 7
            SaveSetting(AppText.getAppName(), "Setting", key, saved(key - 1))
        Next

        StartMain()

        ' Keys 1, 2 and 4 are the three program paths, and key 3 is the search URL.
        Assert.Equal({"tt.exe", "mpc.exe", "winamp.exe"}, {main.ptt.savedpath, main.pMpc.savedpath, main.pWinamp.savedpath})
        Assert.Equal("http://search.test/?q=", main.SearchURL)
        Assert.Equal("127.0.0.1", main.IPAddress)
        Assert.Equal(12345, main.Port)
        Assert.Equal(4321, main.PassCode)
    End Sub

    <Fact>
    Public Sub SettingsShowsValuesAndFindsPrograms()
        ' Only the port is saved, so PassCode loads as 0 and the dialog is expected to show 8888.
        SaveSetting(AppText.getAppName(), "Setting", 6, "2345")
        StartMain()
        PlacePrograms()

        Dim dialog = OpenSettings(Sub(c)
                                      c.TabControl1.SelectedIndex = 1
                                      c.btnCanecl.PerformClick()
                                  End Sub)

        Assert.Empty(messages)
        Assert.EndsWith(" v" & AppText.getAppName() & " ver " & dialog.ProductVersion, dialog.Text)
        Assert.Equal(0, dialog.cboNic.SelectedIndex)
        Assert.Equal("2345", dialog.txtPort.Text)
        Assert.Equal("8888", dialog.txtPassword.Text)
        Dim rows = dialog.panelProgramlist.Controls.Cast(Of PathSetupControl)().ToList()
        Assert.Equal({"TTPlayer", "Media Player Classic", "Winamp"}, rows.Select(Function(r) r.lblName.Text))
        For Each row In rows
            ' PlacePrograms created every file, so each row is expected to have found its program
            ' under the test folder.
            Assert.True(row.LocationSet)
            Assert.True(File.Exists(row.FilePathTextbox.Text))
            Assert.NotNull(row.lblName.Image)
            Assert.Equal(row.StatusText, row.lblStatus.Text)
        Next
    End Sub

    <Fact>
    Public Sub GeneratePortGivesPortInRange()
        StartMain()

        Dim dialog = OpenSettings(Sub(c)
                                      c.btnGeneratePort.PerformClick()
                                      c.btnCanecl.PerformClick()
                                  End Sub)

        ' The port is random, so one run checks only one value against 10001 to 59999.
        Assert.InRange(CInt(dialog.txtPort.Text), 10001, 59999)
    End Sub

    ''' <summary>
    ''' Calls the protected OnKeyDown and OnKeyPress by reflection, in the order a keystroke raises
    ''' them; True means the key press was not handled, so the character would be entered.
    ''' </summary>
    Private Shared Function Typed(ByVal box As TextBox, ByVal key As Keys, ByVal keyChar As Char) As Boolean
        Dim press As New KeyPressEventArgs(keyChar)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(key)})
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {press})
        Return Not press.Handled
    End Function

    <Fact>
    Public Sub PortAndPasscodeTakeDigitsOnly()
        ' The key filter runs on a form that was never shown, so no dialog loop is needed.
        Dim dialog As New FrmConfig
        For Each box In {dialog.txtPort, dialog.txtPassword}
            Assert.True(Typed(box, Keys.D5, "5"c))
            Assert.False(Typed(box, Keys.A, "a"c))
            Assert.True(Typed(box, Keys.Back, ChrW(8)))
        Next
    End Sub

    <Fact>
    Public Sub OkSavesSettingsAndHandsThemBack()
        StartMain()
        PlacePrograms()

        Dim dialog = OpenSettings(Sub(c)
                                      c.TabControl1.SelectedIndex = 1
                                      c.txtPort.Text = "12345"
                                      ' The passcode's leading zero shows below that it is stored
                                      ' as the number 321.
                                      c.txtPassword.Text = "0321"
                                      c.txtSearchEngineURL.Text = "http://search.test/?q="
                                      c.btnOk.PerformClick()
                                  End Sub)

        Assert.Empty(messages)
        Assert.Equal(DialogResult.OK, dialog.DialogResult)
        ' OK hands back the selected address, which is the first entry of the list.
        Assert.Equal(dialog.cboNic.Items(0), main.IPAddress)
        Assert.Equal(12345, main.Port)
        Assert.Equal(321, main.PassCode)
        Assert.Equal("http://search.test/?q=", main.SearchURL)
        Dim paths = {main.ptt, main.pMpc, main.pWinamp}.Select(Function(p) Path.Combine(p.filepath, p.filename)).ToArray()
        Assert.Equal(paths, {main.ptt.savedpath, main.pMpc.savedpath, main.pWinamp.savedpath})
        ' Keys in order: paths at 1, 2 and 4, the URL at 3, then the address, the port and the
        ' passcode as "321".
        Assert.Equal({paths(0), paths(1), "http://search.test/?q=", paths(2), main.IPAddress, "12345", "321"},
                     Enumerable.Range(1, 7).Select(AddressOf Setting))

        ' The passcode is kept as a number; on reopening it shows its four digits again.
        dialog = OpenSettings(Sub(c) c.btnCanecl.PerformClick())
        Assert.Equal("0321", dialog.txtPassword.Text)
    End Sub

    <Fact>
    Public Sub OkRefusesBadPortAndPasscode()
        StartMain()
        PlacePrograms()
        Dim results As New List(Of DialogResult)

        ' Pasted text passes the key filter: a port over 65535 or with a letter, a passcode of letters.
        OpenSettings(Sub(c)
                         c.TabControl1.SelectedIndex = 1
                         ' Each pair is port, then passcode: an empty port, a port over 65535, a
                         ' port with letters, a three-digit passcode and a passcode of letters.
                         For Each typed As String() In {({"", "8888"}), ({"70000", "8888"}), ({"12ab", "8888"}), ({"1234", "123"}), ({"1234", "abcd"})}
                             c.txtPort.Text = typed(0)
                             c.txtPassword.Text = typed(1)
                             c.btnOk.PerformClick()
                             ' None means OK was refused and the dialog stayed open for the next
                             ' pair.
                             results.Add(c.DialogResult)
                         Next
                         c.btnCanecl.PerformClick()
                     End Sub)

        Assert.Equal({AppText.getPrompt(), AppText.getPrompt(), AppText.getPrompt(), AppText.getPassRequire(), AppText.getPassRequire()}, messages)
        Assert.Equal({"None", "None", "None", "None", "None"}, results.Select(Function(r) r.ToString()))
        ' No refused OK wrote anything: key 1 is still unset and main keeps port 0.
        Assert.Equal("", Setting(1))
        Assert.Equal(0, main.Port)
    End Sub

    <Fact>
    Public Sub OkWithProgramNotFoundAnsweredNoGoesToProgramsTab()
        StartMain()
        ' Starts at -1 so that an index never read cannot pass the check.
        Dim tab As Integer = -1
        Dim result As DialogResult

        OpenSettings(Sub(c)
                         c.TabControl1.SelectedIndex = 1
                         ' No programs were placed, so none is found; ending on tab 0 means that
                         ' an index of 1 read after OK comes from the dialog's own switch.
                         c.TabControl1.SelectedIndex = 0
                         c.btnOk.PerformClick()
                         tab = c.TabControl1.SelectedIndex
                         result = c.DialogResult
                         c.btnCanecl.PerformClick()
                     End Sub, DialogResult.No)

        Assert.Equal({AppText.getPathNotSet()}, messages)
        Assert.Equal(1, tab)
        Assert.Equal(DialogResult.None, result)
        Assert.Equal("", Setting(1))
    End Sub

    <Fact>
    Public Sub CancelSavesNothing()
        StartMain()

        OpenSettings(Sub(c)
                         c.txtPort.Text = "999"
                         c.btnCanecl.PerformClick()
                     End Sub)

        Assert.Equal(0, main.Port)
        Assert.Equal("", Setting(6))
    End Sub

    <Fact>
    Public Sub StartupBoxRegistersAndShowsState()
        StartMain()
        Dim shownChecked As Boolean

        OpenSettings(Sub(c)
                         ' Checking the box registers at once, even though Cancel follows.
                         c.chkStartup.Checked = True
                         c.btnCanecl.PerformClick()
                     End Sub)
        Assert.True(SystemHelper.IsStartupRegistered())
        Assert.True(Global.winAndroidRemote.My.MySettings.Default.startup)

        OpenSettings(Sub(c)
                         shownChecked = c.chkStartup.Checked
                         c.chkStartup.Checked = False
                         c.btnCanecl.PerformClick()
                     End Sub)
        Assert.True(shownChecked)
        Assert.False(SystemHelper.IsStartupRegistered())
        Assert.False(Global.winAndroidRemote.My.MySettings.Default.startup)
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub QRCodeWithoutAddressReportsAndGoesOn()
        StartMain()
        ' No address was saved, so init shows its error message and closes the form; only that
        ' MsgBox appears, so no handle is passed.
        Click(main.btnQRCode, DialogResult.OK)
        Assert.Equal({"Error when get IP."}, messages)

        main.IPAddress = "127.0.0.1"
        Dim shown As Form = Nothing
        ' With an address, the QR-code form itself is shown; handle closes it so that the click
        ' returns.
        Click(main.btnQRCode, DialogResult.OK, Sub(f)
                                                   shown = f
                                                   f.Close()
                                               End Sub)
        Assert.IsType(Of FrmQRCode)(shown)
        Assert.True(main.Visible)
    End Sub

End Class
