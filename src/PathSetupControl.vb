Partial Public NotInheritable Class PathSetupControl

#Region " Fields "

    Public ProgramPath As String
    Public RetryCount As Integer = 0
    Public LocationSet As Boolean = False
    ''' <summary>
    ''' Read once at construction; a 32-bit process on 64-bit Windows gets the x86 folder.
    ''' </summary>
    Public ProgramFilesPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
    Public StatusText As String = String.Empty

#End Region

#Region " Methods "

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf PathSetupControl_Load
    End Sub

#End Region

End Class
