' Settings dialog for the network address, port, four-digit passcode, search URL, three program
' paths and the startup option. On load it fills the controls from the public fields and from
' FrmMain's three program objects. OK checks the paths and the values, then writes the public
' fields, stores the paths and the URL with SaveSetting and copies the paths back to FrmMain. The
' startup checkbox is the only control that takes effect at once, and only after loading has
' finished.
Imports System.Net
Imports System.Threading

Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load reads these four fields to fill the controls, and OK writes them back once validation
    ''' passes.
    ''' </summary>
    Public IPAddress As String
    Public Port As Integer
    ''' <summary>
    ''' A value of 0 counts as unset, and Load then shows 8888 in its place.
    ''' </summary>
    Public PassCode As Integer = 0
    Public SearchURL As String = String.Empty

    ''' <summary>
    ''' Both numeric text boxes share this flag. KeyDown sets it just before the KeyPress for the
    ''' same key reads it.
    ''' </summary>
    Private BackspaceKeyDown As Boolean = False
    Private programControl As PathSetupControl
    Private programControlMPC As PathSetupControl
    Private programControlWinamp As PathSetupControl
    ''' <summary>
    ''' Stays True while Load fills the controls, so setting chkStartup.Checked there doesn't write
    ''' the startup registration.
    ''' </summary>
    Private ignoreValueChanged As Boolean = False

    Private Sub FrmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ignoreValueChanged = True

        Try
            Me.Text = Me.Text & " v" & AppText.getAppName() & " ver " & Me.ProductVersion

            Dim ipEntry As IPHostEntry = System.Net.Dns.GetHostByName(System.Net.Dns.GetHostName())
            Dim index As Integer

            'clear and add all ip address to combo box
            cboNic.Items.Clear()
            ' Every address the host name resolves to becomes one entry, in the order DNS returns
            ' them.
            For index = 0 To ipEntry.AddressList.GetUpperBound(0)
                cboNic.Items.Add(ipEntry.AddressList(index).ToString)
            Next

            'if has ip address, select it
            Dim blnIsInNicList As Boolean = False

            ' If the stored address isn't among the current addresses, or none is stored, the
            ' first entry is selected below. An empty list leaves nothing selected, and OK then
            ' refuses to save.
            If Me.IPAddress IsNot Nothing AndAlso Me.IPAddress.Trim <> String.Empty Then
                For index = 0 To cboNic.Items.Count - 1
                    If Me.IPAddress.Trim = cboNic.Items(index).ToString Then
                        cboNic.SelectedIndex = index
                        blnIsInNicList = True

                        Exit For
                    End If
                Next
            End If

            'if not ip address or current setting not in nic list default item 1 in the list
            If Not blnIsInNicList AndAlso cboNic.Items.Count > 0 Then cboNic.SelectedIndex = 0

        Catch ex As Exception
            MsgBox("ดึงข้อมูล ip จาก " & System.Net.Dns.GetHostName() & " ผิดพลาด" & vbNewLine & vbNewLine & "รายละเอียดเพิ่มเติม " & ex.Message)
        End Try

        'display search url
        txtSearchEngineURL.Text = Me.SearchURL

        ' A failure anywhere in this block skips the rest of it. ignoreValueChanged is still reset
        ' after the block, because the exception is caught.
        Try
            'set port
            txtPort.Text = Me.Port

            'set passcode
            If Me.PassCode = 0 Then
                txtPassword.Text = 8888
            Else
                ' Pads to four digits, e.g. 42 shows as "0042", so the four-digit check in
                ' isValueNormal still accepts it.
                txtPassword.Text = Format(Me.PassCode, "0000")
            End If

            'add program control
            panelProgramlist.Controls.Clear()
            programControl = New PathSetupControl
            programControlMPC = New PathSetupControl
            programControlWinamp = New PathSetupControl

            Try
                programControl.SetImageAndText(FrmMain.ptt)
                panelProgramlist.Controls.Add(programControl)
                programControlMPC.SetImageAndText(FrmMain.pMpc)
                panelProgramlist.Controls.Add(programControlMPC)
                programControlWinamp.SetImageAndText(FrmMain.pWinamp)
                panelProgramlist.Controls.Add(programControlWinamp)
            Catch ex As Exception
                MsgBox("ไม่สามารถโหลดไอคอนโปรแกรมได้" & ex.Message)
            End Try

            ' Dock is set after all three controls are added, which stacks them against the top of
            ' the panel.
            programControlWinamp.Dock = DockStyle.Top
            programControlMPC.Dock = DockStyle.Top
            programControl.Dock = DockStyle.Top

            Try
                ' Errors reading the startup state are swallowed, leaving the box unchecked.
                chkStartup.Checked = SystemHelper.IsStartupRegistered()
            Catch ex As Exception
            End Try

        Catch ex As Exception
            MsgBox("ดึงข้อมูลการตั้งค่าโปรแกรมจาก Registry ผิดพลาด " & ex.Message)
        End Try

        ignoreValueChanged = False
    End Sub

    Private Sub btnGeneratePort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGeneratePort.Click
        ' The seed is taken modulo 1000, so only 1000 different port sequences are possible. Next
        ' excludes its upper bound, giving 10001 to 59999, which is always inside the 65535 limit.
        Dim rnd As Random = New System.Random(CInt(DateTime.Now.Ticks Mod 1000))
        txtPort.Text = rnd.Next(10001, 60000)
    End Sub

    Private Sub txtPort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPort.KeyDown
        If e.KeyCode = Keys.Back Then
            BackspaceKeyDown = True
        Else
            BackspaceKeyDown = False
        End If
    End Sub

    Private Sub txtPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPort.KeyPress
        Dim temp As String = "0123456789"

        ' Backspace is let through. Any other character not found in the digit string is
        ' suppressed by setting Handled.
        If BackspaceKeyDown Then
            e.Handled = False
        Else
            If temp.IndexOf(e.KeyChar) = -1 Then
                e.Handled = True
            End If
        End If
    End Sub
    
    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Back Then
            BackspaceKeyDown = True
        Else
            BackspaceKeyDown = False
        End If
    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        Dim temp As String = "0123456789"

        If BackspaceKeyDown Then
            e.Handled = False
        Else
            If temp.IndexOf(e.KeyChar) = -1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click
        'valid password and list
        Dim doseSaveSetting As Boolean = True
        ' Any program path left unset needs a Yes to save anyway. No switches to the second tab
        ' and saves nothing.
        If Not isAllEnabled() Then
            Dim msgRes As Microsoft.VisualBasic.MsgBoxResult = MsgBox(AppText.getPathNotSet(), MsgBoxStyle.YesNo, AppText.getAppName())
            If msgRes = MsgBoxResult.Yes Then
                doseSaveSetting = True
            Else
                TabControl1.SelectedIndex = 1
                doseSaveSetting = False
            End If
        End If

        ' DialogResult becomes OK only after both checks pass. Otherwise the fields and the stored
        ' settings stay untouched.
        If doseSaveSetting AndAlso isValueNormal() Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

            'set ip
            If cboNic.Items.Count > 0 Then
                Me.IPAddress = cboNic.SelectedItem.ToString
                ' The texts convert without error because isValueNormal admits only a port of
                ' digits up to 65535 and a passcode of four digits.
                Me.Port = txtPort.Text
                Me.PassCode = txtPassword.Text
            End If

            ' Save all settings
            SaveSetting(AppText.getAppName(), "Setting", 1, programControl.FilePathTextbox.Text)
            SaveSetting(AppText.getAppName(), "Setting", 2, programControlMPC.FilePathTextbox.Text)
            SaveSetting(AppText.getAppName(), "Setting", 3, txtSearchEngineURL.Text)
            SaveSetting(AppText.getAppName(), "Setting", 4, programControlWinamp.FilePathTextbox.Text)

            ' The FrmMain program objects get the new paths right away, matching what was just
            ' stored.
            FrmMain.ptt.savedpath = programControl.FilePathTextbox.Text
            FrmMain.pMpc.savedpath = programControlMPC.FilePathTextbox.Text
            FrmMain.pWinamp.savedpath = programControlWinamp.FilePathTextbox.Text

            ' A blank URL leaves the previous SearchURL field in place, even though the stored
            ' value was overwritten.
            If Not txtSearchEngineURL.Text.Trim().Equals(String.Empty) Then
                Me.SearchURL = txtSearchEngineURL.Text
            End If
        End If
    End Sub

    Private Function isAllEnabled() As Boolean
        ' Only PathSetupControls are ever added to the panel, so the typed loop never meets
        ' another control. An empty panel returns True.
        For Each pc As PathSetupControl In panelProgramlist.Controls
            If Not pc.LocationSet Then Return False
        Next

        Return True
    End Function

    Private Function isValueNormal() As Boolean
        ' Pasted text passes the key filter, so digits and the range are checked here.
        If txtPort.Text.Trim = String.Empty OrElse txtPort.Text Like "*[!0-9]*" OrElse Val(txtPort.Text) > 65535 Then
            MsgBox(AppText.getPrompt(), MsgBoxStyle.OkOnly, AppText.getAppName())
            Return False
        End If

        If cboNic.Items.Count = 0 Then
            MsgBox(AppText.getNicNotset(), MsgBoxStyle.OkOnly, AppText.getAppName())
            Return False
        End If

        ' Exactly four digits are required.
        If Not txtPassword.Text Like "[0-9][0-9][0-9][0-9]" Then
            MsgBox(AppText.getPassRequire(), MsgBoxStyle.OkOnly, AppText.getAppName())
            Return False
        End If

        Return True
    End Function

    Private Sub btnCanecl_Click(sender As System.Object, e As System.EventArgs) Handles btnCanecl.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub setCultureInfo(ByRef thread As System.Threading.Thread)

    End Sub

    Private Sub chkStartup_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkStartup.CheckedChanged
        ' The registration is written only for changes the user makes after Load has finished.
        If Not ignoreValueChanged Then _
            SystemHelper.SetStartupRegistration(chkStartup.Checked)
    End Sub
End Class
