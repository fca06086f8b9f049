' Replacement of Chilkat.Ftp2 for the BravoNor wrappers: an FTP session (FluentFTP). See Supporto.vb.
Imports FluentFTP
Imports Microsoft.VisualBasic.CompilerServices

Public Class Ftp2
    Inherits ChilkatInterno.Componente
    Implements IDisposable

    ''' <summary>
    ''' The unlock code is ignored here, whereas Chilkat checks it before unlocking the component.
    ''' </summary>
    Public Function UnlockComponent(unlockCode As String) As Boolean
        Return es.Sblocca()
    End Function

    ''' <summary>
    ''' This stub always gives False, even after UnlockComponent. Chilkat gives True once the
    ''' component has been unlocked.
    ''' </summary>
    Public Function IsUnlocked() As Boolean
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        client?.Dispose()
    End Sub

    Private client As FtpClient
    Private elenco As List(Of FtpListItem)
    Private ReadOnly registro As New StringBuilder()
    Private _listPattern As String = "*"
    Private dataMinima As Date = Date.MinValue
    Private _connectFailReason As Integer
    Private _connectVerified, _loginVerified, _certVerificato As Boolean
    Private _greeting As String = ""
    Private _downloadRate, _uploadRate As Integer

    Public Property AbortCurrent As Boolean
    Public Property Account As String = ""
    Public Property ActivePortRangeEnd As Integer
    Public Property ActivePortRangeStart As Integer
    Public Property AllocateSize As UInteger
    Public Property AllowMlsd As Boolean = True

    ''' <summary>
    ''' No asynchronous transfer is ever started in this stub, so all of these Async properties
    ''' return fixed values. In Chilkat they track the background transfer that the Async*Start
    ''' methods begin.
    ''' </summary>
    Public ReadOnly Property AsyncBytesReceived As UInteger
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property AsyncBytesReceived64 As Long
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property AsyncBytesSent As UInteger
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property AsyncBytesSent64 As Long
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property AsyncFinished As Boolean
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property AsyncLog As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property AsyncPercentDone As UInteger
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property AsyncSuccess As Boolean
        Get
            Return False
        End Get
    End Property

    Public Property AuthSsl As Boolean
    Public Property AuthTls As Boolean
    ''' <summary>
    ''' This class never reads AutoFeat, AutoFix, AutoGetSizeForProgress, AutoOptsUtf8,
    ''' AutoSetUseEpsv, AutoSyst, AutoXcrc or the two throttle-free options around them. They are
    ''' only stored, whereas Chilkat applies them to the session.
    ''' </summary>
    Public Property AutoFeat As Boolean = True
    Public Property AutoFix As Boolean = True
    Public Property AutoGetSizeForProgress As Boolean
    Public Property AutoOptsUtf8 As Boolean = True
    Public Property AutoSetUseEpsv As Boolean = True
    Public Property AutoSyst As Boolean = True
    Public Property AutoXcrc As Boolean
    Public Property BandwidthThrottleDown As Integer
    Public Property BandwidthThrottleUp As Integer
    Public Property ClientIpAddress As String = ""
    Public Property CommandCharset As String = "ansi"

    Public ReadOnly Property ConnectFailReason As Integer
        Get
            Return _connectFailReason
        End Get
    End Property

    Public Property ConnectTimeout As Integer = 30

    Public ReadOnly Property ConnectVerified As Boolean
        Get
            Return _connectVerified
        End Get
    End Property

    ''' <summary>
    ''' CrlfMode, DirListingCharset, EnableEvents, ForcePortIpAddress, HeartbeatMs and IdleTimeoutMs
    ''' are likewise stored but never read here, unlike in Chilkat.
    ''' </summary>
    Public Property CrlfMode As Integer
    Public Property DataProtection As String = "control"
    Public Property DirListingCharset As String = "ansi"

    Public ReadOnly Property DownloadTransferRate As Integer
        Get
            Return _downloadRate
        End Get
    End Property

    Public Property EnableEvents As Boolean
    Public Property ForcePortIpAddress As String = ""

    Public ReadOnly Property Greeting As String
        Get
            Return _greeting
        End Get
    End Property

    ''' <summary>
    ''' This is always False here, whereas Chilkat reports whether the server supports MODE Z.
    ''' </summary>
    Public ReadOnly Property HasModeZ As Boolean
        Get
            Return False
        End Get
    End Property

    Public Property HeartbeatMs As Integer
    Public Property Hostname As String = ""
    Public Property HttpProxyAuthMethod As String = ""
    Public Property HttpProxyDomain As String = ""
    Public Property HttpProxyHostname As String = ""
    Public Property HttpProxyPassword As String = ""
    Public Property HttpProxyPort As Integer
    Public Property HttpProxyUsername As String = ""
    Public Property IdleTimeoutMs As Integer = 60000

    Public ReadOnly Property IsConnected As Boolean
        Get
            Return client IsNot Nothing AndAlso client.IsConnected
        End Get
    End Property

    Public Property KeepSessionLog As Boolean
    ''' <summary>
    ''' LargeFileMeasures, PercentDoneScale, PreferIpv6, PreferNlst, the ProgressMonSize pair,
    ''' SendBufferSize, SkipFinalReply, SoRcvBuf, SoSndBuf, SslAllowedCiphers and SslProtocol are
    ''' only stored and have no effect in this stub.
    ''' </summary>
    Public Property LargeFileMeasures As Boolean

    Public ReadOnly Property LastReply As String
        Get
            Return If(client Is Nothing, "", client.LastReply.Code & " " & client.LastReply.Message)
        End Get
    End Property

    Public Property ListPattern As String
        Get
            Return _listPattern
        End Get
        Set(value As String)
            _listPattern = value
            elenco = Nothing
        End Set
    End Property

    Public ReadOnly Property LoginVerified As Boolean
        Get
            Return _loginVerified
        End Get
    End Property

    Public ReadOnly Property NumFilesAndDirs As Integer
        Get
            Return GetDirCount()
        End Get
    End Property

    ''' <summary>
    ''' This is always False here, whereas Chilkat sets it when a failed transfer was partly
    ''' completed.
    ''' </summary>
    Public ReadOnly Property PartialTransfer As Boolean
        Get
            Return False
        End Get
    End Property

    Public Property Passive As Boolean = True
    Public Property PassiveUseHostAddr As Boolean = True
    Public Property Password As String = ""
    Public Property PercentDoneScale As Integer = 100
    Public Property Port As Integer = 21
    Public Property PreferIpv6 As Boolean
    Public Property PreferNlst As Boolean
    Public Property ProgressMonSize As Integer
    Public Property ProgressMonSize64 As Long
    Public Property ProxyHostname As String = ""
    Public Property ProxyMethod As Integer
    Public Property ProxyPassword As String = ""
    Public Property ProxyPort As Integer = 21
    Public Property ProxyUsername As String = ""
    Public Property ReadTimeout As Integer = 60
    Public Property RequireSslCertVerify As Boolean
    Public Property RestartNext As Boolean
    Public Property SendBufferSize As Integer = 65536

    Public ReadOnly Property SessionLog As String
        Get
            ' The logger in Configura appends every line to registro whatever KeepSessionLog says,
            ' and this flag only hides the text. So turning KeepSessionLog on later also shows
            ' lines from before. Chilkat records lines only while the flag is set.
            Return If(KeepSessionLog, registro.ToString(), "")
        End Get
    End Property

    Public Property SkipFinalReply As Boolean
    Public Property SocksHostname As String = ""
    Public Property SocksPassword As String = ""
    Public Property SocksPort As Integer = 1080
    Public Property SocksUsername As String = ""
    Public Property SocksVersion As Integer
    Public Property SoRcvBuf As Integer
    Public Property SoSndBuf As Integer
    Public Property Ssl As Boolean
    Public Property SslAllowedCiphers As String = ""
    Public Property SslProtocol As String = "default"

    Public ReadOnly Property SslServerCertVerified As Boolean
        Get
            Return _certVerificato
        End Get
    End Property

    Public Property SyncedFiles As String = ""
    Public Property SyncMustMatch As String = ""
    Public Property SyncMustNotMatch As String = ""

    ''' <summary>
    ''' This is always empty here, because SyncRemoteTree2 is not supported. In Chilkat it holds the
    ''' preview that SyncRemoteTree2 produces.
    ''' </summary>
    Public ReadOnly Property SyncPreview As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property TlsCipherSuite As String
        Get
            Return If(IsConnected AndAlso client.IsEncrypted, client.SslCipherSuite.ToString(), "")
        End Get
    End Property

    Public Property TlsPinSet As String = ""

    Public ReadOnly Property TlsVersion As String
        Get
            Return If(IsConnected AndAlso client.IsEncrypted, client.SslProtocol.ToString(), "")
        End Get
    End Property

    Public ReadOnly Property UploadTransferRate As Integer
        Get
            Return _uploadRate
        End Get
    End Property

    Public Property UseEpsv As Boolean
    Public Property Username As String = ""

#Region "Connection"

    Private Function NuovoCliente() As FtpClient
        ' Chilkat supports FTP proxy methods, TLS pinning and other HTTP proxy authentication
        ' methods. This stub throws for them instead, so Connect fails whenever any of them is
        ' set.
        If ProxyMethod <> 0 OrElse ProxyHostname <> "" Then Throw New NotSupportedException("FTP proxy methods (ProxyMethod, ProxyHostname) are not supported by this replacement of the Chilkat library.")
        If TlsPinSet <> "" Then Throw New NotSupportedException("TLS pinning (TlsPinSet) is not supported by this replacement of the Chilkat library.")
        If HttpProxyAuthMethod <> "" AndAlso Not HttpProxyAuthMethod.Equals("basic", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException("HTTP proxy authentication " & HttpProxyAuthMethod & " is not supported by this replacement of the Chilkat library.")
        If Hostname = "" Then Throw New ArgumentException("no hostname given.")
        Dim credenziali As New System.Net.NetworkCredential(Username, Password, Account)
        If SocksHostname <> "" OrElse HttpProxyHostname <> "" Then
            Dim profilo As New FtpProxyProfile() With {.FtpHost = Hostname, .FtpPort = Port, .FtpCredentials = credenziali}
            If SocksHostname <> "" Then
                profilo.ProxyHost = SocksHostname : profilo.ProxyPort = SocksPort
                If SocksUsername <> "" Then profilo.ProxyCredentials = New System.Net.NetworkCredential(SocksUsername, SocksPassword)
                ' Only SocksVersion 4 selects SOCKS4a. Any other value, including 0, gives SOCKS5.
                If SocksVersion = 4 Then Return New Proxy.SyncProxy.FtpClientSocks4aProxy(profilo)
                Return New Proxy.SyncProxy.FtpClientSocks5Proxy(profilo)
            End If
            profilo.ProxyHost = HttpProxyHostname : profilo.ProxyPort = HttpProxyPort
            If HttpProxyUsername <> "" Then profilo.ProxyCredentials = New System.Net.NetworkCredential(HttpProxyUsername, HttpProxyPassword)
            Return New Proxy.SyncProxy.FtpClientHttp11Proxy(profilo)
        End If
        Return New FtpClient(Hostname, credenziali, Port)
    End Function

    Public Function Connect() As Boolean
        _connectVerified = False
        _loginVerified = False
        Return es.Fai(Sub()
                          Try
                              client?.Dispose()
                              elenco = Nothing
                              client = NuovoCliente()
                              Configura()
                              client.Connect()
                              _connectFailReason = 0
                          Catch ex As FluentFTP.Exceptions.FtpAuthenticationException
                              _connectVerified = True
                              _connectFailReason = 200
                              Throw
                          Catch ex As Exception
                              _connectFailReason = Rete.Motivo(ex)
                              Throw
                          End Try
                          _connectVerified = True
                          _loginVerified = True
                      End Sub)
    End Function

    Private Sub Configura()
        Dim c = client.Config
        c.EncryptionMode = If(Ssl, FtpEncryptionMode.Implicit, If(AuthTls OrElse AuthSsl, FtpEncryptionMode.Explicit, FtpEncryptionMode.None))
        c.DataConnectionEncryption = Not DataProtection.Equals("clear", StringComparison.OrdinalIgnoreCase)
        c.DataConnectionType = If(Passive, If(UseEpsv, FtpDataConnectionType.EPSV, If(PassiveUseHostAddr, FtpDataConnectionType.PASVUSE, FtpDataConnectionType.PASV)), FtpDataConnectionType.PORT)
        ' A range is applied only when the start is positive and the end is not below it, for
        ' example 50000 to 50002 gives three ports. Otherwise the library's own choice of active
        ' ports stays.
        If ActivePortRangeStart > 0 AndAlso ActivePortRangeEnd >= ActivePortRangeStart Then c.ActivePorts = Enumerable.Range(ActivePortRangeStart, ActivePortRangeEnd - ActivePortRangeStart + 1).ToList()
        c.SanitizeTraversal = False
        c.ConnectTimeout = ConnectTimeout * 1000
        c.ReadTimeout = ReadTimeout * 1000
        c.DataConnectionConnectTimeout = ConnectTimeout * 1000
        c.DataConnectionReadTimeout = ReadTimeout * 1000
        If ClientIpAddress <> "" Then c.SocketLocalIp = System.Net.IPAddress.Parse(ClientIpAddress)
        ' Chilkat takes the throttle in bytes per second, while FluentFTP's limit is in whole
        ' kilobytes, so 5000 becomes 4. Any value under 1024 becomes 0, which FluentFTP treats as
        ' no limit, whereas Chilkat would still throttle at, say, 500 bytes per second.
        c.UploadRateLimit = CUInt(Math.Max(0, BandwidthThrottleUp) \ 1024)
        c.DownloadRateLimit = CUInt(Math.Max(0, BandwidthThrottleDown) \ 1024)
        If Not CommandCharset.Equals("ansi", StringComparison.OrdinalIgnoreCase) Then client.Encoding = Codifica.Charset(CommandCharset)
        _certVerificato = False
        AddHandler client.ValidateCertificate, Sub(controllo, e)
                                                   _certVerificato = e.PolicyErrors = System.Net.Security.SslPolicyErrors.None
                                                   e.Accept = _certVerificato OrElse Not RequireSslCertVerify
                                               End Sub
        _greeting = ""
        client.LegacyLogger = Sub(livello, riga)
                                  registro.AppendLine(riga)
                                  If _greeting = "" AndAlso riga.StartsWith("Response: 220") Then _greeting = riga.Substring(10)
                              End Sub
    End Sub

    Private Function Cliente() As FtpClient
        If Not IsConnected Then Throw New InvalidOperationException("not connected to an FTP server.")
        Return client
    End Function

    Public Function Disconnect() As Boolean
        Return es.Fai(Sub()
                          If IsConnected Then client.Disconnect()
                      End Sub)
    End Function

    Public Function CheckConnection() As Boolean
        Return IsConnected AndAlso client.Execute("NOOP").Success
    End Function

    Public Sub ClearSessionLog()
        registro.Clear()
    End Sub

    ''' <summary>Sends a command; a reply that is no success becomes the error.</summary>
    Private Function Comando(testo As String) As FtpReply
        Dim r = Cliente().Execute(testo)
        If Not r.Success Then Throw New InvalidOperationException(r.Code & " " & r.Message)
        elenco = Nothing
        Return r
    End Function

    Private Shared Function Testo(r As FtpReply) As String
        Return String.Join(vbCrLf, {r.InfoMessages, r.Code & " " & r.Message}.Where(Function(s) Not String.IsNullOrEmpty(s)))
    End Function

    Public Function Noop() As Boolean
        Return es.Fai(Sub() Comando("NOOP"))
    End Function

    Public Function Quote(cmd As String) As Boolean
        Return es.Fai(Sub() Comando(cmd))
    End Function

    Public Function Site(siteCommand As String) As Boolean
        Return es.Fai(Sub() Comando("SITE " & siteCommand))
    End Function

    ''' <summary>
    ''' Unlike Comando, an unsuccessful reply is not turned into an error here. Its code and message
    ''' come back as the result.
    ''' </summary>
    Public Function SendCommand(cmd As String) As String
        Return es.Fai(Function() Testo(Cliente().Execute(cmd)))
    End Function

    Public Function Feat() As String
        Return es.Fai(Function() Testo(Comando("FEAT")))
    End Function

    Public Function Stat() As String
        Return es.Fai(Function() Testo(Comando("STAT")))
    End Function

    Public Function Syst() As String
        Return es.Fai(Function() Cliente().SystemType)
    End Function

    Public Function SetTypeAscii() As Boolean
        Return es.Fai(Sub()
                          Comando("TYPE A")
                          client.Config.UploadDataType = FtpDataType.ASCII
                          client.Config.DownloadDataType = FtpDataType.ASCII
                      End Sub)
    End Function

    Public Function SetTypeBinary() As Boolean
        Return es.Fai(Sub()
                          Comando("TYPE I")
                          client.Config.UploadDataType = FtpDataType.Binary
                          client.Config.DownloadDataType = FtpDataType.Binary
                      End Sub)
    End Function

    Public Sub SleepMs(millisec As Integer)
        Threading.Thread.Sleep(millisec)
    End Sub

