<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConfig))
        Me.cboNic = New System.Windows.Forms.ComboBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCanecl = New System.Windows.Forms.Button()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabPageNic = New System.Windows.Forms.TabPage()
        Me.lblDownload = New System.Windows.Forms.Label()
        Me.chkStartup = New System.Windows.Forms.CheckBox()
        Me.lblStartup = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.btnGeneratePort = New System.Windows.Forms.Button()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.lblIpAddress = New System.Windows.Forms.Label()
        Me.tabPageProgram = New System.Windows.Forms.TabPage()
        Me.lblRunAsAdminWarning = New System.Windows.Forms.Label()
        Me.panelProgramlist = New System.Windows.Forms.Panel()
        Me.lblProgramDescription = New System.Windows.Forms.Label()
        Me.tabPageSearch = New System.Windows.Forms.TabPage()
        Me.lblSearchURLDesc2 = New System.Windows.Forms.Label()
        Me.txtSearchEngineURL = New System.Windows.Forms.TextBox()
        Me.lblSearchURLDesc = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.tabPageNic.SuspendLayout()
        Me.tabPageProgram.SuspendLayout()
        Me.tabPageSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboNic
        '
        Me.cboNic.AccessibleDescription = Nothing
        Me.cboNic.AccessibleName = Nothing
        resources.ApplyResources(Me.cboNic, "cboNic")
        Me.cboNic.BackgroundImage = Nothing
        Me.cboNic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNic.Font = Nothing
        Me.cboNic.FormattingEnabled = True
        Me.cboNic.Name = "cboNic"
        '
        'btnOk
        '
        Me.btnOk.AccessibleDescription = Nothing
        Me.btnOk.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.BackgroundImage = Nothing
        Me.btnOk.Font = Nothing
        Me.btnOk.Name = "btnOk"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCanecl
        '
        Me.btnCanecl.AccessibleDescription = Nothing
        Me.btnCanecl.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCanecl, "btnCanecl")
        Me.btnCanecl.BackgroundImage = Nothing
        Me.btnCanecl.Font = Nothing
        Me.btnCanecl.Name = "btnCanecl"
        Me.btnCanecl.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.AccessibleDescription = Nothing
        Me.lblDescription.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDescription, "lblDescription")
        Me.lblDescription.Font = Nothing
        Me.lblDescription.Name = "lblDescription"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Font = Nothing
        Me.Label2.Name = "Label2"
        '
        'TabControl1
        '
        Me.TabControl1.AccessibleDescription = Nothing
        Me.TabControl1.AccessibleName = Nothing
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.BackgroundImage = Nothing
        Me.TabControl1.Controls.Add(Me.tabPageNic)
        Me.TabControl1.Controls.Add(Me.tabPageProgram)
        Me.TabControl1.Controls.Add(Me.tabPageSearch)
        Me.TabControl1.Font = Nothing
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'tabPageNic
        '
        Me.tabPageNic.AccessibleDescription = Nothing
        Me.tabPageNic.AccessibleName = Nothing
        resources.ApplyResources(Me.tabPageNic, "tabPageNic")
        Me.tabPageNic.BackgroundImage = Nothing
        Me.tabPageNic.Controls.Add(Me.lblDownload)
        Me.tabPageNic.Controls.Add(Me.chkStartup)
        Me.tabPageNic.Controls.Add(Me.lblStartup)
        Me.tabPageNic.Controls.Add(Me.txtPassword)
        Me.tabPageNic.Controls.Add(Me.lblPassword)
        Me.tabPageNic.Controls.Add(Me.txtPort)
        Me.tabPageNic.Controls.Add(Me.btnGeneratePort)
        Me.tabPageNic.Controls.Add(Me.lblPort)
        Me.tabPageNic.Controls.Add(Me.lblIpAddress)
        Me.tabPageNic.Controls.Add(Me.cboNic)
        Me.tabPageNic.Controls.Add(Me.lblDescription)
        Me.tabPageNic.Font = Nothing
        Me.tabPageNic.Name = "tabPageNic"
        Me.tabPageNic.UseVisualStyleBackColor = True
        '
        'lblDownload
        '
        Me.lblDownload.AccessibleDescription = Nothing
        Me.lblDownload.AccessibleName = Nothing
        resources.ApplyResources(Me.lblDownload, "lblDownload")
        Me.lblDownload.Font = Nothing
        Me.lblDownload.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblDownload.Name = "lblDownload"
        '
        'chkStartup
        '
        Me.chkStartup.AccessibleDescription = Nothing
        Me.chkStartup.AccessibleName = Nothing
        resources.ApplyResources(Me.chkStartup, "chkStartup")
        Me.chkStartup.BackgroundImage = Nothing
        Me.chkStartup.Font = Nothing
        Me.chkStartup.Name = "chkStartup"
        Me.chkStartup.UseVisualStyleBackColor = True
        '
        'lblStartup
        '
        Me.lblStartup.AccessibleDescription = Nothing
        Me.lblStartup.AccessibleName = Nothing
        resources.ApplyResources(Me.lblStartup, "lblStartup")
        Me.lblStartup.Font = Nothing
        Me.lblStartup.Name = "lblStartup"
        '
        'txtPassword
        '
        Me.txtPassword.AccessibleDescription = Nothing
        Me.txtPassword.AccessibleName = Nothing
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.BackgroundImage = Nothing
        Me.txtPassword.Font = Nothing
        Me.txtPassword.Name = "txtPassword"
        '
        'lblPassword
        '
        Me.lblPassword.AccessibleDescription = Nothing
        Me.lblPassword.AccessibleName = Nothing
        resources.ApplyResources(Me.lblPassword, "lblPassword")
        Me.lblPassword.Font = Nothing
        Me.lblPassword.Name = "lblPassword"
        '
        'txtPort
        '
        Me.txtPort.AccessibleDescription = Nothing
        Me.txtPort.AccessibleName = Nothing
        resources.ApplyResources(Me.txtPort, "txtPort")
        Me.txtPort.BackgroundImage = Nothing
        Me.txtPort.Font = Nothing
        Me.txtPort.Name = "txtPort"
        '
        'btnGeneratePort
        '
        Me.btnGeneratePort.AccessibleDescription = Nothing
        Me.btnGeneratePort.AccessibleName = Nothing
        resources.ApplyResources(Me.btnGeneratePort, "btnGeneratePort")
        Me.btnGeneratePort.BackgroundImage = Nothing
        Me.btnGeneratePort.Font = Nothing
        Me.btnGeneratePort.Name = "btnGeneratePort"
        Me.btnGeneratePort.UseVisualStyleBackColor = True
        '
        'lblPort
        '
        Me.lblPort.AccessibleDescription = Nothing
        Me.lblPort.AccessibleName = Nothing
        resources.ApplyResources(Me.lblPort, "lblPort")
        Me.lblPort.Font = Nothing
        Me.lblPort.Name = "lblPort"
        '
        'lblIpAddress
        '
        Me.lblIpAddress.AccessibleDescription = Nothing
        Me.lblIpAddress.AccessibleName = Nothing
        resources.ApplyResources(Me.lblIpAddress, "lblIpAddress")
        Me.lblIpAddress.Font = Nothing
        Me.lblIpAddress.Name = "lblIpAddress"
        '
        'tabPageProgram
        '
        Me.tabPageProgram.AccessibleDescription = Nothing
        Me.tabPageProgram.AccessibleName = Nothing
        resources.ApplyResources(Me.tabPageProgram, "tabPageProgram")
        Me.tabPageProgram.BackgroundImage = Nothing
        Me.tabPageProgram.Controls.Add(Me.lblRunAsAdminWarning)
        Me.tabPageProgram.Controls.Add(Me.panelProgramlist)
        Me.tabPageProgram.Controls.Add(Me.lblProgramDescription)
        Me.tabPageProgram.Font = Nothing
        Me.tabPageProgram.Name = "tabPageProgram"
        Me.tabPageProgram.UseVisualStyleBackColor = True
        '
        'lblRunAsAdminWarning
        '
        Me.lblRunAsAdminWarning.AccessibleDescription = Nothing
        Me.lblRunAsAdminWarning.AccessibleName = Nothing
        resources.ApplyResources(Me.lblRunAsAdminWarning, "lblRunAsAdminWarning")
        Me.lblRunAsAdminWarning.Font = Nothing
        Me.lblRunAsAdminWarning.ForeColor = System.Drawing.Color.Red
        Me.lblRunAsAdminWarning.Name = "lblRunAsAdminWarning"
        '
        'panelProgramlist
        '
        Me.panelProgramlist.AccessibleDescription = Nothing
        Me.panelProgramlist.AccessibleName = Nothing
        resources.ApplyResources(Me.panelProgramlist, "panelProgramlist")
        Me.panelProgramlist.BackgroundImage = Nothing
        Me.panelProgramlist.Font = Nothing
        Me.panelProgramlist.Name = "panelProgramlist"
        '
        'lblProgramDescription
        '
        Me.lblProgramDescription.AccessibleDescription = Nothing
        Me.lblProgramDescription.AccessibleName = Nothing
        resources.ApplyResources(Me.lblProgramDescription, "lblProgramDescription")
        Me.lblProgramDescription.Font = Nothing
        Me.lblProgramDescription.Name = "lblProgramDescription"
        '
        'tabPageSearch
        '
        Me.tabPageSearch.AccessibleDescription = Nothing
        Me.tabPageSearch.AccessibleName = Nothing
        resources.ApplyResources(Me.tabPageSearch, "tabPageSearch")
        Me.tabPageSearch.BackgroundImage = Nothing
        Me.tabPageSearch.Controls.Add(Me.lblSearchURLDesc2)
        Me.tabPageSearch.Controls.Add(Me.txtSearchEngineURL)
        Me.tabPageSearch.Controls.Add(Me.lblSearchURLDesc)
        Me.tabPageSearch.Font = Nothing
        Me.tabPageSearch.Name = "tabPageSearch"
        Me.tabPageSearch.UseVisualStyleBackColor = True
        '
        'lblSearchURLDesc2
        '
        Me.lblSearchURLDesc2.AccessibleDescription = Nothing
        Me.lblSearchURLDesc2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSearchURLDesc2, "lblSearchURLDesc2")
        Me.lblSearchURLDesc2.Font = Nothing
        Me.lblSearchURLDesc2.Name = "lblSearchURLDesc2"
        '
        'txtSearchEngineURL
        '
        Me.txtSearchEngineURL.AccessibleDescription = Nothing
        Me.txtSearchEngineURL.AccessibleName = Nothing
        resources.ApplyResources(Me.txtSearchEngineURL, "txtSearchEngineURL")
        Me.txtSearchEngineURL.BackgroundImage = Nothing
        Me.txtSearchEngineURL.Font = Nothing
        Me.txtSearchEngineURL.Name = "txtSearchEngineURL"
        '
        'lblSearchURLDesc
        '
        Me.lblSearchURLDesc.AccessibleDescription = Nothing
        Me.lblSearchURLDesc.AccessibleName = Nothing
        resources.ApplyResources(Me.lblSearchURLDesc, "lblSearchURLDesc")
        Me.lblSearchURLDesc.Font = Nothing
        Me.lblSearchURLDesc.Name = "lblSearchURLDesc"
        '
        'FrmConfig
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCanecl)
        Me.Controls.Add(Me.btnOk)
        Me.Font = Nothing
        Me.Name = "FrmConfig"
        Me.TabControl1.ResumeLayout(False)
        Me.tabPageNic.ResumeLayout(False)
        Me.tabPageNic.PerformLayout()
        Me.tabPageProgram.ResumeLayout(False)
        Me.tabPageProgram.PerformLayout()
        Me.tabPageSearch.ResumeLayout(False)
        Me.tabPageSearch.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboNic As System.Windows.Forms.ComboBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCanecl As System.Windows.Forms.Button
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabPageNic As System.Windows.Forms.TabPage
    Friend WithEvents lblIpAddress As System.Windows.Forms.Label
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents btnGeneratePort As System.Windows.Forms.Button
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents tabPageProgram As System.Windows.Forms.TabPage
    Friend WithEvents lblProgramDescription As System.Windows.Forms.Label
    Friend WithEvents lblStartup As System.Windows.Forms.Label
    Friend WithEvents chkStartup As System.Windows.Forms.CheckBox
    Public WithEvents panelProgramlist As System.Windows.Forms.Panel
    Friend WithEvents lblDownload As System.Windows.Forms.Label
    Friend WithEvents tabPageSearch As System.Windows.Forms.TabPage
    Friend WithEvents txtSearchEngineURL As System.Windows.Forms.TextBox
    Friend WithEvents lblSearchURLDesc As System.Windows.Forms.Label
    Friend WithEvents lblSearchURLDesc2 As System.Windows.Forms.Label
    Friend WithEvents lblRunAsAdminWarning As System.Windows.Forms.Label
End Class
