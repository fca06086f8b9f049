' Replacement of Chilkat.Email for the BravoNor wrappers: one email message (a MimeKit MimeMessage). See Supporto.vb.
Imports MimeKit
Imports MimeKit.Cryptography
Imports MimeKit.Utils

Public Class Email
    Inherits ChilkatInterno.Componente
    Implements IDisposable

    ''' <summary>
    ''' Dispose has an empty body in this stub and frees nothing, unlike Chilkat's Email, whose
    ''' Dispose releases the native object; the MimeMessage and the part lists stay reachable until
    ''' the Email itself is collected.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Friend msg As MimeMessage
    Private corpi As New List(Of MimePart)
    Private corpoBinario As MimePart
    Private allegati As New List(Of MimePart)
    Private correlati As New List(Of MimePart)
    Private messaggi As New List(Of MessagePart)
    Private digest As New List(Of MimeMessage)
    Private rapporti As New List(Of MimeEntity)
    Private sostituzioni As New List(Of KeyValuePair(Of String, String))
    Private _charset As String = "utf-8"
    Private eraReport As Boolean
    Friend UidlLetto As String
    Friend ImapUid As Integer = -1
    Friend ImapSize As Integer
    Friend ImapFlags As New List(Of String)

    Public Sub New()
        msg = New MimeMessage()
    End Sub

    Friend Sub New(messaggio As MimeMessage)
        Scomponi(messaggio)
    End Sub

