' Replacement of Chilkat.Imap for the BravoNor wrappers: an IMAP session (MailKit ImapClient). See Supporto.vb.
Public Class Imap
    Implements IDisposable

    Private ReadOnly es As New Esito()

    Public Property LastMethodSuccess As Boolean
        Get
            Return es.Successo
        End Get
        Set(value As Boolean)
            es.Successo = value
        End Set
    End Property

    Public ReadOnly Property LastErrorText As String
        Get
            Return es.Testo
        End Get
    End Property

    Public ReadOnly Property LastErrorHtml As String
        Get
            Return es.Html
        End Get
    End Property

    Public ReadOnly Property LastErrorXml As String
        Get
            Return es.Xml
        End Get
    End Property

    Public Property DebugLogFilePath As String
        Get
            Return es.DebugLogFilePath
        End Get
        Set(value As String)
            es.DebugLogFilePath = value
        End Set
    End Property

    Public Property VerboseLogging As Boolean
        Get
            Return es.VerboseLogging
        End Get
        Set(value As Boolean)
            es.VerboseLogging = value
        End Set
    End Property

    Public ReadOnly Property Version As String
        Get
            Return Esito.Versione
        End Get
    End Property

    Public Function SaveLastError(path As String) As Boolean
        Return es.SalvaErrore(path)
    End Function

    Public Function UnlockComponent(unlockCode As String) As Boolean
        Return es.Sblocca()
    End Function

    Public Function IsUnlocked() As Boolean
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Public Property AbortCurrent As Boolean  ' STORE 
    Public Property AppendSeen As Boolean  ' REAL 
    Public ReadOnly Property AppendUid As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property AuthMethod As String  ' REAL 
    Public Property AuthzId As String  ' REAL 
    Public Property AutoDownloadAttachments As Boolean  ' HEAVY attachments fetched on demand (BODYSTRUCTURE)
    Public Property AutoFix As Boolean  ' STORE 
    Public Property ClientIpAddress As String  ' REAL 
    Public ReadOnly Property ConnectedToHost As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property ConnectTimeout As Integer  ' REAL 
    Public Property Domain As String  ' REAL 
    Public Property EnableEvents As Boolean  ' STORE 
    Public Property HeartbeatMs As Integer  ' STORE 
    Public Property HttpProxyAuthMethod As String  ' HEAVY HTTP proxy with NTLM auth
    Public Property HttpProxyDomain As String  ' HEAVY HTTP proxy with NTLM auth
    Public Property HttpProxyHostname As String  ' REAL 
    Public Property HttpProxyPassword As String  ' REAL 
    Public Property HttpProxyPort As Integer  ' REAL 
    Public Property HttpProxyUsername As String  ' REAL 
    Public Property KeepSessionLog As Boolean  ' REAL 
    Public ReadOnly Property LastAppendedMime As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property LastCommand As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property LastIntermediateResponse As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property LastResponse As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property LastResponseCode As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property LoggedInUser As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumMessages As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property PeekMode As Boolean  ' REAL 
    Public Property PercentDoneScale As Integer  ' STORE 
    Public Property Port As Integer  ' MAIN search/fetch/move/delete over IMAP
    Public Property PreferIpv6 As Boolean  ' REAL 
    Public Property ReadTimeout As Integer  ' REAL 
    Public Property RequireSslCertVerify As Boolean  ' REAL 
    Public Property SearchCharset As String  ' REAL 
    Public ReadOnly Property SelectedMailbox As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property SendBufferSize As Integer  ' STORE 
    Public Property SeparatorChar As String  ' REAL 
    Public ReadOnly Property SessionLog As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property SocksHostname As String  ' REAL 
    Public Property SocksPassword As String  ' REAL 
    Public Property SocksPort As Integer  ' REAL 
    Public Property SocksUsername As String  ' REAL 
    Public Property SocksVersion As Integer  ' REAL 
    Public Property SoRcvBuf As Integer  ' STORE 
    Public Property SoSndBuf As Integer  ' STORE 
    Public Property Ssl As Boolean  ' MAIN search/fetch/move/delete over IMAP
    Public Property SslAllowedCiphers As String  ' STORE 
    Public Property SslProtocol As String  ' REAL 
    Public ReadOnly Property SslServerCertVerified As Boolean  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property StartTls As Boolean  ' MAIN search/fetch/move/delete over IMAP
    Public ReadOnly Property TlsCipherSuite As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property TlsPinSet As String  ' HEAVY TLS client certificates / pinning
    Public ReadOnly Property TlsVersion As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property UidNext As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property UidValidity As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Function AddPfxSourceData(pfxBytes As Byte(), pfxPassword As String) As Boolean  ' HEAVY S/MIME auto-decrypt
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddPfxSourceFile(pfxFilePath As String, pfxPassword As String) As Boolean  ' HEAVY S/MIME auto-decrypt
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AppendMail(mailbox As String, email As Email) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AppendMime(mailbox As String, mimeText As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AppendMimeWithDate(mailbox As String, mimeText As String, internalDate As Date) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AppendMimeWithDateStr(mailbox As String, mimeText As String, internalDateStr As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AppendMimeWithFlags(mailbox As String, mimeText As String, seen As Boolean, flagged As Boolean, answered As Boolean, draft As Boolean) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Capability() As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function CheckConnection() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function CheckForNewEmail() As MessageSet  ' REAL 
        Return es.NonSupportato(Of MessageSet)()
    End Function
    Public Sub ClearSessionLog()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function CloseMailbox(mailbox As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Connect(domainName As String) As Boolean  ' MAIN search/fetch/move/delete over IMAP
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Copy(msgId As Integer, bUid As Boolean, copyToMailbox As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function CopyMultiple(messageSet As MessageSet, copyToMailbox As String) As Boolean  ' MAIN search/fetch/move/delete over IMAP
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function CopySequence(startSeqNum As Integer, count As Integer, copyToMailbox As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function CreateMailbox(mailbox As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function DeleteMailbox(mailbox As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Disconnect() As Boolean  ' MAIN search/fetch/move/delete over IMAP
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function ExamineMailbox(mailbox As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Expunge() As Boolean  ' MAIN search/fetch/move/delete over IMAP
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function ExpungeAndClose() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function FetchAttachment(emailObject As Email, attachmentIndex As Integer, saveToPath As String) As Boolean  ' HEAVY attachments fetched on demand (BODYSTRUCTURE)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function FetchAttachmentBytes(email As Email, attachIndex As Integer) As Byte()  ' HEAVY attachments fetched on demand (BODYSTRUCTURE)
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function FetchAttachmentString(emailObject As Email, attachmentIndex As Integer, charset As String) As String  ' HEAVY attachments fetched on demand (BODYSTRUCTURE)
        Return es.NonSupportato(Of String)()
    End Function
    Public Function FetchBundle(messageSet As MessageSet) As EmailBundle  ' MAIN search/fetch/move/delete over IMAP
        Return es.NonSupportato(Of EmailBundle)()
    End Function
    Public Function FetchChunk(startSeqNum As Integer, count As Integer, failedSet As MessageSet, fetchedSet As MessageSet) As EmailBundle  ' REAL 
        Return es.NonSupportato(Of EmailBundle)()
    End Function
    Public Function FetchFlags(msgId As Integer, bUid As Boolean) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function FetchHeaders(messageSet As MessageSet) As EmailBundle  ' REAL 
        Return es.NonSupportato(Of EmailBundle)()
    End Function
    Public Function FetchSequence(startSeqNum As Integer, numMessages As Integer) As EmailBundle  ' REAL 
        Return es.NonSupportato(Of EmailBundle)()
    End Function
    Public Function FetchSequenceHeaders(startSeqNum As Integer, numMessages As Integer) As EmailBundle  ' REAL 
        Return es.NonSupportato(Of EmailBundle)()
    End Function
    Public Function FetchSingle(msgId As Integer, bUid As Boolean) As Email  ' MAIN search/fetch/move/delete over IMAP
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function FetchSingleAsMime(msgId As Integer, bUid As Boolean) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function FetchSingleHeader(msgId As Integer, bUid As Boolean) As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function FetchSingleHeaderAsMime(msgId As Integer, bUID As Boolean) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAllUids() As MessageSet  ' REAL 
        Return es.NonSupportato(Of MessageSet)()
    End Function
    Public Function GetMailAttachFilename(email As Email, attachIndex As Integer) As String  ' HEAVY attachments fetched on demand (BODYSTRUCTURE)
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetMailAttachSize(email As Email, attachIndex As Integer) As Integer  ' HEAVY attachments fetched on demand (BODYSTRUCTURE)
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function GetMailboxStatus(mailbox As String) As String  ' PROP Chilkat-format result strings
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetMailFlag(email As Email, flagName As String) As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function GetMailNumAttach(email As Email) As Integer  ' HEAVY attachments fetched on demand (BODYSTRUCTURE)
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function GetMailSize(email As Email) As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function GetQuota(quotaRoot As String) As String  ' PROP Chilkat-format result strings
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetQuotaRoot(mailboxName As String) As String  ' PROP Chilkat-format result strings
        Return es.NonSupportato(Of String)()
    End Function
    Public Function HasCapability(name As String, capabilityResponse As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function IdleCheck(timeoutMs As Integer) As String  ' HEAVY IMAP IDLE with Chilkat-style polling
        Return es.NonSupportato(Of String)()
    End Function
    Public Function IdleDone() As Boolean  ' HEAVY IMAP IDLE with Chilkat-style polling
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function IdleStart() As Boolean  ' HEAVY IMAP IDLE with Chilkat-style polling
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function IsConnected() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function IsLoggedIn() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function ListMailboxes(reference As String, wildcardedMailbox As String) As Mailboxes  ' MAIN list IMAP folders
        Return es.NonSupportato(Of Mailboxes)()
    End Function
    Public Function ListSubscribed(reference As String, wildcardedMailbox As String) As Mailboxes  ' REAL 
        Return es.NonSupportato(Of Mailboxes)()
    End Function
    Public Function Login(loginName As String, password As String) As Boolean  ' MAIN search/fetch/move/delete over IMAP
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Logout() As Boolean  ' MAIN search/fetch/move/delete over IMAP
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function MoveMessages(messageSet As MessageSet, destFolder As String) As Boolean  ' MAIN search/fetch/move/delete over IMAP
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Noop() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function RefetchMailFlags(email As Email) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function RenameMailbox(fromMailbox As String, toMailbox As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Search(criteria As String, bUid As Boolean) As MessageSet  ' MAIN search/fetch/move/delete over IMAP
        Return es.NonSupportato(Of MessageSet)()
    End Function
    Public Function SelectMailbox(mailbox As String) As Boolean  ' MAIN search/fetch/move/delete over IMAP
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SendRawCommand(cmd As String) As String  ' HEAVY raw IMAP commands (MailKit has no API)
        Return es.NonSupportato(Of String)()
    End Function
    Public Function SendRawCommandB(cmd As String) As Byte()  ' HEAVY raw IMAP commands (MailKit has no API)
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function SendRawCommandC(cmd As Byte()) As Byte()  ' HEAVY raw IMAP commands (MailKit has no API)
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function SetFlag(msgId As Integer, bUid As Boolean, flagName As String, value As Integer) As Boolean  ' MAIN search/fetch/move/delete over IMAP
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetFlags(messageSet As MessageSet, flagName As String, value As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetMailFlag(email As Email, flagName As String, value As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetQuota(quotaRoot As String, resource As String, quota As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetSslClientCertPem(pemDataOrFilename As String, pemPassword As String) As Boolean  ' HEAVY TLS client certificates / pinning
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetSslClientCertPfx(pfxFilename As String, pfxPassword As String) As Boolean  ' HEAVY TLS client certificates / pinning
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SshAuthenticatePw(sshLogin As String, sshPassword As String) As Boolean  ' HEAVY SSH tunnel
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SshCloseTunnel() As Boolean  ' HEAVY SSH tunnel
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SshOpenTunnel(sshHostname As String, sshPort As Integer) As Boolean  ' HEAVY SSH tunnel
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function StoreFlags(msgId As Integer, bUid As Boolean, flagNames As String, value As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Subscribe(mailbox As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Unsubscribe(mailbox As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function

End Class
