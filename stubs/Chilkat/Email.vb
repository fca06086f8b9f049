' Replacement of Chilkat.Email for the BravoNor wrappers: one email message (a MimeKit MimeMessage). See Supporto.vb.
Public Class Email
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

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Public Property Body As String  ' MAIN compose an email (for SMTP)
    Public Property BounceAddress As String  ' REAL 
    Public Property Charset As String  ' MAIN compose an email (for SMTP)
    Public ReadOnly Property Decrypted As Boolean  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
        Get
            Return Nothing
        End Get
    End Property
    Public Property EmailDate As Date  ' MAIN read a fetched email
    Public Property EmailDateStr As String  ' REAL 
    Public ReadOnly Property EncryptedBy As String  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
        Get
            Return Nothing
        End Get
    End Property
    Public Property FileDistList As String  ' STORE 
    Public Property From As String  ' MAIN compose an email (for SMTP)
    Public Property FromAddress As String  ' MAIN compose an email (for SMTP)
    Public Property FromName As String  ' MAIN compose an email (for SMTP)
    Public ReadOnly Property Header As String  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property Language As String  ' PROP Chilkat-own transforms
        Get
            Return Nothing
        End Get
    End Property
    Public Property LocalDate As Date  ' MAIN read a fetched email
    Public Property LocalDateStr As String  ' REAL 
    Public Property Mailer As String  ' REAL 
    Public ReadOnly Property NumAlternatives As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumAttachedMessages As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumAttachments As Integer  ' MAIN read a fetched email
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumBcc As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumCC As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumDaysOld As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumDigests As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumHeaderFields As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumRelatedItems As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumReplacePatterns As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumReports As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumTo As Integer  ' MAIN read a fetched email
        Get
            Return Nothing
        End Get
    End Property
    Public Property OaepHash As String  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
    Public Property OaepMgfHash As String  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
    Public Property OaepPadding As Boolean  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
    Public Property OverwriteExisting As Boolean  ' STORE 
    Public Property Pkcs7CryptAlg As String  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
    Public Property Pkcs7KeyLength As Integer  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
    Public Property PreferredCharset As String  ' STORE 
    Public Property PrependHeaders As Boolean  ' STORE 
    Public ReadOnly Property ReceivedEncrypted As Boolean  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property ReceivedSigned As Boolean  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
        Get
            Return Nothing
        End Get
    End Property
    Public Property ReplyTo As String  ' MAIN compose an email (for SMTP)
    Public Property ReturnReceipt As Boolean  ' REAL 
    Public Property SendEncrypted As Boolean  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
    Public Property Sender As String  ' REAL 
    Public Property SendSigned As Boolean  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
    Public ReadOnly Property SignaturesValid As Boolean  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property SignedBy As String  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
        Get
            Return Nothing
        End Get
    End Property
    Public Property SigningAlg As String  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
    Public Property SigningHashAlg As String  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
    Public ReadOnly Property Size As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property Subject As String  ' MAIN compose an email (for SMTP)
    Public ReadOnly Property Uidl As String  ' MAIN read a fetched email
        Get
            Return Nothing
        End Get
    End Property
    Public Property UnpackUseRelPaths As Boolean  ' STORE 
    Public Sub AddAttachmentHeader(index As Integer, fieldName As String, fieldValue As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function AddBcc(friendlyName As String, emailAddress As String) As Boolean  ' MAIN compose an email (for SMTP)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddCC(friendlyName As String, emailAddress As String) As Boolean  ' MAIN compose an email (for SMTP)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddDataAttachment(fileName As String, content As Byte()) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddDataAttachment2(fileName As String, content As Byte(), contentType As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddFileAttachment(path As String) As String  ' MAIN compose an email (for SMTP)
        Return es.NonSupportato(Of String)()
    End Function
    Public Function AddFileAttachment2(path As String, contentType As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub AddHeaderField(fieldName As String, fieldValue As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub AddHeaderField2(fieldName As String, fieldValue As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function AddHtmlAlternativeBody(body As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddiCalendarAlternativeBody(icalContent As String, methodName As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddMultipleBcc(commaSeparatedAddresses As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddMultipleCC(commaSeparatedAddresses As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddMultipleTo(commaSeparatedAddresses As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddPfxSourceData(pfxBytes As Byte(), pfxPassword As String) As Boolean  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddPfxSourceFile(pfxFilePath As String, pfxPassword As String) As Boolean  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddPlainTextAlternativeBody(body As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddRelatedData(fileName As String, inData As Byte()) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Sub AddRelatedData2(inData As Byte(), fileNameInHtml As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function AddRelatedFile(path As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function AddRelatedFile2(filenameOnDisk As String, filenameInHtml As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub AddRelatedHeader(index As Integer, fieldName As String, fieldValue As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function AddRelatedString(nameInHtml As String, str As String, charset As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Sub AddRelatedString2(fileNameInHtml As String, content As String, charset As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function AddStringAttachment(path As String, content As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddStringAttachment2(path As String, content As String, charset As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddTo(friendlyName As String, emailAddress As String) As Boolean  ' MAIN compose an email (for SMTP)
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AesDecrypt(password As String) As Boolean  ' PROP Chilkat-own transforms
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AesEncrypt(password As String) As Boolean  ' PROP Chilkat-own transforms
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub AppendToBody(str As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function ApplyFixups(fixups As String) As Boolean  ' PROP Chilkat-own transforms
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AspUnpack(prefix As String, saveDir As String, urlPath As String, cleanFiles As Boolean) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AspUnpack2(prefix As String, saveDir As String, urlPath As String, cleanFiles As Boolean) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function AttachMessage(mimeBytes As Byte()) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function BEncodeBytes(inData As Byte(), charset As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function BEncodeString(str As String, charset As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Sub ClearBcc()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub ClearCC()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub ClearEncryptCerts()  ' HEAVY S/MIME (sign/encrypt/verify/decrypt)
        es.Rifiuta()
    End Sub
    Public Sub ClearTo()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function Clone() As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function ComputeGlobalKey(encoding As String, bFold As Boolean) As String  ' PROP Chilkat-own transforms
        Return es.NonSupportato(Of String)()
    End Function
    Public Function ComputeGlobalKey2(encoding As String, bFold As Boolean) As String  ' PROP Chilkat-own transforms
        Return es.NonSupportato(Of String)()
    End Function
    Public Function CreateDsn(humanReadableMessage As String, xmlStatusFields As String, bHeaderOnly As Boolean) As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function CreateForward() As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function CreateMdn(humanReadableMessage As String, xmlStatusFields As String, bHeaderOnly As Boolean) As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function CreateReply() As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function CreateTempMht(inFilename As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Sub DropAttachments()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub DropRelatedItem(index As Integer)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub DropRelatedItems()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function DropSingleAttachment(index As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function GenerateFilename() As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAlternativeBody(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAlternativeBodyByContentType(contentType As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAlternativeContentType(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAltHeaderField(index As Integer, fieldName As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAttachedMessage(index As Integer) As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function GetAttachedMessageAttr(index As Integer, fieldName As String, attrName As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAttachedMessageFilename(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAttachmentAttr(index As Integer, fieldName As String, attrName As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAttachmentContentID(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAttachmentContentType(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAttachmentData(index As Integer) As Byte()  ' MAIN read a fetched email
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function GetAttachmentFilename(index As Integer) As String  ' MAIN read a fetched email
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAttachmentHeader(attachIndex As Integer, fieldName As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAttachmentSize(index As Integer) As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function GetAttachmentString(index As Integer, charset As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetAttachmentStringCrLf(index As Integer, charset As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetBcc(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetBccAddr(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetBccName(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetCC(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetCcAddr(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetCcName(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetDeliveryStatusInfo(fieldName As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetDigest(index As Integer) As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function GetFileContent(path As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function GetHeaderField(fieldName As String) As String  ' MAIN read a fetched email
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetHeaderFieldName(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetHeaderFieldValue(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetHtmlBody() As String  ' MAIN read a fetched email
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetImapUid() As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function GetMbHeaderField(fieldName As String, charset As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function GetMbHtmlBody(charset As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function GetMbPlainTextBody(charset As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function GetMime() As String  ' MAIN load/save EML
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetMimeBinary() As Byte()  ' MAIN load/save EML
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function GetNthBinaryPartOfType(index As Integer, contentType As String, inlineOnly As Boolean, excludeAttachments As Boolean) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function GetNthTextPartOfType(index As Integer, contentType As String, inlineOnly As Boolean, excludeAttachments As Boolean) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetNumPartsOfType(contentType As String, inlineOnly As Boolean, excludeAttachments As Boolean) As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function GetPlainTextBody() As String  ' MAIN read a fetched email
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetRelatedAttr(index As Integer, fieldName As String, attrName As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetRelatedContentID(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetRelatedContentLocation(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetRelatedContentType(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetRelatedData(index As Integer) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function GetRelatedFilename(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetRelatedString(index As Integer, charset As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetRelatedStringCrLf(index As Integer, charset As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetReplacePattern(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetReplaceString(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetReplaceString2(pattern As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetReport(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetTo(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetToAddr(index As Integer) As String  ' MAIN read a fetched email
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetToName(index As Integer) As String  ' MAIN read a fetched email
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetXml() As String  ' PROP Chilkat XML email format
        Return es.NonSupportato(Of String)()
    End Function
    Public Function HasHeaderMatching(fieldName As String, valuePattern As String, caseSensitive As Boolean) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function HasHtmlBody() As Boolean  ' MAIN read a fetched email
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function HasPlainTextBody() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function IsMultipartReport() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function LoadEml(mimePath As String) As Boolean  ' MAIN load/save EML
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function LoadXml(xmlPath As String) As Boolean  ' PROP Chilkat XML email format
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function LoadXmlString(xmlStr As String) As Boolean  ' PROP Chilkat XML email format
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function QEncodeBytes(inData As Byte(), charset As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function QEncodeString(str As String, charset As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Sub RemoveAttachedMessage(idx As Integer)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub RemoveAttachedMessages()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub RemoveAttachmentPaths()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub RemoveHeaderField(fieldName As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub RemoveHtmlAlternative()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub RemovePlainTextAlternative()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function SaveAllAttachments(dirPath As String) As Boolean  ' MAIN read a fetched email
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SaveAttachedFile(index As Integer, dirPath As String) As Boolean  ' MAIN read a fetched email
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SaveEml(emlFilePath As String) As Boolean  ' MAIN load/save EML
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SaveRelatedItem(index As Integer, dirPath As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SaveXml(path As String) As Boolean  ' PROP Chilkat XML email format
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetAttachmentCharset(index As Integer, charset As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetAttachmentDisposition(index As Integer, disposition As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetAttachmentFilename(index As Integer, filename As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetBinaryBody(byteData As Byte(), contentType As String, disposition As String, filename As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub SetEdifactBody(message As String, name As String, filename As String, charset As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function SetFromMimeBytes(mimeBytes As Byte()) As Boolean  ' MAIN load/save EML
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetFromMimeBytes2(mimeBytes As Byte(), charset As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetFromMimeText(mimeText As String) As Boolean  ' MAIN load/save EML
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetFromXmlText(xmlStr As String) As Boolean  ' PROP Chilkat XML email format
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub SetHtmlBody(html As String)  ' MAIN compose an email (for SMTP)
        es.Rifiuta()
    End Sub
    Public Function SetMbHtmlBody(charset As String, inData As Byte()) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetMbPlainTextBody(charset As String, inData As Byte()) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetRelatedFilename(index As Integer, path As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetReplacePattern(pattern As String, replaceString As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub SetTextBody(bodyText As String, contentType As String)  ' MAIN compose an email (for SMTP)
        es.Rifiuta()
    End Sub
    Public Function UidlEquals(e As Email) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function UnpackHtml(unpackDir As String, htmlFilename As String, partsSubdir As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub UnSpamify()  ' PROP Chilkat-own transforms
        es.Rifiuta()
    End Sub
    Public Function UnzipAttachments() As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function ZipAttachments(zipFilename As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function

End Class