#Region "Building and reading the MIME tree"

    ''' <summary>Splits a message into bodies, related items, attachments, attached messages, digests and reports.</summary>
    Private Sub Scomponi(messaggio As MimeMessage)
        msg = messaggio
        corpi.Clear() : allegati.Clear() : correlati.Clear() : messaggi.Clear() : digest.Clear() : rapporti.Clear()
        corpoBinario = Nothing
        eraReport = TypeOf messaggio.Body Is MultipartReport
        Visita(messaggio.Body, False)
        Dim primo = corpi.OfType(Of TextPart)().FirstOrDefault()
        If primo IsNot Nothing AndAlso primo.ContentType.Charset IsNot Nothing Then _charset = primo.ContentType.Charset
    End Sub

    Private Sub Visita(entita As MimeEntity, dentroRelated As Boolean)
        If entita Is Nothing Then Return
        If TypeOf entita Is MultipartRelated Then
            Dim rel = DirectCast(entita, MultipartRelated)
            Dim radice = rel.Root
            Visita(radice, False)
            For Each figlio In rel.Where(Function(f) f IsNot radice)
                If TypeOf figlio Is MimePart Then correlati.Add(DirectCast(figlio, MimePart)) Else Visita(figlio, True)
            Next
        ElseIf TypeOf entita Is MultipartReport Then
            Dim rep = DirectCast(entita, MultipartReport)
            If rep.Count > 0 Then Visita(rep(0), False)
            For Each figlio In rep.Skip(1)
                rapporti.Add(figlio)
            Next
        ElseIf TypeOf entita Is Multipart Then
            Dim mp = DirectCast(entita, Multipart)
            For Each figlio In mp
                If mp.ContentType.MediaSubtype.Equals("digest", StringComparison.OrdinalIgnoreCase) AndAlso TypeOf figlio Is MessagePart Then
                    digest.Add(DirectCast(figlio, MessagePart).Message)
                Else
                    Visita(figlio, dentroRelated)
                End If
            Next
        ElseIf TypeOf entita Is MessagePart Then
            messaggi.Add(DirectCast(entita, MessagePart))
        ElseIf TypeOf entita Is MimePart Then
            Dim parte = DirectCast(entita, MimePart)
            Dim tipo = parte.ContentType
            If parte.IsAttachment Then
                allegati.Add(parte)
            ElseIf dentroRelated Then
                correlati.Add(parte)
            ElseIf TypeOf parte Is TextPart AndAlso Not corpi.Any(Function(c) c.ContentType.MimeType.Equals(tipo.MimeType, StringComparison.OrdinalIgnoreCase)) Then
                corpi.Add(parte)
            ElseIf corpi.Count = 0 AndAlso msg.Body Is parte Then
                corpoBinario = parte
            Else
                allegati.Add(parte)
            End If
        End If
    End Sub

    ''' <summary>Puts the parts back into one MIME tree (alternative bodies, related items, attachments) and returns the message.</summary>
    Friend Function Costruisci() As MimeMessage
        Dim corpo As MimeEntity = corpoBinario
        If corpo Is Nothing Then
            Dim alternative As New List(Of MimeEntity)
            For Each c In corpi
                Dim parte As MimeEntity = ConSostituzioni(c)
                If c.ContentType.IsMimeType("text", "html") AndAlso correlati.Count > 0 Then
                    Dim rel As New MultipartRelated()
                    rel.Add(parte)
                    For Each r In correlati
                        rel.Add(r)
                    Next
                    parte = rel
                End If
                alternative.Add(parte)
            Next
            If alternative.Count = 0 Then
                corpo = NuovoTesto("plain", "")
            ElseIf alternative.Count = 1 Then
                corpo = alternative(0)
            Else
                Dim alt As New MultipartAlternative()
                For Each a In alternative
                    alt.Add(a)
                Next
                corpo = alt
            End If
        End If
        If allegati.Count + messaggi.Count > 0 Then
            Dim misto As New Multipart("mixed") From {corpo}
            For Each a In allegati
                misto.Add(a)
            Next
            For Each m In messaggi
                misto.Add(m)
            Next
            corpo = misto
        End If
        msg.Body = corpo
        Return msg
    End Function

    Private Function ConSostituzioni(parte As MimePart) As MimePart
        If sostituzioni.Count = 0 OrElse Not TypeOf parte Is TextPart Then Return parte
        Dim testo = DirectCast(parte, TextPart).Text
        For Each s In sostituzioni
            testo = testo.Replace(s.Key, s.Value)
        Next
        Dim nuova = NuovoTesto(parte.ContentType.MediaSubtype, testo)
        nuova.ContentType.Charset = parte.ContentType.Charset
        Return nuova
    End Function

    Private Function NuovoTesto(sottotipo As String, testo As String) As TextPart
        Dim parte As New TextPart(sottotipo)
        parte.SetText(Codifica.Charset(_charset), If(testo, ""))
        Return parte
    End Function

    Private Function Corpo(sottotipo As String) As TextPart
        Return corpi.OfType(Of TextPart)().FirstOrDefault(Function(c) c.ContentType.IsMimeType("text", sottotipo))
    End Function

    Private Sub ImpostaCorpo(tipo As String, testo As String)
        corpoBinario = Nothing
        Dim ct = ContentType.Parse(tipo)
        Dim nuovo = NuovoTesto(ct.MediaSubtype, testo)
        For Each p In ct.Parameters
            If Not p.Name.Equals("charset", StringComparison.OrdinalIgnoreCase) Then nuovo.ContentType.Parameters.Add(p.Name, p.Value)
        Next
        Dim i = corpi.FindIndex(Function(c) c.ContentType.IsMimeType(ct.MediaType, ct.MediaSubtype))
        If i >= 0 Then corpi(i) = nuovo Else corpi.Add(nuovo)
    End Sub

    Private Shared Function Dati(parte As MimeEntity) As Byte()
        Using ms As New MemoryStream()
            If TypeOf parte Is MimePart Then
                DirectCast(parte, MimePart).Content.DecodeTo(ms)
            ElseIf TypeOf parte Is MessagePart Then
                DirectCast(parte, MessagePart).Message.WriteTo(ms)
            Else
                parte.WriteTo(ms)
            End If
            Return ms.ToArray()
        End Using
    End Function

    Private Shared Function Testo(parte As MimeEntity, charset As String, crlf As Boolean) As String
        Dim t As String
        If TypeOf parte Is TextPart AndAlso String.IsNullOrEmpty(charset) Then
            t = DirectCast(parte, TextPart).Text
        Else
            t = Codifica.Charset(If(String.IsNullOrEmpty(charset), "utf-8", charset)).GetString(Dati(parte))
        End If
        If crlf Then t = t.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        Return t
    End Function

    Private Shared Function NuovaParte(nomeFile As String, contenuto As Byte(), tipo As String) As MimePart
        Dim parte As New MimePart(If(String.IsNullOrEmpty(tipo), MimeTypes.GetMimeType(nomeFile), tipo)) With {
            .Content = New MimeContent(New MemoryStream(contenuto)),
            .ContentTransferEncoding = ContentEncoding.Base64}
        If Not String.IsNullOrEmpty(nomeFile) Then parte.FileName = Path.GetFileName(nomeFile)
        Return parte
    End Function

    ''' <summary>A parameter (attrName) of a header field (fieldName) of a part, e.g. Content-Type's name.</summary>
    Private Shared Function Attributo(parte As MimeEntity, fieldName As String, attrName As String) As String
        Dim valore = parte.Headers(fieldName)
        If valore Is Nothing Then Return Nothing
        For Each p In valore.Split(";"c).Skip(1)
            Dim kv = p.Split({"="c}, 2)
            If kv.Length = 2 AndAlso kv(0).Trim().Equals(attrName, StringComparison.OrdinalIgnoreCase) Then Return kv(1).Trim().Trim(""""c)
        Next
        Return Nothing
    End Function

    Private Function Elemento(Of T)(lista As List(Of T), index As Integer) As T
        If index < 0 OrElse index >= lista.Count Then Throw New ArgumentOutOfRangeException("index", "index " & index & " out of range (" & lista.Count & " items).")
        Return lista(index)
    End Function

    Private Function Salva(parte As MimePart, dirPath As String) As String
        Directory.CreateDirectory(dirPath)
        Dim nome = If(parte.FileName, "attachment.dat")
        Dim percorso = Path.Combine(dirPath, Path.GetFileName(nome))
        If Not OverwriteExisting AndAlso File.Exists(percorso) Then
            percorso = Path.Combine(dirPath, Path.GetFileNameWithoutExtension(nome) & "_" & Guid.NewGuid().ToString("N").Substring(0, 8) & Path.GetExtension(nome))
        End If
        File.WriteAllBytes(percorso, Dati(parte))
        Return percorso
    End Function

#End Region

#Region "Properties"

    Public Property Body As String
        Get
            Dim c = If(Corpo("html"), Corpo("plain"))
            Return If(c Is Nothing, "", c.Text)
        End Get
        Set(value As String)
            ImpostaCorpo(If(Corpo("html") IsNot Nothing, "text/html", "text/plain"), value)
        End Set
    End Property

    Public Property BounceAddress As String

    Public Property Charset As String
        Get
            Return _charset
        End Get
        Set(value As String)
            _charset = value
            For i = 0 To corpi.Count - 1
                If TypeOf corpi(i) Is TextPart Then DirectCast(corpi(i), TextPart).SetText(Codifica.Charset(value), DirectCast(corpi(i), TextPart).Text)
            Next
        End Set
    End Property

    Public ReadOnly Property Decrypted As Boolean
        Get
            ' Always False in this stub, which never decrypts a message, unlike Chilkat, where
            ' Decrypted is True after an encrypted email was received and successfully decrypted;
            ' ReceivedEncrypted can still be True here while this stays False.
            Return False
        End Get
    End Property

    Public Property EmailDate As Date
        Get
            Return msg.Date.UtcDateTime
        End Get
        Set(value As Date)
            msg.Date = New DateTimeOffset(DateTime.SpecifyKind(value, DateTimeKind.Utc))
        End Set
    End Property

    Public Property EmailDateStr As String
        Get
            Return msg.Headers(HeaderId.Date)
        End Get
        Set(value As String)
            msg.Headers(HeaderId.Date) = value
        End Set
    End Property

    Public ReadOnly Property EncryptedBy As String
        Get
            ' Always empty in this stub, unlike Chilkat, which reports the certificate that
            ' decrypted a received encrypted email.
            Return ""
        End Get
    End Property

    Public Property FileDistList As String

    Public Property From As String
        Get
            Return If(msg.From.Count = 0, "", msg.From(0).ToString())
        End Get
        Set(value As String)
            msg.From.Clear()
            If Not String.IsNullOrEmpty(value) Then msg.From.Add(MailboxAddress.Parse(value))
        End Set
    End Property

    Private Function Mittente() As MailboxAddress
        Dim m = msg.From.Mailboxes.FirstOrDefault()
        If m Is Nothing Then
            m = New MailboxAddress("", "")
            msg.From.Add(m)
        End If
        Return m
    End Function

    Public Property FromAddress As String
        Get
            Return If(msg.From.Mailboxes.FirstOrDefault()?.Address, "")
        End Get
        Set(value As String)
            Mittente().Address = value
        End Set
    End Property

    Public Property FromName As String
        Get
            Return If(msg.From.Mailboxes.FirstOrDefault()?.Name, "")
        End Get
        Set(value As String)
            Mittente().Name = value
        End Set
    End Property

    Public ReadOnly Property Header As String
        Get
            Using ms As New MemoryStream()
                msg.Headers.WriteTo(ms)
                Return Encoding.UTF8.GetString(ms.ToArray())
            End Using
        End Get
    End Property

    Public ReadOnly Property Language As String
        Get
            Return es.NonSupportato(Of String)("")
        End Get
    End Property

    Public Property LocalDate As Date
        Get
            Return msg.Date.LocalDateTime
        End Get
        Set(value As Date)
            msg.Date = New DateTimeOffset(DateTime.SpecifyKind(value, DateTimeKind.Local))
        End Set
    End Property

    Public Property LocalDateStr As String
        Get
            Return msg.Date.ToLocalTime().ToString("ddd, dd MMM yyyy HH:mm:ss zzz", Globalization.CultureInfo.InvariantCulture).Remove(29, 1)
        End Get
        Set(value As String)
            msg.Headers(HeaderId.Date) = value
        End Set
    End Property

    Public Property Mailer As String
        Get
            Return msg.Headers(HeaderId.XMailer)
        End Get
        Set(value As String)
            msg.Headers(HeaderId.XMailer) = value
        End Set
    End Property

    Public ReadOnly Property NumAlternatives As Integer
        Get
            Return If(corpi.Count > 1, corpi.Count, 0)
        End Get
    End Property

    Public ReadOnly Property NumAttachedMessages As Integer
        Get
            Return messaggi.Count
        End Get
    End Property

    Public ReadOnly Property NumAttachments As Integer
        Get
            Return allegati.Count
        End Get
    End Property

    Public ReadOnly Property NumBcc As Integer
        Get
            Return msg.Bcc.Mailboxes.Count()
        End Get
    End Property

    Public ReadOnly Property NumCC As Integer
        Get
            Return msg.Cc.Mailboxes.Count()
        End Get
    End Property

    Public ReadOnly Property NumDaysOld As Integer
        Get
            Return CInt(Math.Floor((DateTimeOffset.Now - msg.Date).TotalDays))
        End Get
    End Property

    Public ReadOnly Property NumDigests As Integer
        Get
            Return digest.Count
        End Get
    End Property

    Public ReadOnly Property NumHeaderFields As Integer
        Get
            Return msg.Headers.Count
        End Get
    End Property

    Public ReadOnly Property NumRelatedItems As Integer
        Get
            Return correlati.Count
        End Get
    End Property

    Public ReadOnly Property NumReplacePatterns As Integer
        Get
            Return sostituzioni.Count
        End Get
    End Property

    Public ReadOnly Property NumReports As Integer
        Get
            Return rapporti.Count
        End Get
    End Property

    Public ReadOnly Property NumTo As Integer
        Get
            Return msg.To.Mailboxes.Count()
        End Get
    End Property

    Public Property OaepHash As String = "sha256"
    Public Property OaepMgfHash As String = "sha256"
    Public Property OaepPadding As Boolean
    Public Property OverwriteExisting As Boolean = True
    Public Property Pkcs7CryptAlg As String = "aes"
    Public Property Pkcs7KeyLength As Integer = 128
    Public Property PreferredCharset As String
    Public Property PrependHeaders As Boolean

    Public ReadOnly Property ReceivedEncrypted As Boolean
        Get
            Dim p = TryCast(msg.Body, ApplicationPkcs7Mime)
            Return p IsNot Nothing AndAlso p.SecureMimeType = SecureMimeType.EnvelopedData
        End Get
    End Property

    Public ReadOnly Property ReceivedSigned As Boolean
        Get
            Dim p = TryCast(msg.Body, ApplicationPkcs7Mime)
            Return TypeOf msg.Body Is Cryptography.MultipartSigned OrElse (p IsNot Nothing AndAlso p.SecureMimeType = SecureMimeType.SignedData)
        End Get
    End Property

    Public Property ReplyTo As String
        Get
            Return msg.ReplyTo.ToString()
        End Get
        Set(value As String)
            msg.ReplyTo.Clear()
            If Not String.IsNullOrEmpty(value) Then msg.ReplyTo.AddRange(InternetAddressList.Parse(value))
        End Set
    End Property

    Public Property ReturnReceipt As Boolean
        Get
            Return msg.Headers.Contains("Disposition-Notification-To")
        End Get
        Set(value As Boolean)
            msg.Headers.RemoveAll("Disposition-Notification-To")
            If value Then msg.Headers.Add("Disposition-Notification-To", If(msg.From.Count > 0, msg.From.ToString(), ""))
        End Set
    End Property

    Public Property SendEncrypted As Boolean

    Public Property Sender As String
        Get
            Return If(msg.Sender Is Nothing, "", msg.Sender.ToString())
        End Get
        Set(value As String)
            msg.Sender = If(String.IsNullOrEmpty(value), Nothing, MailboxAddress.Parse(value))
        End Set
    End Property

    Public Property SendSigned As Boolean

    Public ReadOnly Property SignaturesValid As Boolean
        Get
            ' Always False in this stub, which verifies no signature, unlike Chilkat, where it is
            ' True when a received signed email's signatures checked out; ReceivedSigned only
            ' looks at the body type, so a signed message reads as signed but never as valid.
            Return False
        End Get
    End Property

    Public ReadOnly Property SignedBy As String
        Get
            ' Always empty in this stub, unlike Chilkat, which gives the signer taken from the
            ' certificate of a verified signed email.
            Return ""
        End Get
    End Property

    Public Property SigningAlg As String = "pkcs1-v1_5"
    Public Property SigningHashAlg As String = "sha256"

    Public ReadOnly Property Size As Integer
        Get
            Return GetMimeBinary().Length
        End Get
    End Property

    Public Property Subject As String
        Get
            Return If(msg.Subject, "")
        End Get
        Set(value As String)
            msg.Subject = value
        End Set
    End Property

    Public ReadOnly Property Uidl As String
        Get
            Return If(UidlLetto, If(msg.Headers("X-UIDL"), ""))
        End Get
    End Property

    Public Property UnpackUseRelPaths As Boolean = True

#End Region

#Region "Recipients and header fields"

    Private Function Aggiungi(lista As InternetAddressList, friendlyName As String, emailAddress As String) As Boolean
        If String.IsNullOrWhiteSpace(emailAddress) Then Return es.Fallito("no email address given.")
        Return es.Fai(Sub() lista.Add(New MailboxAddress(friendlyName, emailAddress.Trim())))
    End Function

    Public Function AddBcc(friendlyName As String, emailAddress As String) As Boolean
        Return Aggiungi(msg.Bcc, friendlyName, emailAddress)
    End Function

    Public Function AddCC(friendlyName As String, emailAddress As String) As Boolean
        Return Aggiungi(msg.Cc, friendlyName, emailAddress)
    End Function

    Public Function AddTo(friendlyName As String, emailAddress As String) As Boolean
        Return Aggiungi(msg.To, friendlyName, emailAddress)
    End Function

    Public Function AddMultipleBcc(commaSeparatedAddresses As String) As Boolean
        Return es.Fai(Sub() msg.Bcc.AddRange(InternetAddressList.Parse(commaSeparatedAddresses)))
    End Function

    Public Function AddMultipleCC(commaSeparatedAddresses As String) As Boolean
        Return es.Fai(Sub() msg.Cc.AddRange(InternetAddressList.Parse(commaSeparatedAddresses)))
    End Function

    Public Function AddMultipleTo(commaSeparatedAddresses As String) As Boolean
        Return es.Fai(Sub() msg.To.AddRange(InternetAddressList.Parse(commaSeparatedAddresses)))
    End Function

    Public Sub ClearBcc()
        msg.Bcc.Clear()
    End Sub

    Public Sub ClearCC()
        msg.Cc.Clear()
    End Sub

    Public Sub ClearTo()
        msg.To.Clear()
    End Sub

    Private Function Indirizzo(lista As InternetAddressList, index As Integer) As MailboxAddress
        Return es.Fai(Function() Elemento(lista.Mailboxes.ToList(), index))
    End Function

    Public Function GetBcc(index As Integer) As String
        Return Indirizzo(msg.Bcc, index)?.ToString()
    End Function

    Public Function GetBccAddr(index As Integer) As String
        Return Indirizzo(msg.Bcc, index)?.Address
    End Function

    Public Function GetBccName(index As Integer) As String
        Return Indirizzo(msg.Bcc, index)?.Name
    End Function

    Public Function GetCC(index As Integer) As String
        Return Indirizzo(msg.Cc, index)?.ToString()
    End Function

    Public Function GetCcAddr(index As Integer) As String
        Return Indirizzo(msg.Cc, index)?.Address
    End Function

    Public Function GetCcName(index As Integer) As String
        Return Indirizzo(msg.Cc, index)?.Name
    End Function

    Public Function GetTo(index As Integer) As String
        Return Indirizzo(msg.To, index)?.ToString()
    End Function

    Public Function GetToAddr(index As Integer) As String
        Return Indirizzo(msg.To, index)?.Address
    End Function

    Public Function GetToName(index As Integer) As String
        Return Indirizzo(msg.To, index)?.Name
    End Function

    ''' <summary>Sets the field, replacing any it had; AddHeaderField2 adds one more occurrence.</summary>
    Public Sub AddHeaderField(fieldName As String, fieldValue As String)
        es.Fai(Sub() msg.Headers(fieldName) = fieldValue)
    End Sub

    Public Sub AddHeaderField2(fieldName As String, fieldValue As String)
        es.Fai(Sub() msg.Headers.Add(fieldName, fieldValue))
    End Sub

    Public Function GetHeaderField(fieldName As String) As String
        Dim v = msg.Headers(fieldName)
        If v Is Nothing Then Return es.Errore(Of String)("no header field " & fieldName, "")
        es.Ok()
        Return v.Trim()
    End Function

    Public Function GetHeaderFieldName(index As Integer) As String
        Return es.Fai(Function() msg.Headers(index).Field)
    End Function

    Public Function GetHeaderFieldValue(index As Integer) As String
        Return es.Fai(Function() msg.Headers(index).Value.Trim())
    End Function

    Public Function GetMbHeaderField(fieldName As String, charset As String) As Byte()
        Dim v = GetHeaderField(fieldName)
        Return If(es.Successo, Codifica.Charset(charset).GetBytes(v), Nothing)
    End Function

    Public Function HasHeaderMatching(fieldName As String, valuePattern As String, caseSensitive As Boolean) As Boolean
        Dim confronto = If(caseSensitive, CompareMethod.Binary, CompareMethod.Text)
        Return msg.Headers.Where(Function(h) h.Field.Equals(fieldName, StringComparison.OrdinalIgnoreCase)).
            Any(Function(h) Microsoft.VisualBasic.CompilerServices.LikeOperator.LikeString(h.Value.Trim(), valuePattern, confronto))
    End Function

    Public Sub RemoveHeaderField(fieldName As String)
        msg.Headers.RemoveAll(fieldName)
    End Sub

