' Replacement of Chilkat.MailMan for the BravoNor wrappers: SMTP sending and POP3 reading (MailKit). See Supporto.vb.
Imports MailKit
Imports MailKit.Net.Pop3
Imports MailKit.Net.Smtp
Imports MimeKit

Public Class MailMan
    Inherits ChilkatInterno.Componente
    Implements IDisposable

    ''' <summary>
    ''' The code argument is ignored, unlike Chilkat's UnlockComponent, which checks the unlock code
    ''' passed to it.
    ''' </summary>
    Public Function UnlockComponent(code As String) As Boolean
        Return es.Sblocca()
    End Function

    Public Function IsUnlocked() As Boolean
        ' Always False in this stub, even after a successful UnlockComponent; Chilkat reports True
        ' once the component has been unlocked.
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        smtp?.Dispose()
        pop?.Dispose()
    End Sub

    ''' <summary>SmtpClient with the raw command, DSN and not-all-recipients hooks the settings ask for.</summary>
    Private Class ClienteSmtp
        Inherits SmtpClient
        Public Padre As MailMan
        Public ReadOnly Rifiutati As New List(Of String)

        Public Sub New(logger As MailKit.ProtocolLogger)
            MyBase.New(logger)
        End Sub

        Public Function Comando(testo As String) As SmtpResponse
            Return SendCommand(testo)
        End Function

        Protected Overrides Function GetEnvelopeId(message As MimeMessage) As String
            Return If(String.IsNullOrEmpty(Padre.DsnEnvid), Nothing, Padre.DsnEnvid)
        End Function

        Protected Overrides Function GetDeliveryStatusNotifications(message As MimeMessage, mailbox As MailboxAddress) As DeliveryStatusNotification?
            If String.IsNullOrEmpty(Padre.DsnNotify) Then Return Nothing
            Dim dsn As DeliveryStatusNotification = DeliveryStatusNotification.Never
            For Each voce In Padre.DsnNotify.ToUpperInvariant().Split(","c)
                Select Case voce.Trim()
                    Case "SUCCESS" : dsn = dsn Or DeliveryStatusNotification.Success
                    Case "FAILURE" : dsn = dsn Or DeliveryStatusNotification.Failure
                    Case "DELAY" : dsn = dsn Or DeliveryStatusNotification.Delay
                End Select
            Next
            Return dsn
        End Function

        Protected Overrides Sub OnRecipientNotAccepted(message As MimeMessage, mailbox As MailboxAddress, response As SmtpResponse)
            If Padre.AllOrNone Then MyBase.OnRecipientNotAccepted(message, mailbox, response)
            Rifiutati.Add(mailbox.Address)
        End Sub
    End Class

    Private smtp As ClienteSmtp
    Private pop As Pop3Client
    Private ReadOnly logSmtp As New Registro()
    Private ReadOnly logPop As New Registro()
    Private _connectFailReason As Integer
    Private _lastSmtpStatus As Integer
    Private _smtpFailReason As String = ""
    Private _pop3SessionId As Integer
    Private retePop, reteSmtp As New Rete()

    Private Function NuovaRete() As Rete
        Return New Rete With {.SocksHostname = SocksHostname, .SocksPort = SocksPort, .SocksUsername = SocksUsername, .SocksPassword = SocksPassword, .SocksVersion = SocksVersion,
            .HttpProxyHostname = HttpProxyHostname, .HttpProxyPort = HttpProxyPort, .HttpProxyUsername = HttpProxyUsername, .HttpProxyPassword = HttpProxyPassword, .HttpProxyAuthMethod = HttpProxyAuthMethod,
            .ConnectTimeout = ConnectTimeout, .ReadTimeout = ReadTimeout, .RequireSslCertVerify = RequireSslCertVerify, .SslProtocol = SslProtocol, .ClientIpAddress = ClientIpAddress, .TlsPinSet = TlsPinSet}
    End Function

    ''' <summary>
    ''' Nothing in this class reads this flag, so setting it does not interrupt a running call,
    ''' unlike Chilkat, where setting it aborts the method in progress.
    ''' </summary>
    Public Property AbortCurrent As Boolean
    Public Property AllOrNone As Boolean
    Public Property AutoFix As Boolean = True
    Public Property AutoGenMessageId As Boolean = True
    Public Property AutoSmtpRset As Boolean = True
    Public Property AutoUnwrapSecurity As Boolean = True
    Public Property ClientIpAddress As String = ""

    Public ReadOnly Property ConnectFailReason As Integer
        Get
            Return _connectFailReason
        End Get
    End Property

    Public Property ConnectTimeout As Integer = 30
    Public Property DsnEnvid As String = ""
    Public Property DsnNotify As String = ""
    Public Property DsnRet As String = ""
    Public Property EmbedCertChain As Boolean = True
    Public Property EnableEvents As Boolean
    Public Property Filter As String = ""
    ''' <summary>
    ''' Never read here, so long operations raise no periodic heartbeat callbacks, unlike Chilkat,
    ''' which uses this interval for its progress and abort-check events.
    ''' </summary>
    Public Property HeartbeatMs As Integer
    Public Property HeloHostname As String = ""
    Public Property HttpProxyAuthMethod As String = ""
    ''' <summary>
    ''' Not copied into NuovaRete, unlike the other proxy settings, so it has no effect here;
    ''' Chilkat uses it as the domain for NTLM proxy authentication.
    ''' </summary>
    Public Property HttpProxyDomain As String = ""
    Public Property HttpProxyHostname As String = ""
    Public Property HttpProxyPassword As String = ""
    Public Property HttpProxyPort As Integer
    Public Property HttpProxyUsername As String = ""
    Public Property ImmediateDelete As Boolean = True
    Public Property IncludeRootCert As Boolean

    Public ReadOnly Property IsPop3Connected As Boolean
        Get
            Return pop IsNot Nothing AndAlso pop.IsConnected
        End Get
    End Property

    Public ReadOnly Property IsSmtpConnected As Boolean
        Get
            Return smtp IsNot Nothing AndAlso smtp.IsConnected
        End Get
    End Property

    Public ReadOnly Property LastSendQFilename As String
        Get
            ' Always empty in this stub because SendQ and SendQ2 queue nothing; Chilkat returns
            ' the path of the file written by the last SendQ or SendQ2 call.
            Return ""
        End Get
    End Property

    Public ReadOnly Property LastSmtpStatus As Integer
        Get
            Return _lastSmtpStatus
        End Get
    End Property

    Public Property LogMailReceivedFilename As String = ""
    Public Property LogMailSentFilename As String = ""
    Public Property MailHost As String = ""
    Public Property MailPort As Integer = 110
    Public Property MaxCount As Integer
    Public Property OAuth2AccessToken As String = ""
    Public Property OpaqueSigning As Boolean
    Public Property P7mEncryptAttachFilename As String = "smime.p7m"
    Public Property P7mSigAttachFilename As String = "smime.p7m"
    Public Property P7sSigAttachFilename As String = "smime.p7s"
    Public Property PercentDoneScale As Integer = 100

    Public ReadOnly Property Pop3SessionId As Integer
        Get
            Return _pop3SessionId
        End Get
    End Property

    Public ReadOnly Property Pop3SessionLog As String
        Get
            Return logPop.ToString()
        End Get
    End Property

    Public Property Pop3SPA As Boolean

    Public ReadOnly Property Pop3SslServerCertVerified As Boolean
        Get
            Return retePop.CertVerificato
        End Get
    End Property

    Public Property Pop3Stls As Boolean
    Public Property PopPassword As String = ""

    Public Property PopPasswordBase64 As String
        Get
            Return Convert.ToBase64String(Encoding.UTF8.GetBytes(PopPassword))
        End Get
        Set(value As String)
            PopPassword = Encoding.UTF8.GetString(Convert.FromBase64String(value))
        End Set
    End Property

    Public Property PopSsl As Boolean
    Public Property PopUsername As String = ""
    ''' <summary>
    ''' Not passed to NuovaRete and never read here, so it does not change how the host is resolved,
    ''' unlike Chilkat.
    ''' </summary>
    Public Property PreferIpv6 As Boolean
    Public Property ReadTimeout As Integer = 30
    Public Property RequireSslCertVerify As Boolean
    Public Property ResetDateOnLoad As Boolean
    Public Property SendBufferSize As Integer = 65535
    Public Property SendIndividual As Boolean
    Public Property SizeLimit As Integer
    Public Property SmtpAuthMethod As String = ""

    Public ReadOnly Property SmtpFailReason As String
        Get
            Return _smtpFailReason
        End Get
    End Property

    Public Property SmtpHost As String = ""
    Public Property SmtpLoginDomain As String = ""
    Public Property SmtpPassword As String = ""
    Public Property SmtpPipelining As Boolean = True
    Public Property SmtpPort As Integer = 25

    Public ReadOnly Property SmtpSessionLog As String
        Get
            Return logSmtp.ToString()
        End Get
    End Property

    Public Property SmtpSsl As Boolean

    Public ReadOnly Property SmtpSslServerCertVerified As Boolean
        Get
            Return reteSmtp.CertVerificato
        End Get
    End Property

    Public Property SmtpUsername As String = ""
    Public Property SocksHostname As String = ""
    Public Property SocksPassword As String = ""
    Public Property SocksPort As Integer = 1080
    Public Property SocksUsername As String = ""
    Public Property SocksVersion As Integer
    Public Property SoRcvBuf As Integer
    Public Property SoSndBuf As Integer
    Public Property SslAllowedCiphers As String = ""
    Public Property SslProtocol As String = "default"
    Public Property StartTLS As Boolean
    Public Property StartTLSifPossible As Boolean

    Public ReadOnly Property TlsCipherSuite As String
        Get
            Dim c As MailService = If(If(smtp?.IsConnected, False), smtp, CType(pop, MailService))
            Return If(c IsNot Nothing AndAlso c.IsSecure, c.SslCipherAlgorithm.ToString(), "")
        End Get
    End Property

    Public Property TlsPinSet As String = ""

    Public ReadOnly Property TlsVersion As String
        Get
            Dim c As MailService = If(If(smtp?.IsConnected, False), smtp, CType(pop, MailService))
            Return If(c IsNot Nothing AndAlso c.IsSecure, c.SslProtocol.ToString(), "")
        End Get
    End Property

    Public Property UseApop As Boolean

#Region "SMTP"

    Private Sub AnnotaErrore(ex As SmtpCommandException)
        _lastSmtpStatus = CInt(ex.StatusCode)
        Select Case ex.ErrorCode
            Case SmtpErrorCode.SenderNotAccepted : _smtpFailReason = "FromFailure"
            Case SmtpErrorCode.RecipientNotAccepted : _smtpFailReason = "NoValidRecipients"
            Case Else : _smtpFailReason = "DataFailure"
        End Select
    End Sub

    ''' <summary>Runs an SMTP call, noting status and failure reason.</summary>
    Private Function FaiSmtp(azione As Action, <Runtime.CompilerServices.CallerMemberName> Optional metodo As String = "") As Boolean
        Return es.Fai(Sub()
                          Try
                              _smtpFailReason = ""
                              azione()
                              _smtpFailReason = "Success"
                          Catch ex As SmtpCommandException
                              AnnotaErrore(ex)
                              Throw
                          Catch ex As MailKit.Security.AuthenticationException
                              _smtpFailReason = "AuthFailure"
                              Throw
                          End Try
                      End Sub, metodo)
    End Function

    Private Sub ConnettiSmtp()
        If smtp IsNot Nothing AndAlso smtp.IsConnected Then Return
        smtp = New ClienteSmtp(logSmtp.Logger()) With {.Padre = Me}
        If HeloHostname <> "" Then smtp.LocalDomain = HeloHostname
        If DsnRet.Equals("HDRS", StringComparison.OrdinalIgnoreCase) Then smtp.DeliveryStatusNotificationType = DeliveryStatusNotificationType.HeadersOnly
        If DsnRet.Equals("FULL", StringComparison.OrdinalIgnoreCase) Then smtp.DeliveryStatusNotificationType = DeliveryStatusNotificationType.Full
        Try
            reteSmtp = NuovaRete()
            reteSmtp.Connetti(smtp, SmtpHost, SmtpPort, Rete.Sicurezza(SmtpSsl, StartTLS, StartTLSifPossible))
            _connectFailReason = 0
            _lastSmtpStatus = 220
        Catch ex As Exception
            _connectFailReason = Rete.Motivo(ex)
            _smtpFailReason = "ConnectFailed"
            Throw
        End Try
    End Sub

    Private Sub AutenticaSmtp()
        ConnettiSmtp()
        If smtp.IsAuthenticated OrElse (SmtpUsername = "" AndAlso OAuth2AccessToken = "") Then Return
        If OAuth2AccessToken <> "" Then
            smtp.Authenticate(New MailKit.Security.SaslMechanismOAuth2(SmtpUsername, OAuth2AccessToken))
        ElseIf SmtpAuthMethod.Equals("ntlm", StringComparison.OrdinalIgnoreCase) OrElse SmtpLoginDomain <> "" Then
            smtp.Authenticate(New MailKit.Security.SaslMechanismNtlm(New System.Net.NetworkCredential(SmtpUsername, SmtpPassword, SmtpLoginDomain)))
        Else
            If SmtpAuthMethod <> "" Then smtp.AuthenticationMechanisms.IntersectWith({SmtpAuthMethod.ToUpperInvariant()})
            smtp.Authenticate(SmtpUsername, SmtpPassword)
        End If
        _lastSmtpStatus = 235
    End Sub

    Private Sub Invia(messaggio As MimeMessage, mittente As String, destinatari As IEnumerable(Of MailboxAddress))
        Dim lista = destinatari.ToList()
        If lista.Count = 0 Then
            _smtpFailReason = "NoRecipients"
            Throw New InvalidOperationException("the email has no recipients.")
        End If
        AutenticaSmtp()
        smtp.Rifiutati.Clear()
        Dim da = MailboxAddress.Parse(mittente)
        If SendIndividual Then
            For Each d In lista
                smtp.Send(messaggio, da, {d})
            Next
        Else
            smtp.Send(messaggio, da, lista)
        End If
        _lastSmtpStatus = 250
        If LogMailSentFilename <> "" Then File.AppendAllText(LogMailSentFilename, messaggio.ToString() & vbCrLf)
    End Sub

    Public Function SendEmail(email As Email) As Boolean
        If email Is Nothing Then Return es.Fallito("no email given.")
        ' Signing or encryption is requested here but not attempted, and no connection is opened;
        ' Chilkat builds and sends the S/MIME signed or encrypted message in this case.
        If email.SendSigned OrElse email.SendEncrypted Then Return es.NonSupportato(Of Boolean)()
        Return FaiSmtp(Sub()
                           Dim m = email.Costruisci()
                           If AutoGenMessageId Then m.MessageId = MimeKit.Utils.MimeUtils.GenerateMessageId()
                           Dim mittente = If(String.IsNullOrEmpty(email.BounceAddress), email.FromAddress, email.BounceAddress)
                           If mittente = "" Then
                               _smtpFailReason = "FromFailure"
                               Throw New InvalidOperationException("the email has no From address.")
                           End If
                           Invia(m, mittente, m.To.Mailboxes.Concat(m.Cc.Mailboxes).Concat(m.Bcc.Mailboxes))
                       End Sub)
    End Function

    Private Shared Function Indirizzi(recipients As String) As IEnumerable(Of MailboxAddress)
        Return recipients.Split({","c, ";"c}, StringSplitOptions.RemoveEmptyEntries).Where(Function(r) r.Trim() <> "").Select(Function(r) MailboxAddress.Parse(r.Trim()))
    End Function

    Public Function SendMime(fromAddr As String, recipients As String, mimeSource As String) As Boolean
        Return SendMimeBytes(fromAddr, recipients, Encoding.UTF8.GetBytes(mimeSource))
    End Function

    Public Function SendMimeBytes(fromAddr As String, recipients As String, mimeSource As Byte()) As Boolean
        Return FaiSmtp(Sub() Invia(MimeMessage.Load(New MemoryStream(mimeSource)), fromAddr, Indirizzi(recipients)))
    End Function

    Public Function SendMimeToList(fromAddr As String, distListFilename As String, mimeSource As String) As Boolean
        Return FaiSmtp(Sub() Invia(MimeMessage.Load(New MemoryStream(Encoding.UTF8.GetBytes(mimeSource))), fromAddr, Indirizzi(String.Join(",", File.ReadAllLines(distListFilename)))))
    End Function

    Public Function QuickSend(fromAddr As String, toAddr As String, subject As String, body As String, smtpServer As String) As Boolean
        Dim email As New Email() With {.From = fromAddr, .Subject = subject, .Body = body}
        email.AddMultipleTo(toAddr)
        Dim host = SmtpHost
        SmtpHost = smtpServer
        Try
            Return SendEmail(email)
        Finally
            SmtpHost = host
        End Try
    End Function

    Public Function OpenSmtpConnection() As Boolean
        Return FaiSmtp(AddressOf AutenticaSmtp)
    End Function

    Public Function SmtpConnect() As Boolean
        Return FaiSmtp(AddressOf ConnettiSmtp)
    End Function

    Public Function SmtpAuthenticate() As Boolean
        Return FaiSmtp(AddressOf AutenticaSmtp)
    End Function

    Public Function CloseSmtpConnection() As Boolean
        Return es.Fai(Sub()
                          If smtp IsNot Nothing AndAlso smtp.IsConnected Then smtp.Disconnect(True)
                      End Sub)
    End Function

    Public Function SmtpNoop() As Boolean
        Return FaiSmtp(Sub()
                           ConnettiSmtp()
                           smtp.NoOp()
                       End Sub)
    End Function

    Public Function SmtpReset() As Boolean
        Return FaiSmtp(Sub()
                           ConnettiSmtp()
                           Dim r = smtp.Comando("RSET")
                           _lastSmtpStatus = CInt(r.StatusCode)
                       End Sub)
    End Function

    Public Function SmtpSendRawCommand(command As String, charset As String, bEncodeBase64 As Boolean) As String
        Return es.Fai(Function()
                          ConnettiSmtp()
                          Dim r = smtp.Comando(If(bEncodeBase64, Convert.ToBase64String(Codifica.Charset(charset).GetBytes(command)), command))
                          _lastSmtpStatus = CInt(r.StatusCode)
                          Return CInt(r.StatusCode) & " " & r.Response
                      End Function)
    End Function

    Public Function IsSmtpDsnCapable() As Boolean
        Return es.Fai(Function()
                          ConnettiSmtp()
                          Return smtp.Capabilities.HasFlag(SmtpCapabilities.Dsn)
                      End Function)
    End Function

    Public Function VerifySmtpConnection() As Boolean
        Return FaiSmtp(Sub()
                           ConnettiSmtp()
                           smtp.Disconnect(True)
                       End Sub)
    End Function

    Public Sub ClearBadEmailAddresses()
        smtp?.Rifiutati.Clear()
    End Sub

    Public Sub ClearSmtpSessionLog()
        logSmtp.Svuota()
    End Sub

    Public Function RenderToMime(email As Email) As String
        Dim b = RenderToMimeBytes(email)
        Return If(b Is Nothing, Nothing, Encoding.UTF8.GetString(b))
    End Function

    Public Function RenderToMimeBytes(email As Email) As Byte()
        ' As in SendEmail, a signed or encrypted email is not rendered here, whereas Chilkat
        ' produces the S/MIME output.
        If email.SendSigned OrElse email.SendEncrypted Then Return es.NonSupportato(Of Byte())()
        Return es.Fai(Function()
                          Dim m = email.Costruisci()
                          If AutoGenMessageId Then m.MessageId = MimeKit.Utils.MimeUtils.GenerateMessageId()
                          Using ms As New MemoryStream()
                              m.WriteTo(ms)
                              Return ms.ToArray()
                          End Using
                      End Function)
    End Function

