''' <summary>
''' Shows connection details as a QR code: callers set IP, Port and Passcode, then call init, which
''' joins them and loads a chart-service image into the browser control.
''' </summary>
Public Class FrmQRCode

    Public IP As String
    Public Port As String
    Public Passcode As String

    Private Sub FrmQRCode_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Any close, including the error path in init, reports OK to a ShowDialog caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub FrmQRCode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub init()
        Try
            ' A field left Nothing makes Trim throw, which ends in the message box and the close.
            Dim codes = "IP:" + IP.Trim + ";PORT:" + Port.Trim + ";PASSCODE:" + Passcode.Trim + ";"
            WebBrowser1.DocumentText = "<html><table><tr><td align=""center""><img src=""http://chart.apis.google.com/chart?cht=qr&chl=" + Uri.EscapeDataString(codes) + "&chs=400 "" width=""400"" height=""400"">  </td></tr></table></html>"
        Catch ex As Exception
            MsgBox("Error when get IP.")
            Me.Close()
        End Try
    End Sub
End Class
