' Exposes a Chilkat.MailMan to COM clients by wrapping one instance held in pBase and forwarding
' every property and method to it, with fixed dispatch ids so late-bound callers find each member
' by number. Values are never cached: every getter reads the wrapped object at call time, so
' status properties reflect the most recent forwarded call. Email objects cross the boundary
' through ChilkatDotNetEmail, whose Base is unwrapped on the way in and which is newly created
' around each returned Chilkat email. The constructor, SendEmail, UnlockComponent,
' CloseSmtpConnection and LoadEml first append a timestamp to the debug log file when verbose
' logging is on and a log path is set. Two conversion operators move between the wrapper and the
' raw MailMan.
Option Compare Text

Imports System.Runtime.InteropServices

''' <summary>
''' The class, interface and events identifiers given here are repeated in the three constants
''' below. COM registration and clients bind to these values, so the attribute and the constants
''' have to keep matching.
''' </summary>
<Microsoft.VisualBasic.ComClass("AA698D21-20A0-4EDF-A80B-007FFE9361E6", "E6FD68FC-5D7B-45DE-9FFA-A88383974B24", "293B134D-C798-4BC1-BB57-531F96B62EC0")> _
Public Class ChilKatDotNetMailMan
	Inherits Object
	Implements IDisposable
	Public Const ClassId As String = "AA698D21-20A0-4EDF-A80B-007FFE9361E6"
	Public Const InterfaceId As String = "E6FD68FC-5D7B-45DE-9FFA-A88383974B24"
	Public Const EventsId As String = "293B134D-C798-4BC1-BB57-531F96B62EC0"
	
	
	''' <summary>
	''' Declared WithEvents so handlers in this class can attach to the wrapped object's events with
	''' Handles clauses. Both constructors assign it, and every member dereferences it without a
	''' null check.
	''' </summary>
	Private WithEvents pBase As Chilkat.MailMan
	''' <summary>
	''' Used by the narrowing conversion operator to hand back the wrapped object. Email arguments
	''' are unwrapped through their own Base in the same way.
	''' </summary>
	Private Property Base As Chilkat.MailMan
		Get
			Return pBase
		End Get
		Set
			pBase = value
		End Set
	End Property
	
	''' <summary>
	''' COM creation goes through this public parameterless constructor. It creates a fresh MailMan
	''' and only then calls the logging helper, so the helper sees the new object's initial
	''' VerboseLogging and DebugLogFilePath values.
	''' </summary>
	Public Sub New()
		MyBase.New()
		pBase = New Chilkat.MailMan()
		LogDateTimeInDebugFile()
	End Sub
	
	''' <summary>
	''' Writes a timestamp separator into the wrapped object's debug log, so a reader of that file
	''' can tell where each logged operation began.
	''' </summary>
	Private Sub LogDateTimeInDebugFile()
		' Both conditions must hold. Under Option Compare Text the comparison is textual, and VB
		' treats a Nothing string as equal to "", so an unset path also skips the write.
		If pBase.VerboseLogging AndAlso pBase.DebugLogFilePath <> "" Then
			' For example, a call at 14:05:09 writes a line break, then the short date, a space
			' and the long time, then another line break. Both date and time are formatted with
			' the current culture. AppendAllText creates the file when it is absent. IO errors
			' propagate to the caller, so they surface from SendEmail, UnlockComponent and the
			' other callers before their forwarded call runs.
			System.IO.File.AppendAllText(pBase.DebugLogFilePath, vbCrLf & Now.ToShortDateString() & " " & Now.ToLongTimeString() & vbCrLf)
		End If
	End Sub
	
	''' <summary>
	''' Private wrapping constructor used only by the widening conversion. It adopts an existing
	''' MailMan as is, does not write the debug-log timestamp, and accepts Nothing without checking.
	''' </summary>
	Private Sub New(ByVal base As Chilkat.MailMan)
		MyBase.New()
		Me.pBase = base
	End Sub
	
	''' <summary>
	''' The body is empty, so calling this through COM does nothing. It holds dispatch id 1.
	''' </summary>
	<DispId(1)> _
	Public Sub NonUsato1()
	End Sub
	
	''' <summary>
	''' The body is empty. It holds dispatch id 2.
	''' </summary>
	<DispId(2)> _
	Public Sub NonUsato2()
	End Sub
	
	''' <summary>
	''' Read-only pass-through. There is no setter because the wrapped object only reports this
	''' value.
	''' </summary>
	<DispId(3)> _
	Public ReadOnly Property Version() As String
		Get
			Version = pBase.Version
		End Get
	End Property
	
	''' <summary>
	''' Together with DebugLogFilePath, this flag decides whether LogDateTimeInDebugFile writes
	''' anything. Changing it at run time affects the next logged call.
	''' </summary>
	<DispId(4)> _
	Public Property VerboseLogging() As Boolean
		Get
			VerboseLogging = pBase.VerboseLogging
		End Get
		Set
			pBase.VerboseLogging = Value
		End Set
	End Property
	
	<DispId(5)> _
	Public Property UseApop() As Boolean
		Get
			UseApop = pBase.UseApop
		End Get
		Set
			pBase.UseApop = Value
		End Set
	End Property
	
	''' <summary>
	''' Read-only, and queried live, so the value comes from the wrapped object's current connection
	''' state each time it is read.
	''' </summary>
	<DispId(6)> _
	Public ReadOnly Property TlsVersion() As String
		Get
			TlsVersion = pBase.TlsVersion
		End Get
	End Property
	
	''' <summary>
	''' Each setter in this class stores the value straight into the wrapped MailMan with no
	''' validation or transformation. Any range checking is left to the library.
	''' </summary>
	<DispId(7)> _
	Public Property TlsPinSet() As String
		Get
			TlsPinSet = pBase.TlsPinSet
		End Get
		Set
			pBase.TlsPinSet = Value
		End Set
	End Property
	
	<DispId(8)> _
	Public ReadOnly Property TlsCipherSuite() As String
		Get
			TlsCipherSuite = pBase.TlsCipherSuite
		End Get
	End Property
	
	<DispId(9)> _
	Public Property StartTLSifPossible() As Boolean
		Get
			StartTLSifPossible = pBase.StartTLSifPossible
		End Get
		Set
			pBase.StartTLSifPossible = Value
		End Set
	End Property
	
	<DispId(10)> _
	Public Property StartTLS() As Boolean
		Get
			StartTLS = pBase.StartTLS
		End Get
		Set
			pBase.StartTLS = Value
		End Set
	End Property
	
	<DispId(11)> _
	Public Property SslProtocol() As String
		Get
			SslProtocol = pBase.SslProtocol
		End Get
		Set
			pBase.SslProtocol = Value
		End Set
	End Property
	
	<DispId(12)> _
	Public Property SslAllowedCiphers() As String
		Get
			SslAllowedCiphers = pBase.SslAllowedCiphers
		End Get
		Set
			pBase.SslAllowedCiphers = Value
		End Set
	End Property
	
	<DispId(13)> _
	Public Property SoSndBuf() As Integer
		Get
			SoSndBuf = pBase.SoSndBuf
		End Get
		Set
			pBase.SoSndBuf = Value
		End Set
	End Property
	
	<DispId(14)> _
	Public Property SoRcvBuf() As Integer
		Get
			SoRcvBuf = pBase.SoRcvBuf
		End Get
		Set
			pBase.SoRcvBuf = Value
		End Set
	End Property
	
	<DispId(15)> _
	Public Property SocksVersion() As Integer
		Get
			SocksVersion = pBase.SocksVersion
		End Get
		Set
			pBase.SocksVersion = Value
		End Set
	End Property
	
	<DispId(16)> _
	Public Property SocksUsername() As String
		Get
			SocksUsername = pBase.SocksUsername
		End Get
		Set
			pBase.SocksUsername = Value
		End Set
	End Property
	
	<DispId(17)> _
	Public Property SocksPort() As Integer
		Get
			SocksPort = pBase.SocksPort
		End Get
		Set
			pBase.SocksPort = Value
		End Set
	End Property
	
	''' <summary>
	''' Passed through unchanged, both when set and when read back.
	''' </summary>
	<DispId(18)> _
	Public Property SocksPassword() As String
		Get
			SocksPassword = pBase.SocksPassword
		End Get
		Set
			pBase.SocksPassword = Value
		End Set
	End Property
	
	<DispId(19)> _
	Public Property SocksHostname() As String
		Get
			SocksHostname = pBase.SocksHostname
		End Get
		Set
			pBase.SocksHostname = Value
		End Set
	End Property
	
	<DispId(20)> _
	Public Property SmtpUsername() As String
		Get
			SmtpUsername = pBase.SmtpUsername
		End Get
		Set
			pBase.SmtpUsername = Value
		End Set
	End Property
	
	''' <summary>
	''' Read-only status taken from the wrapped object at read time, so it refers to whatever SMTP
	''' connection that object last made.
	''' </summary>
	<DispId(21)> _
	Public ReadOnly Property SmtpSslServerCertVerified() As Boolean
		Get
			SmtpSslServerCertVerified = pBase.SmtpSslServerCertVerified
		End Get
	End Property
	
	<DispId(22)> _
	Public Property SmtpSsl() As Boolean
		Get
			SmtpSsl = pBase.SmtpSsl
		End Get
		Set
			pBase.SmtpSsl = Value
		End Set
	End Property
	
	''' <summary>
	''' Returns the wrapped object's accumulated SMTP log text. ClearSmtpSessionLog empties it
	''' through the same instance.
	''' </summary>
	<DispId(23)> _
	Public ReadOnly Property SmtpSessionLog() As String
		Get
			SmtpSessionLog = pBase.SmtpSessionLog
		End Get
	End Property
	
	<DispId(24)> _
	Public Property SmtpPort() As Integer
		Get
			SmtpPort = pBase.SmtpPort
		End Get
		Set
			pBase.SmtpPort = Value
		End Set
	End Property
	
	<DispId(25)> _
	Public Property SmtpPipelining() As Boolean
		Get
			SmtpPipelining = pBase.SmtpPipelining
		End Get
		Set
			pBase.SmtpPipelining = Value
		End Set
	End Property
	
	''' <summary>
	''' Stored in the wrapped object as given and returned by the getter unchanged.
	''' </summary>
	<DispId(26)> _
	Public Property SmtpPassword() As String
		Get
			SmtpPassword = pBase.SmtpPassword
		End Get
		Set
			pBase.SmtpPassword = Value
		End Set
	End Property
	
	<DispId(27)> _
	Public Property SmtpLoginDomain() As String
		Get
			SmtpLoginDomain = pBase.SmtpLoginDomain
		End Get
		Set
			pBase.SmtpLoginDomain = Value
		End Set
	End Property
	
	<DispId(28)> _
	Public Property SmtpHost() As String
		Get
			SmtpHost = pBase.SmtpHost
		End Get
		Set
			pBase.SmtpHost = Value
		End Set
	End Property
	
	''' <summary>
	''' Read-only. Like the other status properties, it is only meaningful after a forwarded SMTP
	''' call has run on the same instance.
	''' </summary>
	<DispId(29)> _
	Public ReadOnly Property SmtpFailReason() As String
		Get
			SmtpFailReason = pBase.SmtpFailReason
		End Get
	End Property
	
	<DispId(30)> _
	Public Property SmtpAuthMethod() As String
		Get
			SmtpAuthMethod = pBase.SmtpAuthMethod
		End Get
		Set
			pBase.SmtpAuthMethod = Value
		End Set
	End Property
	
	<DispId(31)> _
	Public Property SizeLimit() As Integer
		Get
			SizeLimit = pBase.SizeLimit
		End Get
		Set
			pBase.SizeLimit = Value
		End Set
	End Property
	
	<DispId(32)> _
	Public Property SendIndividual() As Boolean
		Get
			SendIndividual = pBase.SendIndividual
		End Get
		Set
			pBase.SendIndividual = Value
		End Set
	End Property
	
	<DispId(33)> _
	Public Property SendBufferSize() As Integer
		Get
			SendBufferSize = pBase.SendBufferSize
		End Get
		Set
			pBase.SendBufferSize = Value
		End Set
	End Property
	
	<DispId(34)> _
	Public Property ResetDateOnLoad() As Boolean
		Get
			ResetDateOnLoad = pBase.ResetDateOnLoad
		End Get
		Set
			pBase.ResetDateOnLoad = Value
		End Set
	End Property
	
	<DispId(35)> _
	Public Property RequireSslCertVerify() As Boolean
		Get
			RequireSslCertVerify = pBase.RequireSslCertVerify
		End Get
		Set
			pBase.RequireSslCertVerify = Value
		End Set
	End Property
	
	<DispId(36)> _
	Public Property ReadTimeout() As Integer
		Get
			ReadTimeout = pBase.ReadTimeout
		End Get
		Set
			pBase.ReadTimeout = Value
		End Set
	End Property
	
	<DispId(37)> _
	Public Property PreferIpv6() As Boolean
		Get
			PreferIpv6 = pBase.PreferIpv6
		End Get
		Set
			pBase.PreferIpv6 = Value
		End Set
	End Property
	
	<DispId(38)> _
	Public Property PopUsername() As String
		Get
			PopUsername = pBase.PopUsername
		End Get
		Set
			pBase.PopUsername = Value
		End Set
	End Property
	
	<DispId(39)> _
	Public Property PopSsl() As Boolean
		Get
			PopSsl = pBase.PopSsl
		End Get
		Set
			pBase.PopSsl = Value
		End Set
	End Property
	
	''' <summary>
	''' Both this and PopPassword write into the same wrapped object. Which of the two the library
	''' uses is decided there, not in this wrapper.
	''' </summary>
	<DispId(40)> _
	Public Property PopPasswordBase64() As String
		Get
			PopPasswordBase64 = pBase.PopPasswordBase64
		End Get
		Set
			pBase.PopPasswordBase64 = Value
		End Set
	End Property
	
	<DispId(41)> _
	Public Property PopPassword() As String
		Get
			PopPassword = pBase.PopPassword
		End Get
		Set
			pBase.PopPassword = Value
		End Set
	End Property
	
	<DispId(42)> _
	Public Property Pop3Stls() As Boolean
		Get
			Pop3Stls = pBase.Pop3Stls
		End Get
		Set
			pBase.Pop3Stls = Value
		End Set
	End Property
	
	<DispId(43)> _
	Public ReadOnly Property Pop3SslServerCertVerified() As Boolean
		Get
			Pop3SslServerCertVerified = pBase.Pop3SslServerCertVerified
		End Get
	End Property
	
	<DispId(44)> _
	Public Property Pop3SPA() As Boolean
		Get
			Pop3SPA = pBase.Pop3SPA
		End Get
		Set
			pBase.Pop3SPA = Value
		End Set
	End Property
	
	''' <summary>
	''' Returns the wrapped object's POP3 log text. ClearPop3SessionLog empties it through the same
	''' instance.
	''' </summary>
	<DispId(45)> _
	Public ReadOnly Property Pop3SessionLog() As String
		Get
			Pop3SessionLog = pBase.Pop3SessionLog
		End Get
	End Property
	
	<DispId(46)> _
	Public ReadOnly Property Pop3SessionId() As Integer
		Get
			Pop3SessionId = pBase.Pop3SessionId
		End Get
	End Property
	
	<DispId(47)> _
	Public Property PercentDoneScale() As Integer
		Get
			PercentDoneScale = pBase.PercentDoneScale
		End Get
		Set
			pBase.PercentDoneScale = Value
		End Set
	End Property
	
	<DispId(48)> _
	Public Property P7sSigAttachFilename() As String
		Get
			P7sSigAttachFilename = pBase.P7sSigAttachFilename
		End Get
		Set
			pBase.P7sSigAttachFilename = Value
		End Set
	End Property
	
	<DispId(49)> _
	Public Property P7mSigAttachFilename() As String
		Get
			P7mSigAttachFilename = pBase.P7mSigAttachFilename
		End Get
		Set
			pBase.P7mSigAttachFilename = Value
		End Set
	End Property
	
	<DispId(50)> _
	Public Property P7mEncryptAttachFilename() As String
		Get
			P7mEncryptAttachFilename = pBase.P7mEncryptAttachFilename
		End Get
		Set
			pBase.P7mEncryptAttachFilename = Value
		End Set
	End Property
	
	<DispId(51)> _
	Public Property OpaqueSigning() As Boolean
		Get
			OpaqueSigning = pBase.OpaqueSigning
		End Get
		Set
			pBase.OpaqueSigning = Value
		End Set
	End Property
	
	<DispId(52)> _
	Public Property OAuth2AccessToken() As String
		Get
			OAuth2AccessToken = pBase.OAuth2AccessToken
		End Get
		Set
			pBase.OAuth2AccessToken = Value
		End Set
	End Property
	
	<DispId(53)> _
	Public Property MaxCount() As Integer
		Get
			MaxCount = pBase.MaxCount
		End Get
		Set
			pBase.MaxCount = Value
		End Set
	End Property
	
	<DispId(54)> _
	Public Property MailPort() As Integer
		Get
			MailPort = pBase.MailPort
		End Get
		Set
			pBase.MailPort = Value
		End Set
	End Property
	
	<DispId(55)> _
	Public Property MailHost() As String
		Get
			MailHost = pBase.MailHost
		End Get
		Set
			pBase.MailHost = Value
		End Set
	End Property
	
	<DispId(56)> _
	Public Property LogMailSentFilename() As String
		Get
			LogMailSentFilename = pBase.LogMailSentFilename
		End Get
		Set
			pBase.LogMailSentFilename = Value
		End Set
	End Property
	
	<DispId(57)> _
	Public Property LogMailReceivedFilename() As String
		Get
			LogMailReceivedFilename = pBase.LogMailReceivedFilename
		End Get
		Set
			pBase.LogMailReceivedFilename = Value
		End Set
	End Property
	
	<DispId(58)> _
	Public ReadOnly Property LastSmtpStatus() As Integer
		Get
			LastSmtpStatus = pBase.LastSmtpStatus
		End Get
	End Property
	
	<DispId(59)> _
	Public ReadOnly Property LastSendQFilename() As String
		Get
			LastSendQFilename = pBase.LastSendQFilename
		End Get
	End Property
	
	''' <summary>
	''' Unlike the other status values this one is writable, so a client can reset it before a call.
	''' Every forwarded call runs on the same instance, so it reflects the most recent of them.
	''' </summary>
	<DispId(60)> _
	Public Property LastMethodSuccess() As Boolean
		Get
			LastMethodSuccess = pBase.LastMethodSuccess
		End Get
		Set
			pBase.LastMethodSuccess = Value
		End Set
	End Property
	
	''' <summary>
	''' The three LastError properties read the same wrapped object, so they describe the same most
	''' recent call in different formats.
	''' </summary>
	<DispId(61)> _
	Public ReadOnly Property LastErrorXml() As String
		Get
			LastErrorXml = pBase.LastErrorXml
		End Get
	End Property
	
	<DispId(62)> _
	Public ReadOnly Property LastErrorText() As String
		Get
			LastErrorText = pBase.LastErrorText
		End Get
	End Property
	
	<DispId(63)> _
	Public ReadOnly Property LastErrorHtml() As String
		Get
			LastErrorHtml = pBase.LastErrorHtml
		End Get
	End Property
	
	<DispId(64)> _
	Public ReadOnly Property IsSmtpConnected() As Boolean
		Get
			IsSmtpConnected = pBase.IsSmtpConnected
		End Get
	End Property
	
	<DispId(65)> _
	Public ReadOnly Property IsPop3Connected() As Boolean
		Get
			IsPop3Connected = pBase.IsPop3Connected
		End Get
	End Property
	
	<DispId(66)> _
	Public Property IncludeRootCert() As Boolean
		Get
			IncludeRootCert = pBase.IncludeRootCert
		End Get
		Set
			pBase.IncludeRootCert = Value
		End Set
	End Property
	
	<DispId(67)> _
	Public Property ImmediateDelete() As Boolean
		Get
			ImmediateDelete = pBase.ImmediateDelete
		End Get
		Set
			pBase.ImmediateDelete = Value
		End Set
	End Property
	
	<DispId(68)> _
	Public Property HttpProxyUsername() As String
		Get
			HttpProxyUsername = pBase.HttpProxyUsername
		End Get
		Set
			pBase.HttpProxyUsername = Value
		End Set
	End Property
	
	<DispId(69)> _
	Public Property HttpProxyPort() As Integer
		Get
			HttpProxyPort = pBase.HttpProxyPort
		End Get
		Set
			pBase.HttpProxyPort = Value
		End Set
	End Property
	
	<DispId(70)> _
	Public Property HttpProxyPassword() As String
		Get
			HttpProxyPassword = pBase.HttpProxyPassword
		End Get
		Set
			pBase.HttpProxyPassword = Value
		End Set
	End Property
	
	<DispId(71)> _
	Public Property HttpProxyHostname() As String
		Get
			HttpProxyHostname = pBase.HttpProxyHostname
		End Get
		Set
			pBase.HttpProxyHostname = Value
		End Set
	End Property
	
	<DispId(72)> _
	Public Property HttpProxyDomain() As String
		Get
			HttpProxyDomain = pBase.HttpProxyDomain
		End Get
		Set
			pBase.HttpProxyDomain = Value
		End Set
	End Property
	
	<DispId(73)> _
	Public Property HttpProxyAuthMethod() As String
		Get
			HttpProxyAuthMethod = pBase.HttpProxyAuthMethod
		End Get
		Set
			pBase.HttpProxyAuthMethod = Value
		End Set
	End Property
	
	<DispId(74)> _
	Public Property HeloHostname() As String
		Get
			HeloHostname = pBase.HeloHostname
		End Get
		Set
			pBase.HeloHostname = Value
		End Set
	End Property
	
	<DispId(75)> _
	Public Property HeartbeatMs() As Integer
		Get
			HeartbeatMs = pBase.HeartbeatMs
		End Get
		Set
			pBase.HeartbeatMs = Value
		End Set
	End Property
	
	<DispId(76)> _
	Public Property Filter() As String
		Get
			Filter = pBase.Filter
		End Get
		Set
			pBase.Filter = Value
		End Set
	End Property
	
	<DispId(77)> _
	Public Property EmbedCertChain() As Boolean
		Get
			EmbedCertChain = pBase.EmbedCertChain
		End Get
		Set
			pBase.EmbedCertChain = Value
		End Set
	End Property
	
	<DispId(78)> _
	Public Property DsnRet() As String
		Get
			DsnRet = pBase.DsnRet
		End Get
		Set
			pBase.DsnRet = Value
		End Set
	End Property
	
	<DispId(79)> _
	Public Property DsnNotify() As String
		Get
			DsnNotify = pBase.DsnNotify
		End Get
		Set
			pBase.DsnNotify = Value
		End Set
	End Property
	
	<DispId(80)> _
	Public Property DsnEnvid() As String
		Get
			DsnEnvid = pBase.DsnEnvid
		End Get
		Set
			pBase.DsnEnvid = Value
		End Set
	End Property
	
	<DispId(81)> _
	Public Property DebugLogFilePath() As String
		Get
			DebugLogFilePath = pBase.DebugLogFilePath
		End Get
		Set
			pBase.DebugLogFilePath = Value
		End Set
	End Property
	
	<DispId(82)> _
	Public Property ConnectTimeout() As Integer
		Get
			ConnectTimeout = pBase.ConnectTimeout
		End Get
		Set
			pBase.ConnectTimeout = Value
		End Set
	End Property
	
	<DispId(83)> _
	Public ReadOnly Property ConnectFailReason() As Integer
		Get
			ConnectFailReason = pBase.ConnectFailReason
		End Get
	End Property
	
	<DispId(84)> _
	Public Property ClientIpAddress() As String
		Get
			ClientIpAddress = pBase.ClientIpAddress
		End Get
		Set
			pBase.ClientIpAddress = Value
		End Set
	End Property
	
	<DispId(85)> _
	Public Property AutoUnwrapSecurity() As Boolean
		Get
			AutoUnwrapSecurity = pBase.AutoUnwrapSecurity
		End Get
		Set
			pBase.AutoUnwrapSecurity = Value
		End Set
	End Property
	
	<DispId(86)> _
	Public Property AutoSmtpRset() As Boolean
		Get
			AutoSmtpRset = pBase.AutoSmtpRset
		End Get
		Set
			pBase.AutoSmtpRset = Value
		End Set
	End Property
	
	<DispId(87)> _
	Public Property AutoGenMessageId() As Boolean
		Get
			AutoGenMessageId = pBase.AutoGenMessageId
		End Get
		Set
			pBase.AutoGenMessageId = Value
		End Set
	End Property
	
	<DispId(88)> _
	Public Property AutoFix() As Boolean
		Get
			AutoFix = pBase.AutoFix
		End Get
		Set
			pBase.AutoFix = Value
		End Set
	End Property
	
	<DispId(89)> _
	Public Property AllOrNone() As Boolean
		Get
			AllOrNone = pBase.AllOrNone
		End Get
		Set
			pBase.AllOrNone = Value
		End Set
	End Property
	
	''' <summary>
	''' Forwarded like the other flags. Setting it only changes the wrapped object's property;
	''' whatever effect that has on a running operation belongs to the library.
	''' </summary>
	<DispId(90)> _
	Public Property AbortCurrent() As Boolean
		Get
			AbortCurrent = pBase.AbortCurrent
		End Get
		Set
			pBase.AbortCurrent = Value
		End Set
	End Property
	
	<DispId(91)> _
	Public Property EnableEvents() As Boolean
		Get
			EnableEvents = pBase.EnableEvents
		End Get
		Set
			pBase.EnableEvents = Value
		End Set
	End Property
	
	''' <summary>
	''' Forwards disposal to the wrapped MailMan. Any raw MailMan obtained through the narrowing
	''' conversion is that same object, so it is disposed too. Every member of this wrapper keeps
	''' forwarding to it afterwards.
	''' </summary>
	<DispId(95)> _
	Public Sub Dispose() Implements System.IDisposable.Dispose
		pBase.Dispose()
	End Sub
	
	''' <summary>
	''' Result and failure reporting come straight from the wrapped object. Failure details are read
	''' afterwards through the LastError properties.
	''' </summary>
	<DispId(98)> _
	Public Function MxLookup(ByVal emailAddress As String) As String
		MxLookup = pBase.MxLookup(emailAddress)
	End Function
	
	<DispId(100)> _
	Public Function OpenSmtpConnection() As Boolean
		OpenSmtpConnection = pBase.OpenSmtpConnection
	End Function
	
	<DispId(102)> _
	Public Function Pop3Authenticate() As Boolean
		Pop3Authenticate = pBase.Pop3Authenticate
	End Function
	
	<DispId(104)> _
	Public Function Pop3BeginSession() As Boolean
		Pop3BeginSession = pBase.Pop3BeginSession
	End Function
	
	<DispId(106)> _
	Public Function Pop3Connect() As Boolean
		Pop3Connect = pBase.Pop3Connect
	End Function
	
	<DispId(108)> _
	Public Function Pop3EndSession() As Boolean
		Pop3EndSession = pBase.Pop3EndSession
	End Function
	
	<DispId(110)> _
	Public Function Pop3EndSessionNoQuit() As Boolean
		Pop3EndSessionNoQuit = pBase.Pop3EndSessionNoQuit
	End Function
	
	<DispId(112)> _
	Public Function Pop3Noop() As Boolean
		Pop3Noop = pBase.Pop3Noop
	End Function
	
	<DispId(114)> _
	Public Function Pop3Reset() As Boolean
		Pop3Reset = pBase.Pop3Reset
	End Function
	
	<DispId(116)> _
	Public Function Pop3SendRawCommand(ByVal command As String, ByVal charset As String) As String
		Pop3SendRawCommand = pBase.Pop3SendRawCommand(command,charset)
	End Function
	
	<DispId(118)> _
	Public Function QuickSend(ByVal fromAddr As String, ByVal toAddr As String, ByVal subject As String, ByVal body As String, ByVal smtpServer As String) As Boolean
		QuickSend = pBase.QuickSend(fromAddr,toAddr,subject,body,smtpServer)
	End Function
	
	''' <summary>
	''' email.Base is read before the call, so passing Nothing raises a NullReferenceException in
	''' this wrapper rather than in the library.
	''' </summary>
	<DispId(120)> _
	Public Function RenderToMime(ByVal email As ChilkatDotNetEmail) As String
		RenderToMime = pBase.RenderToMime(email.Base)
	End Function
	
	<DispId(122)> _
	Public Function RenderToMimeBytes(ByVal email As ChilkatDotNetEmail) As Byte()
		RenderToMimeBytes = pBase.RenderToMimeBytes(email.Base)
	End Function
	
	<DispId(124)> _
	Public Function SaveLastError(ByVal path As String) As Boolean
		SaveLastError = pBase.SaveLastError(path)
	End Function
	
	''' <summary>
	''' The timestamp is appended before the send, so any debug-log lines the library writes during
	''' the send follow it. A failing log write throws here and the email is not sent.
	''' </summary>
	<DispId(127)> _
	Public Function SendEmail(ByVal email As ChilkatDotNetEmail) As Boolean
		LogDateTimeInDebugFile()
		SendEmail = pBase.SendEmail(email.Base)
	End Function
	
	<DispId(129)> _
	Public Function SendMime(ByVal fromAddr As String, ByVal recipients As String, ByVal mimeSource As String) As Boolean
		SendMime = pBase.SendMime(fromAddr, recipients, mimeSource)
	End Function
	
	<DispId(131)> _
	Public Function SendMimeBytes(ByVal fromAddr As String, ByVal recipients As String, ByVal mimeSource() As Byte) As Boolean
		SendMimeBytes = pBase.SendMimeBytes(fromAddr, recipients, mimeSource)
	End Function
	
	''' <summary>
	''' Same shape as SendMimeBytes but forwards to the library's queued variant. Arguments pass
	''' through unchanged.
	''' </summary>
	<DispId(133)> _
	Public Function SendMimeBytesQ(ByVal from As String, ByVal recipients As String, ByVal mimeData() As Byte) As Boolean
		SendMimeBytesQ = pBase.SendMimeBytesQ(from, recipients, mimeData)
	End Function
	
	<DispId(134)> _
	Public Function SendMimeQ(ByVal fromAddr As String, ByVal recipients As String, ByVal mimeSource As String) As Boolean
		SendMimeQ = pBase.SendMimeQ(fromAddr,recipients,mimeSource)
	End Function
	
	<DispId(135)> _
	Public Function SendMimeToList(ByVal fromAddr As String, ByVal distListFilename As String, ByVal mimeSource As String) As Boolean
		SendMimeToList = pBase.SendMimeToList(fromAddr,distListFilename,mimeSource)
	End Function
	
	''' <summary>
	''' Unwraps the email exactly as SendEmail does, but without writing a debug-log timestamp.
	''' </summary>
	<DispId(137)> _
	Public Function SendQ(ByVal email As ChilkatDotNetEmail) As Boolean
		SendQ = pBase.SendQ(email.Base)
	End Function
	
	''' <summary>
	''' Same as SendQ, plus a queue directory that is passed through unchanged.
	''' </summary>
	<DispId(138)> _
	Public Function SendQ2(ByVal email As ChilkatDotNetEmail, ByVal queueDir As String) As Boolean
		SendQ2 = pBase.SendQ2(email.Base, queueDir)
	End Function
	
	<DispId(146)> _
	Public Function SetSslClientCertPem(ByVal pemDataOrFilename As String, ByVal pemPassword As String) As Boolean
		SetSslClientCertPem = pBase.SetSslClientCertPem(pemDataOrFilename,pemPassword)
	End Function
	
	<DispId(147)> _
	Public Function SetSslClientCertPfx(ByVal pfxFilename As String, ByVal pfxPassword As String) As Boolean
		SetSslClientCertPfx = pBase.SetSslClientCertPfx(pfxFilename,pfxPassword)
	End Function
	
	<DispId(148)> _
	Public Function SmtpAuthenticate() As Boolean
		SmtpAuthenticate = pBase.SmtpAuthenticate
	End Function
	
	<DispId(150)> _
	Public Function SmtpConnect() As Boolean
		SmtpConnect = pBase.SmtpConnect
	End Function
	
	<DispId(152)> _
	Public Function SmtpNoop() As Boolean
		SmtpNoop = pBase.SmtpNoop
	End Function
	
	<DispId(154)> _
	Public Function SmtpReset() As Boolean
		SmtpReset = pBase.SmtpReset
	End Function
	
	''' <summary>
	''' All three arguments go to the library unchanged. The reply text is returned as produced
	''' there.
	''' </summary>
	<DispId(156)> _
	Public Function SmtpSendRawCommand(ByVal command As String, ByVal charset As String, ByVal bEncodeBase64 As Boolean) As String
		SmtpSendRawCommand = pBase.SmtpSendRawCommand(command,charset,bEncodeBase64)
	End Function
	
	<DispId(160)> _
	Public Function SshAuthenticatePw(ByVal sshLogin As String, ByVal sshPassword As String) As Boolean
		SshAuthenticatePw = pBase.SshAuthenticatePw(sshLogin,sshPassword)
	End Function
	
	<DispId(162)> _
	Public Function SshCloseTunnel() As Boolean
		SshCloseTunnel = pBase.SshCloseTunnel
	End Function
	
	<DispId(164)> _
	Public Function SshOpenTunnel(ByVal sshHostname As String, ByVal sshPort As Integer) As Boolean
		SshOpenTunnel = pBase.SshOpenTunnel(sshHostname,sshPort)
	End Function
	
	''' <summary>
	''' Logs a timestamp first, so an unlock attempt is marked in the debug log when logging is
	''' already configured at this point.
	''' </summary>
	<DispId(170)> _
	Public Function UnlockComponent(ByVal code As String) As Boolean
		LogDateTimeInDebugFile()
		UnlockComponent = pBase.UnlockComponent(code)
	End Function
	
	<DispId(174)> _
	Public Function VerifyPopConnection() As Boolean
		VerifyPopConnection = pBase.VerifyPopConnection
	End Function
	
	<DispId(176)> _
	Public Function VerifyPopLogin() As Boolean
		VerifyPopLogin = pBase.VerifyPopLogin
	End Function
	
	<DispId(180)> _
	Public Function VerifySmtpConnection() As Boolean
		VerifySmtpConnection = pBase.VerifySmtpConnection
	End Function
	
	<DispId(181)> _
	Public Function AddPfxSourceData(ByVal pfxData() As Byte, ByVal password As String) As Boolean
		AddPfxSourceData = pBase.AddPfxSourceData(pfxData, password)
	End Function
	
	<DispId(182)> _
	Public Function AddPfxSourceFile(ByVal pfxFilePath As String, ByVal password As String) As Boolean
		AddPfxSourceFile = pBase.AddPfxSourceFile(pfxFilePath, password)
	End Function
	
	''' <summary>
	''' The Integer count is returned unchanged from the wrapped object.
	''' </summary>
	<DispId(183)> _
	Public Function CheckMail() As Integer
		CheckMail = pBase.CheckMail()
	End Function
	
	<DispId(185)> _
	Public Sub ClearBadEmailAddresses()
		pBase.ClearBadEmailAddresses()
	End Sub
	
	<DispId(186)> _
	Public Sub ClearPop3SessionLog()
		pBase.ClearPop3SessionLog()
	End Sub
	
	<DispId(187)> _
	Public Sub ClearSmtpSessionLog()
		pBase.ClearSmtpSessionLog()
	End Sub
	
	''' <summary>
	''' Timestamp first, then the close, so the disconnect appears after a marker in the debug log.
	''' </summary>
	<DispId(188)> _
	Public Function CloseSmtpConnection() As Boolean
		LogDateTimeInDebugFile()
		CloseSmtpConnection = pBase.CloseSmtpConnection()
	End Function
	
	<DispId(194)> _
	Public Function DeleteByMsgnum(ByVal msgnum As Integer) As Boolean
		DeleteByMsgnum = pBase.DeleteByMsgnum(msgnum)
	End Function
	
	<DispId(196)> _
	Public Function DeleteByUidl(ByVal uidl As String) As Boolean
		DeleteByUidl = pBase.DeleteByUidl(uidl)
	End Function
	
	<DispId(198)> _
	Public Function DeleteEmail(ByVal email As ChilkatDotNetEmail) As Boolean
		DeleteEmail = pBase.DeleteEmail(email.Base)
	End Function
	
	''' <summary>
	''' Whatever the library returns is wrapped in a new ChilkatDotNetEmail, with no check of the
	''' result. Every call yields a distinct wrapper, even for the same message number.
	''' </summary>
	<DispId(202)> _
	Public Function FetchByMsgnum(ByVal msgnum As Integer) As ChilkatDotNetEmail
		FetchByMsgnum = New ChilkatDotNetEmail(pBase.FetchByMsgnum(msgnum))
	End Function
	
	<DispId(204)> _
	Public Function FetchEmail(ByVal uidl As String) As ChilkatDotNetEmail
		' Wraps the result the same way as FetchByMsgnum, keyed by UIDL instead of message number.
		FetchEmail = New ChilkatDotNetEmail(pBase.FetchEmail(uidl))
	End Function
	
	''' <summary>
	''' Returns the raw byte array from the library without wrapping. Unlike FetchEmail, no email
	''' object is built.
	''' </summary>
	<DispId(206)> _
	Public Function FetchMime(ByVal uidl As String) As Byte()
		FetchMime = pBase.FetchMime(uidl)
	End Function
	
	<DispId(208)> _
	Public Function FetchMimeByMsgnum(ByVal msgnum As Integer) As Byte()
		FetchMimeByMsgnum = pBase.FetchMimeByMsgnum(msgnum)
	End Function
	
	''' <summary>
	''' numBodyLines comes first and the message number second, matching the argument order
	''' forwarded to the library.
	''' </summary>
	<DispId(216)> _
	Public Function FetchSingleHeader(ByVal numBodyLines As Integer, ByVal messageNumber As Integer) As ChilkatDotNetEmail
		FetchSingleHeader = New ChilkatDotNetEmail(pBase.FetchSingleHeader(numBodyLines, messageNumber))
	End Function
	
	<DispId(218)> _
	Public Function FetchSingleHeaderByUidl(ByVal numBodyLines As Integer, ByVal uidl As String) As ChilkatDotNetEmail
		FetchSingleHeaderByUidl = New ChilkatDotNetEmail(pBase.FetchSingleHeaderByUidl(numBodyLines, uidl))
	End Function
	
	''' <summary>
	''' The argument is unwrapped and the result is wrapped in a new object, so the caller gets a
	''' different wrapper from the one passed in.
	''' </summary>
	<DispId(223)> _
	Public Function GetFullEmail(ByVal email As ChilkatDotNetEmail) As ChilkatDotNetEmail
		GetFullEmail = New ChilkatDotNetEmail(pBase.GetFullEmail(email.Base))
	End Function
	
	<DispId(227)> _
	Public Function GetMailboxCount() As Integer
		GetMailboxCount = pBase.GetMailboxCount()
	End Function
	
	<DispId(229)> _
	Public Function GetMailboxInfoXml() As String
		GetMailboxInfoXml = pBase.GetMailboxInfoXml()
	End Function
	
	''' <summary>
	''' Returned as an unsigned integer, the same type the forwarded call yields here.
	''' </summary>
	<DispId(231)> _
	Public Function GetMailboxSize() As UInteger
		GetMailboxSize = pBase.GetMailboxSize()
	End Function
	
	<DispId(235)> _
	Public Function GetSizeByUidl(ByVal uidl As String) As Integer
		GetSizeByUidl = pBase.GetSizeByUidl(uidl)
	End Function
	
	<DispId(240)> _
	Public Function IsSmtpDsnCapable() As Boolean
		IsSmtpDsnCapable = pBase.IsSmtpDsnCapable()
	End Function
	
	<DispId(242)> _
	Public Function IsUnlocked() As Boolean
		IsUnlocked = pBase.IsUnlocked()
	End Function
	
	<DispId(244)> _
	Public Function LoadEml(ByVal emlFilename As String) As ChilkatDotNetEmail
		' The timestamp precedes the load. The returned email is always a new wrapper around
		' whatever the library produced.
		LogDateTimeInDebugFile()
		LoadEml = New ChilkatDotNetEmail(pBase.LoadEml(emlFilename))
	End Function
	
	<DispId(246)> _
	Public Function LoadMime(ByVal mimeText As String) As ChilkatDotNetEmail
		LoadMime = New ChilkatDotNetEmail(pBase.LoadMime(mimeText))
	End Function
	
	<DispId(247)> _
	Public Function LoadQueuedEmail(ByVal path As String) As ChilkatDotNetEmail
		LoadQueuedEmail = New ChilkatDotNetEmail(pBase.LoadQueuedEmail(path))
	End Function
	
	<DispId(248)> _
	Public Function LoadXmlEmail(ByVal filename As String) As ChilkatDotNetEmail
		LoadXmlEmail = New ChilkatDotNetEmail(pBase.LoadXmlEmail(filename))
	End Function
	
	<DispId(249)> _
	Public Function LoadXmlEmailString(ByVal xmlString As String) As ChilkatDotNetEmail
		LoadXmlEmailString = New ChilkatDotNetEmail(pBase.LoadXmlEmailString(xmlString))
	End Function
	
	''' <summary>
	''' Delegates to the wrapped object's ToString instead of the default type-name result.
	''' </summary>
	<DispId(251)> _
	Public Overrides Function ToString() As String
		ToString = pBase.ToString
	End Function
	
	''' <summary>
	''' Narrowing because it exposes the inner object: the caller receives the very MailMan this
	''' wrapper forwards to, not a copy. A Nothing wrapper raises a NullReferenceException here.
	''' </summary>
	<DispId(257)> _
	Public Shared Narrowing Operator CType(bs As ChilKatDotNetMailMan) As Chilkat.MailMan
		Return bs.Base
	End Operator
	
	<DispId(258)> _
	Public Shared Widening Operator CType(bs As Chilkat.MailMan) As ChilKatDotNetMailMan
		' Builds a new wrapper on each conversion without logging. Two conversions of the same
		' MailMan therefore give two wrappers sharing one object, and disposing either disposes it
		' for both.
		Return New ChilKatDotNetMailMan(bs)
	End Operator
End Class