#End Region

#Region "POP3"

    Private Sub ConnettiPop()
        If pop IsNot Nothing AndAlso pop.IsConnected Then Return
        pop = New Pop3Client(logPop.Logger())
        Try
            retePop = NuovaRete()
            retePop.Connetti(pop, MailHost, MailPort, Rete.Sicurezza(PopSsl, Pop3Stls, False))
            _connectFailReason = 0
        Catch ex As Exception
            _connectFailReason = Rete.Motivo(ex)
            Throw
        End Try
    End Sub

    ''' <summary>Connects and logs in when needed: the POP3 calls below start their own session.</summary>
    Private Function Sessione() As Pop3Client
        ConnettiPop()
        If Not pop.IsAuthenticated Then
            If Not UseApop Then pop.AuthenticationMechanisms.Remove("APOP")
            If OAuth2AccessToken <> "" Then
                pop.Authenticate(New MailKit.Security.SaslMechanismOAuth2(PopUsername, OAuth2AccessToken))
            ElseIf Pop3SPA Then
                pop.Authenticate(New MailKit.Security.SaslMechanismNtlm(New System.Net.NetworkCredential(PopUsername, PopPassword)))
            Else
                pop.Authenticate(PopUsername, PopPassword)
            End If
            _pop3SessionId += 1
        End If
        Return pop
    End Function

    Private Function Indice(uidl As String) As Integer
        Dim i = Sessione().GetMessageUids().IndexOf(uidl)
        If i < 0 Then Throw New KeyNotFoundException("no message with UIDL " & uidl)
        Return i
    End Function

    Private Function Numero(msgnum As Integer) As Integer
        If msgnum < 1 OrElse msgnum > Sessione().Count Then Throw New ArgumentOutOfRangeException("msgnum", "message " & msgnum & " does not exist (" & pop.Count & " messages).")
        Return msgnum - 1
    End Function

    Private Function Leggi(indice As Integer) As Email
        Dim messaggio = pop.GetMessage(indice)
        If LogMailReceivedFilename <> "" Then File.AppendAllText(LogMailReceivedFilename, messaggio.ToString() & vbCrLf)
        Dim email As New Email(messaggio)
        If pop.Capabilities.HasFlag(Pop3Capabilities.UIDL) Then email.UidlLetto = pop.GetMessageUid(indice)
        Return email
    End Function

    Private Function Intestazione(indice As Integer) As Email
        Using ms As New MemoryStream()
            pop.GetMessageHeaders(indice).WriteTo(ms)
            ms.Write({13, 10}, 0, 2)
            ms.Position = 0
            Dim email As New Email(MimeMessage.Load(ms))
            If pop.Capabilities.HasFlag(Pop3Capabilities.UIDL) Then email.UidlLetto = pop.GetMessageUid(indice)
            Return email
        End Using
    End Function

    Private Function Mime(indice As Integer) As Byte()
        Using ms As New MemoryStream()
            pop.GetStream(indice).CopyTo(ms)
            Return ms.ToArray()
        End Using
    End Function

    Private Sub Cancella(indice As Integer)
        pop.DeleteMessage(indice)
        If ImmediateDelete Then pop.Disconnect(True)
    End Sub

    Public Function Pop3BeginSession() As Boolean
        Return es.Fai(Sub() Sessione())
    End Function

    Public Function Pop3Connect() As Boolean
        Return es.Fai(AddressOf ConnettiPop)
    End Function

    Public Function Pop3Authenticate() As Boolean
        Return es.Fai(Sub() Sessione())
    End Function

    Public Function Pop3EndSession() As Boolean
        Return es.Fai(Sub()
                          If pop IsNot Nothing AndAlso pop.IsConnected Then pop.Disconnect(True)
                      End Sub)
    End Function

    Public Function Pop3EndSessionNoQuit() As Boolean
        Return es.Fai(Sub()
                          If pop IsNot Nothing AndAlso pop.IsConnected Then pop.Disconnect(False)
                      End Sub)
    End Function

    Public Function Pop3Noop() As Boolean
        Return es.Fai(Sub() Sessione().NoOp())
    End Function

    Public Function Pop3Reset() As Boolean
        Return es.Fai(Sub() Sessione().Reset())
    End Function

    Public Function VerifyPopConnection() As Boolean
        Return es.Fai(Sub()
                          ConnettiPop()
                          pop.Disconnect(True)
                      End Sub)
    End Function

    Public Function VerifyPopLogin() As Boolean
        Return es.Fai(Sub()
                          Sessione()
                          pop.Disconnect(True)
                      End Sub)
    End Function

    Public Function CheckMail() As Integer
        Return es.Fai(Function() Sessione().Count, -1)
    End Function

    Public Function GetMailboxCount() As Integer
        Return es.Fai(Function() Sessione().Count, -1)
    End Function

    Public Function GetMailboxSize() As UInteger
        Return es.Fai(Function() CUInt(Sessione().GetMessageSizes().Sum(Function(s) CLng(s))))
    End Function

    Public Function GetSizeByUidl(uidl As String) As Integer
        Return es.Fai(Function() pop.GetMessageSize(Indice(uidl)), -1)
    End Function

    Public Function FetchByMsgnum(msgnum As Integer) As Email
        Return es.Fai(Function() Leggi(Numero(msgnum)))
    End Function

    Public Function FetchEmail(uidl As String) As Email
        Return es.Fai(Function() Leggi(Indice(uidl)))
    End Function

    Public Function FetchMime(uidl As String) As Byte()
        Return es.Fai(Function() Mime(Indice(uidl)))
    End Function

    Public Function FetchMimeByMsgnum(msgnum As Integer) As Byte()
        Return es.Fai(Function() Mime(Numero(msgnum)))
    End Function

    ''' <summary>
    ''' numBodyLines is ignored: only the headers are fetched, and a CRLF is added so that
    ''' MimeMessage.Load sees a header-only message. Chilkat's FetchSingleHeader also returns the
    ''' first numBodyLines lines of the body.
    ''' </summary>
    Public Function FetchSingleHeader(numBodyLines As Integer, messageNumber As Integer) As Email
        Return es.Fai(Function() Intestazione(Numero(messageNumber)))
    End Function

    ''' <summary>
    ''' As with FetchSingleHeader, numBodyLines is ignored and no body lines come back, unlike
    ''' Chilkat.
    ''' </summary>
    Public Function FetchSingleHeaderByUidl(numBodyLines As Integer, uidl As String) As Email
        Return es.Fai(Function() Intestazione(Indice(uidl)))
    End Function

    Public Function GetFullEmail(email As Email) As Email
        Return es.Fai(Function() Leggi(Indice(email.Uidl)))
    End Function

    Public Function DeleteByMsgnum(msgnum As Integer) As Boolean
        Return es.Fai(Sub() Cancella(Numero(msgnum)))
    End Function

    Public Function DeleteByUidl(uidl As String) As Boolean
        Return es.Fai(Sub() Cancella(Indice(uidl)))
    End Function

    Public Function DeleteEmail(email As Email) As Boolean
        Return es.Fai(Sub() Cancella(Indice(email.Uidl)))
    End Function

    Public Sub ClearPop3SessionLog()
        logPop.Svuota()
    End Sub