#End Region

#Region "Bodies"

    Public Function AddHtmlAlternativeBody(body As String) As Boolean
        ImpostaCorpo("text/html", body)
        es.Ok()
        Return True
    End Function

    Public Function AddPlainTextAlternativeBody(body As String) As Boolean
        ImpostaCorpo("text/plain", body)
        es.Ok()
        Return True
    End Function

    Public Function AddiCalendarAlternativeBody(icalContent As String, methodName As String) As Boolean
        Return es.Fai(Sub() ImpostaCorpo("text/calendar; method=" & methodName, icalContent))
    End Function

    Public Sub AppendToBody(str As String)
        Body = Body & str
    End Sub

    Public Sub SetHtmlBody(html As String)
        ImpostaCorpo("text/html", html)
    End Sub

    Public Sub SetTextBody(bodyText As String, contentType As String)
        es.Fai(Sub() ImpostaCorpo(contentType, bodyText))
    End Sub

    Public Function SetMbHtmlBody(charset As String, inData As Byte()) As Boolean
        Return es.Fai(Sub() ImpostaCorpo("text/html", Codifica.Charset(charset).GetString(inData)))
    End Function

    Public Function SetMbPlainTextBody(charset As String, inData As Byte()) As Boolean
        Return es.Fai(Sub() ImpostaCorpo("text/plain", Codifica.Charset(charset).GetString(inData)))
    End Function

    Public Function SetBinaryBody(byteData As Byte(), contentType As String, disposition As String, filename As String) As Boolean
        Return es.Fai(Sub()
                          corpi.Clear()
                          corpoBinario = NuovaParte(filename, byteData, contentType)
                          If Not String.IsNullOrEmpty(disposition) Then corpoBinario.ContentDisposition = New ContentDisposition(disposition) With {.FileName = corpoBinario.FileName}
                      End Sub)
    End Function

    Public Sub SetEdifactBody(message As String, name As String, filename As String, charset As String)
        If SetBinaryBody(Codifica.Charset(charset).GetBytes(message), "application/EDIFACT", "attachment", filename) Then
            corpoBinario.ContentType.Name = name
            corpoBinario.ContentType.Charset = charset
        End If
    End Sub

    Public Sub RemoveHtmlAlternative()
        corpi.RemoveAll(Function(c) c.ContentType.IsMimeType("text", "html"))
    End Sub

    Public Sub RemovePlainTextAlternative()
        corpi.RemoveAll(Function(c) c.ContentType.IsMimeType("text", "plain"))
    End Sub

    Public Function GetAlternativeBody(index As Integer) As String
        Return es.Fai(Function() Testo(Elemento(corpi, index), Nothing, False))
    End Function

    Public Function GetAlternativeBodyByContentType(contentType As String) As String
        Dim c = corpi.FirstOrDefault(Function(p) p.ContentType.MimeType.Equals(contentType, StringComparison.OrdinalIgnoreCase))
        If c Is Nothing Then Return es.Errore(Of String)("no alternative body of type " & contentType)
        es.Ok()
        Return Testo(c, Nothing, False)
    End Function

    Public Function GetAlternativeContentType(index As Integer) As String
        Return es.Fai(Function() Elemento(corpi, index).ContentType.MimeType)
    End Function

    Public Function GetAltHeaderField(index As Integer, fieldName As String) As String
        Return es.Fai(Function() Elemento(corpi, index).Headers(fieldName))
    End Function

    Public Function GetHtmlBody() As String
        Dim c = Corpo("html")
        If c Is Nothing Then Return es.Errore(Of String)("the email has no HTML body.")
        es.Ok()
        Return c.Text
    End Function

    Public Function GetPlainTextBody() As String
        Dim c = Corpo("plain")
        If c Is Nothing Then Return es.Errore(Of String)("the email has no plain-text body.")
        es.Ok()
        Return c.Text
    End Function

    Public Function GetMbHtmlBody(charset As String) As Byte()
        Dim t = GetHtmlBody()
        Return If(t Is Nothing, Nothing, Codifica.Charset(charset).GetBytes(t))
    End Function

    Public Function GetMbPlainTextBody(charset As String) As Byte()
        Dim t = GetPlainTextBody()
        Return If(t Is Nothing, Nothing, Codifica.Charset(charset).GetBytes(t))
    End Function

    Public Function HasHtmlBody() As Boolean
        Return Corpo("html") IsNot Nothing
    End Function

    Public Function HasPlainTextBody() As Boolean
        Return Corpo("plain") IsNot Nothing
    End Function

    Public Function SetReplacePattern(pattern As String, replaceString As String) As Boolean
        sostituzioni.RemoveAll(Function(s) s.Key = pattern)
        sostituzioni.Add(New KeyValuePair(Of String, String)(pattern, replaceString))
        es.Ok()
        Return True
    End Function

    Public Function GetReplacePattern(index As Integer) As String
        Return es.Fai(Function() Elemento(sostituzioni, index).Key)
    End Function

    Public Function GetReplaceString(index As Integer) As String
        Return es.Fai(Function() Elemento(sostituzioni, index).Value)
    End Function

    Public Function GetReplaceString2(pattern As String) As String
        Dim i = sostituzioni.FindIndex(Function(s) s.Key = pattern)
        If i < 0 Then Return es.Errore(Of String)("no replace pattern " & pattern)
        Return GetReplaceString(i)
    End Function

    ''' <summary>Parts of the whole message of a content type ("text/*" matches every text type).</summary>
    Private Function PartiDelTipo(contentType As String, inlineOnly As Boolean, excludeAttachments As Boolean) As List(Of MimePart)
        Return Costruisci().BodyParts.OfType(Of MimePart)().Where(
            Function(p) Microsoft.VisualBasic.CompilerServices.LikeOperator.LikeString(p.ContentType.MimeType, contentType, CompareMethod.Text) AndAlso
                Not ((inlineOnly OrElse excludeAttachments) AndAlso p.IsAttachment)).ToList()
    End Function

    Public Function GetNumPartsOfType(contentType As String, inlineOnly As Boolean, excludeAttachments As Boolean) As Integer
        Return PartiDelTipo(contentType, inlineOnly, excludeAttachments).Count
    End Function

    Public Function GetNthBinaryPartOfType(index As Integer, contentType As String, inlineOnly As Boolean, excludeAttachments As Boolean) As Byte()
        Return es.Fai(Function() Dati(Elemento(PartiDelTipo(contentType, inlineOnly, excludeAttachments), index)))
    End Function

    Public Function GetNthTextPartOfType(index As Integer, contentType As String, inlineOnly As Boolean, excludeAttachments As Boolean) As String
        Return es.Fai(Function() Testo(Elemento(PartiDelTipo(contentType, inlineOnly, excludeAttachments), index), Nothing, False))
    End Function

#End Region

#Region "Attachments"

    Private Function Allega(nomeFile As String, contenuto As Byte(), tipo As String) As MimePart
        Dim parte = NuovaParte(nomeFile, contenuto, tipo)
        parte.ContentDisposition = New ContentDisposition(ContentDisposition.Attachment) With {.FileName = parte.FileName}
        allegati.Add(parte)
        Return parte
    End Function

    Public Function AddFileAttachment(path As String) As String
        Return es.Fai(Function() Allega(path, File.ReadAllBytes(path), Nothing).ContentType.MimeType)
    End Function

    Public Function AddFileAttachment2(path As String, contentType As String) As Boolean
        Return es.Fai(Sub() Allega(path, File.ReadAllBytes(path), contentType))
    End Function

    Public Function AddDataAttachment(fileName As String, content As Byte()) As Boolean
        Return es.Fai(Sub() Allega(fileName, content, Nothing))
    End Function

    Public Function AddDataAttachment2(fileName As String, content As Byte(), contentType As String) As Boolean
        Return es.Fai(Sub() Allega(fileName, content, contentType))
    End Function

    Public Function AddStringAttachment(path As String, content As String) As Boolean
        Return AddStringAttachment2(path, content, _charset)
    End Function

    Public Function AddStringAttachment2(path As String, content As String, charset As String) As Boolean
        Return es.Fai(Sub() Allega(path, Codifica.Charset(charset).GetBytes(content), Nothing).ContentType.Charset = charset)
    End Function

    Public Sub AddAttachmentHeader(index As Integer, fieldName As String, fieldValue As String)
        es.Fai(Sub() Elemento(allegati, index).Headers(fieldName) = fieldValue)
    End Sub

    Public Function GetAttachmentAttr(index As Integer, fieldName As String, attrName As String) As String
        Return es.Fai(Function() Attributo(Elemento(allegati, index), fieldName, attrName))
    End Function

    Public Function GetAttachmentContentID(index As Integer) As String
        Return es.Fai(Function() Elemento(allegati, index).ContentId)
    End Function

    Public Function GetAttachmentContentType(index As Integer) As String
        Return es.Fai(Function() Elemento(allegati, index).ContentType.MimeType)
    End Function

    Public Function GetAttachmentData(index As Integer) As Byte()
        Return es.Fai(Function() Dati(Elemento(allegati, index)))
    End Function

    Public Function GetAttachmentFilename(index As Integer) As String
        Return es.Fai(Function() Elemento(allegati, index).FileName)
    End Function

    Public Function GetAttachmentHeader(attachIndex As Integer, fieldName As String) As String
        Return es.Fai(Function() Elemento(allegati, attachIndex).Headers(fieldName))
    End Function

    Public Function GetAttachmentSize(index As Integer) As Integer
        Return es.Fai(Function() Dati(Elemento(allegati, index)).Length, -1)
    End Function

    Public Function GetAttachmentString(index As Integer, charset As String) As String
        Return es.Fai(Function() Testo(Elemento(allegati, index), charset, False))
    End Function

    Public Function GetAttachmentStringCrLf(index As Integer, charset As String) As String
        Return es.Fai(Function() Testo(Elemento(allegati, index), charset, True))
    End Function

    Public Sub DropAttachments()
        allegati.Clear()
    End Sub

    Public Function DropSingleAttachment(index As Integer) As Boolean
        Return es.Fai(Sub() allegati.Remove(Elemento(allegati, index)))
    End Function

    Public Sub RemoveAttachmentPaths()
        For Each a In allegati.Where(Function(p) p.FileName IsNot Nothing)
            a.FileName = Path.GetFileName(a.FileName.Replace("\", "/"))
        Next
    End Sub

    Public Function SaveAllAttachments(dirPath As String) As Boolean
        Return es.Fai(Sub()
                          For Each a In allegati
                              Salva(a, dirPath)
                          Next
                      End Sub)
    End Function

    Public Function SaveAttachedFile(index As Integer, dirPath As String) As Boolean
        Return es.Fai(Sub() Salva(Elemento(allegati, index), dirPath))
    End Function

    Public Function SetAttachmentCharset(index As Integer, charset As String) As Boolean
        Return es.Fai(Sub() Elemento(allegati, index).ContentType.Charset = charset)
    End Function

    Public Function SetAttachmentDisposition(index As Integer, disposition As String) As Boolean
        Return es.Fai(Sub()
                          Dim a = Elemento(allegati, index)
                          a.ContentDisposition = New ContentDisposition(disposition) With {.FileName = a.FileName}
                      End Sub)
    End Function

    Public Function SetAttachmentFilename(index As Integer, filename As String) As Boolean
        Return es.Fai(Sub() Elemento(allegati, index).FileName = filename)
    End Function

    Public Function ZipAttachments(zipFilename As String) As Boolean
        Return es.Fai(Sub()
                          Using ms As New MemoryStream()
                              Using zip As New Compression.ZipArchive(ms, Compression.ZipArchiveMode.Create, True)
                                  For Each a In allegati
                                      Using s = zip.CreateEntry(If(a.FileName, "attachment.dat")).Open()
                                          a.Content.DecodeTo(s)
                                      End Using
                                  Next
                              End Using
                              allegati.Clear()
                              Allega(zipFilename, ms.ToArray(), "application/zip")
                          End Using
                      End Sub)
    End Function

    Public Function UnzipAttachments() As Boolean
        Return es.Fai(Sub()
                          For Each a In allegati.ToList()
                              If Not If(a.FileName, "").EndsWith(".zip", StringComparison.OrdinalIgnoreCase) Then Continue For
                              allegati.Remove(a)
                              Using zip As New Compression.ZipArchive(New MemoryStream(Dati(a)))
                                  For Each voce In zip.Entries.Where(Function(v) v.Name <> "")
                                      Using s = voce.Open(), ms As New MemoryStream()
                                          s.CopyTo(ms)
                                          Allega(voce.Name, ms.ToArray(), Nothing)
                                      End Using
                                  Next
                              End Using
                          Next
                      End Sub)
    End Function

#End Region

#Region "Related items, attached messages, digests and reports"

    Private Function Correla(nomeFile As String, contenuto As Byte(), tipo As String) As MimePart
        Dim parte = NuovaParte(nomeFile, contenuto, tipo)
        parte.ContentId = MimeUtils.GenerateMessageId()
        parte.ContentDisposition = New ContentDisposition(ContentDisposition.Inline) With {.FileName = parte.FileName}
        correlati.Add(parte)
        Return parte
    End Function

    Public Function AddRelatedData(fileName As String, inData As Byte()) As String
        Return es.Fai(Function() Correla(fileName, inData, Nothing).ContentId)
    End Function

    Public Sub AddRelatedData2(inData As Byte(), fileNameInHtml As String)
        es.Fai(Sub() Correla(fileNameInHtml, inData, Nothing).ContentLocation = New Uri(fileNameInHtml, UriKind.RelativeOrAbsolute))
    End Sub

    Public Function AddRelatedFile(path As String) As String
        Return es.Fai(Function() Correla(path, File.ReadAllBytes(path), Nothing).ContentId)
    End Function

    Public Function AddRelatedFile2(filenameOnDisk As String, filenameInHtml As String) As Boolean
        Return es.Fai(Sub() Correla(filenameInHtml, File.ReadAllBytes(filenameOnDisk), Nothing).ContentLocation = New Uri(filenameInHtml, UriKind.RelativeOrAbsolute))
    End Function

    Public Function AddRelatedString(nameInHtml As String, str As String, charset As String) As String
        Return es.Fai(Function() Correla(nameInHtml, Codifica.Charset(charset).GetBytes(str), Nothing).ContentId)
    End Function

    Public Sub AddRelatedString2(fileNameInHtml As String, content As String, charset As String)
        es.Fai(Sub() Correla(fileNameInHtml, Codifica.Charset(charset).GetBytes(content), Nothing).ContentLocation = New Uri(fileNameInHtml, UriKind.RelativeOrAbsolute))
    End Sub

    Public Sub AddRelatedHeader(index As Integer, fieldName As String, fieldValue As String)
        es.Fai(Sub() Elemento(correlati, index).Headers(fieldName) = fieldValue)
    End Sub

    Public Sub DropRelatedItem(index As Integer)
        es.Fai(Sub() correlati.Remove(Elemento(correlati, index)))
    End Sub

    Public Sub DropRelatedItems()
        correlati.Clear()
    End Sub

    Public Function GetRelatedAttr(index As Integer, fieldName As String, attrName As String) As String
        Return es.Fai(Function() Attributo(Elemento(correlati, index), fieldName, attrName))
    End Function

    Public Function GetRelatedContentID(index As Integer) As String
        Return es.Fai(Function() Elemento(correlati, index).ContentId)
    End Function

    Public Function GetRelatedContentLocation(index As Integer) As String
        Return es.Fai(Function() Elemento(correlati, index).ContentLocation?.OriginalString)
    End Function

    Public Function GetRelatedContentType(index As Integer) As String
        Return es.Fai(Function() Elemento(correlati, index).ContentType.MimeType)
    End Function

    Public Function GetRelatedData(index As Integer) As Byte()
        Return es.Fai(Function() Dati(Elemento(correlati, index)))
    End Function

    Public Function GetRelatedFilename(index As Integer) As String
        Return es.Fai(Function() Elemento(correlati, index).FileName)
    End Function

    Public Function GetRelatedString(index As Integer, charset As String) As String
        Return es.Fai(Function() Testo(Elemento(correlati, index), charset, False))
    End Function

    Public Function GetRelatedStringCrLf(index As Integer, charset As String) As String
        Return es.Fai(Function() Testo(Elemento(correlati, index), charset, True))
    End Function

    Public Function SaveRelatedItem(index As Integer, dirPath As String) As Boolean
        Return es.Fai(Sub() Salva(Elemento(correlati, index), dirPath))
    End Function

    Public Function SetRelatedFilename(index As Integer, path As String) As Boolean
        Return es.Fai(Sub() Elemento(correlati, index).FileName = path)
    End Function

    ''' <summary>Writes the HTML body and its related items into a folder, the links pointing at the files.</summary>
    Public Function UnpackHtml(unpackDir As String, htmlFilename As String, partsSubdir As String) As Boolean
        Dim html = GetHtmlBody()
        If html Is Nothing Then Return False
        Return es.Fai(Sub()
                          Dim cartella = Path.Combine(unpackDir, partsSubdir)
                          For Each r In correlati
                              Dim percorso = Salva(r, cartella)
                              Dim link = If(UnpackUseRelPaths, partsSubdir & "/" & Path.GetFileName(percorso), percorso)
                              If r.ContentId IsNot Nothing Then html = html.Replace("cid:" & r.ContentId, link)
                              If r.ContentLocation IsNot Nothing Then html = html.Replace(r.ContentLocation.OriginalString, link)
                          Next
                          File.WriteAllText(Path.Combine(unpackDir, htmlFilename), html)
                      End Sub)
    End Function

    Public Function AttachMessage(mimeBytes As Byte()) As Boolean
        Return es.Fai(Sub() messaggi.Add(New MessagePart With {.Message = MimeMessage.Load(New MemoryStream(mimeBytes))}))
    End Function

    Public Function GetAttachedMessage(index As Integer) As Email
        Return es.Fai(Function() New Email(Elemento(messaggi, index).Message))
    End Function

    Public Function GetAttachedMessageAttr(index As Integer, fieldName As String, attrName As String) As String
        Return es.Fai(Function() Attributo(Elemento(messaggi, index), fieldName, attrName))
    End Function

    Public Function GetAttachedMessageFilename(index As Integer) As String
        Return es.Fai(Function() Elemento(messaggi, index).ContentDisposition?.FileName)
    End Function

    Public Sub RemoveAttachedMessage(idx As Integer)
        es.Fai(Sub() messaggi.Remove(Elemento(messaggi, idx)))
    End Sub

    Public Sub RemoveAttachedMessages()
        messaggi.Clear()
    End Sub

    Public Function GetDigest(index As Integer) As Email
        Return es.Fai(Function() New Email(Elemento(digest, index)))
    End Function

    Public Function GetReport(index As Integer) As String
        Return es.Fai(Function() Testo(Elemento(rapporti, index), Nothing, False))
    End Function

    Public Function IsMultipartReport() As Boolean
        Return eraReport
    End Function

    Public Function GetDeliveryStatusInfo(fieldName As String) As String
        Dim stato = rapporti.OfType(Of MessageDeliveryStatus)().FirstOrDefault()
        If stato Is Nothing Then Return es.Errore(Of String)("the email holds no delivery status.")
        For Each gruppo In stato.StatusGroups
            If gruppo.Contains(fieldName) Then
                es.Ok()
                Return gruppo(fieldName).Trim()
            End If
        Next
        Return es.Errore(Of String)("no delivery status field " & fieldName)
    End Function