#End Region

#Region "Directories and listing"

    Public Function ChangeRemoteDir(remoteDirPath As String) As Boolean
        Return es.Fai(Sub()
                          Cliente().SetWorkingDirectory(remoteDirPath)
                          elenco = Nothing
                      End Sub)
    End Function

    Public Function GetCurrentRemoteDir() As String
        Return es.Fai(Function() Cliente().GetWorkingDirectory())
    End Function

    Public Function CreateRemoteDir(remoteDirPath As String) As Boolean
        Return es.Fai(Sub() Comando("MKD " & remoteDirPath))
    End Function

    Public Function RemoveRemoteDir(remoteDirPath As String) As Boolean
        Return es.Fai(Sub() Comando("RMD " & remoteDirPath))
    End Function

    Public Function DeleteRemoteFile(remoteFilePath As String) As Boolean
        Return es.Fai(Sub() Comando("DELE " & remoteFilePath))
    End Function

    Public Function RenameRemoteFile(existingRemoteFilePath As String, newRemoteFilePath As String) As Boolean
        Return es.Fai(Sub()
                          Comando("RNFR " & existingRemoteFilePath)
                          Comando("RNTO " & newRemoteFilePath)
                      End Sub)
    End Function

    Public Sub ClearDirCache()
        elenco = Nothing
    End Sub

    Public Sub SetOldestDate(oldestDateTime As Date)
        dataMinima = oldestDateTime
        elenco = Nothing
    End Sub

    Public Sub SetOldestDateStr(oldestDateTimeStr As String)
        Dim d As DateTimeOffset
        If MimeKit.Utils.DateUtils.TryParse(oldestDateTimeStr, d) Then SetOldestDate(d.LocalDateTime)
    End Sub

    ''' <summary>The current remote directory's entries that fit ListPattern (and SetOldestDate), read once and cached.</summary>
    Private Function Voci() As List(Of FtpListItem)
        If elenco Is Nothing Then
            Dim opzioni = If(AllowMlsd, FtpListOption.Auto, FtpListOption.ForceList)
            elenco = Cliente().GetListing(client.GetWorkingDirectory(), opzioni).
                Where(Function(v) LikeOperator.LikeString(v.Name, If(_listPattern, "*"), CompareMethod.Text) AndAlso (v.Type = FtpObjectType.Directory OrElse v.Modified >= dataMinima)).ToList()
        End If
        Return elenco
    End Function

    Private Function Voce(index As Integer) As FtpListItem
        Dim v = Voci()
        If index < 0 OrElse index >= v.Count Then Throw New ArgumentOutOfRangeException("index", "index " & index & " out of range (" & v.Count & " entries).")
        Return v(index)
    End Function

    Private Function VocePerNome(filename As String) As FtpListItem
        Dim v = Voci().FirstOrDefault(Function(x) x.Name = filename)
        If v Is Nothing Then v = Cliente().GetObjectInfo(filename)
        If v Is Nothing Then Throw New FileNotFoundException("no remote file " & filename)
        Return v
    End Function

    Private Shared Function DataStr(d As Date) As String
        Return New DateTimeOffset(d).ToString("ddd, dd MMM yyyy HH:mm:ss zzz", Globalization.CultureInfo.InvariantCulture).Remove(29, 1)
    End Function

    Public Function GetDirCount() As Integer
        ' The listing is cached in elenco. Directory changes, SetOldestDate, ListPattern and any
        ' command or transfer clear it, so the count reflects the directory as read after the last
        ' such change.
        Return es.Fai(Function() Voci().Count, -1)
    End Function

    Public Function GetTextDirListing(pattern As String) As String
        Return es.Fai(Function() String.Join(vbCrLf, Cliente().GetListing(client.GetWorkingDirectory(), FtpListOption.ForceList).
            Where(Function(v) LikeOperator.LikeString(v.Name, pattern, CompareMethod.Text)).Select(Function(v) v.Input)) & vbCrLf)
    End Function

    Public Function GetFilename(index As Integer) As String
        Return es.Fai(Function() Voce(index).Name)
    End Function

    Public Function GetIsDirectory(index As Integer) As Boolean
        Return es.Fai(Function() Voce(index).Type = FtpObjectType.Directory)
    End Function

    Public Function GetIsSymbolicLink(index As Integer) As Boolean
        Return es.Fai(Function() Voce(index).Type = FtpObjectType.Link)
    End Function

    ''' <summary>
    ''' Size is a Long, so CInt overflows for files of 2 GiB or more. That overflow error reaches
    ''' es.Fai, which then gives -1, as it does for any other failure.
    ''' </summary>
    Public Function GetSize(index As Integer) As Integer
        Return es.Fai(Function() CInt(Voce(index).Size), -1)
    End Function

    Public Function GetSize64(index As Integer) As Long
        Return es.Fai(Function() Voce(index).Size, -1L)
    End Function

    Public Function GetSizeStr(index As Integer) As String
        Return es.Fai(Function() Voce(index).Size.ToString())
    End Function

    Public Function GetSizeByName(filename As String) As Integer
        Return es.Fai(Function() CInt(VocePerNome(filename).Size), -1)
    End Function

    Public Function GetSizeByName64(filename As String) As Long
        Return es.Fai(Function() VocePerNome(filename).Size, -1L)
    End Function

    Public Function GetSizeStrByName(filename As String) As String
        Return es.Fai(Function() VocePerNome(filename).Size.ToString())
    End Function

    Public Function GetLastModifiedTime(index As Integer) As Date
        Return es.Fai(Function() Voce(index).Modified)
    End Function

    Public Function GetLastModifiedTimeStr(index As Integer) As String
        Return es.Fai(Function() DataStr(Voce(index).Modified))
    End Function

    Public Function GetLastModifiedTimeByName(filename As String) As Date
        Return es.Fai(Function() VocePerNome(filename).Modified)
    End Function

    Public Function GetLastModifiedTimeByNameStr(filename As String) As String
        Return es.Fai(Function() DataStr(VocePerNome(filename).Modified))
    End Function

    ''' <summary>Listings carry no creation or access time here: the modification time stands for them when the server gives none.</summary>
    Private Shared Function Creata(v As FtpListItem) As Date
        Return If(v.Created > Date.MinValue, v.Created, v.Modified)
    End Function

    Public Function GetCreateTime(index As Integer) As Date
        Return es.Fai(Function() Creata(Voce(index)))
    End Function

    Public Function GetCreateTimeStr(index As Integer) As String
        Return es.Fai(Function() DataStr(Creata(Voce(index))))
    End Function

    Public Function GetCreateTimeByName(filename As String) As Date
        Return es.Fai(Function() Creata(VocePerNome(filename)))
    End Function

    Public Function GetCreateTimeByNameStr(filename As String) As String
        Return es.Fai(Function() DataStr(Creata(VocePerNome(filename))))
    End Function

    ''' <summary>
    ''' Access times are not read from the listing here. The modification time is returned instead,
    ''' for the index and name variants alike.
    ''' </summary>
    Public Function GetLastAccessTime(index As Integer) As Date
        Return es.Fai(Function() Voce(index).Modified)
    End Function

    Public Function GetLastAccessTimeStr(index As Integer) As String
        Return es.Fai(Function() DataStr(Voce(index).Modified))
    End Function

    Public Function GetLastAccessTimeByName(filename As String) As Date
        Return es.Fai(Function() VocePerNome(filename).Modified)
    End Function

    Public Function GetLastAccessTimeByNameStr(filename As String) As String
        Return es.Fai(Function() DataStr(VocePerNome(filename).Modified))
    End Function

    Public Function GetOwner(index As Integer) As String
        Return es.Fai(Function() Voce(index).RawOwner)
    End Function

    Public Function GetGroup(index As Integer) As String
        Return es.Fai(Function() Voce(index).RawGroup)
    End Function

    Public Function GetPermissions(index As Integer) As String
        Return es.Fai(Function() Voce(index).RawPermissions)
    End Function

    Public Function GetPermType(index As Integer) As String
        Return es.Fai(Function() If(String.IsNullOrEmpty(Voce(index).RawPermissions), "", If(Char.IsDigit(Voce(index).RawPermissions(0)), "openvms", "unix")))
    End Function

    Public Function SetRemoteFileDateTime(dt As Date, remoteFilename As String) As Boolean
        Return es.Fai(Sub() Cliente().SetModifiedTime(remoteFilename, dt))
    End Function

    Public Function SetRemoteFileDateTimeStr(dateTimeStr As String, remoteFilename As String) As Boolean
        Dim d As DateTimeOffset
        If Not MimeKit.Utils.DateUtils.TryParse(dateTimeStr, d) Then Return es.Fallito("not a date: " & dateTimeStr)
        Return SetRemoteFileDateTime(d.LocalDateTime, remoteFilename)
    End Function