#End Region

    Public Function LoadEml(emlFilename As String) As Email
        Return es.Fai(Function() New Email(MimeMessage.Load(emlFilename)))
    End Function

    Public Function LoadMime(mimeText As String) As Email
        Return es.Fai(Function() New Email(MimeMessage.Load(New MemoryStream(Encoding.UTF8.GetBytes(mimeText)))))
    End Function

#Region "Not supported: S/MIME, the SMTPQ queue, SSH tunnels, client certificates, MX lookup, raw POP3, XML email"

    ''' <summary>
    ''' Chilkat loads the PFX's certificates and keys for S/MIME work; this stub loads nothing.
    ''' </summary>
    Public Function AddPfxSourceData(pfxData As Byte(), password As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function AddPfxSourceFile(pfxFilePath As String, password As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function GetMailboxInfoXml() As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function LoadQueuedEmail(path As String) As Email
        Return es.NonSupportato(Of Email)()
    End Function

    Public Function LoadXmlEmail(filename As String) As Email
        Return es.NonSupportato(Of Email)()
    End Function

    Public Function LoadXmlEmailString(xmlString As String) As Email
        Return es.NonSupportato(Of Email)()
    End Function

    ''' <summary>
    ''' Chilkat performs a DNS MX lookup for the address's domain and returns the mail server
    ''' hostname; this stub does no lookup.
    ''' </summary>
    Public Function MxLookup(emailAddress As String) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function Pop3SendRawCommand(command As String, charset As String) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function SendMimeBytesQ([from] As String, recipients As String, mimeData As Byte()) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SendMimeQ(fromAddr As String, recipients As String, mimeSource As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    ''' <summary>
    ''' Chilkat writes the email to its SMTPQ queue directory for later sending; this stub neither
    ''' queues nor sends.
    ''' </summary>
    Public Function SendQ(email As Email) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SendQ2(email As Email, queueDir As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SetSslClientCertPem(pemDataOrFilename As String, pemPassword As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SetSslClientCertPfx(pfxFilename As String, pfxPassword As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SshAuthenticatePw(sshLogin As String, sshPassword As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SshCloseTunnel() As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SshOpenTunnel(sshHostname As String, sshPort As Integer) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

#End Region
End Class
