' Button handler that connects to an FTP server with Chilkat Ftp2, downloads one remote file to a
' local path, then uploads that local file back to the same remote path. Any exception is shown in
' a message box.
Imports Chilkat

<System.Runtime.InteropServices.ComVisible(False)>
Public Class fmcChilKatFtpTest

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            Dim mailman As New Ftp2()

            ' The component is unlocked before any other Ftp2 call.
            mailman.UnlockComponent("CHILKAT_UNLOCK_CODE")

            mailman.Hostname = "203.0.113.10"
            mailman.Username = "FTP_USERNAME"
            mailman.Password = "FTP_PASSWORD"
            mailman.Port = 52473

            Dim smtpconn As Boolean
            smtpconn = mailman.Connect()

            If smtpconn = False Then Exit Sub

            Dim content As String
            content = "C:\_Instemp\aaaaaaaa.jpg"
            Dim remoteFile As String = "/UploadTemp/Foto-TempUpload-COM-XX-127896-cropped.jpg"

            ' GetFile takes the remote path first and the local path second; PutFile below takes
            ' them in the reverse order.
            mailman.GetFile(remoteFile, content)

            Dim r As Boolean
            r = mailman.PutFile(content, remoteFile)


            If r = False Then Exit Sub

            mailman.Disconnect()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
