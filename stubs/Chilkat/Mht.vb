' Replacement of Chilkat.Mht for the BravoNor wrappers: MHT/EML of a web page or HTML (HtmlAgilityPack, MimeKit). See Supporto.vb.
Public Class Mht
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
    Public Property BaseUrl As String  ' MAIN MHT/EML of a web page or HTML
    Public Property ConnectTimeout As Integer  ' REAL 
    Public Property DebugHtmlAfter As String  ' STORE 
    Public Property DebugHtmlBefore As String  ' STORE 
    Public Property DebugTagCleaning As Boolean  ' STORE 
    Public Property EmbedImages As Boolean  ' MAIN MHT/EML of a web page or HTML
    Public Property EmbedLocalOnly As Boolean  ' REAL 
    Public Property EnableEvents As Boolean  ' STORE 
    Public Property FetchFromCache As Boolean  ' HEAVY HTTP cache of fetched resources
    Public Property HeartbeatMs As Integer  ' STORE 
    Public Property IgnoreMustRevalidate As Boolean  ' HEAVY HTTP cache of fetched resources
    Public Property IgnoreNoCache As Boolean  ' HEAVY HTTP cache of fetched resources
    Public Property NoScripts As Boolean  ' MAIN MHT/EML of a web page or HTML
    Public Property NtlmAuth As Boolean  ' REAL 
    Public Property NumCacheLevels As Integer  ' HEAVY HTTP cache of fetched resources
    Public ReadOnly Property NumCacheRoots As Integer  ' HEAVY HTTP cache of fetched resources
        Get
            Return Nothing
        End Get
    End Property
    Public Property PreferIpv6 As Boolean  ' REAL 
    Public Property PreferMHTScripts As Boolean  ' STORE 
    Public Property Proxy As String  ' REAL 
    Public Property ProxyLogin As String  ' REAL 
    Public Property ProxyPassword As String  ' REAL 
    Public Property ReadTimeout As Integer  ' REAL 
    Public Property RequireSslCertVerify As Boolean  ' REAL 
    Public Property SocksHostname As String  ' HEAVY SOCKS proxy for HTTP fetches
    Public Property SocksPassword As String  ' HEAVY SOCKS proxy for HTTP fetches
    Public Property SocksPort As Integer  ' HEAVY SOCKS proxy for HTTP fetches
    Public Property SocksUsername As String  ' HEAVY SOCKS proxy for HTTP fetches
    Public Property SocksVersion As Integer  ' HEAVY SOCKS proxy for HTTP fetches
    Public Property UnpackDirect As Boolean  ' REAL 
    Public Property UnpackUseRelPaths As Boolean  ' REAL 
    Public Property UpdateCache As Boolean  ' HEAVY HTTP cache of fetched resources
    Public Property UseCids As Boolean  ' MAIN MHT/EML of a web page or HTML
    Public Property UseFilename As Boolean  ' REAL 
    Public Property UseIEProxy As Boolean  ' STORE 
    Public Property UseInline As Boolean  ' REAL 
    Public Property WebSiteLogin As String  ' REAL 
    Public Property WebSiteLoginDomain As String  ' REAL 
    Public Property WebSitePassword As String  ' REAL 
    Public Sub AddCacheRoot(dir As String)  ' HEAVY HTTP cache of fetched resources
        es.Rifiuta()
    End Sub
    Public Sub AddCustomHeader(name As String, value As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub AddExternalStyleSheet(url As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub ClearCustomHeaders()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub ExcludeImagesMatching(pattern As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function GetAndSaveEML(url_or_htmlFilepath As String, emlPath As String) As Boolean  ' MAIN MHT/EML of a web page or HTML
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function GetAndSaveMHT(url_or_htmlFilepath As String, mhtPath As String) As Boolean  ' MAIN MHT/EML of a web page or HTML
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function GetAndZipEML(url_or_htmlFilepath As String, zipEntryFilename As String, zipFilename As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function GetAndZipMHT(url_or_htmlFilepath As String, zipEntryFilename As String, zipFilename As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function GetCacheRoot(index As Integer) As String  ' HEAVY HTTP cache of fetched resources
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetEML(url_or_htmlFilepath As String) As String  ' MAIN MHT/EML of a web page or HTML
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetMHT(url_or_htmlFilepath As String) As String  ' MAIN MHT/EML of a web page or HTML
        Return es.NonSupportato(Of String)()
    End Function
    Public Function HtmlToEML(htmlText As String) As String  ' MAIN MHT/EML of a web page or HTML
        Return es.NonSupportato(Of String)()
    End Function
    Public Function HtmlToEMLFile(html As String, emlFilename As String) As Boolean  ' MAIN MHT/EML of a web page or HTML
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function HtmlToMHT(htmlText As String) As String  ' MAIN MHT/EML of a web page or HTML
        Return es.NonSupportato(Of String)()
    End Function
    Public Function HtmlToMHTFile(html As String, mhtFilename As String) As Boolean  ' MAIN MHT/EML of a web page or HTML
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub RemoveCustomHeader(name As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub RestoreDefaults()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function UnpackMHT(mhtFilename As String, unpackDir As String, htmlFilename As String, partsSubDir As String) As Boolean  ' MAIN unpack MHT
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function UnpackMHTString(mhtString As String, unpackDir As String, htmlFilename As String, partsSubDir As String) As Boolean  ' MAIN unpack MHT
        Return es.NonSupportato(Of Boolean)()
    End Function

End Class