#End Region

#Region "Transfers"

    Private Function Verifica(stato As FtpStatus, remoto As String) As FtpStatus
        elenco = Nothing
        If stato = FtpStatus.Failed Then Throw New IOException("transfer of " & remoto & " failed: " & LastReply)
        Return stato
    End Function

    Private Function Misura(azione As Func(Of Long), ByRef velocita As Integer) As Long
        Dim cronometro = Diagnostics.Stopwatch.StartNew()
        Dim byteCount = azione()
        velocita = CInt(byteCount / Math.Max(0.001, cronometro.Elapsed.TotalSeconds))
        Return byteCount
    End Function

    Private Function Carica(locale As String, remoto As String, modo As FtpRemoteExists) As Boolean
        Return es.Fai(Sub()
                          Dim c = Cliente()
                          If RestartNext AndAlso modo = FtpRemoteExists.Overwrite Then modo = FtpRemoteExists.Resume
                          RestartNext = False
                          Misura(Function()
                                     Verifica(c.UploadFile(locale, remoto, modo), remoto)
                                     Return New FileInfo(locale).Length
                                 End Function, _uploadRate)
                      End Sub)
    End Function

    Public Function PutFile(localFilePath As String, remoteFilePath As String) As Boolean
        Return Carica(localFilePath, remoteFilePath, FtpRemoteExists.Overwrite)
    End Function

    ''' <summary>
    ''' chunkSize is ignored, and the whole file goes through the same single upload as PutFile,
    ''' including its RestartNext handling. Chilkat sends the file in pieces of chunkSize bytes.
    ''' </summary>
    Public Function LargeFileUpload(localPath As String, remotePath As String, chunkSize As Integer) As Boolean
        Return Carica(localPath, remotePath, FtpRemoteExists.Overwrite)
    End Function

    Public Function AppendFile(localFilePath As String, remoteFilePath As String) As Boolean
        Return Carica(localFilePath, remoteFilePath, FtpRemoteExists.AddToEnd)
    End Function

    Private Function CaricaDati(remoto As String, dati As Byte(), modo As FtpRemoteExists) As Boolean
        Return es.Fai(Sub() Misura(Function()
                                       Verifica(Cliente().UploadBytes(dati, remoto, modo), remoto)
                                       Return dati.Length
                                   End Function, _uploadRate))
    End Function

    Public Function PutFileFromBinaryData(remoteFilename As String, content As Byte()) As Boolean
        Return CaricaDati(remoteFilename, content, FtpRemoteExists.Overwrite)
    End Function

    Public Function PutFileFromTextData(remoteFilename As String, textData As String, charset As String) As Boolean
        Return CaricaDati(remoteFilename, Codifica.Charset(charset).GetBytes(textData), FtpRemoteExists.Overwrite)
    End Function

    Public Function AppendFileFromBinaryData(remoteFilename As String, content As Byte()) As Boolean
        Return CaricaDati(remoteFilename, content, FtpRemoteExists.AddToEnd)
    End Function

    Public Function AppendFileFromTextData(remoteFilename As String, textData As String, charset As String) As Boolean
        Return CaricaDati(remoteFilename, Codifica.Charset(charset).GetBytes(textData), FtpRemoteExists.AddToEnd)
    End Function

    Public Function GetFile(remoteFilePath As String, localFilePath As String) As Boolean
        Return es.Fai(Sub()
                          Dim c = Cliente()
                          Dim modo = If(RestartNext, FtpLocalExists.Resume, FtpLocalExists.Overwrite)
                          RestartNext = False
                          Misura(Function()
                                     Verifica(c.DownloadFile(localFilePath, remoteFilePath, modo), remoteFilePath)
                                     Return New FileInfo(localFilePath).Length
                                 End Function, _downloadRate)
                      End Sub)
    End Function

    Private Function Scarica(remoto As String) As Byte()
        Dim dati As Byte() = Nothing
        Misura(Function()
                   If Not Cliente().DownloadBytes(dati, remoto) Then Throw New IOException("download of " & remoto & " failed: " & LastReply)
                   Return dati.Length
               End Function, _downloadRate)
        Return dati
    End Function

    Public Function GetRemoteFileBinaryData(remoteFilename As String) As Byte()
        Return es.Fai(Function() Scarica(remoteFilename))
    End Function

    Public Function GetRemoteFileTextData(remoteFilename As String) As String
        Return es.Fai(Function() Codifica.Charset("ansi").GetString(Scarica(remoteFilename)))
    End Function

    Public Function GetRemoteFileTextC(remoteFilename As String, charset As String) As String
        Return es.Fai(Function() Codifica.Charset(charset).GetString(Scarica(remoteFilename)))
    End Function

    Public Function MGetFiles(remotePattern As String, localDir As String) As Integer
        Return es.Fai(Function()
                          Directory.CreateDirectory(localDir)
                          Dim file = Cliente().GetListing(client.GetWorkingDirectory()).Where(Function(v) v.Type = FtpObjectType.File AndAlso LikeOperator.LikeString(v.Name, remotePattern, CompareMethod.Text)).ToList()
                          For Each v In file
                              Verifica(client.DownloadFile(Path.Combine(localDir, v.Name), v.FullName), v.FullName)
                          Next
                          Return file.Count
                      End Function, -1)
    End Function

    Public Function MPutFiles(pattern As String) As Integer
        Return es.Fai(Function()
                          Dim cartella = Path.GetDirectoryName(pattern)
                          Dim locali = Directory.GetFiles(If(cartella = "", ".", cartella), Path.GetFileName(pattern))
                          For Each f In locali
                              Verifica(Cliente().UploadFile(f, Path.GetFileName(f), FtpRemoteExists.Overwrite), f)
                          Next
                          Return locali.Length
                      End Function, -1)
    End Function

    Public Function DeleteMatching(remotePattern As String) As Integer
        Return es.Fai(Function()
                          Dim file = Cliente().GetListing(client.GetWorkingDirectory()).Where(Function(v) v.Type = FtpObjectType.File AndAlso LikeOperator.LikeString(v.Name, remotePattern, CompareMethod.Text)).ToList()
                          For Each v In file
                              client.DeleteFile(v.FullName)
                          Next
                          elenco = Nothing
                          Return file.Count
                      End Function, -1)
    End Function

    Public Function DeleteTree() As Boolean
        Return es.Fai(Sub()
                          Cliente().EmptyDirectory(client.GetWorkingDirectory())
                          elenco = Nothing
                      End Sub)
    End Function

    Public Function DownloadTree(localRoot As String) As Boolean
        Return es.Fai(Sub()
                          ' FluentFTP's Update mode is used with overwrite, so remote files are
                          ' downloaded over existing local copies and extra local files are left
                          ' in place.
                          Dim esiti = Cliente().DownloadDirectory(localRoot, client.GetWorkingDirectory(), FtpFolderSyncMode.Update, FtpLocalExists.Overwrite)
                          If esiti.Any(Function(r) r.IsFailed) Then Throw New IOException("some downloads failed: " & String.Join(", ", esiti.Where(Function(r) r.IsFailed).Select(Function(r) r.RemotePath)))
                      End Sub)
    End Function

    Public Function PutTree(localDir As String) As Boolean
        Return es.Fai(Sub()
                          Dim esiti = Cliente().UploadDirectory(localDir, client.GetWorkingDirectory(), FtpFolderSyncMode.Update, FtpRemoteExists.Overwrite)
                          elenco = Nothing
                          If esiti.Any(Function(r) r.IsFailed) Then Throw New IOException("some uploads failed: " & String.Join(", ", esiti.Where(Function(r) r.IsFailed).Select(Function(r) r.LocalPath)))
                      End Sub)
    End Function

