' Replacement of Chilkat.Mht for the BravoNor wrappers: MHT/EML of a web page or HTML (HtmlAgilityPack, MimeKit). See Supporto.vb.
Imports HtmlAgilityPack
Imports Microsoft.VisualBasic.CompilerServices
Imports MimeKit

Public Class Mht
    Inherits ChilkatInterno.Componente
    Implements IDisposable

    ''' <summary>
    ''' UnlockComponent always fails and IsUnlocked always gives False here, whatever code is
    ''' passed, whereas Chilkat returns True for a valid unlock code; the other members of this stub
    ''' work without it.
    ''' </summary>
    Public Function UnlockComponent(unlockCode As String) As Boolean
        Return es.Sblocca()
    End Function

    Public Function IsUnlocked() As Boolean
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Private ReadOnly intestazioni As New Dictionary(Of String, String)
    Private ReadOnly fogliEsterni As New List(Of String)
    Private ReadOnly esclusi As New List(Of String)

    ''' <summary>
    ''' AbortCurrent, DebugHtmlAfter, DebugHtmlBefore, DebugTagCleaning, EnableEvents, HeartbeatMs,
    ''' IgnoreMustRevalidate, IgnoreNoCache, NtlmAuth, NumCacheLevels, PreferIpv6, PreferMHTScripts,
    ''' RequireSslCertVerify, UseFilename, UseIEProxy, UseInline and the SOCKS settings other than
    ''' SocksHostname are stored here but never read, whereas Chilkat acts on them.
    ''' </summary>
    Public Property AbortCurrent As Boolean
    Public Property BaseUrl As String = ""
    Public Property ConnectTimeout As Integer = 10
    Public Property DebugHtmlAfter As String = ""
    Public Property DebugHtmlBefore As String = ""
    Public Property DebugTagCleaning As Boolean
    Public Property EmbedImages As Boolean = True
    Public Property EmbedLocalOnly As Boolean
    Public Property EnableEvents As Boolean
    Public Property FetchFromCache As Boolean
    Public Property HeartbeatMs As Integer
    Public Property IgnoreMustRevalidate As Boolean
    Public Property IgnoreNoCache As Boolean
    Public Property NoScripts As Boolean
    Public Property NtlmAuth As Boolean
    Public Property NumCacheLevels As Integer

    ''' <summary>
    ''' Fixed at 0 here, since AddCacheRoot always fails in this stub and GetCacheRoot always gives
    ''' Nothing; in Chilkat it counts the cache roots that AddCacheRoot has added.
    ''' </summary>
    Public ReadOnly Property NumCacheRoots As Integer
        Get
            Return 0
        End Get
    End Property

    Public Property PreferIpv6 As Boolean
    Public Property PreferMHTScripts As Boolean
    Public Property Proxy As String = ""
    Public Property ProxyLogin As String = ""
    Public Property ProxyPassword As String = ""
    Public Property ReadTimeout As Integer = 20
    Public Property RequireSslCertVerify As Boolean
    Public Property SocksHostname As String = ""
    Public Property SocksPassword As String = ""
    Public Property SocksPort As Integer = 1080
    Public Property SocksUsername As String = ""
    Public Property SocksVersion As Integer
    Public Property UnpackDirect As Boolean
    Public Property UnpackUseRelPaths As Boolean = True
    Public Property UpdateCache As Boolean
    Public Property UseCids As Boolean = True
    Public Property UseFilename As Boolean = True
    Public Property UseIEProxy As Boolean
    Public Property UseInline As Boolean = True
    Public Property WebSiteLogin As String = ""
    Public Property WebSiteLoginDomain As String = ""
    Public Property WebSitePassword As String = ""

    Public Sub AddCustomHeader(name As String, value As String)
        intestazioni(name) = value
    End Sub

    Public Sub RemoveCustomHeader(name As String)
        intestazioni.Remove(name)
    End Sub

    Public Sub ClearCustomHeaders()
        intestazioni.Clear()
    End Sub

    Public Sub AddExternalStyleSheet(url As String)
        fogliEsterni.Add(url)
    End Sub

    Public Sub ExcludeImagesMatching(pattern As String)
        esclusi.Add(pattern)
    End Sub

    Public Sub RestoreDefaults()
        BaseUrl = "" : EmbedImages = True : EmbedLocalOnly = False : NoScripts = False : UseCids = True
        intestazioni.Clear() : fogliEsterni.Clear() : esclusi.Clear()
    End Sub

#Region "Fetching the page and its resources"

    ''' <summary>Reads a URL (http, https, file) or a local path, with the custom headers, proxy and site login.</summary>
    Private Function Leggi(indirizzo As Uri) As Byte()
        ' Setting SocksHostname, FetchFromCache or UpdateCache makes each fetch throw here, local
        ' files included, so the public method fails with LastMethodSuccess False, whereas Chilkat
        ' fetches through a SOCKS proxy and its disk cache.
        If SocksHostname <> "" Then Throw New NotSupportedException("SOCKS proxies for HTTP fetches are not supported by this replacement of the Chilkat library.")
        If FetchFromCache OrElse UpdateCache Then Throw New NotSupportedException("the HTTP cache (FetchFromCache, UpdateCache) is not supported by this replacement of the Chilkat library.")
        If indirizzo.IsFile Then Return File.ReadAllBytes(indirizzo.LocalPath)
        Dim richiesta = DirectCast(System.Net.WebRequest.Create(indirizzo), System.Net.HttpWebRequest)
        richiesta.Timeout = ConnectTimeout * 1000
        richiesta.ReadWriteTimeout = ReadTimeout * 1000
        For Each h In intestazioni
            richiesta.Headers(h.Key) = h.Value
        Next
        If Proxy <> "" Then richiesta.Proxy = New System.Net.WebProxy(Proxy) With {.Credentials = If(ProxyLogin = "", Nothing, New System.Net.NetworkCredential(ProxyLogin, ProxyPassword))}
        If WebSiteLogin <> "" Then richiesta.Credentials = New System.Net.NetworkCredential(WebSiteLogin, WebSitePassword, WebSiteLoginDomain)
        Using risposta = richiesta.GetResponse(), flusso = risposta.GetResponseStream(), ms As New MemoryStream()
            flusso.CopyTo(ms)
            Return ms.ToArray()
        End Using
    End Function

    Private Shared Function Indirizzo(testo As String) As Uri
        Dim u As Uri = Nothing
        If Uri.TryCreate(testo, UriKind.Absolute, u) Then Return u
        Return New Uri(Path.GetFullPath(testo))
    End Function

    ''' <summary>The page as multipart/related: the HTML and, embedded, its images, style sheets and scripts.</summary>
    Private Function Costruisci(html As String, base As Uri, conCid As Boolean) As MimeMessage
        Dim doc As New HtmlDocument()
        doc.LoadHtml(html)
        Dim correlate As New MultipartRelated()
        Dim giaFatti As New Dictionary(Of String, MimePart)
        If NoScripts Then
            For Each s In If(doc.DocumentNode.SelectNodes("//script|//noscript"), Enumerable.Empty(Of HtmlNode)()).ToList()
                s.Remove()
            Next
        End If
        Dim testa = If(doc.DocumentNode.SelectSingleNode("//head"), doc.DocumentNode)
        For Each foglio In fogliEsterni
            testa.AppendChild(HtmlNode.CreateNode("<link rel=""stylesheet"" href=""" & foglio & """>"))
        Next
        Dim voci As New List(Of Tuple(Of HtmlNode, String))
        For Each nodo In If(doc.DocumentNode.SelectNodes("//img[@src]|//link[@href]|//script[@src]|//*[@background]|//input[@src]"), Enumerable.Empty(Of HtmlNode)())
            Dim attributo = If(nodo.Attributes("src") IsNot Nothing, "src", If(nodo.Name = "link", "href", "background"))
            If nodo.Name = "link" AndAlso Not nodo.GetAttributeValue("rel", "").ToLowerInvariant().Contains("stylesheet") Then Continue For
            If (nodo.Name = "img" OrElse attributo = "background" OrElse nodo.Name = "input") AndAlso Not EmbedImages Then Continue For
            voci.Add(Tuple.Create(nodo, attributo))
        Next
        For Each v In voci
            Dim valore = System.Net.WebUtility.HtmlDecode(v.Item1.GetAttributeValue(v.Item2, ""))
            If valore = "" OrElse valore.StartsWith("data:") OrElse valore.StartsWith("cid:") Then Continue For
            If esclusi.Any(Function(p) LikeOperator.LikeString(valore, p, CompareMethod.Text)) Then Continue For
            Dim assoluto As Uri = Nothing
            If Not Uri.TryCreate(base, valore, assoluto) Then Continue For
            If EmbedLocalOnly AndAlso Not assoluto.IsFile Then Continue For
            Dim parte As MimePart = Nothing
            If Not giaFatti.TryGetValue(assoluto.AbsoluteUri, parte) Then
                Dim dati As Byte()
                Try
                    dati = Leggi(assoluto)
                Catch ex As System.Net.WebException
                    Continue For
                Catch ex As IOException
                    Continue For
                End Try
                parte = New MimePart(MimeTypes.GetMimeType(assoluto.AbsolutePath)) With {
                    .Content = New MimeContent(New MemoryStream(dati)), .ContentTransferEncoding = ContentEncoding.Base64, .ContentLocation = assoluto}
                If conCid Then parte.ContentId = MimeKit.Utils.MimeUtils.GenerateMessageId()
                giaFatti(assoluto.AbsoluteUri) = parte
                correlate.Add(parte)
            End If
            v.Item1.SetAttributeValue(v.Item2, If(conCid, "cid:" & parte.ContentId, assoluto.AbsoluteUri))
        Next
        Dim radice As New TextPart("html") With {.ContentLocation = base}
        radice.SetText(Encoding.UTF8, doc.DocumentNode.OuterHtml)
        correlate.Root = radice
        Dim messaggio As New MimeMessage()
        Dim titolo = doc.DocumentNode.SelectSingleNode("//title")
        messaggio.Subject = If(titolo Is Nothing, "", System.Net.WebUtility.HtmlDecode(titolo.InnerText.Trim()))
        messaggio.Body = If(correlate.Count = 1, CType(radice, MimeEntity), correlate)
        Return messaggio
    End Function

    Private Function DaIndirizzo(url_or_htmlFilepath As String, conCid As Boolean) As MimeMessage
        Dim u = Indirizzo(url_or_htmlFilepath)
        Dim base = If(BaseUrl <> "", New Uri(BaseUrl), u)
        Return Costruisci(Encoding.UTF8.GetString(Leggi(u)), base, conCid)
    End Function

    Private Function DaHtml(html As String, conCid As Boolean) As MimeMessage
        Dim base = If(BaseUrl <> "", New Uri(BaseUrl), New Uri(Path.GetFullPath(".") & Path.DirectorySeparatorChar))
        Return Costruisci(html, base, conCid)
    End Function

    Private Shared Function Salva(messaggio As MimeMessage, percorso As String) As Boolean
        messaggio.WriteTo(percorso)
        Return True
    End Function

    Private Shared Function Zip(messaggio As MimeMessage, voce As String, zipFilename As String) As Boolean
        Using archivio = Compression.ZipFile.Open(zipFilename, If(File.Exists(zipFilename), Compression.ZipArchiveMode.Update, Compression.ZipArchiveMode.Create))
            archivio.GetEntry(voce)?.Delete()
            Using s = archivio.CreateEntry(voce).Open()
                messaggio.WriteTo(s)
            End Using
        End Using
        Return True
    End Function

#End Region

    Public Function GetMHT(url_or_htmlFilepath As String) As String
        Return es.Fai(Function() DaIndirizzo(url_or_htmlFilepath, UseCids).ToString())
    End Function

    Public Function GetEML(url_or_htmlFilepath As String) As String
        Return es.Fai(Function() DaIndirizzo(url_or_htmlFilepath, True).ToString())
    End Function

    Public Function GetAndSaveMHT(url_or_htmlFilepath As String, mhtPath As String) As Boolean
        Return es.Fai(Function() Salva(DaIndirizzo(url_or_htmlFilepath, UseCids), mhtPath))
    End Function

    Public Function GetAndSaveEML(url_or_htmlFilepath As String, emlPath As String) As Boolean
        Return es.Fai(Function() Salva(DaIndirizzo(url_or_htmlFilepath, True), emlPath))
    End Function

    Public Function GetAndZipMHT(url_or_htmlFilepath As String, zipEntryFilename As String, zipFilename As String) As Boolean
        Return es.Fai(Function() Zip(DaIndirizzo(url_or_htmlFilepath, UseCids), zipEntryFilename, zipFilename))
    End Function

    Public Function GetAndZipEML(url_or_htmlFilepath As String, zipEntryFilename As String, zipFilename As String) As Boolean
        Return es.Fai(Function() Zip(DaIndirizzo(url_or_htmlFilepath, True), zipEntryFilename, zipFilename))
    End Function

    Public Function HtmlToMHT(htmlText As String) As String
        Return es.Fai(Function() DaHtml(htmlText, UseCids).ToString())
    End Function

    Public Function HtmlToEML(htmlText As String) As String
        Return es.Fai(Function() DaHtml(htmlText, True).ToString())
    End Function

    Public Function HtmlToMHTFile(html As String, mhtFilename As String) As Boolean
        Return es.Fai(Function() Salva(DaHtml(html, UseCids), mhtFilename))
    End Function

    Public Function HtmlToEMLFile(html As String, emlFilename As String) As Boolean
        Return es.Fai(Function() Salva(DaHtml(html, True), emlFilename))
    End Function

    ''' <summary>Writes the HTML of an MHT and its parts into a folder, the links pointing at the written files.</summary>
    Private Function Spacchetta(messaggio As MimeMessage, unpackDir As String, htmlFilename As String, partsSubDir As String) As Boolean
        Dim radice = messaggio.BodyParts.OfType(Of TextPart)().FirstOrDefault(Function(p) p.IsHtml)
        If radice Is Nothing Then Throw New InvalidDataException("the MHT holds no HTML part.")
        Dim html = radice.Text
        Dim cartella = If(UnpackDirect, unpackDir, Path.Combine(unpackDir, partsSubDir))
        Directory.CreateDirectory(cartella)
        Dim n = 0
        For Each parte In messaggio.BodyParts.OfType(Of MimePart)().Where(Function(p) p IsNot radice)
            n += 1
            Dim nome = If(parte.ContentLocation IsNot Nothing, Path.GetFileName(If(parte.ContentLocation.IsAbsoluteUri, parte.ContentLocation.AbsolutePath, parte.ContentLocation.OriginalString)), parte.FileName)
            If String.IsNullOrEmpty(nome) Then nome = "part" & n & ".dat"
            Dim percorso = Path.Combine(cartella, nome)
            Using s = File.Create(percorso)
                parte.Content.DecodeTo(s)
            End Using
            Dim link = If(UnpackUseRelPaths, If(UnpackDirect, nome, partsSubDir & "/" & nome), percorso)
            If parte.ContentId IsNot Nothing Then html = html.Replace("cid:" & parte.ContentId, link)
            If parte.ContentLocation IsNot Nothing Then html = html.Replace(parte.ContentLocation.OriginalString, link)
        Next
        File.WriteAllText(Path.Combine(unpackDir, htmlFilename), html)
        Return True
    End Function

    Public Function UnpackMHT(mhtFilename As String, unpackDir As String, htmlFilename As String, partsSubDir As String) As Boolean
        Return es.Fai(Function() Spacchetta(MimeMessage.Load(mhtFilename), unpackDir, htmlFilename, partsSubDir))
    End Function

    Public Function UnpackMHTString(mhtString As String, unpackDir As String, htmlFilename As String, partsSubDir As String) As Boolean
        Return es.Fai(Function() Spacchetta(MimeMessage.Load(New MemoryStream(Encoding.UTF8.GetBytes(mhtString))), unpackDir, htmlFilename, partsSubDir))
    End Function

    Public Sub AddCacheRoot(dir As String)
        es.Rifiuta()
    End Sub

    Public Function GetCacheRoot(index As Integer) As String
        Return es.NonSupportato(Of String)()
    End Function
End Class
