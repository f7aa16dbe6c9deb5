<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PathSetupControl
    Inherits System.Windows.Forms.UserControl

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label
        Me.txtProgramPath = New System.Windows.Forms.TextBox
        Me.btnSetLocation = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblName.Location = New System.Drawing.Point(3, 3)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(150, 44)
        Me.lblName.TabIndex = 0
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProgramPath
        '
        Me.txtProgramPath.Location = New System.Drawing.Point(160, 5)
        Me.txtProgramPath.Name = "txtProgramPath"
        Me.txtProgramPath.Size = New System.Drawing.Size(200, 20)
        Me.txtProgramPath.TabIndex = 1
        '
        'btnSetLocation
        '
        Me.btnSetLocation.Location = New System.Drawing.Point(364, 4)
        Me.btnSetLocation.Name = "btnSetLocation"
        Me.btnSetLocation.Size = New System.Drawing.Size(30, 22)
        Me.btnSetLocation.TabIndex = 2
        Me.btnSetLocation.Text = "..."
        Me.btnSetLocation.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(160, 29)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(234, 16)
        Me.lblStatus.TabIndex = 3
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Programs (*.exe)|*.exe|All files (*.*)|*.*"
        '
        'PathSetupControl
        '
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnSetLocation)
        Me.Controls.Add(Me.txtProgramPath)
        Me.Controls.Add(Me.lblName)
        Me.Name = "PathSetupControl"
        Me.Size = New System.Drawing.Size(400, 50)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtProgramPath As System.Windows.Forms.TextBox
    Friend WithEvents btnSetLocation As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

End Class