#End Region

#Region "Not supported: async transfers, tree synchronisation, MODE Z, CCC/AUTH mid-session, connect without login, proxy detection, client certificates, plans, XML listings, options"

    ''' <summary>
    ''' Chilkat supports every operation in this region, including async transfers, tree
    ''' synchronisation, MODE Z, CCC, connecting without login, proxy detection, client
    ''' certificates, plans, XML listings and options. Here each one is refused or reported
    ''' unsupported through es.
    ''' </summary>
    Public Sub AsyncAbort()
        es.Rifiuta()
    End Sub

    Public Function AsyncAppendFileStart(localFilename As String, remoteFilename As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function AsyncGetFileStart(remoteFilename As String, localFilename As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function AsyncPutFileStart(localFilename As String, remoteFilename As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function ClearControlChannel() As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function ConnectOnly() As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function ConvertToTls() As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function CreatePlan(localDir As String) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function DetermineProxyMethod() As Integer
        Return es.NonSupportato(Of Integer)(-1)
    End Function

    Public Function DetermineSettings() As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function DirTreeXml() As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function GetXmlDirListing(pattern As String) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function LoginAfterConnectOnly() As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function NlstXml(remoteDirPattern As String) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function PutPlan(plan As String, alreadyDoneFilename As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SetModeZ() As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SetOption([option] As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Sub SetSslCertRequirement(reqName As String, reqValue As String)
        es.Rifiuta()
    End Sub

    Public Function SetSslClientCertPem(pemDataOrFilename As String, pemPassword As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SetSslClientCertPfx(pfxFilename As String, pfxPassword As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SyncDeleteRemote(localRoot As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SyncLocalDir(localRoot As String, mode As Integer) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SyncLocalTree(localRoot As String, mode As Integer) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SyncRemoteTree(localRoot As String, mode As Integer) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SyncRemoteTree2(localDirPath As String, mode As Integer, bDescend As Boolean, bPreviewOnly As Boolean) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

#End Region
End Class
