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

        Public Sub Ok()
            Successo = True
            Testo = ""
        End Sub

        Public Function Errore(Of T)(testoErrore As String, Optional valore As T = Nothing, <CallerMemberName> Optional metodo As String = "") As T
            Successo = False
            Testo = metodo & ": " & testoErrore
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

End Namespace
