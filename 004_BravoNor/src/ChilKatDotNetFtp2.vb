Imports System.Runtime.InteropServices

''' <summary>
''' The three GUIDs give the class, its dispatch interface and its event interface fixed COM
''' identities. They appear again as the constants below, and both copies must stay identical. If
''' they differ, clients registered against one set of identifiers will not reach a class registered
''' under the other.
''' </summary>
<Microsoft.VisualBasic.ComClass("FD40AA7E-7873-4C66-AD50-41691D509E6E", "201ED55B-3D21-40D8-A105-89C28C677D75", "76D09541-710E-4050-94D2-4AEE8464FAD7")> _
Public Class ChilKatDotNetFtp2
    Implements IDisposable

    ''' <summary>
    ''' Lets registration code or clients read the class GUID without reflecting over the attribute.
    ''' Edit it only together with the first attribute argument.
    ''' </summary>
    Public Const ClassId As String = "FD40AA7E-7873-4C66-AD50-41691D509E6E"
    ''' <summary>
    ''' Identifies the dispatch interface that COM builds from the public members below. Changing it
    ''' makes existing early-bound clients look for an interface this class no longer exposes.
    ''' </summary>
    Public Const InterfaceId As String = "201ED55B-3D21-40D8-A105-89C28C677D75"
    ''' <summary>
    ''' Names the COM source interface. This class declares no Public Event of its own, so the shown
    ''' code puts no members on that interface.
    ''' </summary>
    Public Const EventsId As String = "76D09541-710E-4050-94D2-4AEE8464FAD7"

    ''' <summary>
    ''' The one inner client that holds every piece of session state the wrapper reports. WithEvents
    ''' allows Handles clauses on its events. Assigning a different instance to this field moves any
    ''' such handlers over to the new object.
    ''' </summary>
    Private WithEvents pBase As Chilkat.Ftp2

    Private Property Base() As Chilkat.Ftp2
        Get
            Return pBase
        End Get
        Set(ByVal value As Chilkat.Ftp2)
            pBase = value
        End Set
    End Property

    ''' <summary>
    ''' A public parameterless constructor is what lets COM create the class. Building the inner
    ''' client here means pBase is set before any other member can run, so the pass-through members
    ''' do not need to check it for Nothing.
    ''' </summary>
    Public Sub New()

        MyBase.New()
        pBase = New Chilkat.Ftp2

    End Sub

    ' --------------------------------------------
    ' Ftp2Data
    ' --------------------------------------------

    <DispId(1)> Public Sub NonUsato1()
    End Sub

    <DispId(2)> Public Sub NonUsato2()
    End Sub

    <DispId(3)> Public Sub NonUsato3()
    End Sub

    <DispId(4)> Public Sub NonUsato4()
    End Sub

    ''' <summary>
    ''' Each getter reads pBase at the moment it is called, so values such as Version are live reads
    ''' from the inner client, not snapshots taken at construction.
    ''' </summary>
    <DispId(5)> Public ReadOnly Property Version() As String
        Get
            Return pBase.Version
        End Get
    End Property

    ''' <summary>
    ''' Setters keep nothing in this class. The value goes straight to the inner client, and reading
    ''' it back returns whatever that client reports.
    ''' </summary>
    <DispId(6)> Public Property VerboseLogging() As Boolean
        Get
            Return pBase.VerboseLogging
        End Get
        Set(ByVal value As Boolean)
            pBase.VerboseLogging = value
        End Set
    End Property

    ''' <summary>
    ''' Username and Password are handed to and from the inner client as plain String values. Any
    ''' COM caller holding this object can read the stored password back through the getter.
    ''' </summary>
    <DispId(7)> Public Property Username() As String
        Get
            Return pBase.Username
        End Get
        Set(ByVal value As String)
            pBase.Username = value
        End Set
    End Property

    <DispId(8)> Public Property UseEpsv() As Boolean
        Get
            Return pBase.UseEpsv
        End Get
        Set(ByVal value As Boolean)
            pBase.UseEpsv = value
        End Set
    End Property

    ''' <summary>
    ''' An Integer, so the rate can only be reported up to 2,147,483,647. The wrapper adds no unit
    ''' conversion, and the units are those of the inner client.
    ''' </summary>
    <DispId(9)> Public ReadOnly Property UploadTransferRate() As Integer
        Get
            Return pBase.UploadTransferRate
        End Get
    End Property

    <DispId(10)> Public ReadOnly Property TlsVersion() As String
        Get
            Return pBase.TlsVersion
        End Get
    End Property

    <DispId(11)> Public Property TlsPinSet() As String
        Get
            Return pBase.TlsPinSet
        End Get
        Set(ByVal value As String)
            pBase.TlsPinSet = value
        End Set
    End Property

    <DispId(12)> Public ReadOnly Property TlsCipherSuite() As String
        Get
            Return pBase.TlsCipherSuite
        End Get
    End Property

    ''' <summary>
    ''' Read-only here, while SyncedFiles below has a setter. A caller can reset or replace the
    ''' synced list, but can only read the preview.
    ''' </summary>
    <DispId(13)> Public ReadOnly Property SyncPreview() As String
        Get
            Return pBase.SyncPreview
        End Get
    End Property

    <DispId(14)> Public Property SyncMustNotMatch() As String
        Get
            Return pBase.SyncMustNotMatch
        End Get
        Set(ByVal value As String)
            pBase.SyncMustNotMatch = value
        End Set
    End Property

    <DispId(15)> Public Property SyncMustMatch() As String
        Get
            Return pBase.SyncMustMatch
        End Get
        Set(ByVal value As String)
            pBase.SyncMustMatch = value
        End Set
    End Property

    ''' <summary>
    ''' Writable, so a caller can, for example, assign an empty string before a sync call. Reads
    ''' return whatever the inner client holds at that moment.
    ''' </summary>
    <DispId(16)> Public Property SyncedFiles() As String
        Get
            Return pBase.SyncedFiles
        End Get
        Set(ByVal value As String)
            pBase.SyncedFiles = value
        End Set
    End Property

    <DispId(17)> Public ReadOnly Property SslServerCertVerified() As Boolean
        Get
            Return pBase.SslServerCertVerified
        End Get
    End Property

    <DispId(18)> Public Property SslProtocol() As String
        Get
            Return pBase.SslProtocol
        End Get
        Set(ByVal value As String)
            pBase.SslProtocol = value
        End Set
    End Property

    <DispId(19)> Public Property SslAllowedCiphers() As String
        Get
            Return pBase.SslAllowedCiphers
        End Get
        Set(ByVal value As String)
            pBase.SslAllowedCiphers = value
        End Set
    End Property

    <DispId(20)> Public Property Ssl() As Boolean
        Get
            Return pBase.Ssl
        End Get
        Set(ByVal value As Boolean)
            pBase.Ssl = value
        End Set
    End Property

    ''' <summary>
    ''' Both socket buffer sizes are plain Integer values passed through without range checks. A
    ''' zero or negative value reaches the inner client as is.
    ''' </summary>
    <DispId(21)> Public Property SoSndBuf() As Integer
        Get
            Return pBase.SoSndBuf
        End Get
        Set(ByVal value As Integer)
            pBase.SoSndBuf = value
        End Set
    End Property

    <DispId(22)> Public Property SoRcvBuf() As Integer
        Get
            Return pBase.SoRcvBuf
        End Get
        Set(ByVal value As Integer)
            pBase.SoRcvBuf = value
        End Set
    End Property

    ''' <summary>
    ''' The SOCKS settings (version, host, port, user, password) are forwarded one by one. The
    ''' wrapper does not require them to be set together or in any order.
    ''' </summary>
    <DispId(23)> Public Property SocksVersion() As Integer
        Get
            Return pBase.SocksVersion
        End Get
        Set(ByVal value As Integer)
            pBase.SocksVersion = value
        End Set
    End Property

    <DispId(24)> Public Property SocksUsername() As String
        Get
            Return pBase.SocksUsername
        End Get
        Set(ByVal value As String)
            pBase.SocksUsername = value
        End Set
    End Property

    <DispId(25)> Public Property SocksPort() As Integer
        Get
            Return pBase.SocksPort
        End Get
        Set(ByVal value As Integer)
            pBase.SocksPort = value
        End Set
    End Property

    <DispId(26)> Public Property SocksPassword() As String
        Get
            Return pBase.SocksPassword
        End Get
        Set(ByVal value As String)
            pBase.SocksPassword = value
        End Set
    End Property

    <DispId(27)> Public Property SocksHostname() As String
        Get
            Return pBase.SocksHostname
        End Get
        Set(ByVal value As String)
            pBase.SocksHostname = value
        End Set
    End Property

    <DispId(28)> Public Property SkipFinalReply() As Boolean
        Get
            Return pBase.SkipFinalReply
        End Get
        Set(ByVal value As Boolean)
            pBase.SkipFinalReply = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only view of the inner client's session text. It is cleared through ClearSessionLog
    ''' further down, not through this property.
    ''' </summary>
    <DispId(29)> Public ReadOnly Property SessionLog() As String
        Get
            Return pBase.SessionLog
        End Get
    End Property

    <DispId(30)> Public Property SendBufferSize() As Integer
        Get
            Return pBase.SendBufferSize
        End Get
        Set(ByVal value As Integer)
            pBase.SendBufferSize = value
        End Set
    End Property

    ''' <summary>
    ''' A Boolean flag stored on the inner client. It stays set across later calls until a caller or
    ''' the inner client changes it, because the wrapper never resets it.
    ''' </summary>
    <DispId(31)> Public Property RestartNext() As Boolean
        Get
            Return pBase.RestartNext
        End Get
        Set(ByVal value As Boolean)
            pBase.RestartNext = value
        End Set
    End Property

    <DispId(32)> Public Property RequireSslCertVerify() As Boolean
        Get
            Return pBase.RequireSslCertVerify
        End Get
        Set(ByVal value As Boolean)
            pBase.RequireSslCertVerify = value
        End Set
    End Property

    ''' <summary>
    ''' Timeouts are Integer values passed unchanged. The wrapper applies no default and no lower
    ''' bound, so zero or negative input goes straight through.
    ''' </summary>
    <DispId(33)> Public Property ReadTimeout() As Integer
        Get
            Return pBase.ReadTimeout
        End Get
        Set(ByVal value As Integer)
            pBase.ReadTimeout = value
        End Set
    End Property

    <DispId(34)> Public Property ProxyUsername() As String
        Get
            Return pBase.ProxyUsername
        End Get
        Set(ByVal value As String)
            pBase.ProxyUsername = value
        End Set
    End Property

    <DispId(35)> Public Property ProxyPort() As Integer
        Get
            Return pBase.ProxyPort
        End Get
        Set(ByVal value As Integer)
            pBase.ProxyPort = value
        End Set
    End Property

    <DispId(36)> Public Property ProxyPassword() As String
        Get
            Return pBase.ProxyPassword
        End Get
        Set(ByVal value As String)
            pBase.ProxyPassword = value
        End Set
    End Property

    ''' <summary>
    ''' ProxyMethod is an Integer whose meaning belongs to the inner client. DetermineProxyMethod
    ''' below returns the same type, so its result can be assigned here directly.
    ''' </summary>
    <DispId(37)> Public Property ProxyMethod() As Integer
        Get
            Return pBase.ProxyMethod
        End Get
        Set(ByVal value As Integer)
            pBase.ProxyMethod = value
        End Set
    End Property

    <DispId(38)> Public Property ProxyHostname() As String
        Get
            Return pBase.ProxyHostname
        End Get
        Set(ByVal value As String)
            pBase.ProxyHostname = value
        End Set
    End Property

    ''' <summary>
    ''' The 64-bit variant exists because the Integer one below tops out at 2,147,483,647. A 3 GB
    ''' size of 3,221,225,472 bytes fits in this Long but not in ProgressMonSize.
    ''' </summary>
    <DispId(39)> Public Property ProgressMonSize64() As Long
        Get
            Return pBase.ProgressMonSize64
        End Get
        Set(ByVal value As Long)
            pBase.ProgressMonSize64 = value
        End Set
    End Property

    ''' <summary>
    ''' Integer version of the size above, limited to 2,147,483,647. For values beyond that, use
    ''' ProgressMonSize64.
    ''' </summary>
    <DispId(40)> Public Property ProgressMonSize() As Integer
        Get
            Return pBase.ProgressMonSize
        End Get
        Set(ByVal value As Integer)
            pBase.ProgressMonSize = value
        End Set
    End Property

    <DispId(41)> Public Property PreferNlst() As Boolean
        Get
            Return pBase.PreferNlst
        End Get
        Set(ByVal value As Boolean)
            pBase.PreferNlst = value
        End Set
    End Property

    <DispId(42)> Public Property PreferIpv6() As Boolean
        Get
            Return pBase.PreferIpv6
        End Get
        Set(ByVal value As Boolean)
            pBase.PreferIpv6 = value
        End Set
    End Property

    <DispId(43)> Public Property Port() As Integer
        Get
            Return pBase.Port
        End Get
        Set(ByVal value As Integer)
            pBase.Port = value
        End Set
    End Property

    ''' <summary>
    ''' The scale is passed as an Integer with no check. It only matters for how the inner client
    ''' reports percentages.
    ''' </summary>
    <DispId(44)> Public Property PercentDoneScale() As Integer
        Get
            Return pBase.PercentDoneScale
        End Get
        Set(ByVal value As Integer)
            pBase.PercentDoneScale = value
        End Set
    End Property

    <DispId(45)> Public Property Password() As String
        Get
            Return pBase.Password
        End Get
        Set(ByVal value As String)
            pBase.Password = value
        End Set
    End Property

    <DispId(46)> Public Property PassiveUseHostAddr() As Boolean
        Get
            Return pBase.PassiveUseHostAddr
        End Get
        Set(ByVal value As Boolean)
            pBase.PassiveUseHostAddr = value
        End Set
    End Property

    <DispId(47)> Public Property Passive() As Boolean
        Get
            Return pBase.Passive
        End Get
        Set(ByVal value As Boolean)
            pBase.Passive = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only, like the other status values from here on. They describe the outcome of the
    ''' latest operation on the same inner client, so read them right after the call they describe.
    ''' </summary>
    <DispId(48)> Public ReadOnly Property PartialTransfer() As Boolean
        Get
            Return pBase.PartialTransfer
        End Get
    End Property

    ''' <summary>
    ''' An Integer count reported by the inner client. The index-taking getters further down take an
    ''' Integer index, and the wrapper does no bounds check against this count.
    ''' </summary>
    <DispId(49)> Public ReadOnly Property NumFilesAndDirs() As Integer
        Get
            Return pBase.NumFilesAndDirs
        End Get
    End Property

    <DispId(50)> Public ReadOnly Property LoginVerified() As Boolean
        Get
            Return pBase.LoginVerified
        End Get
    End Property

    <DispId(51)> Public Property ListPattern() As String
        Get
            Return pBase.ListPattern
        End Get
        Set(ByVal value As String)
            pBase.ListPattern = value
        End Set
    End Property

    <DispId(52)> Public ReadOnly Property LastReply() As String
        Get
            Return pBase.LastReply
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other status flags this one has a setter. A caller can clear it before a call and
    ''' test it afterwards.
    ''' </summary>
    <DispId(53)> Public Property LastMethodSuccess() As Boolean
        Get
            Return pBase.LastMethodSuccess
        End Get
        Set(ByVal value As Boolean)
            pBase.LastMethodSuccess = value
        End Set
    End Property

    ''' <summary>
    ''' The three LastError variants read the same inner error state in different formats.
    ''' SaveLastError further down writes that state to a file path instead.
    ''' </summary>
    <DispId(54)> Public ReadOnly Property LastErrorXml() As String
        Get
            Return pBase.LastErrorXml
        End Get
    End Property

    <DispId(55)> Public ReadOnly Property LastErrorText() As String
        Get
            Return pBase.LastErrorText
        End Get
    End Property

    <DispId(56)> Public ReadOnly Property LastErrorHtml() As String
        Get
            Return pBase.LastErrorHtml
        End Get
    End Property

    <DispId(57)> Public Property LargeFileMeasures() As Boolean
        Get
            Return pBase.LargeFileMeasures
        End Get
        Set(ByVal value As Boolean)
            pBase.LargeFileMeasures = value
        End Set
    End Property

    <DispId(58)> Public Property KeepSessionLog() As Boolean
        Get
            Return pBase.KeepSessionLog
        End Get
        Set(ByVal value As Boolean)
            pBase.KeepSessionLog = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the inner client's view of the link each time it is called. CheckConnection and Noop
    ''' further down are the members that actually contact the server.
    ''' </summary>
    <DispId(59)> Public ReadOnly Property IsConnected() As Boolean
        Get
            Return pBase.IsConnected
        End Get
    End Property

    ''' <summary>
    ''' Millisecond timing values pass through as Integer, so the largest value that can be set is
    ''' 2,147,483,647 ms, roughly 24.8 days.
    ''' </summary>
    <DispId(60)> Public Property IdleTimeoutMs() As Integer
        Get
            Return pBase.IdleTimeoutMs
        End Get
        Set(ByVal value As Integer)
            pBase.IdleTimeoutMs = value
        End Set
    End Property

    ''' <summary>
    ''' The HTTP proxy settings are separate properties from the general Proxy ones above. Each
    ''' group is forwarded independently to the inner client.
    ''' </summary>
    <DispId(61)> Public Property HttpProxyUsername() As String
        Get
            Return pBase.HttpProxyUsername
        End Get
        Set(ByVal value As String)
            pBase.HttpProxyUsername = value
        End Set
    End Property

    <DispId(62)> Public Property HttpProxyPort() As Integer
        Get
            Return pBase.HttpProxyPort
        End Get
        Set(ByVal value As Integer)
            pBase.HttpProxyPort = value
        End Set
    End Property

    <DispId(63)> Public Property HttpProxyPassword() As String
        Get
            Return pBase.HttpProxyPassword
        End Get
        Set(ByVal value As String)
            pBase.HttpProxyPassword = value
        End Set
    End Property

    <DispId(64)> Public Property HttpProxyHostname() As String
        Get
            Return pBase.HttpProxyHostname
        End Get
        Set(ByVal value As String)
            pBase.HttpProxyHostname = value
        End Set
    End Property

    <DispId(65)> Public Property HttpProxyDomain() As String
        Get
            Return pBase.HttpProxyDomain
        End Get
        Set(ByVal value As String)
            pBase.HttpProxyDomain = value
        End Set
    End Property

    <DispId(66)> Public Property HttpProxyAuthMethod() As String
        Get
            Return pBase.HttpProxyAuthMethod
        End Get
        Set(ByVal value As String)
            pBase.HttpProxyAuthMethod = value
        End Set
    End Property

    <DispId(67)> Public Property Hostname() As String
        Get
            Return pBase.Hostname
        End Get
        Set(ByVal value As String)
            pBase.Hostname = value
        End Set
    End Property

    <DispId(68)> Public Property HeartbeatMs() As Integer
        Get
            Return pBase.HeartbeatMs
        End Get
        Set(ByVal value As Integer)
            pBase.HeartbeatMs = value
        End Set
    End Property

    <DispId(69)> Public ReadOnly Property HasModeZ() As Boolean
        Get
            Return pBase.HasModeZ
        End Get
    End Property

    <DispId(70)> Public ReadOnly Property Greeting() As String
        Get
            Return pBase.Greeting
        End Get
    End Property

    ''' <summary>
    ''' A string passed unchanged. The wrapper does not parse or validate it as an IP address.
    ''' </summary>
    <DispId(71)> Public Property ForcePortIpAddress() As String
        Get
            Return pBase.ForcePortIpAddress
        End Get
        Set(ByVal value As String)
            pBase.ForcePortIpAddress = value
        End Set
    End Property

    ''' <summary>
    ''' Counterpart of UploadTransferRate, with the same Integer limit and no conversion.
    ''' </summary>
    <DispId(72)> Public ReadOnly Property DownloadTransferRate() As Integer
        Get
            Return pBase.DownloadTransferRate
        End Get
    End Property

    <DispId(73)> Public Property DirListingCharset() As String
        Get
            Return pBase.DirListingCharset
        End Get
        Set(ByVal value As String)
            pBase.DirListingCharset = value
        End Set
    End Property

    ''' <summary>
    ''' A file path given to the inner client. Any file access happens there, not in this class.
    ''' </summary>
    <DispId(74)> Public Property DebugLogFilePath() As String
        Get
            Return pBase.DebugLogFilePath
        End Get
        Set(ByVal value As String)
            pBase.DebugLogFilePath = value
        End Set
    End Property

    <DispId(75)> Public Property DataProtection() As String
        Get
            Return pBase.DataProtection
        End Get
        Set(ByVal value As String)
            pBase.DataProtection = value
        End Set
    End Property

    <DispId(76)> Public Property CrlfMode() As Integer
        Get
            Return pBase.CrlfMode
        End Get
        Set(ByVal value As Integer)
            pBase.CrlfMode = value
        End Set
    End Property

    <DispId(77)> Public ReadOnly Property ConnectVerified() As Boolean
        Get
            Return pBase.ConnectVerified
        End Get
    End Property

    <DispId(78)> Public Property ConnectTimeout() As Integer
        Get
            Return pBase.ConnectTimeout
        End Get
        Set(ByVal value As Integer)
            pBase.ConnectTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' An Integer code from the inner client. The wrapper does not map it to text, so callers need
    ''' LastErrorText for a readable reason.
    ''' </summary>
    <DispId(79)> Public ReadOnly Property ConnectFailReason() As Integer
        Get
            Return pBase.ConnectFailReason
        End Get
    End Property

    <DispId(80)> Public Property CommandCharset() As String
        Get
            Return pBase.CommandCharset
        End Get
        Set(ByVal value As String)
            pBase.CommandCharset = value
        End Set
    End Property

    <DispId(81)> Public Property ClientIpAddress() As String
        Get
            Return pBase.ClientIpAddress
        End Get
        Set(ByVal value As String)
            pBase.ClientIpAddress = value
        End Set
    End Property

    ''' <summary>
    ''' Throttle values go through as Integer in both directions. Zero and negative numbers are not
    ''' filtered here.
    ''' </summary>
    <DispId(82)> Public Property BandwidthThrottleUp() As Integer
        Get
            Return pBase.BandwidthThrottleUp
        End Get
        Set(ByVal value As Integer)
            pBase.BandwidthThrottleUp = value
        End Set
    End Property

    <DispId(83)> Public Property BandwidthThrottleDown() As Integer
        Get
            Return pBase.BandwidthThrottleDown
        End Get
        Set(ByVal value As Integer)
            pBase.BandwidthThrottleDown = value
        End Set
    End Property

    ''' <summary>
    ''' The Auto settings are independent Boolean switches on the inner client. Setting one has no
    ''' effect on the others in this wrapper.
    ''' </summary>
    <DispId(84)> Public Property AutoXcrc() As Boolean
        Get
            Return pBase.AutoXcrc
        End Get
        Set(ByVal value As Boolean)
            pBase.AutoXcrc = value
        End Set
    End Property

    <DispId(85)> Public Property AutoSyst() As Boolean
        Get
            Return pBase.AutoSyst
        End Get
        Set(ByVal value As Boolean)
            pBase.AutoSyst = value
        End Set
    End Property

    <DispId(86)> Public Property AutoSetUseEpsv() As Boolean
        Get
            Return pBase.AutoSetUseEpsv
        End Get
        Set(ByVal value As Boolean)
            pBase.AutoSetUseEpsv = value
        End Set
    End Property

    <DispId(87)> Public Property AutoOptsUtf8() As Boolean
        Get
            Return pBase.AutoOptsUtf8
        End Get
        Set(ByVal value As Boolean)
            pBase.AutoOptsUtf8 = value
        End Set
    End Property

    <DispId(88)> Public Property AutoGetSizeForProgress() As Boolean
        Get
            Return pBase.AutoGetSizeForProgress
        End Get
        Set(ByVal value As Boolean)
            pBase.AutoGetSizeForProgress = value
        End Set
    End Property

    <DispId(89)> Public Property AutoFix() As Boolean
        Get
            Return pBase.AutoFix
        End Get
        Set(ByVal value As Boolean)
            pBase.AutoFix = value
        End Set
    End Property

    <DispId(90)> Public Property AutoFeat() As Boolean
        Get
            Return pBase.AutoFeat
        End Get
        Set(ByVal value As Boolean)
            pBase.AutoFeat = value
        End Set
    End Property

    ''' <summary>
    ''' AuthTls and AuthSsl are two separate flags forwarded as is. The wrapper does not stop both
    ''' from being set, and it leaves any conflict to the inner client.
    ''' </summary>
    <DispId(91)> Public Property AuthTls() As Boolean
        Get
            Return pBase.AuthTls
        End Get
        Set(ByVal value As Boolean)
            pBase.AuthTls = value
        End Set
    End Property

    <DispId(92)> Public Property AuthSsl() As Boolean
        Get
            Return pBase.AuthSsl
        End Get
        Set(ByVal value As Boolean)
            pBase.AuthSsl = value
        End Set
    End Property

    <DispId(93)> Public ReadOnly Property AsyncSuccess() As Boolean
        Get
            Return pBase.AsyncSuccess
        End Get
    End Property

    ''' <summary>
    ''' A UInteger, so COM callers receive an unsigned 32-bit value. Polling it repeatedly always
    ''' reads the current value from the inner client.
    ''' </summary>
    <DispId(94)> Public ReadOnly Property AsyncPercentDone() As UInteger
        Get
            Return pBase.AsyncPercentDone
        End Get
    End Property

    <DispId(95)> Public ReadOnly Property AsyncLog() As String
        Get
            Return pBase.AsyncLog
        End Get
    End Property

    <DispId(96)> Public ReadOnly Property AsyncFinished() As Boolean
        Get
            Return pBase.AsyncFinished
        End Get
    End Property

    ''' <summary>
    ''' The async byte counters come in pairs. The UInteger forms stop at 4,294,967,295 bytes, about
    ''' 4 GB, while the Long forms cover larger transfers.
    ''' </summary>
    <DispId(97)> Public ReadOnly Property AsyncBytesSent64() As Long
        Get
            Return pBase.AsyncBytesSent64
        End Get
    End Property

    <DispId(98)> Public ReadOnly Property AsyncBytesSent() As UInteger
        Get
            Return pBase.AsyncBytesSent
        End Get
    End Property

    <DispId(99)> Public ReadOnly Property AsyncBytesReceived64() As Long
        Get
            Return pBase.AsyncBytesReceived64
        End Get
    End Property

    <DispId(100)> Public ReadOnly Property AsyncBytesReceived() As UInteger
        Get
            Return pBase.AsyncBytesReceived
        End Get
    End Property

    <DispId(101)> Public Property AllowMlsd() As Boolean
        Get
            Return pBase.AllowMlsd
        End Get
        Set(ByVal value As Boolean)
            pBase.AllowMlsd = value
        End Set
    End Property

    ''' <summary>
    ''' The only settable UInteger property. It accepts 0 through 4,294,967,295, and negative
    ''' numbers cannot be passed.
    ''' </summary>
    <DispId(102)> Public Property AllocateSize() As UInteger
        Get
            Return pBase.AllocateSize
        End Get
        Set(ByVal value As UInteger)
            pBase.AllocateSize = value
        End Set
    End Property

    ''' <summary>
    ''' The start and end of the active port range are set separately. The wrapper does not check
    ''' that the start is less than or equal to the end.
    ''' </summary>
    <DispId(103)> Public Property ActivePortRangeStart() As Integer
        Get
            Return pBase.ActivePortRangeStart
        End Get
        Set(ByVal value As Integer)
            pBase.ActivePortRangeStart = value
        End Set
    End Property

    <DispId(104)> Public Property ActivePortRangeEnd() As Integer
        Get
            Return pBase.ActivePortRangeEnd
        End Get
        Set(ByVal value As Integer)
            pBase.ActivePortRangeEnd = value
        End Set
    End Property

    <DispId(105)> Public Property Account() As String
        Get
            Return pBase.Account
        End Get
        Set(ByVal value As String)
            pBase.Account = value
        End Set
    End Property

    ''' <summary>
    ''' Settable while another call is in progress, because the setter only forwards the flag. This
    ''' class adds no locking around pBase, so any coordination between threads is the caller's
    ''' concern.
    ''' </summary>
    <DispId(106)> Public Property AbortCurrent() As Boolean
        Get
            Return pBase.AbortCurrent
        End Get
        Set(ByVal value As Boolean)
            pBase.AbortCurrent = value
        End Set
    End Property

    ''' <summary>
    ''' Controls whether the inner client raises events. This class attaches no handlers itself, so
    ''' it only matters to code that subscribes to pBase's events.
    ''' </summary>
    <DispId(107)> Public Property EnableEvents() As Boolean
        Get
            Return pBase.EnableEvents
        End Get
        Set(ByVal value As Boolean)
            pBase.EnableEvents = value
        End Set
    End Property

    ''' <summary>
    ''' The mode is a raw Integer handed to the inner client. The wrapper defines no named values
    ''' and does not validate the range.
    ''' </summary>
    <DispId(109)> Public Function SyncLocalTree(ByVal localRoot As String, ByVal mode As Integer) As Boolean
        Return pBase.SyncLocalTree(localRoot, mode)
    End Function

    <DispId(111)> Public Function SyncRemoteTree(ByVal localRoot As String, ByVal mode As Integer) As Boolean
        Return pBase.SyncRemoteTree(localRoot, mode)
    End Function

    ''' <summary>
    ''' Takes two extra Boolean flags, passed through in the order shown. Swapping bDescend and
    ''' bPreviewOnly at a call site still compiles but changes the behaviour.
    ''' </summary>
    <DispId(113)> Public Function SyncRemoteTree2(ByVal localDirPath As String, ByVal mode As Integer, ByVal bDescend As Boolean, ByVal bPreviewOnly As Boolean) As Boolean
        Return pBase.SyncRemoteTree2(localDirPath, mode, bDescend, bPreviewOnly)
    End Function

    <DispId(115)> Public Function Syst() As String
        Return pBase.Syst()
    End Function

    ''' <summary>
    ''' Returns the inner client's Boolean result. IsUnlocked further down reads the same state
    ''' later without passing a code.
    ''' </summary>
    <DispId(117)> Public Function UnlockComponent(ByVal unlockCode As String) As Boolean
        Return pBase.UnlockComponent(unlockCode)
    End Function

    ''' <summary>
    ''' Forwards disposal through the IDisposable interface of the inner client. pBase is not
    ''' cleared afterwards, so later calls on this wrapper still reach the same, now disposed,
    ''' instance. This class has no finalizer, so early release depends on callers invoking Dispose.
    ''' </summary>
    <DispId(118)> Public Sub Dispose() Implements IDisposable.Dispose
        CType(pBase, IDisposable).Dispose()
    End Sub

    ''' <summary>
    ''' Returns the byte array produced by the inner client directly. The wrapper does not copy or
    ''' inspect it.
    ''' </summary>
    <DispId(120)> Public Function GetRemoteFileBinaryData(ByVal remoteFilename As String) As Byte()
        Return pBase.GetRemoteFileBinaryData(remoteFilename)
    End Function

    <DispId(122)> Public Function GetRemoteFileTextC(ByVal remoteFilename As String, ByVal charset As String) As String
        Return pBase.GetRemoteFileTextC(remoteFilename, charset)
    End Function

    <DispId(124)> Public Function GetRemoteFileTextData(ByVal remoteFilename As String) As String
        Return pBase.GetRemoteFileTextData(remoteFilename)
    End Function

    ''' <summary>
    ''' Integer size by listing index, limited to 2,147,483,647. GetSize64 returns a Long for larger
    ''' entries, and GetSizeStr returns the same information as text.
    ''' </summary>
    <DispId(126)> Public Function GetSize(ByVal index As Integer) As Integer
        Return pBase.GetSize(index)
    End Function

    <DispId(128)> Public Function GetSize64(ByVal index As Integer) As Long
        Return pBase.GetSize64(index)
    End Function

    ''' <summary>
    ''' The ByName forms take a file name instead of an index. They are passed through unchanged, so
    ''' matching rules such as letter case belong to the inner client.
    ''' </summary>
    <DispId(129)> Public Function GetSizeByName(ByVal filename As String) As Integer
        Return pBase.GetSizeByName(filename)
    End Function

    <DispId(131)> Public Function GetSizeByName64(ByVal filename As String) As Long
        Return pBase.GetSizeByName64(filename)
    End Function

    <DispId(132)> Public Function GetSizeStr(ByVal index As Integer) As String
        Return pBase.GetSizeStr(index)
    End Function

    <DispId(134)> Public Function GetSizeStrByName(ByVal filename As String) As String
        Return pBase.GetSizeStrByName(filename)
    End Function

    ''' <summary>
    ''' The pattern goes to the inner client as is. GetXmlDirListing takes the same argument but
    ''' returns XML text instead of plain text.
    ''' </summary>
    <DispId(137)> Public Function GetTextDirListing(ByVal pattern As String) As String
        Return pBase.GetTextDirListing(pattern)
    End Function

    <DispId(139)> Public Function GetXmlDirListing(ByVal pattern As String) As String
        Return pBase.GetXmlDirListing(pattern)
    End Function

    <DispId(141)> Public Function IsUnlocked() As Boolean
        Return pBase.IsUnlocked()
    End Function

    ''' <summary>
    ''' chunkSize is an Integer passed without checks, so zero or negative input reaches the inner
    ''' client unchanged.
    ''' </summary>
    <DispId(142)> Public Function LargeFileUpload(ByVal localPath As String, ByVal remotePath As String, ByVal chunkSize As Integer) As Boolean
        Return pBase.LargeFileUpload(localPath, remotePath, chunkSize)
    End Function

    <DispId(144)> Public Function LoginAfterConnectOnly() As Boolean
        Return pBase.LoginAfterConnectOnly()
    End Function

    ''' <summary>
    ''' Returns an Integer count from the inner client rather than a Boolean. The same is true of
    ''' MPutFiles and DeleteMatching, so callers must test the number, not truth.
    ''' </summary>
    <DispId(146)> Public Function MGetFiles(ByVal remotePattern As String, ByVal localDir As String) As Integer
        Return pBase.MGetFiles(remotePattern, localDir)
    End Function

    <DispId(148)> Public Function MPutFiles(ByVal pattern As String) As Integer
        Return pBase.MPutFiles(pattern)
    End Function

    <DispId(150)> Public Function NlstXml(ByVal remoteDirPattern As String) As String
        Return pBase.NlstXml(remoteDirPattern)
    End Function

    <DispId(152)> Public Function Noop() As Boolean
        Return pBase.Noop()
    End Function

    <DispId(154)> Public Function PutFile(ByVal localFilePath As String, ByVal remoteFilePath As String) As Boolean
        Return pBase.PutFile(localFilePath, remoteFilePath)
    End Function

    ''' <summary>
    ''' ByVal on an array passes the array reference, so the inner client receives the caller's own
    ''' array object.
    ''' </summary>
    <DispId(158)> Public Function PutFileFromBinaryData(ByVal remoteFilename As String, ByVal content() As Byte) As Boolean
        Return pBase.PutFileFromBinaryData(remoteFilename, content)
    End Function

    <DispId(160)> Public Function PutFileFromTextData(ByVal remoteFilename As String, ByVal textData As String, ByVal charset As String) As Boolean
        Return pBase.PutFileFromTextData(remoteFilename, textData, charset)
    End Function

    ''' <summary>
    ''' The plan argument has the same String type that CreatePlan returns. The wrapper neither
    ''' checks nor alters the text between the two calls.
    ''' </summary>
    <DispId(164)> Public Function PutPlan(ByVal plan As String, ByVal alreadyDoneFilename As String) As Boolean
        Return pBase.PutPlan(plan, alreadyDoneFilename)
    End Function

    <DispId(166)> Public Function PutTree(ByVal localDir As String) As Boolean
        Return pBase.PutTree(localDir)
    End Function

    ''' <summary>
    ''' Quote returns only a Boolean. SendCommand below returns the reply text as a String, so use
    ''' it when the reply content is needed.
    ''' </summary>
    <DispId(168)> Public Function Quote(ByVal cmd As String) As Boolean
        Return pBase.Quote(cmd)
    End Function

    <DispId(170)> Public Function RemoveRemoteDir(ByVal remoteDirPath As String) As Boolean
        Return pBase.RemoveRemoteDir(remoteDirPath)
    End Function

    <DispId(172)> Public Function RenameRemoteFile(ByVal existingRemoteFilePath As String, ByVal newRemoteFilePath As String) As Boolean
        Return pBase.RenameRemoteFile(existingRemoteFilePath, newRemoteFilePath)
    End Function

    ''' <summary>
    ''' Writes to the given path through the inner client and reports success as a Boolean. This
    ''' class does no file handling of its own.
    ''' </summary>
    <DispId(174)> Public Function SaveLastError(ByVal path As String) As Boolean
        Return pBase.SaveLastError(path)
    End Function

    <DispId(175)> Public Function SendCommand(ByVal cmd As String) As String
        Return pBase.SendCommand(cmd)
    End Function

    <DispId(177)> Public Function SetModeZ() As Boolean
        Return pBase.SetModeZ()
    End Function

    ''' <summary>
    ''' There are two ways to set the same limit, from a Date or from a string. The string form
    ''' leaves parsing to the inner client.
    ''' </summary>
    <DispId(179)> Public Sub SetOldestDate(ByVal oldestDateTime As Date)
        pBase.SetOldestDate(oldestDateTime)
    End Sub

    <DispId(180)> Public Sub SetOldestDateStr(ByVal oldestDateTimeStr As String)
        pBase.SetOldestDateStr(oldestDateTimeStr)
    End Sub

    ''' <summary>
    ''' The brackets are needed because Option is a Visual Basic keyword. They do not change the
    ''' name COM clients see for the parameter.
    ''' </summary>
    <DispId(181)> Public Function SetOption(ByVal [option] As String) As Boolean
        Return pBase.SetOption([option])
    End Function

    ''' <summary>
    ''' Takes the date first and the file name second, the reverse of most name-first members. A
    ''' string placed in dt will not compile, but the Str overload below takes two strings and is
    ''' easy to call in the wrong order.
    ''' </summary>
    <DispId(183)> Public Function SetRemoteFileDateTime(ByVal dt As Date, ByVal remoteFilename As String) As Boolean
        Return pBase.SetRemoteFileDateTime(dt, remoteFilename)
    End Function

    <DispId(184)> Public Function SetRemoteFileDateTimeStr(ByVal dateTimeStr As String, ByVal remoteFilename As String) As Boolean
        Return pBase.SetRemoteFileDateTimeStr(dateTimeStr, remoteFilename)
    End Function

    ''' <summary>
    ''' A Sub, so it reports no result. Callers learn about a rejected requirement only through the
    ''' inner client's error properties.
    ''' </summary>
    <DispId(188)> Public Sub SetSslCertRequirement(ByVal reqName As String, ByVal reqValue As String)
        pBase.SetSslCertRequirement(reqName, reqValue)
    End Sub

    ''' <summary>
    ''' The first argument may be either PEM text or a file name. The wrapper passes it unchanged
    ''' and leaves the choice between them to the inner client.
    ''' </summary>
    <DispId(190)> Public Function SetSslClientCertPem(ByVal pemDataOrFilename As String, ByVal pemPassword As String) As Boolean
        Return pBase.SetSslClientCertPem(pemDataOrFilename, pemPassword)
    End Function

    <DispId(191)> Public Function SetSslClientCertPfx(ByVal pfxFilename As String, ByVal pfxPassword As String) As Boolean
        Return pBase.SetSslClientCertPfx(pfxFilename, pfxPassword)
    End Function

    <DispId(192)> Public Function SetTypeAscii() As Boolean
        Return pBase.SetTypeAscii()
    End Function

    <DispId(194)> Public Function SetTypeBinary() As Boolean
        Return pBase.SetTypeBinary()
    End Function

    <DispId(196)> Public Function Site(ByVal siteCommand As String) As Boolean
        Return pBase.Site(siteCommand)
    End Function

    ''' <summary>
    ''' The wait is delegated to the inner client. Because this class has no state of its own,
    ''' sleeping has no effect here beyond the time spent in the call.
    ''' </summary>
    <DispId(198)> Public Sub SleepMs(ByVal millisec As Integer)
        pBase.SleepMs(millisec)
    End Sub

    <DispId(199)> Public Function Stat() As String
        Return pBase.Stat()
    End Function

    <DispId(201)> Public Function SyncDeleteRemote(ByVal localRoot As String) As Boolean
        Return pBase.SyncDeleteRemote(localRoot)
    End Function

    <DispId(203)> Public Function SyncLocalDir(ByVal localRoot As String, ByVal mode As Integer) As Boolean
        Return pBase.SyncLocalDir(localRoot, mode)
    End Function

    ''' <summary>
    ''' ClearDirCache and ClearSessionLog are Subs, so they report nothing. Use them between
    ''' operations to reset the inner client's cached data.
    ''' </summary>
    <DispId(204)> Public Sub ClearDirCache()
        pBase.ClearDirCache()
    End Sub

    <DispId(205)> Public Sub ClearSessionLog()
        pBase.ClearSessionLog()
    End Sub

    ''' <summary>
    ''' Connect and ConnectOnly both return the inner client's Boolean result. The status properties
    ''' above, such as ConnectVerified, LoginVerified and ConnectFailReason, read the same instance,
    ''' so they reflect what this call left behind.
    ''' </summary>
    <DispId(206)> Public Function Connect() As Boolean
        Return pBase.Connect()
    End Function

    <DispId(208)> Public Function ConnectOnly() As Boolean
        Return pBase.ConnectOnly()
    End Function

    <DispId(210)> Public Function ConvertToTls() As Boolean
        Return pBase.ConvertToTls()
    End Function

    ''' <summary>
    ''' Returns the plan as a String that the caller stores and later passes to PutPlan. The wrapper
    ''' keeps no copy between the two calls.
    ''' </summary>
    <DispId(212)> Public Function CreatePlan(ByVal localDir As String) As String
        Return pBase.CreatePlan(localDir)
    End Function

    <DispId(214)> Public Function CreateRemoteDir(ByVal remoteDirPath As String) As Boolean
        Return pBase.CreateRemoteDir(remoteDirPath)
    End Function

    <DispId(216)> Public Function DeleteMatching(ByVal remotePattern As String) As Integer
        Return pBase.DeleteMatching(remotePattern)
    End Function

    <DispId(218)> Public Function DeleteRemoteFile(ByVal remoteFilePath As String) As Boolean
        Return pBase.DeleteRemoteFile(remoteFilePath)
    End Function

    ''' <summary>
    ''' Takes no path, so what it acts on depends entirely on state already held by the inner
    ''' client.
    ''' </summary>
    <DispId(220)> Public Function DeleteTree() As Boolean
        Return pBase.DeleteTree()
    End Function

    <DispId(222)> Public Function DetermineProxyMethod() As Integer
        Return pBase.DetermineProxyMethod()
    End Function

    <DispId(224)> Public Function DetermineSettings() As String
        Return pBase.DetermineSettings()
    End Function

    <DispId(226)> Public Function DirTreeXml() As String
        Return pBase.DirTreeXml()
    End Function

    <DispId(228)> Public Function Disconnect() As Boolean
        Return pBase.Disconnect()
    End Function

    <DispId(230)> Public Function DownloadTree(ByVal localRoot As String) As Boolean
        Return pBase.DownloadTree(localRoot)
    End Function

    <DispId(232)> Public Function Feat() As String
        Return pBase.Feat()
    End Function

    ''' <summary>
    ''' The creation, access and modification time getters each come in four forms: by index or by
    ''' name, returning a Date or a String. All of them read the same inner data.
    ''' </summary>
    <DispId(238)> Public Function GetCreateTime(ByVal index As Integer) As Date
        Return pBase.GetCreateTime(index)
    End Function

    <DispId(239)> Public Function GetCreateTimeByName(ByVal filename As String) As Date
        Return pBase.GetCreateTimeByName(filename)
    End Function

    <DispId(240)> Public Function GetCreateTimeByNameStr(ByVal filename As String) As String
        Return pBase.GetCreateTimeByNameStr(filename)
    End Function

    <DispId(242)> Public Function GetCreateTimeStr(ByVal index As Integer) As String
        Return pBase.GetCreateTimeStr(index)
    End Function

    <DispId(244)> Public Function GetCurrentRemoteDir() As String
        Return pBase.GetCurrentRemoteDir()
    End Function

    <DispId(246)> Public Function GetDirCount() As Integer
        Return pBase.GetDirCount()
    End Function

    ''' <summary>
    ''' GetFile takes the remote path first and the local path second. PutFile and AppendFile take
    ''' the local path first, so swapping the order at a call site sends the data the wrong way.
    ''' </summary>
    <DispId(248)> Public Function GetFile(ByVal remoteFilePath As String, ByVal localFilePath As String) As Boolean
        Return pBase.GetFile(remoteFilePath, localFilePath)
    End Function

    <DispId(252)> Public Function GetFilename(ByVal index As Integer) As String
        Return pBase.GetFilename(index)
    End Function

    <DispId(258)> Public Function GetGroup(ByVal index As Integer) As String
        Return pBase.GetGroup(index)
    End Function

    <DispId(260)> Public Function GetIsDirectory(ByVal index As Integer) As Boolean
        Return pBase.GetIsDirectory(index)
    End Function

    <DispId(262)> Public Function GetIsSymbolicLink(ByVal index As Integer) As Boolean
        Return pBase.GetIsSymbolicLink(index)
    End Function

    <DispId(268)> Public Function GetLastAccessTime(ByVal index As Integer) As Date
        Return pBase.GetLastAccessTime(index)
    End Function

    <DispId(269)> Public Function GetLastAccessTimeByName(ByVal filename As String) As Date
        Return pBase.GetLastAccessTimeByName(filename)
    End Function

    <DispId(270)> Public Function GetLastAccessTimeByNameStr(ByVal filename As String) As String
        Return pBase.GetLastAccessTimeByNameStr(filename)
    End Function

    <DispId(272)> Public Function GetLastAccessTimeStr(ByVal index As Integer) As String
        Return pBase.GetLastAccessTimeStr(index)
    End Function

    <DispId(278)> Public Function GetLastModifiedTime(ByVal index As Integer) As Date
        Return pBase.GetLastModifiedTime(index)
    End Function

    <DispId(279)> Public Function GetLastModifiedTimeByName(ByVal filename As String) As Date
        Return pBase.GetLastModifiedTimeByName(filename)
    End Function

    <DispId(280)> Public Function GetLastModifiedTimeByNameStr(ByVal filename As String) As String
        Return pBase.GetLastModifiedTimeByNameStr(filename)
    End Function

    <DispId(282)> Public Function GetLastModifiedTimeStr(ByVal index As Integer) As String
        Return pBase.GetLastModifiedTimeStr(index)
    End Function

    <DispId(284)> Public Function GetOwner(ByVal index As Integer) As String
        Return pBase.GetOwner(index)
    End Function

    <DispId(286)> Public Function GetPermissions(ByVal index As Integer) As String
        Return pBase.GetPermissions(index)
    End Function

    <DispId(288)> Public Function GetPermType(ByVal index As Integer) As String
        Return pBase.GetPermType(index)
    End Function

    <DispId(289)> Public Function AppendFile(ByVal localFilePath As String, ByVal remoteFilePath As String) As Boolean
        Return pBase.AppendFile(localFilePath, remoteFilePath)
    End Function

    <DispId(291)> Public Function AppendFileFromBinaryData(ByVal remoteFilename As String, ByVal content() As Byte) As Boolean
        Return pBase.AppendFileFromBinaryData(remoteFilename, content)
    End Function

    <DispId(293)> Public Function AppendFileFromTextData(ByVal remoteFilename As String, ByVal textData As String, ByVal charset As String) As Boolean
        Return pBase.AppendFileFromTextData(remoteFilename, textData, charset)
    End Function

    ''' <summary>
    ''' AsyncAbort is a Sub and gives no result. AsyncFinished and AsyncSuccess are the properties
    ''' to poll for the outcome.
    ''' </summary>
    <DispId(295)> Public Sub AsyncAbort()
        pBase.AsyncAbort()
    End Sub

    <DispId(296)> Public Function AsyncAppendFileStart(ByVal localFilename As String, ByVal remoteFilename As String) As Boolean
        Return pBase.AsyncAppendFileStart(localFilename, remoteFilename)
    End Function

    ''' <summary>
    ''' The async start methods return as soon as the inner client reports that the start succeeded.
    ''' Progress is then read through the Async properties, which query the inner client each time.
    ''' </summary>
    <DispId(297)> Public Function AsyncGetFileStart(ByVal remoteFilename As String, ByVal localFilename As String) As Boolean
        Return pBase.AsyncGetFileStart(remoteFilename, localFilename)
    End Function

    <DispId(298)> Public Function AsyncPutFileStart(ByVal localFilename As String, ByVal remoteFilename As String) As Boolean
        Return pBase.AsyncPutFileStart(localFilename, remoteFilename)
    End Function

    ''' <summary>
    ''' Changes state inside the inner client, so later calls that take a relative name or no path
    ''' are affected by it.
    ''' </summary>
    <DispId(299)> Public Function ChangeRemoteDir(ByVal remoteDirPath As String) As Boolean
        Return pBase.ChangeRemoteDir(remoteDirPath)
    End Function

    <DispId(301)> Public Function CheckConnection() As Boolean
        Return pBase.CheckConnection()
    End Function

    <DispId(303)> Public Function ClearControlChannel() As Boolean
        Return pBase.ClearControlChannel()
    End Function

    ''' <summary>
    ''' Overrides ToString to return the inner client's text, so the wrapper's own type name never
    ''' appears in the result.
    ''' </summary>
    <DispId(306)> Public Overrides Function ToString() As String
        Return pBase.ToString()
    End Function

End Class
