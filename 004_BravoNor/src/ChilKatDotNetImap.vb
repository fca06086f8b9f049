' Exposes an IMAP client to COM callers by wrapping one Chilkat.Imap instance and forwarding every
' property and method to it without adding logic. Apart from that instance the wrapper holds no
' state, so settings such as timeouts, TLS, proxy and logging live only inside pBase, and every
' read returns what pBase reports rather than a cached copy. Arguments of other wrapper types
' (email, message set) are unwrapped to their inner objects on the way in. Results that are
' library objects come back wrapped in new wrapper instances. The wrapper enforces no call order;
' callers drive connect, login, mailbox, fetch and logout themselves. Option Compare Text makes
' this file's string comparisons case-insensitive, which here only affects the empty-path test in
' the logging helper.
Option Compare Text

Imports System.Runtime.InteropServices

''' <summary>
''' ComClass registers the class, its dispatch interface and its event interface under the three
''' GUIDs below. Together with the DispId on each member they form the contract that late-bound COM
''' clients bind to, so renumbering a DispId breaks cached clients just as changing a GUID does.
''' </summary>
<ComClass(ChilKatDotNetImap.ClassId, ChilKatDotNetImap.InterfaceId, ChilKatDotNetImap.EventsId)> _
Public Class ChilKatDotNetImap
    Implements IDisposable
#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class
    ' and its COM interfaces. If you change them, existing
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "5CE4F983-ECEC-4E61-A41F-8A0B005AF2E5"
    Public Const InterfaceId As String = "F7D6FAD1-F879-450C-8E89-7A2E106BE4D2"
    ''' <summary>
    ''' Identifies the source interface through which COM clients would receive events from this
    ''' class.
    ''' </summary>
    Public Const EventsId As String = "710B8E1D-B099-47A6-9505-5527C0266745"
#End Region

    ''' <summary>
    ''' Created by a field initializer, so the inner client exists before the constructor body runs
    ''' and every member can dereference it without a null check. The wrapper owns this instance:
    ''' Dispose disposes it, and nothing else here releases it.
    ''' </summary>
    Private WithEvents pBase As New Chilkat.Imap
    ''' <summary>
    ''' Private accessor over pBase. The setter swaps the inner client, after which every forwarded
    ''' member talks to the new instance, while the old one is neither disposed nor disconnected
    ''' here.
    ''' </summary>
    Private Property Base As Chilkat.Imap
        Get
            Return pBase
        End Get
        Set(ByVal value As Chilkat.Imap)
            pBase = value
        End Set
    End Property

    ' A creatable COM class must have a Public Sub New() 
    ' with no parameters, otherwise, the class will not be 
    ' registered in the COM registry and cannot be created 
    ' via CreateObject.
    Public Sub New()
        MyBase.New()
        ' Field initializers have already run once MyBase.New returns, so pBase exists here.
        ' Because it is brand new, the stamp is written only if that fresh instance already
        ' reports verbose logging and a log path. Settings made later through the properties
        ' produce no stamp until UnlockComponent runs.
        LogDateTimeInDebugFile()
    End Sub

    ''' <summary>
    ''' Appends a blank line, then the current date in short format, a space, the time in long
    ''' format (both in the current culture), and a line break to the file named by
    ''' DebugLogFilePath. AppendAllText creates a missing file but throws if the folder is missing
    ''' or the file is locked. Nothing here catches that exception, so it reaches the constructor or
    ''' UnlockComponent and, through COM, the caller.
    ''' </summary>
    Private Sub LogDateTimeInDebugFile()
        If pBase.VerboseLogging Then
            ' An empty path skips the write. VB string comparison treats Nothing like an empty
            ' string, so a Nothing path is skipped too instead of throwing.
            If pBase.DebugLogFilePath <> "" Then
                System.IO.File.AppendAllText(pBase.DebugLogFilePath, vbCrLf & Now.ToShortDateString & " " & Now.ToLongTimeString & vbCrLf)
            End If
        End If
    End Sub

    <DispId(1)> Public ReadOnly Property Version() As String
        Get
            Return pBase.Version
        End Get
    End Property

    ''' <summary>
    ''' Besides configuring pBase, this flag gates LogDateTimeInDebugFile; the stamp appears only
    ''' when it is True and DebugLogFilePath is non-empty.
    ''' </summary>
    <DispId(2)> Public Property VerboseLogging() As Boolean
        Get
            Return pBase.VerboseLogging
        End Get
        Set(ByVal value As Boolean)
            pBase.VerboseLogging = value
        End Set
    End Property

    ''' <summary>
    ''' In IMAP a UID only identifies a message together with the mailbox's UIDVALIDITY, so stored
    ''' UIDs should be checked against this value before reuse. Like the other read-only state here,
    ''' it is read from pBase on every access.
    ''' </summary>
    <DispId(3)> Public ReadOnly Property UidValidity() As Integer
        Get
            Return pBase.UidValidity
        End Get
    End Property

    <DispId(4)> Public ReadOnly Property UidNext() As Integer
        Get
            Return pBase.UidNext
        End Get
    End Property

    <DispId(5)> Public ReadOnly Property TlsVersion() As String
        Get
            Return pBase.TlsVersion
        End Get
    End Property

    ''' <summary>
    ''' Setters like this one forward immediately and do no validation. An unusable value is
    ''' accepted by the wrapper, and any error comes from pBase when the value is used.
    ''' </summary>
    <DispId(6)> Public Property TlsPinSet() As String
        Get
            Return pBase.TlsPinSet
        End Get
        Set(ByVal value As String)
            pBase.TlsPinSet = value
        End Set
    End Property

    <DispId(7)> Public ReadOnly Property TlsCipherSuite() As String
        Get
            Return pBase.TlsCipherSuite
        End Get
    End Property

    ''' <summary>
    ''' Ssl and StartTls are independent pass-through flags; the wrapper does not stop a caller from
    ''' setting both.
    ''' </summary>
    <DispId(8)> Public Property StartTls() As Boolean
        Get
            Return pBase.StartTls
        End Get
        Set(ByVal value As Boolean)
            pBase.StartTls = value
        End Set
    End Property

    <DispId(9)> Public ReadOnly Property SslServerCertVerified() As Boolean
        Get
            Return pBase.SslServerCertVerified
        End Get
    End Property

    <DispId(10)> Public Property SslProtocol() As String
        Get
            Return pBase.SslProtocol
        End Get
        Set(ByVal value As String)
            pBase.SslProtocol = value
        End Set
    End Property

    <DispId(11)> Public Property SslAllowedCiphers() As String
        Get
            Return pBase.SslAllowedCiphers
        End Get
        Set(ByVal value As String)
            pBase.SslAllowedCiphers = value
        End Set
    End Property

    <DispId(12)> Public Property Ssl() As Boolean
        Get
            Return pBase.Ssl
        End Get
        Set(ByVal value As Boolean)
            pBase.Ssl = value
        End Set
    End Property

    <DispId(13)> Public Property SoSndBuf() As Integer
        Get
            Return pBase.SoSndBuf
        End Get
        Set(ByVal value As Integer)
            pBase.SoSndBuf = value
        End Set
    End Property

    <DispId(14)> Public Property SoRcvBuf() As Integer
        Get
            Return pBase.SoRcvBuf
        End Get
        Set(ByVal value As Integer)
            pBase.SoRcvBuf = value
        End Set
    End Property

    ''' <summary>
    ''' The SOCKS settings are five separate pass-through properties. Nothing here ties them
    ''' together, so a partial configuration reaches pBase as it stands.
    ''' </summary>
    <DispId(15)> Public Property SocksVersion() As Integer
        Get
            Return pBase.SocksVersion
        End Get
        Set(ByVal value As Integer)
            pBase.SocksVersion = value
        End Set
    End Property

    <DispId(16)> Public Property SocksUsername() As String
        Get
            Return pBase.SocksUsername
        End Get
        Set(ByVal value As String)
            pBase.SocksUsername = value
        End Set
    End Property

    <DispId(17)> Public Property SocksPort() As Integer
        Get
            Return pBase.SocksPort
        End Get
        Set(ByVal value As Integer)
            pBase.SocksPort = value
        End Set
    End Property

    <DispId(18)> Public Property SocksPassword() As String
        Get
            Return pBase.SocksPassword
        End Get
        Set(ByVal value As String)
            pBase.SocksPassword = value
        End Set
    End Property

    <DispId(19)> Public Property SocksHostname() As String
        Get
            Return pBase.SocksHostname
        End Get
        Set(ByVal value As String)
            pBase.SocksHostname = value
        End Set
    End Property

    ''' <summary>
    ''' SessionLog, KeepSessionLog and ClearSessionLog all act on the same pBase, so clearing
    ''' through this wrapper affects what this property returns next.
    ''' </summary>
    <DispId(20)> Public ReadOnly Property SessionLog() As String
        Get
            Return pBase.SessionLog
        End Get
    End Property

    <DispId(21)> Public Property SeparatorChar() As String
        Get
            Return pBase.SeparatorChar
        End Get
        Set(ByVal value As String)
            pBase.SeparatorChar = value
        End Set
    End Property

    <DispId(22)> Public Property SendBufferSize() As Integer
        Get
            Return pBase.SendBufferSize
        End Get
        Set(ByVal value As Integer)
            pBase.SendBufferSize = value
        End Set
    End Property

    <DispId(23)> Public ReadOnly Property SelectedMailbox() As String
        Get
            Return pBase.SelectedMailbox
        End Get
    End Property

    <DispId(24)> Public Property SearchCharset() As String
        Get
            Return pBase.SearchCharset
        End Get
        Set(ByVal value As String)
            pBase.SearchCharset = value
        End Set
    End Property

    <DispId(25)> Public Property RequireSslCertVerify() As Boolean
        Get
            Return pBase.RequireSslCertVerify
        End Get
        Set(ByVal value As Boolean)
            pBase.RequireSslCertVerify = value
        End Set
    End Property

    <DispId(26)> Public Property ReadTimeout() As Integer
        Get
            Return pBase.ReadTimeout
        End Get
        Set(ByVal value As Integer)
            pBase.ReadTimeout = value
        End Set
    End Property

    <DispId(27)> Public Property PreferIpv6() As Boolean
        Get
            Return pBase.PreferIpv6
        End Get
        Set(ByVal value As Boolean)
            pBase.PreferIpv6 = value
        End Set
    End Property

    <DispId(28)> Public Property Port() As Integer
        Get
            Return pBase.Port
        End Get
        Set(ByVal value As Integer)
            pBase.Port = value
        End Set
    End Property

    <DispId(29)> Public Property PercentDoneScale() As Integer
        Get
            Return pBase.PercentDoneScale
        End Get
        Set(ByVal value As Integer)
            pBase.PercentDoneScale = value
        End Set
    End Property

    <DispId(30)> Public Property PeekMode() As Boolean
        Get
            Return pBase.PeekMode
        End Get
        Set(ByVal value As Boolean)
            pBase.PeekMode = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only counts like this are fetched from pBase on each access, so the value can change
    ''' after any mailbox call without the wrapper noticing.
    ''' </summary>
    <DispId(31)> Public ReadOnly Property NumMessages() As Integer
        Get
            Return pBase.NumMessages
        End Get
    End Property

    <DispId(32)> Public ReadOnly Property LoggedInUser() As String
        Get
            Return pBase.LoggedInUser
        End Get
    End Property

    <DispId(33)> Public ReadOnly Property LastResponseCode() As String
        Get
            Return pBase.LastResponseCode
        End Get
    End Property

    <DispId(34)> Public ReadOnly Property LastResponse() As String
        Get
            Return pBase.LastResponse
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other Last* values this one is writable, so a caller can reset it before a call.
    ''' The wrapper adds no logic either way.
    ''' </summary>
    <DispId(35)> Public Property LastMethodSuccess() As Boolean
        Get
            Return pBase.LastMethodSuccess
        End Get
        Set(ByVal value As Boolean)
            pBase.LastMethodSuccess = value
        End Set
    End Property

    <DispId(36)> Public ReadOnly Property LastIntermediateResponse() As String
        Get
            Return pBase.LastIntermediateResponse
        End Get
    End Property

    <DispId(37)> Public ReadOnly Property LastErrorXml() As String
        Get
            Return pBase.LastErrorXml
        End Get
    End Property

    <DispId(38)> Public ReadOnly Property LastErrorText() As String
        Get
            Return pBase.LastErrorText
        End Get
    End Property

    <DispId(39)> Public ReadOnly Property LastErrorHtml() As String
        Get
            Return pBase.LastErrorHtml
        End Get
    End Property

    <DispId(40)> Public ReadOnly Property LastCommand() As String
        Get
            Return pBase.LastCommand
        End Get
    End Property

    <DispId(41)> Public ReadOnly Property LastAppendedMime() As String
        Get
            Return pBase.LastAppendedMime
        End Get
    End Property

    <DispId(42)> Public Property KeepSessionLog() As Boolean
        Get
            Return pBase.KeepSessionLog
        End Get
        Set(ByVal value As Boolean)
            pBase.KeepSessionLog = value
        End Set
    End Property

    ''' <summary>
    ''' The HTTP proxy settings, like the SOCKS ones, are independent pass-throughs with no
    ''' cross-checking between host, port, credentials and auth method.
    ''' </summary>
    <DispId(43)> Public Property HttpProxyUsername() As String
        Get
            Return pBase.HttpProxyUsername
        End Get
        Set(ByVal value As String)
            pBase.HttpProxyUsername = value
        End Set
    End Property

    <DispId(44)> Public Property HttpProxyPort() As Integer
        Get
            Return pBase.HttpProxyPort
        End Get
        Set(ByVal value As Integer)
            pBase.HttpProxyPort = value
        End Set
    End Property

    <DispId(45)> Public Property HttpProxyPassword() As String
        Get
            Return pBase.HttpProxyPassword
        End Get
        Set(ByVal value As String)
            pBase.HttpProxyPassword = value
        End Set
    End Property

    <DispId(46)> Public Property HttpProxyHostname() As String
        Get
            Return pBase.HttpProxyHostname
        End Get
        Set(ByVal value As String)
            pBase.HttpProxyHostname = value
        End Set
    End Property

    <DispId(47)> Public Property HttpProxyDomain() As String
        Get
            Return pBase.HttpProxyDomain
        End Get
        Set(ByVal value As String)
            pBase.HttpProxyDomain = value
        End Set
    End Property

    <DispId(48)> Public Property HttpProxyAuthMethod() As String
        Get
            Return pBase.HttpProxyAuthMethod
        End Get
        Set(ByVal value As String)
            pBase.HttpProxyAuthMethod = value
        End Set
    End Property

    <DispId(49)> Public Property HeartbeatMs() As Integer
        Get
            Return pBase.HeartbeatMs
        End Get
        Set(ByVal value As Integer)
            pBase.HeartbeatMs = value
        End Set
    End Property

    <DispId(50)> Public Property Domain() As String
        Get
            Return pBase.Domain
        End Get
        Set(ByVal value As String)
            pBase.Domain = value
        End Set
    End Property

    ''' <summary>
    ''' This is the same path LogDateTimeInDebugFile appends to. Setting it writes no stamp by
    ''' itself; the next stamp comes from UnlockComponent.
    ''' </summary>
    <DispId(51)> Public Property DebugLogFilePath() As String
        Get
            Return pBase.DebugLogFilePath
        End Get
        Set(ByVal value As String)
            pBase.DebugLogFilePath = value
        End Set
    End Property

    <DispId(52)> Public Property ConnectTimeout() As Integer
        Get
            Return pBase.ConnectTimeout
        End Get
        Set(ByVal value As Integer)
            pBase.ConnectTimeout = value
        End Set
    End Property

    <DispId(53)> Public ReadOnly Property ConnectedToHost() As String
        Get
            Return pBase.ConnectedToHost
        End Get
    End Property

    <DispId(54)> Public Property ClientIpAddress() As String
        Get
            Return pBase.ClientIpAddress
        End Get
        Set(ByVal value As String)
            pBase.ClientIpAddress = value
        End Set
    End Property

    <DispId(55)> Public Property AutoFix() As Boolean
        Get
            Return pBase.AutoFix
        End Get
        Set(ByVal value As Boolean)
            pBase.AutoFix = value
        End Set
    End Property

    <DispId(56)> Public Property AutoDownloadAttachments() As Boolean
        Get
            Return pBase.AutoDownloadAttachments
        End Get
        Set(ByVal value As Boolean)
            pBase.AutoDownloadAttachments = value
        End Set
    End Property

    <DispId(57)> Public Property AuthzId() As String
        Get
            Return pBase.AuthzId
        End Get
        Set(ByVal value As String)
            pBase.AuthzId = value
        End Set
    End Property

    <DispId(58)> Public Property AuthMethod() As String
        Get
            Return pBase.AuthMethod
        End Get
        Set(ByVal value As String)
            pBase.AuthMethod = value
        End Set
    End Property

    <DispId(59)> Public ReadOnly Property AppendUid() As Integer
        Get
            Return pBase.AppendUid
        End Get
    End Property

    <DispId(60)> Public Property AppendSeen() As Boolean
        Get
            Return pBase.AppendSeen
        End Get
        Set(ByVal value As Boolean)
            pBase.AppendSeen = value
        End Set
    End Property

    ''' <summary>
    ''' Forwarded without any locking. The wrapper adds no synchronization, so use of this flag from
    ''' another thread relies entirely on pBase.
    ''' </summary>
    <DispId(61)> Public Property AbortCurrent() As Boolean
        Get
            Return pBase.AbortCurrent
        End Get
        Set(ByVal value As Boolean)
            pBase.AbortCurrent = value
        End Set
    End Property

    <DispId(62)> Public Property EnableEvents() As Boolean
        Get
            Return pBase.EnableEvents
        End Get
        Set(ByVal value As Boolean)
            pBase.EnableEvents = value
        End Set
    End Property

    ''' <summary>
    ''' Under the IMAP standard, SELECT opens a mailbox for changes, while EXAMINE (see
    ''' ExamineMailbox) opens it read-only. Both wrappers forward the name unchanged.
    ''' </summary>
    <DispId(63)> Public Function SelectMailbox(ByVal mailbox As String) As Boolean
        Return pBase.SelectMailbox(mailbox)
    End Function

    ''' <summary>
    ''' The three raw-command forms differ only in types. One takes a string and returns a string,
    ''' one takes a string and returns bytes, and one takes bytes and returns bytes. The command
    ''' reaches pBase unaltered.
    ''' </summary>
    <DispId(65)> Public Function SendRawCommand(ByVal cmd As String) As String
        Return pBase.SendRawCommand(cmd)
    End Function

    <DispId(67)> Public Function SendRawCommandB(ByVal cmd As String) As Byte()
        Return pBase.SendRawCommandB(cmd)
    End Function

    <DispId(69)> Public Function SendRawCommandC(ByVal cmd() As Byte) As Byte()
        Return pBase.SendRawCommandC(cmd)
    End Function

    ''' <summary>
    ''' msgId and bUid are forwarded as a pair. The wrapper does not check that msgId is positive or
    ''' that it matches the numbering bUid selects.
    ''' </summary>
    <DispId(74)> Public Function SetFlag(ByVal msgId As Integer, ByVal bUid As Boolean, ByVal flagName As String, ByVal value As Integer) As Boolean
        Return pBase.SetFlag(msgId, bUid, flagName, value)
    End Function

    ''' <summary>
    ''' messageSet.pBase is read before the library is called, so passing Nothing raises a
    ''' NullReferenceException in this wrapper rather than reaching pBase. The same holds for every
    ''' method here that takes a wrapper argument.
    ''' </summary>
    <DispId(76)> Public Function SetFlags(ByVal messageSet As ChilkatDotNetMessageSet, ByVal flagName As String, ByVal value As Integer) As Boolean
        Return pBase.SetFlags(messageSet.pBase, flagName, value)
    End Function

    ''' <summary>
    ''' Passes the email wrapper's inner object, so whatever pBase does to it is visible through the
    ''' caller's own email wrapper.
    ''' </summary>
    <DispId(78)> Public Function SetMailFlag(ByVal email As ChilkatDotNetEmail, ByVal flagName As String, ByVal value As Integer) As Boolean
        Return pBase.SetMailFlag(email.Base, flagName, value)
    End Function

    <DispId(80)> Public Function SetQuota(ByVal quotaRoot As String, ByVal resource As String, ByVal quota As Integer) As Boolean
        Return pBase.SetQuota(quotaRoot, resource, quota)
    End Function

    ''' <summary>
    ''' Client-certificate and PFX calls only configure pBase; the wrapper keeps no copy of the
    ''' passwords or data passed in.
    ''' </summary>
    <DispId(83)> Public Function SetSslClientCertPem(ByVal pemDataOrFilename As String, ByVal pemPassword As String) As Boolean
        Return pBase.SetSslClientCertPem(pemDataOrFilename, pemPassword)
    End Function

    <DispId(84)> Public Function SetSslClientCertPfx(ByVal pfxFilename As String, ByVal pfxPassword As String) As Boolean
        Return pBase.SetSslClientCertPfx(pfxFilename, pfxPassword)
    End Function

    ''' <summary>
    ''' The wrapper keeps no record of whether an SSH tunnel is open or authenticated.
    ''' SshOpenTunnel, SshAuthenticatePw and SshCloseTunnel go straight to pBase in whatever order
    ''' the caller makes them.
    ''' </summary>
    <DispId(87)> Public Function SshAuthenticatePw(ByVal sshLogin As String, ByVal sshPassword As String) As Boolean
        Return pBase.SshAuthenticatePw(sshLogin, sshPassword)
    End Function

    <DispId(89)> Public Function SshCloseTunnel() As Boolean
        Return pBase.SshCloseTunnel()
    End Function

    <DispId(91)> Public Function SshOpenTunnel(ByVal sshHostname As String, ByVal sshPort As Integer) As Boolean
        Return pBase.SshOpenTunnel(sshHostname, sshPort)
    End Function

    ''' <summary>
    ''' Takes flagNames rather than a single flagName, and otherwise forwards exactly like SetFlag.
    ''' </summary>
    <DispId(93)> Public Function StoreFlags(ByVal msgId As Integer, ByVal bUid As Boolean, ByVal flagNames As String, ByVal value As Integer) As Boolean
        Return pBase.StoreFlags(msgId, bUid, flagNames, value)
    End Function

    <DispId(95)> Public Function Subscribe(ByVal mailbox As String) As Boolean
        Return pBase.Subscribe(mailbox)
    End Function

    <DispId(97)> Public Function UnlockComponent(ByVal unlockCode As String) As Boolean
        ' The stamp is written before unlocking, so any log output produced during the call
        ' follows it. This runs on every call, so three unlock attempts leave three stamps in the
        ' file.
        LogDateTimeInDebugFile()
        Return pBase.UnlockComponent(unlockCode)
    End Function

    <DispId(98)> Public Function Unsubscribe(ByVal mailbox As String) As Boolean
        Return pBase.Unsubscribe(mailbox)
    End Function

    ''' <summary>
    ''' Overloads marks this as the public Dispose also used by IDisposable, so COM callers and .NET
    ''' Using blocks reach the same method.
    ''' </summary>
    <DispId(103)> Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Disposes only the inner client. The wrapper has no finalizer and no disposed flag, so
        ' later calls still reach the disposed pBase, and a second Dispose forwards again.
        pBase.Dispose()
    End Sub

    <DispId(104)> Public Function Expunge() As Boolean
        Return pBase.Expunge()
    End Function

    ''' <summary>
    ''' Combines expunge and close in one library call; the plain Expunge above leaves the mailbox
    ''' selected.
    ''' </summary>
    <DispId(106)> Public Function ExpungeAndClose() As Boolean
        Return pBase.ExpungeAndClose()
    End Function

    ''' <summary>
    ''' attachmentIndex is forwarded unchecked, so range handling is entirely up to pBase.
    ''' </summary>
    <DispId(108)> Public Function FetchAttachment(ByVal emailObject As ChilkatDotNetEmail, ByVal attachmentIndex As Integer, ByVal saveToPath As String) As Boolean
        Return pBase.FetchAttachment(emailObject.Base, attachmentIndex, saveToPath)
    End Function

    <DispId(112)> Public Function FetchAttachmentBytes(ByVal email As ChilkatDotNetEmail, ByVal attachIndex As Integer) As Byte()
        Return pBase.FetchAttachmentBytes(email.Base, attachIndex)
    End Function

    <DispId(116)> Public Function FetchAttachmentString(ByVal emailObject As ChilkatDotNetEmail, ByVal attachmentIndex As Integer, ByVal charset As String) As String
        Return pBase.FetchAttachmentString(emailObject.Base, attachmentIndex, charset)
    End Function

    <DispId(118)> Public Function FetchBundle(ByVal messageSet As ChilkatDotNetMessageSet) As ChilKatDotNetEmailBundle
        ' The wrapper is built around whatever the inner call returns. A Nothing result therefore
        ' still reaches the COM caller as a wrapper object, not as Nothing. The same applies to
        ' every method here that returns a new wrapper.
        Return New ChilKatDotNetEmailBundle(pBase.FetchBundle(messageSet.pBase))
    End Function

    <DispId(122)> Public Function FetchChunk(ByVal startSeqNum As Integer, ByVal count As Integer, ByVal failedSet As ChilkatDotNetMessageSet, ByVal fetchedSet As ChilkatDotNetMessageSet) As ChilKatDotNetEmailBundle
        ' failedSet and fetchedSet are passed as their inner objects. Whatever pBase records in
        ' them is visible through the caller's wrappers after the call, and neither may be
        ' Nothing.
        Return New ChilKatDotNetEmailBundle(pBase.FetchChunk(startSeqNum, count, failedSet.pBase, fetchedSet.pBase))
    End Function

    <DispId(124)> Public Function FetchFlags(ByVal msgId As Integer, ByVal bUid As Boolean) As String
        Return pBase.FetchFlags(msgId, bUid)
    End Function

    <DispId(126)> Public Function FetchHeaders(ByVal messageSet As ChilkatDotNetMessageSet) As ChilKatDotNetEmailBundle
        Return New ChilKatDotNetEmailBundle(pBase.FetchHeaders(messageSet.pBase))
    End Function

    <DispId(128)> Public Function FetchSequence(ByVal startSeqNum As Integer, ByVal numMessages As Integer) As ChilKatDotNetEmailBundle
        ' startSeqNum and numMessages are forwarded as given. For example, (1, 10) asks pBase for
        ' the first ten messages by sequence number, and the header-only variant below takes the
        ' same pair.
        Return New ChilKatDotNetEmailBundle(pBase.FetchSequence(startSeqNum, numMessages))
    End Function

    <DispId(132)> Public Function FetchSequenceHeaders(ByVal startSeqNum As Integer, ByVal numMessages As Integer) As ChilKatDotNetEmailBundle
        Return New ChilKatDotNetEmailBundle(pBase.FetchSequenceHeaders(startSeqNum, numMessages))
    End Function

    <DispId(134)> Public Function FetchSingle(ByVal msgId As Integer, ByVal bUid As Boolean) As ChilkatDotNetEmail
        ' Wraps the single fetched email just as the bundle methods wrap their results, so a
        ' Nothing result still arrives as a wrapper.
        Return New ChilkatDotNetEmail(pBase.FetchSingle(msgId, bUid))
    End Function

    <DispId(136)> Public Function FetchSingleAsMime(ByVal msgId As Integer, ByVal bUid As Boolean) As String
        Return pBase.FetchSingleAsMime(msgId, bUid)
    End Function

    <DispId(140)> Public Function FetchSingleHeader(ByVal msgId As Integer, ByVal bUid As Boolean) As ChilkatDotNetEmail
        Return New ChilkatDotNetEmail(pBase.FetchSingleHeader(msgId, bUid))
    End Function

    <DispId(142)> Public Function FetchSingleHeaderAsMime(ByVal msgId As Integer, ByVal bUID As Boolean) As String
        Return pBase.FetchSingleHeaderAsMime(msgId, bUID)
    End Function

    ''' <summary>
    ''' The returned set wraps the library's set directly, and it can be passed back into SetFlags,
    ''' MoveMessages or CopyMultiple without conversion.
    ''' </summary>
    <DispId(144)> Public Function GetAllUids() As ChilkatDotNetMessageSet
        Return New ChilkatDotNetMessageSet(pBase.GetAllUids())
    End Function

    <DispId(146)> Public Function GetMailAttachFilename(ByVal email As ChilkatDotNetEmail, ByVal attachIndex As Integer) As String
        Return pBase.GetMailAttachFilename(email.Base, attachIndex)
    End Function

    <DispId(147)> Public Function GetMailAttachSize(ByVal email As ChilkatDotNetEmail, ByVal attachIndex As Integer) As Integer
        Return pBase.GetMailAttachSize(email.Base, attachIndex)
    End Function

    <DispId(148)> Public Function GetMailboxStatus(ByVal mailbox As String) As String
        Return pBase.GetMailboxStatus(mailbox)
    End Function

    <DispId(150)> Public Function GetMailFlag(ByVal email As ChilkatDotNetEmail, ByVal flagName As String) As Integer
        Return pBase.GetMailFlag(email.Base, flagName)
    End Function

    <DispId(151)> Public Function GetMailNumAttach(ByVal email As ChilkatDotNetEmail) As Integer
        Return pBase.GetMailNumAttach(email.Base)
    End Function

    <DispId(152)> Public Function GetMailSize(ByVal email As ChilkatDotNetEmail) As Integer
        Return pBase.GetMailSize(email.Base)
    End Function

    <DispId(153)> Public Function GetQuota(ByVal quotaRoot As String) As String
        Return pBase.GetQuota(quotaRoot)
    End Function

    <DispId(155)> Public Function GetQuotaRoot(ByVal mailboxName As String) As String
        Return pBase.GetQuotaRoot(mailboxName)
    End Function

    ''' <summary>
    ''' capabilityResponse is a string, so the text returned by Capability can be passed here to
    ''' test a name without another server round-trip in the wrapper.
    ''' </summary>
    <DispId(158)> Public Function HasCapability(ByVal name As String, ByVal capabilityResponse As String) As Boolean
        Return pBase.HasCapability(name, capabilityResponse)
    End Function

    ''' <summary>
    ''' Under the IMAP IDLE extension, IdleStart begins idling, IdleCheck is polled with a timeout
    ''' in milliseconds, and IdleDone ends idling before other commands are sent. The wrapper
    ''' enforces none of this order.
    ''' </summary>
    <DispId(159)> Public Function IdleCheck(ByVal timeoutMs As Integer) As String
        Return pBase.IdleCheck(timeoutMs)
    End Function

    <DispId(161)> Public Function IdleDone() As Boolean
        Return pBase.IdleDone()
    End Function

    <DispId(163)> Public Function IdleStart() As Boolean
        Return pBase.IdleStart()
    End Function

    <DispId(165)> Public Function IsConnected() As Boolean
        Return pBase.IsConnected()
    End Function

    <DispId(166)> Public Function IsLoggedIn() As Boolean
        Return pBase.IsLoggedIn()
    End Function

    <DispId(167)> Public Function IsUnlocked() As Boolean
        Return pBase.IsUnlocked()
    End Function

    <DispId(168)> Public Function ListMailboxes(ByVal reference As String, ByVal wildcardedMailbox As String) As ChilkatDotNetMailboxes
        ' The mailbox list is wrapped in a new ChilkatDotNetMailboxes; ListSubscribed below does
        ' the same for subscribed mailboxes only.
        Return New ChilkatDotNetMailboxes(pBase.ListMailboxes(reference, wildcardedMailbox))
    End Function

    <DispId(170)> Public Function ListSubscribed(ByVal reference As String, ByVal wildcardedMailbox As String) As ChilkatDotNetMailboxes
        Return New ChilkatDotNetMailboxes(pBase.ListSubscribed(reference, wildcardedMailbox))
    End Function

    <DispId(172)> Public Function Login(ByVal loginName As String, ByVal password As String) As Boolean
        Return pBase.Login(loginName, password)
    End Function

    <DispId(176)> Public Function Logout() As Boolean
        Return pBase.Logout()
    End Function

    <DispId(178)> Public Function MoveMessages(ByVal messageSet As ChilkatDotNetMessageSet, ByVal destFolder As String) As Boolean
        Return pBase.MoveMessages(messageSet.pBase, destFolder)
    End Function

    <DispId(180)> Public Function Noop() As Boolean
        Return pBase.Noop()
    End Function

    <DispId(182)> Public Function RefetchMailFlags(ByVal email As ChilkatDotNetEmail) As Boolean
        Return pBase.RefetchMailFlags(email.Base)
    End Function

    <DispId(184)> Public Function RenameMailbox(ByVal fromMailbox As String, ByVal toMailbox As String) As Boolean
        Return pBase.RenameMailbox(fromMailbox, toMailbox)
    End Function

    <DispId(186)> Public Function SaveLastError(ByVal path As String) As Boolean
        Return pBase.SaveLastError(path)
    End Function

    <DispId(187)> Public Function Search(ByVal criteria As String, ByVal bUid As Boolean) As ChilkatDotNetMessageSet
        ' bUid is forwarded with the criteria, and the resulting set is wrapped so it can feed the
        ' set-based methods directly.
        Return New ChilkatDotNetMessageSet(pBase.Search(criteria, bUid))
    End Function

    ''' <summary>
    ''' AddPfxSourceData and AddPfxSourceFile take the same password but differ in source: bytes
    ''' held by the caller versus a path that pBase reads.
    ''' </summary>
    <DispId(189)> Public Function AddPfxSourceData(ByVal pfxBytes() As Byte, ByVal pfxPassword As String) As Boolean
        Return pBase.AddPfxSourceData(pfxBytes, pfxPassword)
    End Function

    <DispId(190)> Public Function AddPfxSourceFile(ByVal pfxFilePath As String, ByVal pfxPassword As String) As Boolean
        Return pBase.AddPfxSourceFile(pfxFilePath, pfxPassword)
    End Function

    <DispId(191)> Public Function AppendMail(ByVal mailbox As String, ByVal email As ChilkatDotNetEmail) As Boolean
        ' Unwraps the email just as SetMailFlag does; a Nothing email raises
        ' NullReferenceException here.
        Return pBase.AppendMail(mailbox, email.Base)
    End Function

    <DispId(193)> Public Function AppendMime(ByVal mailbox As String, ByVal mimeText As String) As Boolean
        Return pBase.AppendMime(mailbox, mimeText)
    End Function

    <DispId(195)> Public Function AppendMimeWithDate(ByVal mailbox As String, ByVal mimeText As String, ByVal internalDate As Date) As Boolean
        ' internalDate arrives as a .NET Date, which COM callers supply as an automation date. The
        ' Str variant below takes the date as text instead.
        Return pBase.AppendMimeWithDate(mailbox, mimeText, internalDate)
    End Function

    <DispId(196)> Public Function AppendMimeWithDateStr(ByVal mailbox As String, ByVal mimeText As String, ByVal internalDateStr As String) As Boolean
        Return pBase.AppendMimeWithDateStr(mailbox, mimeText, internalDateStr)
    End Function

    <DispId(198)> Public Function AppendMimeWithFlags(ByVal mailbox As String, ByVal mimeText As String, ByVal seen As Boolean, ByVal flagged As Boolean, ByVal answered As Boolean, ByVal draft As Boolean) As Boolean
        ' The four Boolean flags are forwarded positionally, so swapping seen and flagged in the
        ' caller silently sets the wrong flags.
        Return pBase.AppendMimeWithFlags(mailbox, mimeText, seen, flagged, answered, draft)
    End Function

    <DispId(202)> Public Function Capability() As String
        Return pBase.Capability()
    End Function

    <DispId(204)> Public Function CheckConnection() As Boolean
        Return pBase.CheckConnection()
    End Function

    <DispId(205)> Public Function CheckForNewEmail() As ChilkatDotNetMessageSet
        ' Wrapped like Search results, so new-message sets feed straight into the fetch and flag
        ' methods.
        Return New ChilkatDotNetMessageSet(pBase.CheckForNewEmail())
    End Function

    <DispId(207)> Public Sub ClearSessionLog()
        pBase.ClearSessionLog()
    End Sub

    <DispId(208)> Public Function CloseMailbox(ByVal mailbox As String) As Boolean
        Return pBase.CloseMailbox(mailbox)
    End Function

    <DispId(210)> Public Function Connect(ByVal domainName As String) As Boolean
        ' Uses whatever port, TLS, proxy and timeout values were set earlier on pBase, since the
        ' wrapper holds none of its own.
        Return pBase.Connect(domainName)
    End Function

    <DispId(212)> Public Function Copy(ByVal msgId As Integer, ByVal bUid As Boolean, ByVal copyToMailbox As String) As Boolean
        Return pBase.Copy(msgId, bUid, copyToMailbox)
    End Function

    <DispId(214)> Public Function CopyMultiple(ByVal messageSet As ChilkatDotNetMessageSet, ByVal copyToMailbox As String) As Boolean
        Return pBase.CopyMultiple(messageSet.pBase, copyToMailbox)
    End Function

    <DispId(216)> Public Function CopySequence(ByVal startSeqNum As Integer, ByVal count As Integer, ByVal copyToMailbox As String) As Boolean
        ' startSeqNum and count are forwarded unchecked, like FetchSequence.
        Return pBase.CopySequence(startSeqNum, count, copyToMailbox)
    End Function

    <DispId(218)> Public Function CreateMailbox(ByVal mailbox As String) As Boolean
        Return pBase.CreateMailbox(mailbox)
    End Function

    <DispId(220)> Public Function DeleteMailbox(ByVal mailbox As String) As Boolean
        Return pBase.DeleteMailbox(mailbox)
    End Function

    <DispId(222)> Public Function Disconnect() As Boolean
        Return pBase.Disconnect()
    End Function

    <DispId(224)> Public Function ExamineMailbox(ByVal mailbox As String) As Boolean
        Return pBase.ExamineMailbox(mailbox)
    End Function


    ''' <summary>
    ''' Overriding ToString means .NET string conversions of the wrapper, including in debuggers,
    ''' show the inner client's text.
    ''' </summary>
    <DispId(227)> Public Overrides Function ToString() As String
        Return pBase.ToString()
    End Function

End Class
