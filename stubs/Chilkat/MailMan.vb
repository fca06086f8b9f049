' Replacement of Chilkat.MailMan for the BravoNor wrappers: SMTP sending and POP3 reading (MailKit). See Supporto.vb.
Public Class MailMan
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

    Public Function UnlockComponent(code As String) As Boolean
        Return es.Sblocca()
    End Function

    Public Function IsUnlocked() As Boolean
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Public Property AbortCurrent As Boolean  ' STORE 
    Public Property AllOrNone As Boolean  ' REAL 
    Public Property AutoFix As Boolean  ' STORE 
    Public Property AutoGenMessageId As Boolean  ' REAL 
    Public Property AutoSmtpRset As Boolean  ' REAL 
    Public Property AutoUnwrapSecurity As Boolean  ' HEAVY S/MIME on send/receive
    Public Property ClientIpAddress As String  ' REAL 
    Public ReadOnly Property ConnectFailReason As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property ConnectTimeout As Integer  ' REAL 
    Public Property DsnEnvid As String  ' REAL 
    Public Property DsnNotify As String  ' REAL 
    Public Property DsnRet As String  ' REAL 
    Public Property EmbedCertChain As Boolean  ' HEAVY S/MIME on send/receive
    Public Property EnableEvents As Boolean  ' STORE 
    Public Property Filter As String  ' PROP Chilkat POP3 filter expression
    Public Property HeartbeatMs As Integer  ' STORE 
    Public Property HeloHostname As String  ' REAL 
    Public Property HttpProxyAuthMethod As String  ' HEAVY HTTP proxy with NTLM auth
    Public Property HttpProxyDomain As String  ' HEAVY HTTP proxy with NTLM auth
    Public Property HttpProxyHostname As String  ' REAL 
    Public Property HttpProxyPassword As String  ' REAL 
    Public Property HttpProxyPort As Integer  ' REAL 
    Public Property HttpProxyUsername As String  ' REAL 
    Public Property ImmediateDelete As Boolean  ' REAL 
    Public Property IncludeRootCert As Boolean  ' HEAVY S/MIME on send/receive
    Public ReadOnly Property IsPop3Connected As Boolean  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property IsSmtpConnected As Boolean  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property LastSendQFilename As String  ' HEAVY SMTPQ queue (needs a separate sending service)
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property LastSmtpStatus As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property LogMailReceivedFilename As String  ' REAL 
    Public Property LogMailSentFilename As String  ' REAL 
    Public Property MailHost As String  ' MAIN read mailbox over POP3
    Public Property MailPort As Integer  ' MAIN read mailbox over POP3
    Public Property MaxCount As Integer  ' STORE 
    Public Property OAuth2AccessToken As String  ' REAL 
    Public Property OpaqueSigning As Boolean  ' HEAVY S/MIME on send/receive
    Public Property P7mEncryptAttachFilename As String  ' HEAVY S/MIME on send/receive
    Public Property P7mSigAttachFilename As String  ' HEAVY S/MIME on send/receive
    Public Property P7sSigAttachFilename As String  ' HEAVY S/MIME on send/receive
    Public Property PercentDoneScale As Integer  ' STORE 
    Public ReadOnly Property Pop3SessionId As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property Pop3SessionLog As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property Pop3SPA As Boolean  ' REAL 
    Public ReadOnly Property Pop3SslServerCertVerified As Boolean  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property Pop3Stls As Boolean  ' REAL 
    Public Property PopPassword As String  ' MAIN read mailbox over POP3
    Public Property PopPasswordBase64 As String  ' REAL 
    Public Property PopSsl As Boolean  ' MAIN read mailbox over POP3
    Public Property PopUsername As String  ' MAIN read mailbox over POP3
    Public Property PreferIpv6 As Boolean  ' REAL 
    Public Property ReadTimeout As Integer  ' REAL 
    Public Property RequireSslCertVerify As Boolean  ' REAL 
    Public Property ResetDateOnLoad As Boolean  ' STORE 
    Public Property SendBufferSize As Integer  ' STORE 
    Public Property SendIndividual As Boolean  ' REAL 
    Public Property SizeLimit As Integer  ' STORE 
    Public Property SmtpAuthMethod As String  ' REAL 
    Public ReadOnly Property SmtpFailReason As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property SmtpHost As String  ' MAIN send an email over SMTP
    Public Property SmtpLoginDomain As String  ' REAL 
    Public Property SmtpPassword As String  ' MAIN send an email over SMTP
    Public Property SmtpPipelining As Boolean  ' REAL 
    Public Property SmtpPort As Integer  ' MAIN send an email over SMTP
    Public ReadOnly Property SmtpSessionLog As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property SmtpSsl As Boolean  ' MAIN send an email over SMTP
    Public ReadOnly Property SmtpSslServerCertVerified As Boolean  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property SmtpUsername As String  ' MAIN send an email over SMTP
    Public Property SocksHostname As String  ' REAL 
    Public Property SocksPassword As String  ' REAL 
    Public Property SocksPort As Integer  ' REAL 
    Public Property SocksUsername As String  ' REAL 
    Public Property SocksVersion As Integer  ' REAL 
    Public Property SoRcvBuf As Integer  ' STORE 
    Public Property SoSndBuf As Integer  ' STORE 
    Public Property SslAllowedCiphers As String  ' STORE 
    Public Property SslProtocol As String  ' REAL 
    Public Property StartTLS As Boolean  ' MAIN send an email over SMTP
    Public Property StartTLSifPossible As Boolean  ' REAL 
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
    Public Property UseApop As Boolean  ' REAL 
    Public Function AddPfxSourceData(pfxData As Byte(), password As String) As Boolean  ' HEAVY S/MIME on send/receive
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddPfxSourceFile(pfxFilePath As String, password As String) As Boolean  ' HEAVY S/MIME on send/receive
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function CheckMail() As Integer  ' MAIN read mailbox over POP3
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Sub ClearBadEmailAddresses()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub ClearPop3SessionLog()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub ClearSmtpSessionLog()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function CloseSmtpConnection() As Boolean  ' MAIN send an email over SMTP
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function DeleteByMsgnum(msgnum As Integer) As Boolean  ' MAIN read mailbox over POP3
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function DeleteByUidl(uidl As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function DeleteEmail(email As Email) As Boolean  ' MAIN read mailbox over POP3
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function FetchByMsgnum(msgnum As Integer) As Email  ' MAIN read mailbox over POP3
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function FetchEmail(uidl As String) As Email  ' MAIN read mailbox over POP3
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function FetchMime(uidl As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function FetchMimeByMsgnum(msgnum As Integer) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function FetchSingleHeader(numBodyLines As Integer, messageNumber As Integer) As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function FetchSingleHeaderByUidl(numBodyLines As Integer, uidl As String) As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function GetFullEmail(email As Email) As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function GetMailboxCount() As Integer  ' MAIN read mailbox over POP3
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function GetMailboxInfoXml() As String  ' PROP Chilkat XML email format
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetMailboxSize() As UInteger  ' REAL 
        Return es.NonSupportato(Of UInteger)()
    End Function
    Public Function GetSizeByUidl(uidl As String) As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function IsSmtpDsnCapable() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function LoadEml(emlFilename As String) As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function LoadMime(mimeText As String) As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function LoadQueuedEmail(path As String) As Email  ' HEAVY SMTPQ queue (needs a separate sending service)
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function LoadXmlEmail(filename As String) As Email  ' PROP Chilkat XML email format
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function LoadXmlEmailString(xmlString As String) As Email  ' PROP Chilkat XML email format
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function MxLookup(emailAddress As String) As String  ' HEAVY MX lookup (needs a DNS client)
        Return es.NonSupportato(Of String)()
    End Function
    Public Function OpenSmtpConnection() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Pop3Authenticate() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Pop3BeginSession() As Boolean  ' MAIN read mailbox over POP3
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Pop3Connect() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Pop3EndSession() As Boolean  ' MAIN read mailbox over POP3
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Pop3EndSessionNoQuit() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Pop3Noop() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Pop3Reset() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Pop3SendRawCommand(command As String, charset As String) As String  ' HEAVY raw POP3 command (MailKit has no API)
        Return es.NonSupportato(Of String)()
    End Function
    Public Function QuickSend(fromAddr As String, toAddr As String, subject As String, body As String, smtpServer As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function RenderToMime(email As Email) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function RenderToMimeBytes(email As Email) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function SendEmail(email As Email) As Boolean  ' MAIN send an email over SMTP
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SendMime(fromAddr As String, recipients As String, mimeSource As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SendMimeBytes(fromAddr As String, recipients As String, mimeSource As Byte()) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SendMimeBytesQ([from] As String, recipients As String, mimeData As Byte()) As Boolean  ' HEAVY SMTPQ queue (needs a separate sending service)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SendMimeQ(fromAddr As String, recipients As String, mimeSource As String) As Boolean  ' HEAVY SMTPQ queue (needs a separate sending service)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SendMimeToList(fromAddr As String, distListFilename As String, mimeSource As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SendQ(email As Email) As Boolean  ' HEAVY SMTPQ queue (needs a separate sending service)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SendQ2(email As Email, queueDir As String) As Boolean  ' HEAVY SMTPQ queue (needs a separate sending service)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetSslClientCertPem(pemDataOrFilename As String, pemPassword As String) As Boolean  ' HEAVY TLS client certificates / pinning
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetSslClientCertPfx(pfxFilename As String, pfxPassword As String) As Boolean  ' HEAVY TLS client certificates / pinning
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SmtpAuthenticate() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SmtpConnect() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SmtpNoop() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SmtpReset() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SmtpSendRawCommand(command As String, charset As String, bEncodeBase64 As Boolean) As String  ' REAL 
        Return es.NonSupportato(Of String)()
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
    Public Function VerifyPopConnection() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function VerifyPopLogin() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function VerifySmtpConnection() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function

End Class
