Partial Public NotInheritable Class PathSetupControl

#Region " Fields "

    ''' <summary>
    ''' Default install path, built from ProgramFilesPath plus the program's folder and file name in
    ''' SetImageAndText; the Load handler falls back to it.
    ''' </summary>
    Public ProgramPath As String
    Public RetryCount As Integer = 0
    ''' <summary>
    ''' Recomputed by ShowStatus: true only while the textbox names an existing file.
    ''' </summary>
    Public LocationSet As Boolean = False
    ''' <summary>
    ''' Read once at construction; a 32-bit process on 64-bit Windows gets the x86 folder.
    ''' </summary>
    Public ProgramFilesPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
    Public StatusText As String = String.Empty

    Public ReadOnly Property FilePathTextbox() As TextBox
        Get
            Return txtProgramPath
        End Get
    End Property

#End Region

#Region " Methods "

    Public Sub New()
        InitializeComponent()
        ' Call SetImageAndText before the control loads, so that ProgramPath is set when the
        ' fallback runs.
        AddHandler Me.Load, AddressOf PathSetupControl_Load
    End Sub

    ''' <summary>
    ''' Shows the program's name, with the icon of its file where one is found, and its saved path.
    ''' </summary>
    Public Sub SetImageAndText(ByVal program As MyProgram)
        lblName.Text = program.name
        txtProgramPath.Text = program.savedpath
        ' For example, "Tool" and "tool.exe" give "C:\Program Files\Tool\tool.exe"; a rooted
        ' filepath would replace the Program Files part.
        ProgramPath = IO.Path.Combine(ProgramFilesPath, program.filepath, program.filename)

        ' The icon comes from the saved path when that file exists, otherwise from the default
        ' path.
        Dim iconFile As String = If(IO.File.Exists(txtProgramPath.Text), txtProgramPath.Text, ProgramPath)
        If IO.File.Exists(iconFile) Then lblName.Image = Icon.ExtractAssociatedIcon(iconFile).ToBitmap()
    End Sub

    Private Sub PathSetupControl_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' A saved path that exists is kept; a missing one is replaced only when the default file
        ' exists.
        If Not IO.File.Exists(txtProgramPath.Text) AndAlso IO.File.Exists(ProgramPath) Then
            txtProgramPath.Text = ProgramPath
        End If
        ShowStatus()
    End Sub

    Private Sub btnSetLocation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetLocation.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtProgramPath.Text = OpenFileDialog1.FileName
            ShowStatus()
        End If
    End Sub

    Private Sub ShowStatus()
        LocationSet = IO.File.Exists(txtProgramPath.Text)
        StatusText = If(LocationSet, "Program found.", "Program not found, please set its location.")
        lblStatus.Text = StatusText
    End Sub

#End Region

End Class