#End Region

#Region "MIME, EML and copies"

    Public Function GetMime() As String
        Return es.Fai(Function() Costruisci().ToString())
    End Function

    Public Function GetMimeBinary() As Byte()
        Return es.Fai(Function()
                          Using ms As New MemoryStream()
                              Costruisci().WriteTo(ms)
                              Return ms.ToArray()
                          End Using
                      End Function)
    End Function

    Public Function LoadEml(mimePath As String) As Boolean
        Return es.Fai(Sub() Scomponi(MimeMessage.Load(mimePath)))
    End Function

    Public Function SaveEml(emlFilePath As String) As Boolean
        Return es.Fai(Sub() Costruisci().WriteTo(emlFilePath))
    End Function

    Public Function SetFromMimeBytes(mimeBytes As Byte()) As Boolean
        Return es.Fai(Sub() Scomponi(MimeMessage.Load(New MemoryStream(mimeBytes))))
    End Function

    Public Function SetFromMimeBytes2(mimeBytes As Byte(), charset As String) As Boolean
        Dim opzioni = ParserOptions.Default.Clone()
        Return es.Fai(Sub()
                          opzioni.CharsetEncoding = Codifica.Charset(charset)
                          Scomponi(MimeMessage.Load(opzioni, New MemoryStream(mimeBytes)))
                      End Sub)
    End Function

    Public Function SetFromMimeText(mimeText As String) As Boolean
        Return SetFromMimeBytes(Encoding.UTF8.GetBytes(mimeText))
    End Function

    Public Function Clone() As Email
        Dim copia As New Email()
        If Not copia.SetFromMimeBytes(GetMimeBinary()) Then Return es.Errore(Of Email)(copia.LastErrorText)
        copia.UidlLetto = UidlLetto
        copia.ImapUid = ImapUid
        copia.BounceAddress = BounceAddress
        Return copia
    End Function

    Public Function CreateForward() As Email
        Dim copia = Clone()
        If copia Is Nothing Then Return Nothing
        copia.msg.To.Clear() : copia.msg.Cc.Clear() : copia.msg.Bcc.Clear()
        copia.msg.Subject = "Fwd: " & Subject
        copia.msg.MessageId = MimeUtils.GenerateMessageId()
        Return copia
    End Function

    Public Function CreateReply() As Email
        Dim copia = Clone()
        If copia Is Nothing Then Return Nothing
        copia.msg.To.Clear() : copia.msg.Cc.Clear() : copia.msg.Bcc.Clear() : copia.allegati.Clear()
        copia.msg.To.AddRange(If(msg.ReplyTo.Count > 0, msg.ReplyTo, msg.From))
        copia.msg.From.Clear()
        copia.msg.Subject = If(Subject.StartsWith("Re:", StringComparison.OrdinalIgnoreCase), Subject, "Re: " & Subject)
        If msg.MessageId IsNot Nothing Then
            copia.msg.InReplyTo = msg.MessageId
            copia.msg.References.Add(msg.MessageId)
        End If
        copia.msg.MessageId = MimeUtils.GenerateMessageId()
        Return copia
    End Function

    Public Function CreateTempMht(inFilename As String) As String
        Return es.Fai(Function()
                          Dim percorso = Path.Combine(Path.GetTempPath(), Path.GetFileNameWithoutExtension(inFilename) & "_" & Guid.NewGuid().ToString("N") & ".mht")
                          Dim copia As New Email()
                          copia.Scomponi(MimeMessage.Load(inFilename))
                          copia.Costruisci().WriteTo(percorso)
                          Return percorso
                      End Function)
    End Function

    Public Function GenerateFilename() As String
        Return Date.Now.ToString("yyyyMMddHHmmss") & "_" & Guid.NewGuid().ToString("N").Substring(0, 12) & ".eml"
    End Function

    Public Function GetFileContent(path As String) As Byte()
        Return es.Fai(Function() File.ReadAllBytes(path))
    End Function

    Public Function GetImapUid() As Integer
        If ImapUid < 0 Then Return es.Errore(Of Integer)("the email was not fetched over IMAP with its UID.", -1)
        es.Ok()
        Return ImapUid
    End Function

    Public Function UidlEquals(e As Email) As Boolean
        Return e IsNot Nothing AndAlso Uidl <> "" AndAlso Uidl = e.Uidl
    End Function

    Public Function BEncodeBytes(inData As Byte(), charset As String) As String
        Return "=?" & charset & "?B?" & Convert.ToBase64String(inData) & "?="
    End Function

    Public Function BEncodeString(str As String, charset As String) As String
        Return BEncodeBytes(Codifica.Charset(charset).GetBytes(str), charset)
    End Function

    Public Function QEncodeBytes(inData As Byte(), charset As String) As String
        Dim testo As New StringBuilder("=?" & charset & "?Q?")
        For Each b In inData
            If b = 32 Then
                testo.Append("_"c)
            ElseIf b > 32 AndAlso b < 127 AndAlso b <> AscW("="c) AndAlso b <> AscW("?"c) AndAlso b <> AscW("_"c) Then
                testo.Append(ChrW(b))
            Else
                testo.Append("="c).Append(b.ToString("X2"))
            End If
        Next
        Return testo.Append("?=").ToString()
    End Function

    Public Function QEncodeString(str As String, charset As String) As String
        Return QEncodeBytes(Codifica.Charset(charset).GetBytes(str), charset)
    End Function

