' EML, FTP, crypto, encodings, CSV and MHT jobs through the Chilkat wrappers as a VB6 caller uses them.
' FTP runs against vsftpd on 127.0.0.1:21 (setup.sh, user bravotest); the MHT page is served here in-process.
Imports System.IO
Imports System.Net

<Collection("Chilkat servers")>
Public Class ChilkatJobsTests

    ''' <summary>
    ''' Each call makes a new, uniquely named folder under the temp directory, so tests never share
    ''' files; each test removes its own folder at the end.
    ''' </summary>
    Private Shared Function Cartella() As String
        Dim d = Path.Combine(Path.GetTempPath(), "chilkat-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    <Fact>
    Public Sub EmlSaveAndLoadWithAttachment()
        Dim d = Cartella()
        Dim allegato = Path.Combine(d, "dati.bin")
        ' 3000 bytes cycling 0..250 (i Mod 251), so a truncated or text-converted attachment would
        ' fail the byte comparison at the end.
        Dim contenuto = Enumerable.Range(0, 3000).Select(Function(i) CByte(i Mod 251)).ToArray()
        File.WriteAllBytes(allegato, contenuto)
        ' Typed As Object, so every member call below is resolved at run time; a renamed wrapper
        ' member fails only when that call runs, not at compile time.
        Dim em As Object = CreateObject("BravoNor.ChilkatDotNetEmail")
        em.Subject = "Fattura n. 1"
        em.From = "Ufficio <ufficio@localhost>"
        em.AddTo("Cliente", "cliente@localhost")
        em.SetHtmlBody("<p>Vedi allegato</p>")
        em.AddHeaderField("X-Pratica", "42")
        ' AddFileAttachment returns the content type it chose, and a .bin file is expected to get
        ' application/octet-stream.
        Assert.Equal("application/octet-stream", CStr(em.AddFileAttachment(allegato)))
        Dim eml = Path.Combine(d, "messaggio.eml")
        Assert.True(em.SaveEml(eml), em.LastErrorText)

        ' A second, separate object reloads the file, so every assertion below reads what SaveEml
        ' wrote rather than state left in memory.
        Dim letta As Object = CreateObject("BravoNor.ChilkatDotNetEmail")
        Assert.True(letta.LoadEml(eml), letta.LastErrorText)
        Assert.Equal("Fattura n. 1", letta.Subject)
        Assert.Equal("42", letta.GetHeaderField("X-Pratica"))
        Assert.Equal("cliente@localhost", letta.GetToAddr(0))
        Assert.True(CBool(letta.HasHtmlBody()))
        Assert.Equal(1, CInt(letta.NumAttachments))
        Assert.Equal("dati.bin", letta.GetAttachmentFilename(0))
        Assert.Equal(contenuto, DirectCast(letta.GetAttachmentData(0), Byte()))
        ' Index 1 is past the single attachment, so the call is expected to return Nothing and
        ' clear LastMethodSuccess rather than throw.
        Assert.Null(letta.GetAttachmentData(1))
        Assert.False(CBool(letta.LastMethodSuccess))
        Directory.Delete(d, True)
    End Sub

    <Fact>
    Public Sub FtpRoundTripWithListingAndDirectories()
        Dim d = Cartella()
        Dim locale = Path.Combine(d, "su.txt")
        File.WriteAllText(locale, "contenuto FTP")
        Dim ftp As Object = CreateObject("BravoNor.ChilKatDotNetFtp2")
        ' UnlockComponent with any code returns False, yet the connection and transfers below
        ' still succeed, so callers must not treat that False as fatal.
        Assert.False(ftp.UnlockComponent("ANY-CODE"))
        ftp.Hostname = "127.0.0.1"
        ftp.Username = "bravotest"
        ftp.Password = "bravotest"
        ftp.Port = 21
        Assert.True(ftp.Connect(), ftp.LastErrorText)
        ' A random eight-character directory name keeps reruns and leftovers from failed runs from
        ' colliding on the server.
        Dim remota = "ftp" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Assert.True(ftp.CreateRemoteDir(remota), ftp.LastErrorText)
        Assert.True(ftp.ChangeRemoteDir(remota), ftp.LastErrorText)
        ' Only the tail is checked, because the full path depends on the login's home directory on
        ' the server.
        Assert.EndsWith("/" & remota, CStr(ftp.GetCurrentRemoteDir()))
        Assert.True(ftp.PutFile(locale, "a.txt"), ftp.LastErrorText)
        Assert.True(ftp.CreateRemoteDir("sotto"), ftp.LastErrorText)
        ' There are two entries, the uploaded a.txt and the subdirectory sotto; setting
        ' ListPattern to *.txt then drops the directory, leaving 1.
        Assert.Equal(2, CInt(ftp.GetDirCount()))
        ftp.ListPattern = "*.txt"
        Assert.Equal(1, CInt(ftp.GetDirCount()))
        Assert.Equal("a.txt", ftp.GetFilename(0))
        Assert.False(CBool(ftp.GetIsDirectory(0)))
        ' "contenuto FTP" is 13 ASCII characters, and File.WriteAllText writes no byte-order mark,
        ' so the remote size is 13 bytes.
        Assert.Equal(13, CInt(ftp.GetSize(0)))
        Assert.True(ftp.RenameRemoteFile("a.txt", "b.txt"), ftp.LastErrorText)
        Dim scaricato = Path.Combine(d, "giu.txt")
        Assert.True(ftp.GetFile("b.txt", scaricato), ftp.LastErrorText)
        Assert.Equal("contenuto FTP", File.ReadAllText(scaricato))

        ' A missing remote file must return False with a reason in LastErrorText instead of
        ' raising an error.
        Assert.False(ftp.GetFile("manca.txt", Path.Combine(d, "manca.txt")))
        Assert.NotEqual("", CStr(ftp.LastErrorText))

        ' Order matters: the file and the subdirectory go first, then the test moves up with .. so
        ' that the now empty directory can be removed.
        Assert.True(ftp.DeleteRemoteFile("b.txt"), ftp.LastErrorText)
        Assert.True(ftp.RemoveRemoteDir("sotto"), ftp.LastErrorText)
        Assert.True(ftp.ChangeRemoteDir(".."), ftp.LastErrorText)
        Assert.True(ftp.RemoveRemoteDir(remota), ftp.LastErrorText)
        Assert.True(ftp.Disconnect())

        ' The same object is reused after Disconnect, this time with a wrong password, to check
        ' that a failed login returns False with a message.
        ftp.Password = "sbagliata"
        Assert.False(ftp.Connect())
        Assert.NotEqual("", CStr(ftp.LastErrorText))
        Directory.Delete(d, True)
    End Sub

    <Fact>
    Public Sub EncryptDecryptRoundTripAndKnownVector()
        Dim c As Object = CreateObject("BravoNor.ChilkatDotNetCrypt2")
        ' The failed unlock must leave a message naming UnlockComponent, and the encryption below
        ' works regardless.
        Assert.False(c.UnlockComponent("ANY-CODE"))
        Assert.Contains("UnlockComponent", CStr(c.LastErrorText))
        c.CryptAlgorithm = "aes"
        c.CipherMode = "cbc"
        c.KeyLength = 256
        c.EncodingMode = "base64"
        c.Charset = "utf-8"
        ' The hex key is 32 bytes to match KeyLength 256, and the IV is 16 bytes, the AES block
        ' size.
        c.SetEncodedKey("000102030405060708090A0B0C0D0E0F101112131415161718191A1B1C1D1E1F", "hex")
        c.SetEncodedIV("0F0E0D0C0B0A09080706050403020100", "hex")
        ' With base64 and utf-8 set, the string is converted to UTF-8 bytes, encrypted and
        ' returned as base64; the accented letters check that the charset survives
        ' DecryptStringENC.
        Dim cifrato As String = c.EncryptStringENC("Dati riservati: è così")
        Assert.NotEqual("Dati riservati: è così", cifrato)
        Assert.Equal("Dati riservati: è così", c.DecryptStringENC(cifrato))

        ' NIST SP 800-38A F.2.1, AES-128-CBC, first block (PKCS#7 padding adds a second block).
        c.KeyLength = 128
        ' From here EncryptEncoded takes hex input and returns hex output, expected in uppercase
        ' since StartsWith compares exactly.
        c.EncodingMode = "hex"
        c.SetEncodedKey("2b7e151628aed2a6abf7158809cf4f3c", "hex")
        c.SetEncodedIV("000102030405060708090a0b0c0d0e0f", "hex")
        Assert.StartsWith("7649ABAC8119B246CEE98E9B12E9197D", CStr(c.EncryptEncoded("6bc1bee22e409f96e93d7e117393172a")))
    End Sub

    <Fact>
    Public Sub HashAndHmacKnownVectors()
        Dim c As Object = CreateObject("BravoNor.ChilkatDotNetCrypt2")
        c.HashAlgorithm = "sha256"
        c.EncodingMode = "hex"
        c.Charset = "utf-8"
        ' The expected digests are uppercase hex because EncodingMode is hex and Assert.Equal
        ' compares strings exactly.
        Assert.Equal("BA7816BF8F01CFEA414140DE5DAE2223B00361A396177A9CB410FF61F20015AD", c.HashStringENC("abc"))
        c.HashAlgorithm = "md5"
        Assert.Equal("900150983CD24FB0D6963F7D28E17F72", c.HashStringENC("abc"))
        ' RFC 4231, test case 2.
        c.HashAlgorithm = "sha256"
        ' The HMAC uses the current HashAlgorithm, so sha256 is set again after the md5 check.
        c.SetHmacKeyString("Jefe")
        Assert.Equal("5BDCC146BF60754E6A042426089575C75A003F089D2739839DEC58B964EC3843", c.HmacStringENC("what do ya want for nothing?"))
        ' An algorithm the wrapper does not support yields Nothing, not an exception, with the
        ' reason in LastErrorText.
        c.HashAlgorithm = "haval"
        Assert.Null(c.HashStringENC("abc"))
        Assert.Contains("not supported", CStr(c.LastErrorText))
    End Sub

    <Fact>
    Public Sub EncodeAndDecode()
        Dim c As Object = CreateObject("BravoNor.ChilkatDotNetCrypt2")
        Dim dati = Text.Encoding.ASCII.GetBytes("foobar")
        Assert.Equal("Zm9vYmFy", c.Encode(dati, "base64"))
        Assert.Equal("666F6F626172", c.Encode(dati, "hex"))
        ' Base32 carries 5 bits per character, so the 48 bits of the 6 bytes need 10 characters
        ' (50 bits); output is padded to a multiple of 8, so 6 '=' follow.
        Assert.Equal("MZXW6YTBOI======", c.Encode(dati, "base32"))
        Assert.Equal(dati, DirectCast(c.Decode("MZXW6YTBOI======", "base32"), Byte()))
        Assert.Equal("t1Zv2yaZ", c.Encode(dati, "base58"))
        Assert.Equal(dati, DirectCast(c.Decode("t1Zv2yaZ", "base58"), Byte()))
        ' EncodeString first converts with the named charset: in UTF-8 è is C3 A8, each byte is
        ' written as %XX and the space as %20; the quoted-printable decode reverses the same steps
        ' with =XX.
        Assert.Equal("a%20b%C3%A8", c.EncodeString("a bè", "utf-8", "url"))
        Assert.Equal("a bè", c.DecodeString("a=20b=C3=A8", "utf-8", "quoted-printable"))
        ' ReEncode goes from hex straight to base64; hex 666F6F626172 is the bytes of foobar, so
        ' the result matches the base64 form above.
        Assert.Equal("Zm9vYmFy", c.ReEncode("666F6F626172", "hex", "base64"))
        ' In ISO-8859-1 è is a single byte, so the text round-trips only because both calls name
        ' the same charset.
        Assert.Equal("bè", c.BytesToString(DirectCast(c.StringToBytes("bè", "iso-8859-1"), Byte()), "iso-8859-1"))
        ' An unknown encoding name gives Nothing and a False LastMethodSuccess, not an exception.
        Assert.Null(c.Decode("xyz", "nessuna"))
        Assert.False(CBool(c.LastMethodSuccess))
    End Sub

    <Fact>
    Public Sub CsvEditAndSave()
        Dim d = Cartella()
        Dim csv As Object = CreateObject("BravoNor.ChilKatDotNetCsv")
        ' Delimiter and HasColumnNames are set before loading, because they decide how lines are
        ' split and whether the first line becomes column names.
        csv.Delimiter = ";"
        csv.HasColumnNames = True
        ' The quoted "a;b" must stay one cell although it holds the delimiter, and the trailing ;
        ' gives Bianchi an empty Note; the header is not counted, hence 2 rows and 3 columns.
        Assert.True(csv.LoadFromString("Codice;Nome;Note" & vbCrLf & "1;Rossi;""a;b""" & vbCrLf & "2;Bianchi;" & vbCrLf), csv.LastErrorText)
        Assert.Equal(2, CInt(csv.NumRows))
        Assert.Equal(3, CInt(csv.NumColumns))
        Assert.Equal("Nome", csv.GetColumnName(1))
        Assert.Equal("a;b", csv.GetCell(0, 2))
        ' Row indexes skip the header, so row 1 is Bianchi; SetCell on row 2, which does not exist
        ' yet, adds a row.
        Assert.True(csv.SetCellByName(1, "Note", "disse ""sì"""))
        Assert.True(csv.SetCell(2, 0, "3"))
        Dim file = Path.Combine(d, "dati.csv")
        Assert.True(csv.SaveFile(file), csv.LastErrorText)
        ' On save, the cell holding quotes is enclosed in quotes with each inner quote doubled,
        ' "a;b" keeps its quotes, and the added row holds only its single cell with no empty
        ' columns after it.
        Assert.Equal("Codice;Nome;Note" & vbCrLf & "1;Rossi;""a;b""" & vbCrLf & "2;Bianchi;""disse """"sì""""""" & vbCrLf & "3" & vbCrLf, IO.File.ReadAllText(file))

        Dim riletto As Object = CreateObject("BravoNor.ChilKatDotNetCsv")
        riletto.Delimiter = ";"
        riletto.HasColumnNames = True
        Assert.True(riletto.LoadFile(file), riletto.LastErrorText)
        Assert.Equal("disse ""sì""", riletto.GetCellByName(1, "Note"))
        ' Row 5 is past the end, so the call gives Nothing and a False LastMethodSuccess.
        Assert.Null(riletto.GetCell(5, 0))
        Assert.False(CBool(riletto.LastMethodSuccess))
        Directory.Delete(d, True)
    End Sub

    <Fact>
    Public Sub MhtOfALocalPage()
        ' Binding to port 0 lets the OS choose a free port; the listener is stopped at once and
        ' only the number is kept, because the HttpListener prefix needs an explicit port.
        Dim libera As New Sockets.TcpListener(IPAddress.Loopback, 0)
        libera.Start()
        Dim porta = DirectCast(libera.LocalEndpoint, IPEndPoint).Port
        libera.Stop()
        Dim immagine = Enumerable.Range(0, 500).Select(Function(i) CByte(i Mod 256)).ToArray()
        ' Maps each path to a content type and body; the page refers to the stylesheet and the
        ' image by relative URL and holds a script that must be dropped.
        Dim pagine As New Dictionary(Of String, Tuple(Of String, Byte())) From {
            {"/pagina.html", Tuple.Create("text/html", Text.Encoding.UTF8.GetBytes("<html><head><title>Prova</title><link rel=""stylesheet"" href=""stile.css""></head><body><img src=""img/logo.png""><script>x=1</script></body></html>"))},
            {"/stile.css", Tuple.Create("text/css", Text.Encoding.UTF8.GetBytes("body{color:red}"))},
            {"/img/logo.png", Tuple.Create("image/png", immagine)}}
        Using server As New HttpListener()
            server.Prefixes.Add("http://127.0.0.1:" & porta & "/")
            server.Start()
            ' Serves requests on a worker until Stop, which makes GetContext throw so that the
            ' Catch ends the loop; unknown paths get 404, which the manca.html case relies on.
            Dim servizio = Threading.Tasks.Task.Run(
                Sub()
                    While server.IsListening
                        Try
                            Dim ctx = server.GetContext()
                            Dim p As Tuple(Of String, Byte()) = Nothing
                            If pagine.TryGetValue(ctx.Request.Url.AbsolutePath, p) Then
                                ctx.Response.ContentType = p.Item1
                                ctx.Response.OutputStream.Write(p.Item2, 0, p.Item2.Length)
                            Else
                                ctx.Response.StatusCode = 404
                            End If
                            ctx.Response.Close()
                        Catch ex As Exception
                            Exit While
                        End Try
                    End While
                End Sub)
            Dim d = Cartella()
            Dim mht As Object = CreateObject("BravoNor.ChilKatDotNetMht")
            Assert.False(mht.UnlockComponent("ANY-CODE"))
            mht.NoScripts = True
            Dim percorso = Path.Combine(d, "pagina.mht")
            ' The page and the resources it references are saved as one multipart/related file,
            ' each part labelled with its absolute URL in Content-Location.
            Assert.True(mht.GetAndSaveMHT("http://127.0.0.1:" & porta & "/pagina.html", percorso), mht.LastErrorText)
            Dim testo = File.ReadAllText(percorso)
            Assert.Contains("multipart/related", testo)
            Assert.Contains("Content-Location: http://127.0.0.1:" & porta & "/img/logo.png", testo)
            Assert.DoesNotContain("x=1", testo)

            ' The page is unpacked as index.html in d and its resources under parti, with the
            ' page's references rewritten to those relative paths.
            Assert.True(mht.UnpackMHT(percorso, d, "index.html", "parti"), mht.LastErrorText)
            ' Only the two resources land in parti; the names are sorted because GetFiles returns
            ' them in no fixed order.
            Assert.Equal({"logo.png", "stile.css"}, Directory.GetFiles(Path.Combine(d, "parti")).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
            Assert.Equal(immagine, File.ReadAllBytes(Path.Combine(d, "parti", "logo.png")))
            Assert.Equal("body{color:red}", File.ReadAllText(Path.Combine(d, "parti", "stile.css")))
            Dim html = File.ReadAllText(Path.Combine(d, "index.html"))
            Assert.Contains("src=""parti/logo.png""", html)

            File.WriteAllBytes(Path.Combine(d, "c.png"), immagine)
            ' The first image path does not exist, yet the conversion must still succeed and embed
            ' only c.png, so exactly one image/png part appears.
            Dim eml As String = mht.HtmlToEML("<html><body><img src=""" & Path.Combine(d, "manca.png") & """><img src=""" & Path.Combine(d, "c.png") & """></body></html>")
            Assert.True(eml <> "", mht.LastErrorText)
            Assert.Single(Text.RegularExpressions.Regex.Matches(eml, "Content-Type: image/png"))

            ' The server answers 404 for this path, which must make GetAndSaveMHT return False
            ' with a reason.
            Assert.False(mht.GetAndSaveMHT("http://127.0.0.1:" & porta & "/manca.html", percorso))
            Assert.NotEqual("", CStr(mht.LastErrorText))
            ' Stopping the listener unblocks GetContext on the worker and ends its loop before the
            ' folder is deleted.
            server.Stop()
            Directory.Delete(d, True)
        End Using
    End Sub
End Class
