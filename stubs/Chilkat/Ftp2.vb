' Replacement of Chilkat.Ftp2 for the BravoNor wrappers: an FTP session (FluentFTP). See Supporto.vb.
Public Class Ftp2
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
    Public Property Account As String  ' REAL 
    Public Property ActivePortRangeEnd As Integer  ' REAL 
    Public Property ActivePortRangeStart As Integer  ' REAL 
    Public Property AllocateSize As UInteger  ' REAL 
    Public Property AllowMlsd As Boolean  ' REAL 
    Public ReadOnly Property AsyncBytesReceived As UInteger  ' HEAVY async transfers + progress
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property AsyncBytesReceived64 As Long  ' HEAVY async transfers + progress
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property AsyncBytesSent As UInteger  ' HEAVY async transfers + progress
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property AsyncBytesSent64 As Long  ' HEAVY async transfers + progress
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property AsyncFinished As Boolean  ' HEAVY async transfers + progress
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property AsyncLog As String  ' HEAVY async transfers + progress
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property AsyncPercentDone As UInteger  ' HEAVY async transfers + progress
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property AsyncSuccess As Boolean  ' HEAVY async transfers + progress
        Get
            Return Nothing
        End Get
    End Property
    Public Property AuthSsl As Boolean  ' REAL 
    Public Property AuthTls As Boolean  ' MAIN FTP upload/download
    Public Property AutoFeat As Boolean  ' REAL 
    Public Property AutoFix As Boolean  ' STORE 
    Public Property AutoGetSizeForProgress As Boolean  ' STORE 
    Public Property AutoOptsUtf8 As Boolean  ' REAL 
    Public Property AutoSetUseEpsv As Boolean  ' REAL 
    Public Property AutoSyst As Boolean  ' REAL 
    Public Property AutoXcrc As Boolean  ' REAL 
    Public Property BandwidthThrottleDown As Integer  ' REAL 
    Public Property BandwidthThrottleUp As Integer  ' REAL 
    Public Property ClientIpAddress As String  ' REAL 
    Public Property CommandCharset As String  ' REAL 
    Public ReadOnly Property ConnectFailReason As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property ConnectTimeout As Integer  ' REAL 
    Public ReadOnly Property ConnectVerified As Boolean  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property CrlfMode As Integer  ' REAL 
    Public Property DataProtection As String  ' REAL 
    Public Property DirListingCharset As String  ' REAL 
    Public ReadOnly Property DownloadTransferRate As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property EnableEvents As Boolean  ' STORE 
    Public Property ForcePortIpAddress As String  ' REAL 
    Public ReadOnly Property Greeting As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property HasModeZ As Boolean  ' HEAVY MODE Z (FluentFTP lacks it)
        Get
            Return Nothing
        End Get
    End Property
    Public Property HeartbeatMs As Integer  ' STORE 
    Public Property Hostname As String  ' MAIN FTP upload/download
    Public Property HttpProxyAuthMethod As String  ' HEAVY HTTP proxy with NTLM auth
    Public Property HttpProxyDomain As String  ' HEAVY HTTP proxy with NTLM auth
    Public Property HttpProxyHostname As String  ' REAL 
    Public Property HttpProxyPassword As String  ' REAL 
    Public Property HttpProxyPort As Integer  ' REAL 
    Public Property HttpProxyUsername As String  ' REAL 
    Public Property IdleTimeoutMs As Integer  ' STORE 
    Public ReadOnly Property IsConnected As Boolean  ' MAIN FTP upload/download
        Get
            Return Nothing
        End Get
    End Property
    Public Property KeepSessionLog As Boolean  ' REAL 
    Public Property LargeFileMeasures As Boolean  ' STORE 
    Public ReadOnly Property LastReply As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property ListPattern As String  ' MAIN FTP list
    Public ReadOnly Property LoginVerified As Boolean  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumFilesAndDirs As Integer  ' MAIN FTP list
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property PartialTransfer As Boolean  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property Passive As Boolean  ' MAIN FTP upload/download
    Public Property PassiveUseHostAddr As Boolean  ' REAL 
    Public Property Password As String  ' MAIN FTP upload/download
    Public Property PercentDoneScale As Integer  ' STORE 
    Public Property Port As Integer  ' MAIN FTP upload/download
    Public Property PreferIpv6 As Boolean  ' REAL 
    Public Property PreferNlst As Boolean  ' REAL 
    Public Property ProgressMonSize As Integer  ' STORE 
    Public Property ProgressMonSize64 As Long  ' STORE 
    Public Property ProxyHostname As String  ' HEAVY FTP proxy methods / auto-detection
    Public Property ProxyMethod As Integer  ' HEAVY FTP proxy methods / auto-detection
    Public Property ProxyPassword As String  ' HEAVY FTP proxy methods / auto-detection
    Public Property ProxyPort As Integer  ' HEAVY FTP proxy methods / auto-detection
    Public Property ProxyUsername As String  ' HEAVY FTP proxy methods / auto-detection
    Public Property ReadTimeout As Integer  ' REAL 
    Public Property RequireSslCertVerify As Boolean  ' REAL 
    Public Property RestartNext As Boolean  ' REAL 
    Public Property SendBufferSize As Integer  ' STORE 
    Public ReadOnly Property SessionLog As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property SkipFinalReply As Boolean  ' STORE 
    Public Property SocksHostname As String  ' REAL 
    Public Property SocksPassword As String  ' REAL 
    Public Property SocksPort As Integer  ' REAL 
    Public Property SocksUsername As String  ' REAL 
    Public Property SocksVersion As Integer  ' REAL 
    Public Property SoRcvBuf As Integer  ' STORE 
    Public Property SoSndBuf As Integer  ' STORE 
    Public Property Ssl As Boolean  ' MAIN FTP upload/download
    Public Property SslAllowedCiphers As String  ' STORE 
    Public Property SslProtocol As String  ' REAL 
    Public ReadOnly Property SslServerCertVerified As Boolean  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property SyncedFiles As String  ' HEAVY sync trees (Chilkat sync modes)
    Public Property SyncMustMatch As String  ' HEAVY sync trees (Chilkat sync modes)
    Public Property SyncMustNotMatch As String  ' HEAVY sync trees (Chilkat sync modes)
    Public ReadOnly Property SyncPreview As String  ' HEAVY sync trees (Chilkat sync modes)
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property TlsCipherSuite As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property TlsPinSet As String  ' HEAVY TLS extras FluentFTP lacks (CCC, AUTH mid-connection) / client certs / pinning
    Public ReadOnly Property TlsVersion As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property UploadTransferRate As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property UseEpsv As Boolean  ' REAL 
    Public Property Username As String  ' MAIN FTP upload/download
    Public Function AppendFile(localFilePath As String, remoteFilePath As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AppendFileFromBinaryData(remoteFilename As String, content As Byte()) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AppendFileFromTextData(remoteFilename As String, textData As String, charset As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub AsyncAbort()  ' HEAVY async transfers + progress
        es.Rifiuta()
    End Sub
    Public Function AsyncAppendFileStart(localFilename As String, remoteFilename As String) As Boolean  ' HEAVY async transfers + progress
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AsyncGetFileStart(remoteFilename As String, localFilename As String) As Boolean  ' HEAVY async transfers + progress
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AsyncPutFileStart(localFilename As String, remoteFilename As String) As Boolean  ' HEAVY async transfers + progress
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function ChangeRemoteDir(remoteDirPath As String) As Boolean  ' MAIN FTP list
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function CheckConnection() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function ClearControlChannel() As Boolean  ' HEAVY TLS extras FluentFTP lacks (CCC, AUTH mid-connection) / client certs / pinning
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub ClearDirCache()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub ClearSessionLog()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function Connect() As Boolean  ' MAIN FTP upload/download
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function ConnectOnly() As Boolean  ' HEAVY connect without login (FluentFTP lacks it)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function ConvertToTls() As Boolean  ' HEAVY TLS extras FluentFTP lacks (CCC, AUTH mid-connection) / client certs / pinning
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function CreatePlan(localDir As String) As String  ' PROP Chilkat upload plan format
        Return es.NonSupportato(Of String)()
    End Function
    Public Function CreateRemoteDir(remoteDirPath As String) As Boolean  ' MAIN FTP dirs
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function DeleteMatching(remotePattern As String) As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function DeleteRemoteFile(remoteFilePath As String) As Boolean  ' MAIN FTP upload/download
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function DeleteTree() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function DetermineProxyMethod() As Integer  ' HEAVY FTP proxy methods / auto-detection
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function DetermineSettings() As String  ' HEAVY FTP proxy methods / auto-detection
        Return es.NonSupportato(Of String)()
    End Function
    Public Function DirTreeXml() As String  ' PROP Chilkat XML listing formats
        Return es.NonSupportato(Of String)()
    End Function
    Public Function Disconnect() As Boolean  ' MAIN FTP upload/download
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function DownloadTree(localRoot As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Feat() As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetCreateTime(index As Integer) As Date  ' REAL 
        Return es.NonSupportato(Of Date)()
    End Function
    Public Function GetCreateTimeByName(filename As String) As Date  ' REAL 
        Return es.NonSupportato(Of Date)()
    End Function
    Public Function GetCreateTimeByNameStr(filename As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetCreateTimeStr(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetCurrentRemoteDir() As String  ' MAIN FTP dirs
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetDirCount() As Integer  ' MAIN FTP list
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function GetFile(remoteFilePath As String, localFilePath As String) As Boolean  ' MAIN FTP upload/download
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function GetFilename(index As Integer) As String  ' MAIN FTP list
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetGroup(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetIsDirectory(index As Integer) As Boolean  ' MAIN FTP list
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function GetIsSymbolicLink(index As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function GetLastAccessTime(index As Integer) As Date  ' REAL 
        Return es.NonSupportato(Of Date)()
    End Function
    Public Function GetLastAccessTimeByName(filename As String) As Date  ' REAL 
        Return es.NonSupportato(Of Date)()
    End Function
    Public Function GetLastAccessTimeByNameStr(filename As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetLastAccessTimeStr(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetLastModifiedTime(index As Integer) As Date  ' MAIN FTP list
        Return es.NonSupportato(Of Date)()
    End Function
    Public Function GetLastModifiedTimeByName(filename As String) As Date  ' REAL 
        Return es.NonSupportato(Of Date)()
    End Function
    Public Function GetLastModifiedTimeByNameStr(filename As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetLastModifiedTimeStr(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetOwner(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetPermissions(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetPermType(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetRemoteFileBinaryData(remoteFilename As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function GetRemoteFileTextC(remoteFilename As String, charset As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetRemoteFileTextData(remoteFilename As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetSize(index As Integer) As Integer  ' MAIN FTP list
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function GetSize64(index As Integer) As Long  ' REAL 
        Return es.NonSupportato(Of Long)()
    End Function
    Public Function GetSizeByName(filename As String) As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function GetSizeByName64(filename As String) As Long  ' REAL 
        Return es.NonSupportato(Of Long)()
    End Function
    Public Function GetSizeStr(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetSizeStrByName(filename As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetTextDirListing(pattern As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetXmlDirListing(pattern As String) As String  ' PROP Chilkat XML listing formats
        Return es.NonSupportato(Of String)()
    End Function
    Public Function LargeFileUpload(localPath As String, remotePath As String, chunkSize As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function LoginAfterConnectOnly() As Boolean  ' HEAVY connect without login (FluentFTP lacks it)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function MGetFiles(remotePattern As String, localDir As String) As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function MPutFiles(pattern As String) As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function NlstXml(remoteDirPattern As String) As String  ' PROP Chilkat XML listing formats
        Return es.NonSupportato(Of String)()
    End Function
    Public Function Noop() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function PutFile(localFilePath As String, remoteFilePath As String) As Boolean  ' MAIN FTP upload/download
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function PutFileFromBinaryData(remoteFilename As String, content As Byte()) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function PutFileFromTextData(remoteFilename As String, textData As String, charset As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function PutPlan(plan As String, alreadyDoneFilename As String) As Boolean  ' PROP Chilkat upload plan format
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function PutTree(localDir As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Quote(cmd As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function RemoveRemoteDir(remoteDirPath As String) As Boolean  ' MAIN FTP dirs
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function RenameRemoteFile(existingRemoteFilePath As String, newRemoteFilePath As String) As Boolean  ' MAIN FTP upload/download
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SendCommand(cmd As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function SetModeZ() As Boolean  ' HEAVY MODE Z (FluentFTP lacks it)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub SetOldestDate(oldestDateTime As Date)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub SetOldestDateStr(oldestDateTimeStr As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function SetOption([option] As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetRemoteFileDateTime(dt As Date, remoteFilename As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetRemoteFileDateTimeStr(dateTimeStr As String, remoteFilename As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub SetSslCertRequirement(reqName As String, reqValue As String)  ' HEAVY TLS extras FluentFTP lacks (CCC, AUTH mid-connection) / client certs / pinning
        es.Rifiuta()
    End Sub
    Public Function SetSslClientCertPem(pemDataOrFilename As String, pemPassword As String) As Boolean  ' HEAVY TLS extras FluentFTP lacks (CCC, AUTH mid-connection) / client certs / pinning
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetSslClientCertPfx(pfxFilename As String, pfxPassword As String) As Boolean  ' HEAVY TLS extras FluentFTP lacks (CCC, AUTH mid-connection) / client certs / pinning
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetTypeAscii() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetTypeBinary() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Site(siteCommand As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub SleepMs(millisec As Integer)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function Stat() As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function SyncDeleteRemote(localRoot As String) As Boolean  ' HEAVY sync trees (Chilkat sync modes)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SyncLocalDir(localRoot As String, mode As Integer) As Boolean  ' HEAVY sync trees (Chilkat sync modes)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SyncLocalTree(localRoot As String, mode As Integer) As Boolean  ' HEAVY sync trees (Chilkat sync modes)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SyncRemoteTree(localRoot As String, mode As Integer) As Boolean  ' HEAVY sync trees (Chilkat sync modes)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SyncRemoteTree2(localDirPath As String, mode As Integer, bDescend As Boolean, bPreviewOnly As Boolean) As Boolean  ' HEAVY sync trees (Chilkat sync modes)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Syst() As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function

End Class