#End Region

#Region "Not supported: S/MIME, the XML email format, own transforms, ASP unpacking, DSN/MDN from XML fields"

    Public Function AddPfxSourceData(pfxBytes As Byte(), pfxPassword As String) As Boolean
        ' No PFX is loaded in this stub, so no private key is available for decryption, unlike
        ' Chilkat, where this adds the certificates and keys of the PFX to its sources for
        ' decrypting received mail.
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function AddPfxSourceFile(pfxFilePath As String, pfxPassword As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Sub ClearEncryptCerts()
        ' The stub keeps no list of encryption certificates, so there is nothing to clear, unlike
        ' Chilkat, which empties the certificates added for encrypting the email.
        es.Rifiuta()
    End Sub

    Public Function AesDecrypt(password As String) As Boolean
        ' No AES decryption is done in this stub, unlike Chilkat's AesDecrypt, which decrypts a
        ' body and attachments earlier encrypted with AesEncrypt and the same password.
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function AesEncrypt(password As String) As Boolean
        ' No AES encryption is done in this stub, unlike Chilkat's AesEncrypt, which encrypts the
        ' body and attachments with a key derived from the password.
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function ApplyFixups(fixups As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Sub UnSpamify()
        es.Rifiuta()
    End Sub

    Public Function ComputeGlobalKey(encoding As String, bFold As Boolean) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function ComputeGlobalKey2(encoding As String, bFold As Boolean) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function AspUnpack(prefix As String, saveDir As String, urlPath As String, cleanFiles As Boolean) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function AspUnpack2(prefix As String, saveDir As String, urlPath As String, cleanFiles As Boolean) As Byte()
        Return es.NonSupportato(Of Byte())()
    End Function

    Public Function CreateDsn(humanReadableMessage As String, xmlStatusFields As String, bHeaderOnly As Boolean) As Email
        ' No delivery status notification is built in this stub, unlike Chilkat's CreateDsn, which
        ' returns a new multipart/report email built from the readable text and the XML status
        ' fields.
        Return es.NonSupportato(Of Email)()
    End Function

    Public Function CreateMdn(humanReadableMessage As String, xmlStatusFields As String, bHeaderOnly As Boolean) As Email
        ' No disposition notification is built in this stub, unlike Chilkat's CreateMdn, which
        ' returns a new multipart/report read-receipt email built from the readable text and the
        ' XML fields.
        Return es.NonSupportato(Of Email)()
    End Function

    Public Function GetXml() As String
        ' The stub produces no XML, unlike Chilkat's GetXml, which returns the whole email in its
        ' XML format; LoadXml, LoadXmlString, SaveXml and SetFromXmlText below likewise do none of
        ' the reading or writing that Chilkat does.
        Return es.NonSupportato(Of String)()
    End Function

    Public Function LoadXml(xmlPath As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function LoadXmlString(xmlStr As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SaveXml(path As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SetFromXmlText(xmlStr As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

#End Region
End Class
