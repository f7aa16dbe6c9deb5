Imports winAndroidRemote

Public Class SystemHelperTests

    <Fact>
    Public Sub MatchesPatternTakesVersionStringsOnly()
        ' Takes four dot-separated numbers, as the two-digit last group shows; three groups or a
        ' leading letter are refused.
        Assert.True(SystemHelper.MatchesPattern("1.2.3.45"))
        Assert.False(SystemHelper.MatchesPattern("1.2.3"))
        Assert.False(SystemHelper.MatchesPattern("v1.2.3.4"))
    End Sub

    <Fact>
    Public Sub SaveImageWithQualityWritesSmallerJpegAtLowerQuality()
        ' The colour varies across the image, so the JPEG quality changes the output size.
        Using image As New Bitmap(64, 64)
            For x As Integer = 0 To 63
                For y As Integer = 0 To 63
                    image.SetPixel(x, y, Color.FromArgb(x * 4, y * 4, (x * y) Mod 256))
                Next
            Next
            Dim high As New MemoryStream, low As New MemoryStream
            SystemHelper.SaveImageWithQuality(image, high, 95)
            SystemHelper.SaveImageWithQuality(image, low, 10)

            ' FF D8 is the JPEG start-of-image marker.
            Assert.Equal({&HFF, &HD8}, high.ToArray().Take(2).Select(Function(b) CInt(b)))
            Assert.True(low.Length < high.Length)
        End Using
        ' An unknown MIME type finds no encoder and gives Nothing.
        Assert.Null(SystemHelper.FindImageEncoder("image/none"))
    End Sub

    <Fact>
    Public Sub FileVersionAndDescriptionAreReadOrEmpty()
        Dim program As String = GetType(SystemHelper).Assembly.Location
        ' Reads the version and the description of the program's own assembly.
        Assert.Equal("1.0.0.0", SystemHelper.GetFileVersion(program))
        Assert.Equal("winAndroidRemote", SystemHelper.GetFileDescription(program))

        Dim missing As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' A missing file gives empty strings instead of an exception.
        Assert.Equal(String.Empty, SystemHelper.GetFileVersion(missing))
        Assert.Equal(String.Empty, SystemHelper.GetFileDescription(missing))
    End Sub

End Class
