' Mail jobs through the Chilkat wrappers as a VB6 caller uses them (CreateObject, late binding), against
' the loopback servers that setup.sh starts: OpenSMTPD (25), dovecot IMAP (143) and POP3 (110), user bravotest.

<Collection("Chilkat servers")>
Public Class ChilkatMailTests
    ''' <summary>
    ''' The same loopback account both logs in and receives the mail the tests send.
    ''' </summary>
    Const Host = "127.0.0.1"
    Const Utente = "bravotest"
    Const Password = "bravotest"
    Const Indirizzo = "bravotest@localhost"

    ''' <summary>
    ''' Opens an IMAP session on port 143 and logs in, failing the test with LastErrorText at either
    ''' step; callers still select a mailbox before searching.
    ''' </summary>
    Private Shared Function Imap() As Object
        Dim im As Object = CreateObject("BravoNor.ChilKatDotNetImap")
        im.Port = 143
        Assert.True(im.Connect(Host), im.LastErrorText)
        Assert.True(im.Login(Utente, Password), im.LastErrorText)
        Return im
    End Function

    ''' <summary>
    ''' Searches INBOX for a subject until the SMTP server has delivered one message more than the
    ''' <paramref name="giaPresenti"/> already there (at most 20 s).
    ''' </summary>
    Private Shared Function Attendi(im As Object, oggetto As String, Optional giaPresenti As Integer = 0) As Object
        For tentativo = 1 To 40
            ' INBOX is selected again on every attempt, so each search sees the messages delivered
            ' since the previous attempt.
            Assert.True(im.SelectMailbox("INBOX"), im.LastErrorText)
            ' True asks for UIDs rather than sequence numbers; the subject goes inside a quoted
            ' search string.
            Dim trovati As Object = im.Search("SUBJECT """ & oggetto & """", True)
            ' giaPresenti lets a caller wait for a subject that already has messages left from
            ' earlier runs.
            If trovati.Count > giaPresenti Then Return trovati
            Threading.Thread.Sleep(500)
        Next
        Throw New Xunit.Sdk.XunitException("message not delivered: " & oggetto)
    End Function

    <Fact>
    Public Sub SendThenReadBackOverImapAndPop3()
        ' The GUID in the subject makes the IMAP and POP3 searches below match only this run's
        ' message.
        Dim oggetto = "Invio " & Guid.NewGuid().ToString("N")
        Dim mm As Object = CreateObject("BravoNor.ChilKatDotNetMailMan")
        Assert.False(mm.UnlockComponent("ANY-CODE"))
        Assert.NotEqual("", mm.LastErrorText)
        mm.SmtpHost = Host
        mm.SmtpPort = 25
        Dim em As Object = CreateObject("BravoNor.ChilkatDotNetEmail")
        em.Subject = oggetto
        em.From = "Mittente <mittente@localhost>"
        em.Body = "Corpo di prova àè"
        Assert.True(em.AddTo("Test", Indirizzo))
        Assert.True(mm.SendEmail(em), mm.LastErrorText)
        Assert.True(mm.CloseSmtpConnection())

        Dim im = Imap()
        Dim trovati = Attendi(im, oggetto)
        ' True says the id is a UID, matching the Search that produced it.
        Dim letta As Object = im.FetchSingle(trovati.GetId(0), True)
        Assert.True(im.LastMethodSuccess, im.LastErrorText)
        Assert.Equal(oggetto, letta.Subject)
        Assert.Equal("mittente@localhost", letta.FromAddress)
        ' TrimEnd drops any trailing whitespace the body gains in transit, so only the text itself
        ' is compared.
        Assert.Equal("Corpo di prova àè", letta.GetPlainTextBody().TrimEnd())
        im.Disconnect()

        mm.MailHost = Host
        mm.PopUsername = Utente
        mm.PopPassword = Password
        Dim n As Integer = mm.GetMailboxCount()
        Assert.True(n > 0, mm.LastErrorText)
        Dim numero = 0
        ' POP3 message numbers run from 1 to n; the loop keeps the number of the message with this
        ' run's subject.
        For i = 1 To n
            Dim e As Object = mm.FetchByMsgnum(i)
            Assert.True(mm.LastMethodSuccess, mm.LastErrorText)
            If e.Subject = oggetto Then numero = i
        Next
        Assert.NotEqual(0, numero)
        Assert.True(mm.DeleteByMsgnum(numero), mm.LastErrorText)
        ' The count is read again after the session ends and must be exactly one lower, which
        ' shows the deletion was applied.
        Assert.True(mm.Pop3EndSession())
        Assert.Equal(n - 1, CInt(mm.GetMailboxCount()))
    End Sub

    <Fact>
    Public Sub ImapSearchFlagAndMove()
        Dim oggetto = "Cerca " & Guid.NewGuid().ToString("N")
        ' A unique mailbox name, so CreateMailbox never meets one left by an earlier run.
        Dim archivio = "Archivio" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim im = Imap()
        Assert.True(im.HasCapability("LITERAL+", im.Capability()), im.Capability())
        ' The second capability check follows ClearSessionLog, so it must still work with the
        ' session log emptied.
        im.ClearSessionLog()
        Assert.True(im.HasCapability("SASL-IR", im.Capability()), im.Capability())
        ' AppendMime stores a raw message straight into INBOX without going through SMTP.
        Assert.True(im.AppendMime("INBOX", "From: a@localhost" & vbCrLf & "Subject: " & oggetto & vbCrLf & vbCrLf & "testo" & vbCrLf), im.LastErrorText)
        Assert.True(im.CreateMailbox(archivio), im.LastErrorText)
        Dim caselle As Object = im.ListMailboxes("", "*")
        Assert.Contains(archivio, Enumerable.Range(0, caselle.Count).Select(Function(i) CStr(caselle.GetName(i))))

        Dim trovati = Attendi(im, oggetto)
        Assert.Equal(1, CInt(trovati.Count))
        ' False asks for sequence numbers, as HasUids confirms; SetFlag takes that number with
        ' False, while FetchFlags takes the UID with True, so both kinds of id reach the same
        ' message.
        Dim numeri As Object = im.Search("SUBJECT """ & oggetto & """", False)
        Assert.False(CBool(numeri.HasUids))
        Assert.True(im.SetFlag(numeri.GetId(0), False, "Flagged", 1), im.LastErrorText)
        Assert.Contains("\Flagged", CStr(im.FetchFlags(trovati.GetId(0), True)))
        Assert.Equal(1, CInt(im.Search("FLAGGED SUBJECT """ & oggetto & """", True).Count))

        Assert.True(im.MoveMessages(trovati, archivio), im.LastErrorText)
        Assert.Equal(0, CInt(im.Search("SUBJECT """ & oggetto & """", True).Count))
        Assert.True(im.SelectMailbox(archivio), im.LastErrorText)
        Dim spostati As Object = im.Search("ALL", True)
        ' FetchBundle loads every message in the set; FindByHeader returns Nothing when none
        ' matches.
        Dim pacchetto As Object = im.FetchBundle(spostati)
        Assert.Equal(1, CInt(pacchetto.MessageCount))
        Assert.Equal(oggetto, pacchetto.GetEmail(0).Subject)
        Assert.Equal(oggetto, pacchetto.FindByHeader("Subject", oggetto).Subject)
        Assert.Null(pacchetto.FindByHeader("Subject", "nessun oggetto"))
        ' Marking the message Deleted and then calling Expunge removes it, leaving the archive
        ' empty.
        Assert.True(im.SetFlag(spostati.GetId(0), True, "Deleted", 1), im.LastErrorText)
        Assert.True(im.Expunge(), im.LastErrorText)
        Assert.Equal(0, CInt(im.Search("ALL", True).Count))
        ' INBOX is selected first, so the mailbox being deleted is not the selected one.
        Assert.True(im.SelectMailbox("INBOX"))
        Assert.True(im.DeleteMailbox(archivio), im.LastErrorText)
        im.Logout()
    End Sub

    ''' <summary>
    ''' The mail test form's button, its questions answered as a user would. A message box, shown only
    ''' when the mail is not sent, is answered too and fails the test.
    ''' </summary>
    <Fact>
    Public Sub MailTestFormSends()
        ' Answers are keyed by the label text each prompt shows.
        Dim risposte As New Dictionary(Of String, String) From {{"SMTP:", Host}, {"From:", Indirizzo}, {"To:", Indirizzo}}
        Dim domande As New List(Of String)
        Dim im = Imap()
        Assert.True(im.SelectMailbox("INBOX"), im.LastErrorText)
        ' Messages with this fixed subject may be left from earlier runs, so the count is taken
        ' first and the wait at the end asks for one more.
        Dim prima As Integer = im.Search("SUBJECT ""Prova email chilkat .net""", True).Count
        Using f As New BravoNor.frmChilkatMailTest, t As New Windows.Forms.Timer With {.Interval = 200}
            ' Every 200 ms, each open form other than the test form is treated as a prompt: its
            ' first control with text that is not a TextBox or Button gives the question, its
            ' first TextBox gets the answer, and DialogResult OK closes it.
            AddHandler t.Tick, Sub()
                                   For Each d In Windows.Forms.Application.OpenForms.OfType(Of Windows.Forms.Form)().Where(Function(x) x IsNot f).ToList()
                                       Dim etichetta = FinestreDiProvaTests.Controlli(d).Where(Function(c) TypeOf c IsNot Windows.Forms.TextBox AndAlso TypeOf c IsNot Windows.Forms.Button AndAlso c.Text <> "").Select(Function(c) c.Text).FirstOrDefault()
                                       domande.Add(etichetta)
                                       Dim testo = FinestreDiProvaTests.Controlli(d).OfType(Of Windows.Forms.TextBox)().FirstOrDefault()
                                       If testo IsNot Nothing AndAlso etichetta IsNot Nothing AndAlso risposte.ContainsKey(etichetta) Then testo.Text = risposte(etichetta)
                                       d.DialogResult = Windows.Forms.DialogResult.OK
                                   Next
                               End Sub
            f.Show()
            t.Start()
            ' PerformClick runs the send synchronously; the prompts it opens pump their own
            ' message loops, which is what lets the timer fire in the meantime.
            FinestreDiProvaTests.Controlli(f).OfType(Of Windows.Forms.Button)().Single().PerformClick()
            t.Stop()
        End Using
        ' Order and count must match exactly, so any extra window, such as the failure message
        ' box, adds a question and fails here.
        Assert.Equal({"SMTP:", "From:", "To:"}, domande)
        Assert.Equal(prima + 1, CInt(Attendi(im, "Prova email chilkat .net", prima).Count))
        im.Logout()
    End Sub

    <Fact>
    Public Sub WrongPasswordFailsWithReason()
        Dim im As Object = CreateObject("BravoNor.ChilKatDotNetImap")
        Assert.True(im.Connect(Host), im.LastErrorText)
        Assert.False(im.Login(Utente, "sbagliata"))
        Assert.Contains("Login", CStr(im.LastErrorText))
        im.Disconnect()

        Dim mm As Object = CreateObject("BravoNor.ChilKatDotNetMailMan")
        mm.MailHost = Host
        mm.PopUsername = Utente
        mm.PopPassword = "sbagliata"
        ' With a wrong POP3 password GetMailboxCount returns -1 instead of raising an error.
        Assert.Equal(-1, CInt(mm.GetMailboxCount()))
        Assert.False(CBool(mm.LastMethodSuccess))
        Assert.NotEqual("", CStr(mm.LastErrorText))
    End Sub
End Class
