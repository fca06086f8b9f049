' Button handler that sends one test email through Chilkat MailMan, asking the user for the SMTP
' host, sender and recipient. A failed send shows LastErrorText; any exception shows its text.
Imports Chilkat

<System.Runtime.InteropServices.ComVisible(False)>
Public Class frmChilkatMailTest

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            ' Unlocks the component with a separate MailMan instance that is discarded at once;
            ' the sending instance is created on the next line.
            Call New MailMan().UnlockComponent("CHILKAT_UNLOCK_CODE")

            Dim mailman As New MailMan
            ' The SMTP server and the sender are typed at run time, as the recipient is.
            mailman.SmtpHost = InputBox("SMTP:", "SMTP:")

            Dim mail As Email = New Email()
            mail.From = InputBox("From:", "From:")
            ' Subject and body include the current date and time, so successive test messages
            ' differ.
            mail.Subject = "Prova email chilkat .net " & Now.ToShortDateString & " " & Now.ToLongTimeString
            mail.Body = "test email chilkat.net " & Now.ToShortDateString & " " & Now.ToLongTimeString

            mail.AddTo("Test User", InputBox("To:", "To:"))

            Dim r As Boolean
            r = mailman.SendEmail(mail)

            If r = False Then
                MsgBox(mailman.LastErrorText)
                Exit Sub
            End If

            ' The connection is closed only after a successful send.
            mailman.CloseSmtpConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
