' Replacement of the commercial Chilkat .NET library (no registry serves it), written for the ten
' types that the BravoNor wrappers (004_BravoNor/src/ChilKatDotNet*.vb, ChilkatDotNet*.vb) call, with
' only the members they call. The work is handed on to MailKit/MimeKit (SMTP, POP3, IMAP, MIME),
' FluentFTP (FTP), System.Security.Cryptography and BouncyCastle (crypto) and HtmlAgilityPack (MHT).
' What would outgrow its callers (S/MIME and CMS signing, SSH tunnels, asynchronous transfers, tree
' synchronisation, MODE Z and the like) fails honestly: False or Nothing, LastMethodSuccess False and
' LastErrorText saying that this replacement does not support it. UnlockComponent accepts no code.
' This file holds the helpers the ten types share; they live outside namespace Chilkat.
Imports System.Runtime.CompilerServices

Namespace Global.ChilkatInterno

    ''' <summary>The status members every replacement type shares: LastMethodSuccess, LastErrorText and the debug log.</summary>
    Public MustInherit Class Componente
        Friend ReadOnly es As New Esito()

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
    End Class

    ''' <summary>Outcome of the last call of one object: LastMethodSuccess, LastErrorText, debug log.</summary>
    Friend Class Esito
        Public Successo As Boolean = True
        Public Testo As String = ""
        Public DebugLogFilePath As String = ""
        Public VerboseLogging As Boolean

        Public ReadOnly Property Html As String
            Get
                Return "<html><body><pre>" & Net.WebUtility.HtmlEncode(Testo) & "</pre></body></html>"
            End Get
        End Property

        Public ReadOnly Property Xml As String
            Get
                Return "<ChilkatLog>" & Security.SecurityElement.Escape(Testo) & "</ChilkatLog>"
            End Get
        End Property

        ''' <summary>
        ''' A successful call empties LastErrorText here, and a failed one leaves only the method
        ''' name and the exception messages, whereas Chilkat's LastErrorText holds a log of the last
        ''' call whether it succeeded or not.
        ''' </summary>
        Public Sub Ok()
            Successo = True
            Testo = ""
        End Sub

        Public Function Errore(Of T)(testoErrore As String, Optional valore As T = Nothing, <CallerMemberName> Optional metodo As String = "") As T
            Successo = False
            Testo = metodo & ": " & testoErrore
            ' The debug log gets a line only for a failed call and only while VerboseLogging is
            ' set, whereas Chilkat's DebugLogFilePath appends the log of each call whenever a path
            ' is set.
            If VerboseLogging AndAlso DebugLogFilePath <> "" Then File.AppendAllText(DebugLogFilePath, Testo & vbCrLf)
            Return valore
        End Function

        Public Function Fallito(testoErrore As String, <CallerMemberName> Optional metodo As String = "") As Boolean
            Return Errore(Of Boolean)(testoErrore, False, metodo)
        End Function

        Public Function NonSupportato(Of T)(Optional valore As T = Nothing, <CallerMemberName> Optional metodo As String = "") As T
            Return Errore(Of T)("not supported by this replacement of the Chilkat library.", valore, metodo)
        End Function

        Public Sub Rifiuta(<CallerMemberName> Optional metodo As String = "")
            NonSupportato(Of Boolean)(False, metodo)
        End Sub

        ''' <summary>Runs one call: success when it returns, the exception's messages in LastErrorText when it throws.</summary>
        Public Function Fai(Of T)(azione As Func(Of T), Optional seErrore As T = Nothing, <CallerMemberName> Optional metodo As String = "") As T
            Try
                Ok()
                Return azione()
            Catch ex As Exception
                Dim testoErrore = ex.Message
                Dim interna = ex.InnerException
                While interna IsNot Nothing
                    testoErrore &= " " & interna.Message
                    interna = interna.InnerException
                End While
                Return Errore(Of T)(testoErrore, seErrore, metodo)
            End Try
        End Function

        Public Function Fai(azione As Action, <CallerMemberName> Optional metodo As String = "") As Boolean
            Return Fai(Function()
                           azione()
                           Return True
                       End Function, False, metodo)
        End Function

        Public Function SalvaErrore(percorso As String) As Boolean
            Try
                File.WriteAllText(percorso, Testo)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>The licence check stays in force: no code is accepted and none is made.</summary>
        Public Function Sblocca() As Boolean
            Return Fallito("this replacement of the Chilkat library accepts no unlock code; the other members work without it.", "UnlockComponent")
        End Function

        Public Shared ReadOnly Property Versione As String
            Get
                ' Gives the version of the assembly that holds this stub, not a Chilkat release
                ' number.
                Return GetType(Esito).Assembly.GetName().Version.ToString()
            End Get
        End Property
    End Class


    ''' <summary>Charsets and the binary-to-text encodings (base64, hex, url, quoted-printable, base32, base58).</summary>
    Friend Module Codifica

        Public Function Charset(nome As String) As Encoding
            Select Case If(nome, "").Trim().ToLowerInvariant()
                Case "", "utf-8", "utf8"
                    Return New UTF8Encoding(False)
                ' "ansi" means code page 1252 here, whereas Chilkat takes the system's ANSI code
                ' page.
                Case "ansi"
                    Return Encoding.GetEncoding(1252)
                Case Else
                    Return Encoding.GetEncoding(nome.Trim())
            End Select
        End Function

        Private Const Base32 As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ234567"
        Private Const Base58 As String = "123456789ABCDEFGHJKLMNPQRSTUVWXYZabcdefghijkmnopqrstuvwxyz"

        Public Function Codifica(dati As Byte(), nome As String) As String
            If dati Is Nothing Then Return Nothing
            Select Case Nome_(nome)
                Case "base64"
                    Return Convert.ToBase64String(dati)
                Case "base64url"
                    Return Convert.ToBase64String(dati).TrimEnd("="c).Replace("+"c, "-"c).Replace("/"c, "_"c)
                Case "hex", "base16"
                    Return BitConverter.ToString(dati).Replace("-", "")
                Case "hexlower"
                    Return BitConverter.ToString(dati).Replace("-", "").ToLowerInvariant()
                Case "url"
                    Return String.Concat(dati.Select(Function(b) If((b >= 48 AndAlso b <= 57) OrElse (b >= 65 AndAlso b <= 90) OrElse (b >= 97 AndAlso b <= 122) OrElse "-_.~".Contains(ChrW(b)), ChrW(b).ToString(), "%" & b.ToString("X2"))))
                Case "quotedprintable", "qp"
                    Dim testo As New StringBuilder()
                    For Each b In dati
                        If (b >= 33 AndAlso b <= 126 AndAlso b <> 61) OrElse b = 32 OrElse b = 13 OrElse b = 10 Then testo.Append(ChrW(b)) Else testo.Append("="c).Append(b.ToString("X2"))
                    Next
                    Return testo.ToString()
                Case "base32"
                    Dim testo As New StringBuilder()
                    For i = 0 To dati.Length * 8 - 1 Step 5
                        Dim v = 0
                        For k = 0 To 4
                            Dim bit = i + k
                            v = (v << 1) Or If(bit < dati.Length * 8, (dati(bit \ 8) >> (7 - bit Mod 8)) And 1, 0)
                        Next
                        testo.Append(Base32(v))
                    Next
                    While testo.Length Mod 8 <> 0
                        testo.Append("="c)
                    End While
                    Return testo.ToString()
                Case "base58"
                    Dim n = New Numerics.BigInteger(dati.Reverse().Concat({CByte(0)}).ToArray())
                    Dim testo As New StringBuilder()
                    While n > 0
                        testo.Insert(0, Base58(CInt(n Mod 58)))
                        n /= 58
                    End While
                    Return New String("1"c, dati.TakeWhile(Function(b) b = 0).Count()) & testo.ToString()
                Case Else
                    Throw New NotSupportedException("encoding " & nome & " not supported by this replacement of the Chilkat library.")
            End Select
        End Function

        Public Function Decodifica(testo As String, nome As String) As Byte()
            If testo Is Nothing Then Return Nothing
            Select Case Nome_(nome)
                Case "base64"
                    Return Convert.FromBase64String(testo.Trim())
                Case "base64url"
                    Dim t = testo.Trim().Replace("-"c, "+"c).Replace("_"c, "/"c)
                    Return Convert.FromBase64String(t & New String("="c, (4 - t.Length Mod 4) Mod 4))
                Case "hex", "base16", "hexlower"
                    Dim t = testo.Replace(" ", "").Replace(vbCr, "").Replace(vbLf, "")
                    Return Enumerable.Range(0, t.Length \ 2).Select(Function(i) Convert.ToByte(t.Substring(i * 2, 2), 16)).ToArray()
                Case "url", "quotedprintable", "qp"
                    Dim segno = If(Nome_(nome) = "url", "%"c, "="c)
                    Dim dati As New List(Of Byte)
                    Dim i = 0
                    While i < testo.Length
                        If testo(i) = segno AndAlso segno = "="c AndAlso testo.Substring(i + 1).StartsWith(vbCrLf) Then
                            i += 3
                        ElseIf testo(i) = segno AndAlso i + 2 < testo.Length Then
                            dati.Add(Convert.ToByte(testo.Substring(i + 1, 2), 16))
                            i += 3
                        Else
                            dati.AddRange(Encoding.UTF8.GetBytes(If(testo(i) = "+"c AndAlso segno = "%"c, " ", testo(i).ToString())))
                            i += 1
                        End If
                    End While
                    Return dati.ToArray()
                Case "base32"
                    Dim bit As New List(Of Integer)
                    For Each c In testo.Trim().TrimEnd("="c).ToUpperInvariant()
                        Dim v = Base32.IndexOf(c)
                        For k = 4 To 0 Step -1
                            bit.Add((v >> k) And 1)
                        Next
                    Next
                    Return Enumerable.Range(0, bit.Count \ 8).Select(Function(i) CByte(Enumerable.Range(0, 8).Sum(Function(k) bit(i * 8 + k) << (7 - k)))).ToArray()
                Case "base58"
                    Dim n = Numerics.BigInteger.Zero
                    For Each c In testo.Trim()
                        n = n * 58 + Base58.IndexOf(c)
                    Next
                    Dim corpo = n.ToByteArray().Reverse().SkipWhile(Function(b) b = 0).ToArray()
                    Return Enumerable.Repeat(CByte(0), testo.TakeWhile(Function(c) c = "1"c).Count()).Concat(corpo).ToArray()
                Case Else
                    Throw New NotSupportedException("encoding " & nome & " not supported by this replacement of the Chilkat library.")
            End Select
        End Function

        Private Function Nome_(nome As String) As String
            Return If(nome, "").Trim().ToLowerInvariant().Replace("-", "").Replace("_", "")
        End Function
    End Module

    ''' <summary>Connection settings that MailMan and Imap share: proxies, timeouts, TLS, local address.</summary>
    Friend Class Rete
        Public SocksHostname, SocksUsername, SocksPassword As String
        Public SocksPort, SocksVersion As Integer
        Public HttpProxyHostname, HttpProxyUsername, HttpProxyPassword, HttpProxyAuthMethod As String
        Public HttpProxyPort As Integer
        Public ConnectTimeout, ReadTimeout As Integer
        Public RequireSslCertVerify As Boolean
        Public SslProtocol, ClientIpAddress, TlsPinSet As String
        Public CertVerificato As Boolean

        Public Shared Function Sicurezza(ssl As Boolean, startTls As Boolean, seDisponibile As Boolean) As MailKit.Security.SecureSocketOptions
            If ssl Then Return MailKit.Security.SecureSocketOptions.SslOnConnect
            If startTls Then Return MailKit.Security.SecureSocketOptions.StartTls
            If seDisponibile Then Return MailKit.Security.SecureSocketOptions.StartTlsWhenAvailable
            Return MailKit.Security.SecureSocketOptions.None
        End Function

        Public Sub Connetti(client As MailKit.MailService, host As String, porta As Integer, opzioni As MailKit.Security.SecureSocketOptions)
            If String.IsNullOrEmpty(host) Then Throw New ArgumentException("no hostname given.")
            ' A TlsPinSet, or an HTTP proxy auth method other than Basic, makes the connect throw
            ' here, whereas Chilkat supports pinning and NTLM proxy authentication.
            If Not String.IsNullOrEmpty(TlsPinSet) Then Throw New NotSupportedException("TLS pinning (TlsPinSet) is not supported by this replacement of the Chilkat library.")
            If Not String.IsNullOrEmpty(HttpProxyAuthMethod) AndAlso Not HttpProxyAuthMethod.Equals("basic", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException("HTTP proxy authentication " & HttpProxyAuthMethod & " is not supported by this replacement of the Chilkat library.")
            Dim credenziali = Function(u As String, p As String) If(String.IsNullOrEmpty(u), Nothing, New Net.NetworkCredential(u, p))
            If Not String.IsNullOrEmpty(SocksHostname) Then
                If SocksVersion = 4 Then
                    client.ProxyClient = New MailKit.Net.Proxy.Socks4aClient(SocksHostname, SocksPort, credenziali(SocksUsername, SocksPassword))
                Else
                    client.ProxyClient = New MailKit.Net.Proxy.Socks5Client(SocksHostname, SocksPort, credenziali(SocksUsername, SocksPassword))
                End If
            ElseIf Not String.IsNullOrEmpty(HttpProxyHostname) Then
                client.ProxyClient = New MailKit.Net.Proxy.HttpProxyClient(HttpProxyHostname, HttpProxyPort, credenziali(HttpProxyUsername, HttpProxyPassword))
            End If
            CertVerificato = False
            client.ServerCertificateValidationCallback = Function(mittente, cert, catena, errori)
                                                             CertVerificato = errori = Net.Security.SslPolicyErrors.None
                                                             Return CertVerificato OrElse Not RequireSslCertVerify
                                                         End Function
            ' Each TLS version named in SslProtocol is enabled and no other, so "TLS 1.2 or
            ' higher" allows only TLS 1.2 here, where Chilkat also allows 1.3; a value with no
            ' "1.", such as "SSL 3.0", leaves the client's default protocols.
            If Not String.IsNullOrEmpty(SslProtocol) AndAlso SslProtocol.Contains("1.") Then
                Dim versioni As Security.Authentication.SslProtocols = 0
                If SslProtocol.Contains("1.0") Then versioni = versioni Or Security.Authentication.SslProtocols.Tls
                If SslProtocol.Contains("1.1") Then versioni = versioni Or Security.Authentication.SslProtocols.Tls11
                If SslProtocol.Contains("1.2") Then versioni = versioni Or Security.Authentication.SslProtocols.Tls12
                If SslProtocol.Contains("1.3") Then versioni = versioni Or Security.Authentication.SslProtocols.Tls13
                client.SslProtocols = versioni
            End If
            If Not String.IsNullOrEmpty(ClientIpAddress) Then client.LocalEndPoint = New Net.IPEndPoint(Net.IPAddress.Parse(ClientIpAddress), 0)
            client.Timeout = If(ConnectTimeout > 0, ConnectTimeout * 1000, -1)
            client.Connect(host, porta, opzioni)
            client.Timeout = If(ReadTimeout > 0, ReadTimeout * 1000, -1)
        End Sub

        ''' <summary>The reason number of a failed connect: 1 no host, 2 host not found, 6 timeout, 7 refused, 99 other.</summary>
        Public Shared Function Motivo(ex As Exception) As Integer
            ' A failed TLS handshake gets 99 here, whereas Chilkat's ConnectFailReason gives TLS
            ' failures their own codes from 100 up.
            If TypeOf ex Is ArgumentException Then Return 1
            Dim s = TryCast(If(TryCast(ex, Net.Sockets.SocketException), ex.InnerException), Net.Sockets.SocketException)
            If s IsNot Nothing Then
                Select Case s.SocketErrorCode
                    Case Net.Sockets.SocketError.HostNotFound, Net.Sockets.SocketError.NoData
                        Return 2
                    Case Net.Sockets.SocketError.TimedOut
                        Return 6
                    Case Net.Sockets.SocketError.ConnectionRefused
                        Return 7
                End Select
            End If
            If TypeOf ex Is TimeoutException Then Return 6
            Return 99
        End Function
    End Class

    ''' <summary>A protocol log kept in memory (SmtpSessionLog, Pop3SessionLog, SessionLog).</summary>
    Friend Class Registro
        Public ReadOnly Flusso As New MemoryStream()

        Public Function Logger() As MailKit.ProtocolLogger
            Return New MailKit.ProtocolLogger(Flusso, True)
        End Function

        Public Overrides Function ToString() As String
            Return Encoding.UTF8.GetString(Flusso.ToArray())
        End Function

        Public Sub Svuota()
            Flusso.SetLength(0)
        End Sub
    End Class

End Namespace
