' Replacement of Chilkat.Imap for the BravoNor wrappers: an IMAP session (MailKit ImapClient). See Supporto.vb.
Imports MailKit
Imports MailKit.Net.Imap
Imports MimeKit

Public Class Imap
    Inherits ChilkatInterno.Componente
    Implements IDisposable

    Public Function UnlockComponent(unlockCode As String) As Boolean
        ' The unlock code is ignored in this stub. Chilkat.Imap checks the code it is given.
        Return es.Sblocca()
    End Function

    Public Function IsUnlocked() As Boolean
        ' This stub always returns False, even after UnlockComponent succeeds. Chilkat.Imap
        ' returns True once the component has been unlocked.
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        client?.Dispose()
    End Sub

    Private client As ImapClient
    Private cartella As ImapFolder
    Private ReadOnly registro As New Registro()
    Private capacita As String = ""
    Private rete As New Rete()
    Private _loggedInUser As String = ""
    Private _connectedToHost As String = ""
    Private _appendUid As Integer
    Private _lastAppendedMime As String = ""
    Private uidNextAllaSelezione As UInteger

    Private Function NuovaRete() As Rete
        Return New Rete With {.SocksHostname = SocksHostname, .SocksPort = SocksPort, .SocksUsername = SocksUsername, .SocksPassword = SocksPassword, .SocksVersion = SocksVersion,
            .HttpProxyHostname = HttpProxyHostname, .HttpProxyPort = HttpProxyPort, .HttpProxyUsername = HttpProxyUsername, .HttpProxyPassword = HttpProxyPassword, .HttpProxyAuthMethod = HttpProxyAuthMethod,
            .ConnectTimeout = ConnectTimeout, .ReadTimeout = ReadTimeout, .RequireSslCertVerify = RequireSslCertVerify, .SslProtocol = SslProtocol, .ClientIpAddress = ClientIpAddress, .TlsPinSet = TlsPinSet}
    End Function

    ''' <summary>
    ''' This stub only stores the value, and no operation shown here reads it. In Chilkat.Imap,
    ''' setting AbortCurrent to True aborts the method that is currently running.
    ''' </summary>
    Public Property AbortCurrent As Boolean
    Public Property AppendSeen As Boolean = True

    Public ReadOnly Property AppendUid As Integer
        Get
            Return _appendUid
        End Get
    End Property

    Public Property AuthMethod As String = "LOGIN"
    Public Property AuthzId As String = ""
    Public Property AutoDownloadAttachments As Boolean = True
    Public Property AutoFix As Boolean = True
    Public Property ClientIpAddress As String = ""

    Public ReadOnly Property ConnectedToHost As String
        Get
            Return If(IsConnected(), _connectedToHost, "")
        End Get
    End Property

    Public Property ConnectTimeout As Integer = 30
    Public Property Domain As String = ""
    Public Property EnableEvents As Boolean
    ''' <summary>
    ''' This stub stores the value but never uses it. In Chilkat.Imap it sets the interval in
    ''' milliseconds between AbortCheck event callbacks while an operation runs.
    ''' </summary>
    Public Property HeartbeatMs As Integer
    Public Property HttpProxyAuthMethod As String = ""
    ''' <summary>
    ''' NuovaRete never copies this value into the Rete it builds, so the proxy domain has no effect
    ''' in this stub. Chilkat.Imap uses it for NTLM authentication with an HTTP proxy.
    ''' </summary>
    Public Property HttpProxyDomain As String = ""
    Public Property HttpProxyHostname As String = ""
    Public Property HttpProxyPassword As String = ""
    Public Property HttpProxyPort As Integer
    Public Property HttpProxyUsername As String = ""
    Public Property KeepSessionLog As Boolean

    Public ReadOnly Property LastAppendedMime As String
        Get
            Return _lastAppendedMime
        End Get
    End Property

    ''' <summary>The last line the client sent ("C: ...") or the server answered ("S: ...") in the protocol log.</summary>
    Private Function UltimaRiga(prefisso As String) As String
        Dim riga = registro.ToString().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).LastOrDefault(Function(r) r.StartsWith(prefisso))
        Return If(riga Is Nothing, "", riga.Substring(prefisso.Length))
    End Function

    Public ReadOnly Property LastCommand As String
        Get
            Return UltimaRiga("C: ")
        End Get
    End Property

    Public ReadOnly Property LastIntermediateResponse As String
        Get
            Return UltimaRiga("S: * ")
        End Get
    End Property

    Public ReadOnly Property LastResponse As String
        Get
            Return UltimaRiga("S: ")
        End Get
    End Property

    Public ReadOnly Property LastResponseCode As String
        Get
            Dim parti = LastResponse.Split(" "c)
            Return If(parti.Length > 1, parti(1), "")
        End Get
    End Property

    Public ReadOnly Property LoggedInUser As String
        Get
            Return If(IsLoggedIn(), _loggedInUser, "")
        End Get
    End Property

    Public ReadOnly Property NumMessages As Integer
        Get
            Return If(cartella Is Nothing, 0, cartella.Count)
        End Get
    End Property

    Public Property PeekMode As Boolean
    Public Property PercentDoneScale As Integer = 100
    Public Property Port As Integer = 143
    ''' <summary>
    ''' NuovaRete does not pass this value on, so it never affects how Connect resolves or reaches
    ''' the host in this stub. Chilkat.Imap prefers an IPv6 address when this is True.
    ''' </summary>
    Public Property PreferIpv6 As Boolean
    Public Property ReadTimeout As Integer = 30
    Public Property RequireSslCertVerify As Boolean
    Public Property SearchCharset As String = "utf-8"

    Public ReadOnly Property SelectedMailbox As String
        Get
            Return If(cartella IsNot Nothing AndAlso cartella.IsOpen, cartella.FullName, "")
        End Get
    End Property

    Public Property SendBufferSize As Integer = 65535
    Public Property SeparatorChar As String = "/"

    Public ReadOnly Property SessionLog As String
        Get
            Return If(KeepSessionLog, registro.ToString(), "")
        End Get
    End Property

    Public Property SocksHostname As String = ""
    Public Property SocksPassword As String = ""
    Public Property SocksPort As Integer = 1080
    Public Property SocksUsername As String = ""
    Public Property SocksVersion As Integer
    ''' <summary>
    ''' SoRcvBuf and SoSndBuf are stored but never applied to the socket in this stub. Chilkat.Imap
    ''' uses them to set the socket's receive and send buffer sizes.
    ''' </summary>
    Public Property SoRcvBuf As Integer
    Public Property SoSndBuf As Integer
    Public Property Ssl As Boolean
    ''' <summary>
    ''' NuovaRete does not copy this value, so the cipher list does not restrict the TLS handshake
    ''' in this stub. Chilkat.Imap limits the allowed cipher suites to this list.
    ''' </summary>
    Public Property SslAllowedCiphers As String = ""
    Public Property SslProtocol As String = "default"

    Public ReadOnly Property SslServerCertVerified As Boolean
        Get
            Return rete.CertVerificato
        End Get
    End Property

    Public Property StartTls As Boolean

    Public ReadOnly Property TlsCipherSuite As String
        Get
            Return If(client IsNot Nothing AndAlso client.IsSecure, client.SslCipherAlgorithm.ToString(), "")
        End Get
    End Property

    Public Property TlsPinSet As String = ""

    Public ReadOnly Property TlsVersion As String
        Get
            Return If(client IsNot Nothing AndAlso client.IsSecure, client.SslProtocol.ToString(), "")
        End Get
    End Property

    Public ReadOnly Property UidNext As Integer
        Get
            Return If(cartella?.UidNext Is Nothing, 0, CInt(cartella.UidNext.Value.Id))
        End Get
    End Property

    Public ReadOnly Property UidValidity As Integer
        Get
            Return If(cartella Is Nothing, 0, CInt(cartella.UidValidity))
        End Get
    End Property

#Region "Session"

    Public Function Connect(domainName As String) As Boolean
        Return es.Fai(Sub()
                          client?.Dispose()
                          client = New ImapClient(registro.Logger())
                          cartella = Nothing
                          rete = NuovaRete()
                          rete.Connetti(client, domainName, Port, Rete.Sicurezza(Ssl, StartTls, False))
                          _connectedToHost = domainName
                      End Sub)
    End Function

    Private Function Cliente() As ImapClient
        If client Is Nothing OrElse Not client.IsConnected Then Throw New InvalidOperationException("not connected to an IMAP server.")
        Return client
    End Function

    Private Function Selezionata() As ImapFolder
        If cartella Is Nothing OrElse Not cartella.IsOpen Then Throw New InvalidOperationException("no mailbox is selected.")
        Return cartella
    End Function

    Public Function Login(loginName As String, password As String) As Boolean
        Return es.Fai(Sub()
                          Dim c = Cliente()
                          Select Case AuthMethod.ToUpperInvariant()
                              Case "XOAUTH2"
                                  c.Authenticate(New MailKit.Security.SaslMechanismOAuth2(loginName, password))
                              Case "NTLM"
                                  c.Authenticate(New MailKit.Security.SaslMechanismNtlm(New System.Net.NetworkCredential(loginName, password, Domain)))
                              Case Else
                                  c.Authenticate(loginName, password)
                          End Select
                          _loggedInUser = loginName
                          If c.PersonalNamespaces.Count > 0 Then SeparatorChar = c.PersonalNamespaces(0).DirectorySeparator.ToString()
                      End Sub)
    End Function

    Public Function Logout() As Boolean
        Return es.Fai(Sub() Cliente().Disconnect(True))
    End Function

    Public Function Disconnect() As Boolean
        Return es.Fai(Sub()
                          If client IsNot Nothing AndAlso client.IsConnected Then client.Disconnect(True)
                      End Sub)
    End Function

    Public Function IsConnected() As Boolean
        Return client IsNot Nothing AndAlso client.IsConnected
    End Function

    Public Function IsLoggedIn() As Boolean
        Return IsConnected() AndAlso client.IsAuthenticated
    End Function

    Public Function CheckConnection() As Boolean
        Return IsConnected()
    End Function

    Public Function Noop() As Boolean
        Return es.Fai(Sub() Cliente().NoOp())
    End Function

    ''' <summary>The capability words the server last announced, as it wrote them (from the protocol log, or kept when the log was cleared).</summary>
    Private Function CapacitaAnnunciate() As String
        Dim trovate = System.Text.RegularExpressions.Regex.Matches(registro.ToString(), "^S: (?:\* CAPABILITY |.*\[CAPABILITY )([^\]\r\n]*)", System.Text.RegularExpressions.RegexOptions.Multiline)
        Return If(trovate.Count = 0, capacita, trovate(trovate.Count - 1).Groups(1).Value.Trim())
    End Function

    Public Function Capability() As String
        Return es.Fai(Function()
                          Cliente()
                          Return CapacitaAnnunciate()
                      End Function)
    End Function

    Public Function HasCapability(name As String, capabilityResponse As String) As Boolean
        Return capabilityResponse IsNot Nothing AndAlso capabilityResponse.Split(" "c).Any(Function(c) c.Equals(name, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Sub ClearSessionLog()
        capacita = CapacitaAnnunciate()
        registro.Svuota()
    End Sub

#End Region

#Region "Mailboxes"

    Private Function Elenco(reference As String, wildcardedMailbox As String, soloSottoscritte As Boolean) As Mailboxes
        Dim c = Cliente()
        Dim sep = If(c.PersonalNamespaces.Count > 0, c.PersonalNamespaces(0).DirectorySeparator, "/"c)
        Dim modello = "^" & System.Text.RegularExpressions.Regex.Escape(reference & wildcardedMailbox).Replace("\*", ".*").Replace("%", "[^" & System.Text.RegularExpressions.Regex.Escape(sep) & "]*") & "$"
        Dim risultato As New Mailboxes()
        For Each f In c.GetFolders(c.PersonalNamespaces(0), StatusItems.None, soloSottoscritte)
            If Not System.Text.RegularExpressions.Regex.IsMatch(f.FullName, modello, System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then Continue For
            risultato.Nomi.Add(f.FullName)
            risultato.Flags.Add([Enum].GetValues(GetType(FolderAttributes)).Cast(Of FolderAttributes)().
                Where(Function(a) a <> FolderAttributes.None AndAlso f.Attributes.HasFlag(a)).Select(Function(a) "\" & a.ToString()).ToList())
        Next
        Return risultato
    End Function

    Public Function ListMailboxes(reference As String, wildcardedMailbox As String) As Mailboxes
        Return es.Fai(Function() Elenco(reference, wildcardedMailbox, False))
    End Function

    Public Function ListSubscribed(reference As String, wildcardedMailbox As String) As Mailboxes
        Return es.Fai(Function() Elenco(reference, wildcardedMailbox, True))
    End Function

    Private Function Apri(mailbox As String, accesso As FolderAccess) As Boolean
        Return es.Fai(Sub()
                          Dim f = DirectCast(Cliente().GetFolder(mailbox), ImapFolder)
                          f.Open(accesso)
                          cartella = f
                          uidNextAllaSelezione = If(f.UidNext?.Id, 1UI)
                      End Sub)
    End Function

    Public Function SelectMailbox(mailbox As String) As Boolean
        Return Apri(mailbox, FolderAccess.ReadWrite)
    End Function

    Public Function ExamineMailbox(mailbox As String) As Boolean
        Return Apri(mailbox, FolderAccess.ReadOnly)
    End Function

    Public Function CloseMailbox(mailbox As String) As Boolean
        Return es.Fai(Sub()
                          If Not Selezionata().FullName.Equals(mailbox, StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException(mailbox & " is not the selected mailbox.")
                          cartella.Close(False)
                      End Sub)
    End Function

    Public Function CreateMailbox(mailbox As String) As Boolean
        Return es.Fai(Sub()
                          Dim c = Cliente()
                          Dim radice = c.GetFolder(c.PersonalNamespaces(0))
                          radice.Create(mailbox, True)
                      End Sub)
    End Function

    Public Function DeleteMailbox(mailbox As String) As Boolean
        Return es.Fai(Sub() Cliente().GetFolder(mailbox).Delete())
    End Function

    Public Function RenameMailbox(fromMailbox As String, toMailbox As String) As Boolean
        Return es.Fai(Sub()
                          Dim c = Cliente()
                          Dim f = c.GetFolder(fromMailbox)
                          f.Rename(c.GetFolder(c.PersonalNamespaces(0)), toMailbox)
                      End Sub)
    End Function

    Public Function Subscribe(mailbox As String) As Boolean
        Return es.Fai(Sub() Cliente().GetFolder(mailbox).Subscribe())
    End Function

    Public Function Unsubscribe(mailbox As String) As Boolean
        Return es.Fai(Sub() Cliente().GetFolder(mailbox).Unsubscribe())
    End Function

    Public Function Expunge() As Boolean
        Return es.Fai(Sub() Selezionata().Expunge())
    End Function

    Public Function ExpungeAndClose() As Boolean
        Return es.Fai(Sub() Selezionata().Close(True))
    End Function

    Public Function SetQuota(quotaRoot As String, resource As String, quota As Integer) As Boolean
        Return es.Fai(Sub()
                          Dim f = Cliente().GetFolder(quotaRoot)
                          If resource.Equals("MESSAGE", StringComparison.OrdinalIgnoreCase) Then f.SetQuota(CUInt(quota), Nothing) Else f.SetQuota(Nothing, CUInt(quota))
                      End Sub)
    End Function

#End Region

#Region "Search and fetch"

    Private Function Insieme(ids As IEnumerable(Of Integer), uid As Boolean) As MessageSet
        Dim s As New MessageSet() With {.HasUids = uid}
        For Each id In ids
            s.InsertId(id)
        Next
        Return s
    End Function

    Public Function Search(criteria As String, bUid As Boolean) As MessageSet
        Return es.Fai(Function()
                          Dim uids = Selezionata().Search(criteria).UniqueIds
                          If bUid Then Return Insieme(uids.Select(Function(u) CInt(u.Id)), True)
                          Return Insieme(cartella.Fetch(uids, New FetchRequest(MessageSummaryItems.UniqueId)).Select(Function(s) s.Index + 1), False)
                      End Function)
    End Function

    Public Function GetAllUids() As MessageSet
        Return es.Fai(Function() Insieme(Selezionata().Search(MailKit.Search.SearchQuery.All).Select(Function(u) CInt(u.Id)), True))
    End Function

    Public Function CheckForNewEmail() As MessageSet
        Return es.Fai(Function()
                          Dim f = Selezionata()
                          f.Check()
                          Dim nuovi = f.Search(MailKit.Search.SearchQuery.Uids(New UniqueIdRange(New UniqueId(uidNextAllaSelezione), UniqueId.MaxValue)))
                          If f.UidNext IsNot Nothing Then uidNextAllaSelezione = f.UidNext.Value.Id
                          Return Insieme(nuovi.Select(Function(u) CInt(u.Id)), True)
                      End Function)
    End Function

    ''' <summary>Summary (UID, sequence index, flags, size) of one message given by UID or sequence number.</summary>
    Private Function Sommario(msgId As Integer, bUid As Boolean, Optional voci As MessageSummaryItems = MessageSummaryItems.UniqueId Or MessageSummaryItems.Flags Or MessageSummaryItems.Size) As IMessageSummary
        Dim f = Selezionata()
        Dim r = If(bUid, f.Fetch({New UniqueId(CUInt(msgId))}, New FetchRequest(voci)), f.Fetch({msgId - 1}, New FetchRequest(voci)))
        If r.Count = 0 Then Throw New KeyNotFoundException("no message " & If(bUid, "with UID ", "number ") & msgId & " in " & f.FullName)
        Return r(0)
    End Function

    Private Function Scarica(msgId As Integer, bUid As Boolean, soloIntestazioni As Boolean) As Email
        ' Chilkat.Imap can fetch a message without its attachment bodies when
        ' AutoDownloadAttachments is False and download them later on demand. This stub throws
        ' NotSupportedException instead. Pacchetto rethrows that exception rather than adding the
        ' message to the failed set, so one such fetch aborts the whole bundle.
        If Not AutoDownloadAttachments Then Throw New NotSupportedException("fetching without attachments (AutoDownloadAttachments = False) is not supported by this replacement of the Chilkat library.")
        Dim s = Sommario(msgId, bUid)
        Dim m As MimeMessage
        If soloIntestazioni Then
            Using ms As New MemoryStream()
                cartella.GetHeaders(s.UniqueId).WriteTo(ms)
                ms.Write({13, 10}, 0, 2)
                ms.Position = 0
                m = MimeMessage.Load(ms)
            End Using
        Else
            m = cartella.GetMessage(s.UniqueId)
            If Not PeekMode AndAlso cartella.Access = FolderAccess.ReadWrite Then cartella.Store({s.UniqueId}, New StoreFlagsRequest(StoreAction.Add, MessageFlags.Seen) With {.Silent = True})
        End If
        Dim email As New Email(m) With {.ImapUid = CInt(s.UniqueId.Id), .ImapSize = If(s.Size, 0)}
        email.ImapFlags = Flags(Sommario(CInt(s.UniqueId.Id), True, MessageSummaryItems.UniqueId Or MessageSummaryItems.Flags))
        Return email
    End Function

    Private Shared Function Flags(s As IMessageSummary) As List(Of String)
        Dim lista = [Enum].GetValues(GetType(MessageFlags)).Cast(Of MessageFlags)().
            Where(Function(f) f <> MessageFlags.None AndAlso f <> MessageFlags.UserDefined AndAlso s.Flags.HasValue AndAlso s.Flags.Value.HasFlag(f)).Select(Function(f) "\" & f.ToString()).ToList()
        lista.AddRange(s.Keywords)
        Return lista
    End Function

    Private Function Pacchetto(ids As IEnumerable(Of Integer), uid As Boolean, soloIntestazioni As Boolean, Optional falliti As MessageSet = Nothing, Optional riusciti As MessageSet = Nothing) As EmailBundle
        Dim b As New EmailBundle()
        For Each id In ids.ToList()
            Try
                b.Emails.Add(Scarica(id, uid, soloIntestazioni))
                riusciti?.InsertId(id)
            Catch ex As NotSupportedException
                Throw
            Catch ex As Exception When falliti IsNot Nothing
                falliti.InsertId(id)
            End Try
        Next
        Return b
    End Function

    Public Function FetchBundle(messageSet As MessageSet) As EmailBundle
        Return es.Fai(Function() Pacchetto(messageSet.Ids, messageSet.HasUids, False))
    End Function

    Public Function FetchHeaders(messageSet As MessageSet) As EmailBundle
        Return es.Fai(Function() Pacchetto(messageSet.Ids, messageSet.HasUids, True))
    End Function

    Public Function FetchSequence(startSeqNum As Integer, numMessages As Integer) As EmailBundle
        Return es.Fai(Function() Pacchetto(Enumerable.Range(startSeqNum, numMessages), False, False))
    End Function

    Public Function FetchSequenceHeaders(startSeqNum As Integer, numMessages As Integer) As EmailBundle
        Return es.Fai(Function() Pacchetto(Enumerable.Range(startSeqNum, numMessages), False, True))
    End Function

    Public Function FetchChunk(startSeqNum As Integer, count As Integer, failedSet As MessageSet, fetchedSet As MessageSet) As EmailBundle
        Return es.Fai(Function() Pacchetto(Enumerable.Range(startSeqNum, count), False, False, failedSet, fetchedSet))
    End Function

    Public Function FetchSingle(msgId As Integer, bUid As Boolean) As Email
        Return es.Fai(Function() Scarica(msgId, bUid, False))
    End Function

    Public Function FetchSingleHeader(msgId As Integer, bUid As Boolean) As Email
        Return es.Fai(Function() Scarica(msgId, bUid, True))
    End Function

    Public Function FetchSingleAsMime(msgId As Integer, bUid As Boolean) As String
        Return es.Fai(Function() Scarica(msgId, bUid, False).msg.ToString())
    End Function

    Public Function FetchSingleHeaderAsMime(msgId As Integer, bUID As Boolean) As String
        Return es.Fai(Function() Scarica(msgId, bUID, True).Header)
    End Function

    Public Function FetchFlags(msgId As Integer, bUid As Boolean) As String
        Return es.Fai(Function() String.Join(" ", Flags(Sommario(msgId, bUid))))
    End Function

    Public Function RefetchMailFlags(email As Email) As Boolean
        Return es.Fai(Sub() email.ImapFlags = Flags(Sommario(email.ImapUid, True)))
    End Function

    Public Function GetMailFlag(email As Email, flagName As String) As Integer
        Return If(email.ImapFlags.Any(Function(f) f.TrimStart("\"c).Equals(flagName.TrimStart("\"c), StringComparison.OrdinalIgnoreCase)), 1, 0)
    End Function

    Public Function GetMailSize(email As Email) As Integer
        Return If(email.ImapSize > 0, email.ImapSize, email.Size)
    End Function

#End Region

#Region "Flags, copy, move, append"

    ''' <summary>Sets (value 1) or clears (0) system flags ("Deleted", "\Seen") or keywords on messages.</summary>
    Private Sub Segna(ids As IEnumerable(Of Integer), uid As Boolean, flagNames As String, value As Integer)
        Dim sistema As MessageFlags = MessageFlags.None
        Dim parole As New List(Of String)
        For Each nome In flagNames.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim f As MessageFlags
            If [Enum].TryParse(nome.TrimStart("\"c), True, f) AndAlso f <> MessageFlags.UserDefined Then sistema = sistema Or f Else parole.Add(nome)
        Next
        Dim richiesta As New StoreFlagsRequest(If(value <> 0, StoreAction.Add, StoreAction.Remove), sistema, parole) With {.Silent = True}
        Dim f2 = Selezionata()
        If uid Then f2.Store(ids.Select(Function(i) New UniqueId(CUInt(i))).ToList(), richiesta) Else f2.Store(ids.Select(Function(i) i - 1).ToList(), richiesta)
    End Sub

    Public Function SetFlag(msgId As Integer, bUid As Boolean, flagName As String, value As Integer) As Boolean
        Return es.Fai(Sub() Segna({msgId}, bUid, flagName, value))
    End Function

    Public Function StoreFlags(msgId As Integer, bUid As Boolean, flagNames As String, value As Integer) As Boolean
        Return es.Fai(Sub() Segna({msgId}, bUid, flagNames, value))
    End Function

    Public Function SetFlags(messageSet As MessageSet, flagName As String, value As Integer) As Boolean
        Return es.Fai(Sub() Segna(messageSet.Ids, messageSet.HasUids, flagName, value))
    End Function

    Public Function SetMailFlag(email As Email, flagName As String, value As Integer) As Boolean
        Return es.Fai(Sub()
                          Segna({email.ImapUid}, True, flagName, value)
                          email.ImapFlags = Flags(Sommario(email.ImapUid, True))
                      End Sub)
    End Function

    Private Sub Copia(ids As IEnumerable(Of Integer), uid As Boolean, destinazione As String, sposta As Boolean)
        Dim f = Selezionata()
        Dim dest = Cliente().GetFolder(destinazione)
        If uid Then
            Dim lista = ids.Select(Function(i) New UniqueId(CUInt(i))).ToList()
            If sposta Then f.MoveTo(lista, dest) Else f.CopyTo(lista, dest)
        Else
            Dim lista = ids.Select(Function(i) i - 1).ToList()
            If sposta Then f.MoveTo(lista, dest) Else f.CopyTo(lista, dest)
        End If
    End Sub

    Public Function Copy(msgId As Integer, bUid As Boolean, copyToMailbox As String) As Boolean
        Return es.Fai(Sub() Copia({msgId}, bUid, copyToMailbox, False))
    End Function

    Public Function CopyMultiple(messageSet As MessageSet, copyToMailbox As String) As Boolean
        Return es.Fai(Sub() Copia(messageSet.Ids, messageSet.HasUids, copyToMailbox, False))
    End Function

    Public Function CopySequence(startSeqNum As Integer, count As Integer, copyToMailbox As String) As Boolean
        Return es.Fai(Sub() Copia(Enumerable.Range(startSeqNum, count), False, copyToMailbox, False))
    End Function

    Public Function MoveMessages(messageSet As MessageSet, destFolder As String) As Boolean
        Return es.Fai(Sub() Copia(messageSet.Ids, messageSet.HasUids, destFolder, True))
    End Function

    Private Function Accoda(mailbox As String, mimeText As String, flags As MessageFlags, data As DateTimeOffset?) As Boolean
        Return es.Fai(Sub()
                          Dim m = MimeMessage.Load(New MemoryStream(Encoding.UTF8.GetBytes(mimeText)))
                          Dim richiesta As New AppendRequest(m, flags)
                          If data.HasValue Then richiesta.InternalDate = data.Value
                          Dim uid = Cliente().GetFolder(mailbox).Append(richiesta)
                          _appendUid = If(uid.HasValue, CInt(uid.Value.Id), 0)
                          _lastAppendedMime = mimeText
                      End Sub)
    End Function

    Public Function AppendMail(mailbox As String, email As Email) As Boolean
        Dim mime = email.GetMime()
        If mime Is Nothing Then Return es.Fallito(email.LastErrorText)
        Return AppendMime(mailbox, mime)
    End Function

    Public Function AppendMime(mailbox As String, mimeText As String) As Boolean
        Return Accoda(mailbox, mimeText, If(AppendSeen, MessageFlags.Seen, MessageFlags.None), Nothing)
    End Function

    Public Function AppendMimeWithDate(mailbox As String, mimeText As String, internalDate As Date) As Boolean
        Return Accoda(mailbox, mimeText, If(AppendSeen, MessageFlags.Seen, MessageFlags.None), New DateTimeOffset(internalDate))
    End Function

    Public Function AppendMimeWithDateStr(mailbox As String, mimeText As String, internalDateStr As String) As Boolean
        Dim data As DateTimeOffset
        If Not MimeKit.Utils.DateUtils.TryParse(internalDateStr, data) Then Return es.Fallito("not a date: " & internalDateStr)
        Return Accoda(mailbox, mimeText, If(AppendSeen, MessageFlags.Seen, MessageFlags.None), data)
    End Function

    Public Function AppendMimeWithFlags(mailbox As String, mimeText As String, seen As Boolean, flagged As Boolean, answered As Boolean, draft As Boolean) As Boolean
        Dim f = MessageFlags.None
        If seen Then f = f Or MessageFlags.Seen
        If flagged Then f = f Or MessageFlags.Flagged
        If answered Then f = f Or MessageFlags.Answered
        If draft Then f = f Or MessageFlags.Draft
        Return Accoda(mailbox, mimeText, f, Nothing)
    End Function

#End Region

#Region "Attachments of fetched emails (always downloaded whole here)"

    Private Function Allegato(email As Email, attachIndex As Integer) As Byte()
        Dim dati = email.GetAttachmentData(attachIndex)
        If dati Is Nothing Then Throw New ArgumentOutOfRangeException("attachIndex", email.LastErrorText)
        Return dati
    End Function

    ''' <summary>
    ''' Chilkat.Imap fetches the attachment from the server when the email was fetched without
    ''' attachments. This stub only reads data already held in the email, so it works only on emails
    ''' downloaded whole.
    ''' </summary>
    Public Function FetchAttachment(emailObject As Email, attachmentIndex As Integer, saveToPath As String) As Boolean
        Return es.Fai(Sub()
                          Dim percorso = If(Directory.Exists(saveToPath), Path.Combine(saveToPath, emailObject.GetAttachmentFilename(attachmentIndex)), saveToPath)
                          File.WriteAllBytes(percorso, Allegato(emailObject, attachmentIndex))
                      End Sub)
    End Function

    Public Function FetchAttachmentBytes(email As Email, attachIndex As Integer) As Byte()
        Return es.Fai(Function() Allegato(email, attachIndex))
    End Function

    Public Function FetchAttachmentString(emailObject As Email, attachmentIndex As Integer, charset As String) As String
        Return es.Fai(Function() Codifica.Charset(charset).GetString(Allegato(emailObject, attachmentIndex)))
    End Function

    Public Function GetMailAttachFilename(email As Email, attachIndex As Integer) As String
        Return es.Fai(Function()
                          Allegato(email, attachIndex)
                          Return email.GetAttachmentFilename(attachIndex)
                      End Function)
    End Function

    Public Function GetMailAttachSize(email As Email, attachIndex As Integer) As Integer
        Return es.Fai(Function() Allegato(email, attachIndex).Length, -1)
    End Function

    Public Function GetMailNumAttach(email As Email) As Integer
        Return email.NumAttachments
    End Function

#End Region

#Region "Not supported: S/MIME, IDLE, raw commands, SSH tunnels, client certificates, status and quota strings"

    ''' <summary>
    ''' This and every later method in this region only call es.NonSupportato and never contact the
    ''' server in this stub. Chilkat.Imap does implement them: PFX certificate sources, mailbox
    ''' status, quotas, IDLE, raw commands, client certificates and SSH tunnels.
    ''' </summary>
    Public Function AddPfxSourceData(pfxBytes As Byte(), pfxPassword As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function AddPfxSourceFile(pfxFilePath As String, pfxPassword As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function GetMailboxStatus(mailbox As String) As String
        ' Chilkat.Imap sends a STATUS command and returns the mailbox counts. This stub performs
        ' no request.
        Return es.NonSupportato(Of String)()
    End Function

    Public Function GetQuota(quotaRoot As String) As String
        ' Chilkat.Imap returns the server's quota response as a string. This stub does not query
        ' it, although SetQuota does store quotas through MailKit.
        Return es.NonSupportato(Of String)()
    End Function

    Public Function GetQuotaRoot(mailboxName As String) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function IdleCheck(timeoutMs As Integer) As String
        ' Chilkat.Imap waits up to timeoutMs for IDLE updates and reports them. This stub neither
        ' waits nor returns any updates.
        Return es.NonSupportato(Of String)()
    End Function

    Public Function IdleDone() As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function IdleStart() As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SendRawCommand(cmd As String) As String
        ' Chilkat.Imap sends cmd unchanged and returns the raw response. This stub sends nothing.
        Return es.NonSupportato(Of String)()
    End Function

    Public Function SendRawCommandB(cmd As String) As Byte()
        Return es.NonSupportato(Of Byte())()
    End Function

    Public Function SendRawCommandC(cmd As Byte()) As Byte()
        Return es.NonSupportato(Of Byte())()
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
