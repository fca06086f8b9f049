Imports System.Runtime.InteropServices

''' <summary>
''' ComClass builds the COM class, its default interface and its event interface from these three
''' GUIDs. COM clients register and bind against them, so changing any one of them breaks existing
''' clients until they are registered and built again.
''' </summary>
<ComClass(ChilkatDotNetEmail.ClassId, ChilkatDotNetEmail.InterfaceId, ChilkatDotNetEmail.EventsId)>
Public Class ChilkatDotNetEmail
    Implements System.IDisposable

    ''' <summary>
    ''' Each GUID must stay unique and fixed once clients are deployed. Reusing one from another
    ''' class would make the registry resolve to the wrong type.
    ''' </summary>
    Public Const ClassId As String = "74257A37-D3C6-442C-BDA5-2225745115E7"
    ''' <summary>
    ''' The generated default interface keeps this ID no matter which members the class has, so
    ''' adding or removing public members changes its layout while the ID stays the same.
    ''' Early-bound clients compiled against the earlier layout must then be rebuilt. Late-bound
    ''' callers that go through the DispIds keep working as long as each number stays on its member.
    ''' </summary>
    Public Const InterfaceId As String = "1B88EBE6-EBF1-46AB-90F7-A931E2BFCDA1"
    ''' <summary>
    ''' No Public Event is declared in this class, so the event interface built from this ID has no
    ''' members. pBase is declared WithEvents, but no method here handles its events with Handles,
    ''' so nothing the library object raises is passed on to COM clients through this class.
    ''' </summary>
    Public Const EventsId As String = "11A1181F-A1E2-4B0B-8D50-41D9FFF0F1AE"

    ''' <summary>
    ''' This is the wrapper's only state. Every member forwards to this object, so the wrapper
    ''' caches and copies nothing, and a value read through the wrapper is always the library
    ''' object's current value.
    ''' </summary>
    Private WithEvents pBase As Chilkat.Email

    ''' <summary>
    ''' COM creation requires a public parameterless constructor. The library object created here
    ''' belongs to this wrapper alone until Base or the narrowing CType hands it out.
    ''' </summary>
    Public Sub New()
        ' Each COM-created instance gets its own library object here, so two instances made by a
        ' client share no state. Wrappers can share one object only through the Friend
        ' constructor, the widening CType or the Base setter.
        pBase = New Chilkat.Email()
    End Sub

    ''' <summary>
    ''' This wraps an existing library object by reference, with no copy. Changes made through this
    ''' wrapper and through any other holder of baseEmail are visible to both, and disposing either
    ''' one disposes the shared object. It is Friend, so COM clients cannot call it and only reach
    ''' the parameterless constructor. Nothing is not checked here, and passing it makes every
    ''' member throw NullReferenceException.
    ''' </summary>
    Friend Sub New(ByVal baseEmail As Chilkat.Email)
        pBase = baseEmail
    End Sub

    ''' <summary>
    ''' DispIds are part of the late-bound COM contract, because clients that cache dispatch IDs
    ''' call members by number. Keep each existing number on its member, and give any new member a
    ''' number not yet used in this class. The sequence here is not contiguous, so the next free
    ''' number is not simply the last one plus one.
    ''' </summary>
    <DispId(1)>
    Public ReadOnly Property Version() As String
        Get
            ' Version has only a getter, so COM clients see a read-only property. A put through
            ' IDispatch fails at the COM layer and never reaches the library. The same holds for
            ' every ReadOnly property below.
            Version = pBase.Version
        End Get
    End Property

    <DispId(2)>
    Public Property VerboseLogging() As Boolean
        Get
            ' Inside a property Get, assigning to the property's own name sets the return value.
            ' This line therefore does not call the getter again. Every getter and function in
            ' this class uses this form, and a Return statement would behave the same way.
            VerboseLogging = pBase.VerboseLogging
        End Get
        Set(ByVal value As Boolean)
            ' The value goes to the library unchanged and the wrapper keeps no copy. A later read
            ' of VerboseLogging asks the library again rather than echoing the value set here.
            pBase.VerboseLogging = value
        End Set
    End Property

    <DispId(3)>
    Public Property UnpackUseRelPaths() As Boolean
        Get
            UnpackUseRelPaths = pBase.UnpackUseRelPaths
        End Get
        Set(ByVal value As Boolean)
            pBase.UnpackUseRelPaths = value
        End Set
    End Property

    ''' <summary>
    ''' UidlEquals also compares through the library, so the wrapper never reads this string itself
    ''' to decide equality.
    ''' </summary>
    <DispId(4)>
    Public ReadOnly Property Uidl() As String
        Get
            Uidl = pBase.Uidl
        End Get
    End Property

    <DispId(5)>
    Public Property Subject() As String
        Get
            Subject = pBase.Subject
        End Get
        Set(ByVal value As String)
            pBase.Subject = value
        End Set
    End Property

    ''' <summary>
    ''' Size is a 32-bit Integer and crosses COM as a signed long. The wrapper passes the library's
    ''' value through with no conversion or bounds check.
    ''' </summary>
    <DispId(6)>
    Public ReadOnly Property Size() As Integer
        Get
            Size = pBase.Size
        End Get
    End Property

    ''' <summary>
    ''' SigningHashAlg, SigningAlg, SendSigned, Pkcs7CryptAlg, Pkcs7KeyLength, OaepPadding, OaepHash
    ''' and OaepMgfHash are separate pass-throughs. The wrapper never checks whether a combination
    ''' set through them fits together, so any rejection comes from the library.
    ''' </summary>
    <DispId(7)>
    Public Property SigningHashAlg() As String
        Get
            SigningHashAlg = pBase.SigningHashAlg
        End Get
        Set(ByVal value As String)
            pBase.SigningHashAlg = value
        End Set
    End Property

    <DispId(8)>
    Public Property SigningAlg() As String
        Get
            SigningAlg = pBase.SigningAlg
        End Get
        Set(ByVal value As String)
            pBase.SigningAlg = value
        End Set
    End Property

    <DispId(9)>
    Public ReadOnly Property SignedBy() As String
        Get
            SignedBy = pBase.SignedBy
        End Get
    End Property

    ''' <summary>
    ''' SignaturesValid, SignedBy, ReceivedSigned, ReceivedEncrypted, Decrypted and EncryptedBy have
    ''' no setters and are read from the library on each access. Their values are the library
    ''' object's state at the moment of the read, including changes made through any other wrapper
    ''' that shares it.
    ''' </summary>
    <DispId(10)>
    Public ReadOnly Property SignaturesValid() As Boolean
        Get
            SignaturesValid = pBase.SignaturesValid
        End Get
    End Property

    <DispId(11)>
    Public Property SendSigned() As Boolean
        Get
            SendSigned = pBase.SendSigned
        End Get
        Set(ByVal value As Boolean)
            pBase.SendSigned = value
        End Set
    End Property

    ''' <summary>
    ''' Sender, ReplyTo, BounceAddress, From, FromName and FromAddress are each forwarded on their
    ''' own. The wrapper derives none of them from another, so any link between them comes from the
    ''' library and shows up only when the values are read back.
    ''' </summary>
    <DispId(12)>
    Public Property Sender() As String
        Get
            Sender = pBase.Sender
        End Get
        Set(ByVal value As String)
            pBase.Sender = value
        End Set
    End Property

    <DispId(13)>
    Public Property SendEncrypted() As Boolean
        Get
            SendEncrypted = pBase.SendEncrypted
        End Get
        Set(ByVal value As Boolean)
            pBase.SendEncrypted = value
        End Set
    End Property

    <DispId(14)>
    Public Property ReturnReceipt() As Boolean
        Get
            ReturnReceipt = pBase.ReturnReceipt
        End Get
        Set(ByVal value As Boolean)
            pBase.ReturnReceipt = value
        End Set
    End Property

    <DispId(15)>
    Public Property ReplyTo() As String
        Get
            ReplyTo = pBase.ReplyTo
        End Get
        Set(ByVal value As String)
            pBase.ReplyTo = value
        End Set
    End Property

    <DispId(16)>
    Public ReadOnly Property ReceivedSigned() As Boolean
        Get
            ReceivedSigned = pBase.ReceivedSigned
        End Get
    End Property

    <DispId(17)>
    Public ReadOnly Property ReceivedEncrypted() As Boolean
        Get
            ReceivedEncrypted = pBase.ReceivedEncrypted
        End Get
    End Property

    <DispId(18)>
    Public Property PrependHeaders() As Boolean
        Get
            PrependHeaders = pBase.PrependHeaders
        End Get
        Set(ByVal value As Boolean)
            pBase.PrependHeaders = value
        End Set
    End Property

    ''' <summary>
    ''' PreferredCharset and Charset are separate library properties, and setting one here never
    ''' writes the other. The charset strings given to methods such as GetMbHtmlBody or
    ''' QEncodeString are per-call arguments, and the wrapper does not copy them into either
    ''' property.
    ''' </summary>
    <DispId(19)>
    Public Property PreferredCharset() As String
        Get
            PreferredCharset = pBase.PreferredCharset
        End Get
        Set(ByVal value As String)
            pBase.PreferredCharset = value
        End Set
    End Property

    ''' <summary>
    ''' Pkcs7KeyLength is an Integer passed on with no range check. Which lengths are accepted is
    ''' decided by the library, not by the wrapper.
    ''' </summary>
    <DispId(20)>
    Public Property Pkcs7KeyLength() As Integer
        Get
            Pkcs7KeyLength = pBase.Pkcs7KeyLength
        End Get
        Set(ByVal value As Integer)
            pBase.Pkcs7KeyLength = value
        End Set
    End Property

    <DispId(21)>
    Public Property Pkcs7CryptAlg() As String
        Get
            Pkcs7CryptAlg = pBase.Pkcs7CryptAlg
        End Get
        Set(ByVal value As String)
            pBase.Pkcs7CryptAlg = value
        End Set
    End Property

    <DispId(22)>
    Public Property OverwriteExisting() As Boolean
        Get
            OverwriteExisting = pBase.OverwriteExisting
        End Get
        Set(ByVal value As Boolean)
            pBase.OverwriteExisting = value
        End Set
    End Property

    <DispId(23)>
    Public Property OaepPadding() As Boolean
        Get
            OaepPadding = pBase.OaepPadding
        End Get
        Set(ByVal value As Boolean)
            pBase.OaepPadding = value
        End Set
    End Property

    <DispId(24)>
    Public Property OaepMgfHash() As String
        Get
            OaepMgfHash = pBase.OaepMgfHash
        End Get
        Set(ByVal value As String)
            pBase.OaepMgfHash = value
        End Set
    End Property

    <DispId(25)>
    Public Property OaepHash() As String
        Get
            OaepHash = pBase.OaepHash
        End Get
        Set(ByVal value As String)
            pBase.OaepHash = value
        End Set
    End Property

    ''' <summary>
    ''' NumTo is the loop bound for GetTo, GetToAddr and GetToName. It is read from the library on
    ''' every access, so a bound captured once goes stale if AddTo, AddMultipleTo or ClearTo runs
    ''' inside the loop. NumCC and NumBcc work the same way with their own Get, Add and Clear
    ''' methods.
    ''' </summary>
    <DispId(26)>
    Public ReadOnly Property NumTo() As Integer
        Get
            NumTo = pBase.NumTo
        End Get
    End Property

    <DispId(27)>
    Public ReadOnly Property NumReports() As Integer
        Get
            NumReports = pBase.NumReports
        End Get
    End Property

    ''' <summary>
    ''' NumReplacePatterns bounds GetReplacePattern and GetReplaceString, which read by position.
    ''' GetReplaceString2 instead looks a value up by its pattern text and needs no index.
    ''' </summary>
    <DispId(28)>
    Public ReadOnly Property NumReplacePatterns() As Integer
        Get
            NumReplacePatterns = pBase.NumReplacePatterns
        End Get
    End Property

    ''' <summary>
    ''' NumRelatedItems is the bound for the index-taking GetRelated methods, SaveRelatedItem,
    ''' SetRelatedFilename and DropRelatedItem. Read it again after any call that may add or drop
    ''' items, because the wrapper caches nothing.
    ''' </summary>
    <DispId(29)>
    Public ReadOnly Property NumRelatedItems() As Integer
        Get
            NumRelatedItems = pBase.NumRelatedItems
        End Get
    End Property

    ''' <summary>
    ''' NumHeaderFields bounds GetHeaderFieldName and GetHeaderFieldValue. Read both with the same
    ''' index to get one field's name and value.
    ''' </summary>
    <DispId(30)>
    Public ReadOnly Property NumHeaderFields() As Integer
        Get
            NumHeaderFields = pBase.NumHeaderFields
        End Get
    End Property

    <DispId(31)>
    Public ReadOnly Property NumDigests() As Integer
        Get
            NumDigests = pBase.NumDigests
        End Get
    End Property

    <DispId(32)>
    Public ReadOnly Property NumDaysOld() As Integer
        Get
            NumDaysOld = pBase.NumDaysOld
        End Get
    End Property

    <DispId(33)>
    Public ReadOnly Property NumCC() As Integer
        Get
            NumCC = pBase.NumCC
        End Get
    End Property

    <DispId(34)>
    Public ReadOnly Property NumBcc() As Integer
        Get
            NumBcc = pBase.NumBcc
        End Get
    End Property

    ''' <summary>
    ''' NumAttachments is read fresh each time. After DropSingleAttachment, the positions of the
    ''' remaining attachments are whatever the library now reports, so re-read the count rather than
    ''' reuse indexes taken before the drop.
    ''' </summary>
    <DispId(35)>
    Public ReadOnly Property NumAttachments() As Integer
        Get
            NumAttachments = pBase.NumAttachments
        End Get
    End Property

    <DispId(36)>
    Public ReadOnly Property NumAttachedMessages() As Integer
        Get
            NumAttachedMessages = pBase.NumAttachedMessages
        End Get
    End Property

    <DispId(37)>
    Public ReadOnly Property NumAlternatives() As Integer
        Get
            NumAlternatives = pBase.NumAlternatives
        End Get
    End Property

    <DispId(38)>
    Public Property Mailer() As String
        Get
            Mailer = pBase.Mailer
        End Get
        Set(ByVal value As String)
            pBase.Mailer = value
        End Set
    End Property

    ''' <summary>
    ''' LocalDateStr and LocalDate, like EmailDateStr and EmailDate, are separate forwards. The
    ''' wrapper does no parsing or formatting between the string form and the Date form.
    ''' </summary>
    <DispId(39)>
    Public Property LocalDateStr() As String
        Get
            LocalDateStr = pBase.LocalDateStr
        End Get
        Set(ByVal value As String)
            pBase.LocalDateStr = value
        End Set
    End Property

    <DispId(40)>
    Public Property LocalDate() As Date
        Get
            ' Date crosses COM as an OLE DATE, which carries no time zone. Both LocalDate and
            ' EmailDate pass the value through with no conversion in the wrapper.
            LocalDate = pBase.LocalDate
        End Get
        Set(ByVal value As Date)
            pBase.LocalDate = value
        End Set
    End Property

    ''' <summary>
    ''' All state, including this flag and the LastError properties, lives on the wrapped object.
    ''' Wrappers that share one library object therefore report each other's calls, and setting the
    ''' flag through one wrapper changes what the others read.
    ''' </summary>
    <DispId(41)>
    Public Property LastMethodSuccess() As Boolean
        Get
            LastMethodSuccess = pBase.LastMethodSuccess
        End Get
        Set(ByVal value As Boolean)
            pBase.LastMethodSuccess = value
        End Set
    End Property

    ''' <summary>
    ''' Read these properties right after the call of interest, before making another call on the
    ''' same library object. SaveLastError hands the library a file path instead of returning text.
    ''' </summary>
    <DispId(42)>
    Public ReadOnly Property LastErrorXml() As String
        Get
            LastErrorXml = pBase.LastErrorXml
        End Get
    End Property

    <DispId(43)>
    Public ReadOnly Property LastErrorText() As String
        Get
            LastErrorText = pBase.LastErrorText
        End Get
    End Property

    <DispId(44)>
    Public ReadOnly Property LastErrorHtml() As String
        Get
            LastErrorHtml = pBase.LastErrorHtml
        End Get
    End Property

    <DispId(45)>
    Public ReadOnly Property Language() As String
        Get
            Language = pBase.Language
        End Get
    End Property

    <DispId(46)>
    Public ReadOnly Property Header() As String
        Get
            Header = pBase.Header
        End Get
    End Property

    <DispId(47)>
    Public Property FromName() As String
        Get
            FromName = pBase.FromName
        End Get
        Set(ByVal value As String)
            pBase.FromName = value
        End Set
    End Property

    <DispId(48)>
    Public Property FromAddress() As String
        Get
            FromAddress = pBase.FromAddress
        End Get
        Set(ByVal value As String)
            pBase.FromAddress = value
        End Set
    End Property

    <DispId(49)>
    Public Property From() As String
        Get
            From = pBase.From
        End Get
        Set(ByVal value As String)
            pBase.From = value
        End Set
    End Property

    <DispId(50)>
    Public Property FileDistList() As String
        Get
            FileDistList = pBase.FileDistList
        End Get
        Set(ByVal value As String)
            pBase.FileDistList = value
        End Set
    End Property

    <DispId(51)>
    Public ReadOnly Property EncryptedBy() As String
        Get
            EncryptedBy = pBase.EncryptedBy
        End Get
    End Property

    <DispId(52)>
    Public Property EmailDateStr() As String
        Get
            EmailDateStr = pBase.EmailDateStr
        End Get
        Set(ByVal value As String)
            pBase.EmailDateStr = value
        End Set
    End Property

    <DispId(53)>
    Public Property EmailDate() As Date
        Get
            EmailDate = pBase.EmailDate
        End Get
        Set(ByVal value As Date)
            pBase.EmailDate = value
        End Set
    End Property

    <DispId(54)>
    Public ReadOnly Property Decrypted() As Boolean
        Get
            Decrypted = pBase.Decrypted
        End Get
    End Property

    ''' <summary>
    ''' The path string is handed over as given and the wrapper opens no file. Whether the file is
    ''' created, appended to or checked is up to the library.
    ''' </summary>
    <DispId(55)>
    Public Property DebugLogFilePath() As String
        Get
            DebugLogFilePath = pBase.DebugLogFilePath
        End Get
        Set(ByVal value As String)
            pBase.DebugLogFilePath = value
        End Set
    End Property

    <DispId(56)>
    Public Property Charset() As String
        Get
            Charset = pBase.Charset
        End Get
        Set(ByVal value As String)
            pBase.Charset = value
        End Set
    End Property

    <DispId(57)>
    Public Property BounceAddress() As String
        Get
            BounceAddress = pBase.BounceAddress
        End Get
        Set(ByVal value As String)
            pBase.BounceAddress = value
        End Set
    End Property

    ''' <summary>
    ''' Body is a plain string pass-through. SetHtmlBody, SetTextBody, AppendToBody,
    ''' GetPlainTextBody and GetHtmlBody also act on the library object directly, so the wrapper
    ''' holds nothing that could fall out of step with Body.
    ''' </summary>
    <DispId(58)>
    Public Property Body() As String
        Get
            Body = pBase.Body
        End Get
        Set(ByVal value As String)
            pBase.Body = value
        End Set
    End Property

    ''' <summary>
    ''' DispId 59 is not used in this class, so the methods start at 60 after Body at 58.
    ''' </summary>
    <DispId(60)>
    Public Function SetFromMimeText(ByVal mimeText As String) As Boolean
        ' The wrapper adds no check or exception of its own. The returned Boolean is the library's
        ' result passed through unchanged, as in every Boolean-returning method here, so COM
        ' callers must test it.
        SetFromMimeText = pBase.SetFromMimeText(mimeText)
    End Function

    ''' <summary>
    ''' SetFromXmlText and LoadXmlString both take XML as text, while LoadXml takes a file path. All
    ''' three forward their argument unchanged.
    ''' </summary>
    <DispId(61)>
    Public Function SetFromXmlText(ByVal xmlStr As String) As Boolean
        SetFromXmlText = pBase.SetFromXmlText(xmlStr)
    End Function

    ''' <summary>
    ''' This method, like every Sub in this class, gives a COM caller no return value to test.
    ''' Afterwards, the status this class exposes is LastMethodSuccess and the LastError properties
    ''' of the same library object.
    ''' </summary>
    <DispId(62)>
    Public Sub SetHtmlBody(ByVal html As String)
        Call pBase.SetHtmlBody(html)
    End Sub

    ''' <summary>
    ''' A .NET caller hands over its own array, because ByVal copies only the array reference. A COM
    ''' caller's SAFEARRAY is marshaled into a new managed array before this runs.
    ''' </summary>
    <DispId(63)>
    Public Function SetMbHtmlBody(ByVal charset As String, ByVal inData() As Byte) As Boolean
        SetMbHtmlBody = pBase.SetMbHtmlBody(charset, inData)
    End Function

    ''' <summary>
    ''' The charset name and the bytes go to the library together. The wrapper neither decodes nor
    ''' inspects inData.
    ''' </summary>
    <DispId(64)>
    Public Function SetMbPlainTextBody(ByVal charset As String, ByVal inData() As Byte) As Boolean
        SetMbPlainTextBody = pBase.SetMbPlainTextBody(charset, inData)
    End Function

    <DispId(65)>
    Public Function SetRelatedFilename(ByVal index As Integer, ByVal path As String) As Boolean
        SetRelatedFilename = pBase.SetRelatedFilename(index, path)
    End Function

    <DispId(66)>
    Public Function SetReplacePattern(ByVal pattern As String, ByVal replaceString As String) As Boolean
        SetReplacePattern = pBase.SetReplacePattern(pattern, replaceString)
    End Function

    ''' <summary>
    ''' DispIds 67 and 68 are not used, so SetTextBody carries 69 directly after SetReplacePattern
    ''' at 66.
    ''' </summary>
    <DispId(69)>
    Public Sub SetTextBody(ByVal bodyText As String, ByVal contentType As String)
        Call pBase.SetTextBody(bodyText, contentType)
    End Sub

    <DispId(70)>
    Public Function UidlEquals(ByVal e As ChilkatDotNetEmail) As Boolean
        ' e.pBase is read before the library is called, so passing Nothing raises
        ' NullReferenceException here rather than returning False. Reading another instance's
        ' private field is allowed because both instances are of this class.
        UidlEquals = pBase.UidlEquals(e.pBase)
    End Function

    ''' <summary>
    ''' All three strings are forwarded as given. The wrapper builds no path from unpackDir,
    ''' htmlFilename and partsSubdir and creates no directory itself.
    ''' </summary>
    <DispId(71)>
    Public Function UnpackHtml(ByVal unpackDir As String, ByVal htmlFilename As String, ByVal partsSubdir As String) As Boolean
        UnpackHtml = pBase.UnpackHtml(unpackDir, htmlFilename, partsSubdir)
    End Function

    <DispId(72)>
    Public Sub UnSpamify()
        Call pBase.UnSpamify()
    End Sub

    <DispId(73)>
    Public Function UnzipAttachments() As Boolean
        UnzipAttachments = pBase.UnzipAttachments()
    End Function

    ''' <summary>
    ''' DispId 74 is not used. ZipAttachments takes 75, and unlike UnzipAttachments it passes the
    ''' zip filename through to the library.
    ''' </summary>
    <DispId(75)>
    Public Function ZipAttachments(ByVal zipFilename As String) As Boolean
        ZipAttachments = pBase.ZipAttachments(zipFilename)
    End Function

    <DispId(76)>
    Public Sub Dispose()
        ' This disposes the wrapped library object, not only this wrapper. The Friend constructor,
        ' the widening CType and the Base setter can leave that same object referenced elsewhere,
        ' and every such holder is then left with a disposed object. pBase is not cleared, so a
        ' second call reaches the library object's Dispose again.
        CType(pBase, System.IDisposable).Dispose()
    End Sub

    ''' <summary>
    ''' The IDisposable implementation is private and forwards to the public Dispose. That way .NET
    ''' Using blocks and COM clients calling DispId 76 run the same code path.
    ''' </summary>
    Private Sub System_IDisposable_Dispose() Implements System.IDisposable.Dispose
        ' Me.Dispose binds by name to the public Sub Dispose, not to this private method, so there
        ' is no recursion. Renaming the public method would make this line fail to compile instead
        ' of looping.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' GetAttachmentStringCrLf and GetAttachmentString take the same arguments and differ only in
    ''' which library method they call.
    ''' </summary>
    <DispId(77)>
    Public Function GetAttachmentStringCrLf(ByVal index As Integer, ByVal charset As String) As String
        GetAttachmentStringCrLf = pBase.GetAttachmentStringCrLf(index, charset)
    End Function

    <DispId(78)>
    Public Function GetBcc(ByVal index As Integer) As String
        ' Indexes are forwarded unchecked, here and in every index-taking method of this class.
        ' The valid range, and what happens on an out-of-range index, come from the library.
        GetBcc = pBase.GetBcc(index)
    End Function

    <DispId(79)>
    Public Function GetBccAddr(ByVal index As Integer) As String
        GetBccAddr = pBase.GetBccAddr(index)
    End Function

    <DispId(80)>
    Public Function GetBccName(ByVal index As Integer) As String
        GetBccName = pBase.GetBccName(index)
    End Function

    <DispId(81)>
    Public Function GetCC(ByVal index As Integer) As String
        GetCC = pBase.GetCC(index)
    End Function

    <DispId(82)>
    Public Function GetCcAddr(ByVal index As Integer) As String
        GetCcAddr = pBase.GetCcAddr(index)
    End Function

    <DispId(83)>
    Public Function GetCcName(ByVal index As Integer) As String
        GetCcName = pBase.GetCcName(index)
    End Function

    <DispId(84)>
    Public Function GetDeliveryStatusInfo(ByVal fieldName As String) As String
        GetDeliveryStatusInfo = pBase.GetDeliveryStatusInfo(fieldName)
    End Function

    <DispId(85)>
    Public Function GetDigest(ByVal index As Integer) As ChilkatDotNetEmail
        ' Each call builds a new wrapper, so two calls for the same index never return the same
        ' wrapper, and Is between them is False. The wrapper is created even if the library
        ' returns Nothing; the failure then shows up only on first member use, as a
        ' NullReferenceException. GetAttachedMessage, Clone, CreateDsn, CreateForward, CreateMdn
        ' and CreateReply follow the same rule.
        GetDigest = New ChilkatDotNetEmail(pBase.GetDigest(index))
    End Function

    ''' <summary>
    ''' A Byte() result reaches a COM client as a SAFEARRAY of bytes built by the marshaler. A .NET
    ''' caller receives the array reference the library returned, and the wrapper adds no copy. The
    ''' same holds for every Byte() result in this class.
    ''' </summary>
    <DispId(90)>
    Public Function GetFileContent(ByVal path As String) As Byte()
        GetFileContent = pBase.GetFileContent(path)
    End Function

    <DispId(91)>
    Public Function GetHeaderField(ByVal fieldName As String) As String
        GetHeaderField = pBase.GetHeaderField(fieldName)
    End Function

    ''' <summary>
    ''' GetHeaderFieldName and GetHeaderFieldValue are read with the same index, bounded by
    ''' NumHeaderFields. GetHeaderField and GetMbHeaderField look a field up by name instead.
    ''' </summary>
    <DispId(92)>
    Public Function GetHeaderFieldName(ByVal index As Integer) As String
        GetHeaderFieldName = pBase.GetHeaderFieldName(index)
    End Function

    <DispId(93)>
    Public Function GetHeaderFieldValue(ByVal index As Integer) As String
        GetHeaderFieldValue = pBase.GetHeaderFieldValue(index)
    End Function

    <DispId(94)>
    Public Function GetHtmlBody() As String
        GetHtmlBody = pBase.GetHtmlBody()
    End Function

    ''' <summary>
    ''' The library's Integer goes back unchanged. The wrapper does no conversion and keeps no
    ''' record of the value.
    ''' </summary>
    <DispId(95)>
    Public Function GetImapUid() As Integer
        GetImapUid = pBase.GetImapUid()
    End Function

    <DispId(97)>
    Public Function GetMbHeaderField(ByVal fieldName As String, ByVal charset As String) As Byte()
        GetMbHeaderField = pBase.GetMbHeaderField(fieldName, charset)
    End Function

    <DispId(98)>
    Public Function GetMbHtmlBody(ByVal charset As String) As Byte()
        GetMbHtmlBody = pBase.GetMbHtmlBody(charset)
    End Function

    <DispId(99)>
    Public Function GetMbPlainTextBody(ByVal charset As String) As Byte()
        GetMbPlainTextBody = pBase.GetMbPlainTextBody(charset)
    End Function

    <DispId(100)>
    Public Function GetMime() As String
        GetMime = pBase.GetMime()
    End Function

    ''' <summary>
    ''' DispId 101 is not used, and GetMimeBinary at 102 is followed by GetNthBinaryPartOfType at
    ''' 104 because 103 is not used either.
    ''' </summary>
    <DispId(102)>
    Public Function GetMimeBinary() As Byte()
        GetMimeBinary = pBase.GetMimeBinary()
    End Function

    ''' <summary>
    ''' Pass the same contentType, inlineOnly and excludeAttachments values that were given to
    ''' GetNumPartsOfType for the count. The wrapper does nothing to keep the index and the filters
    ''' matched between the two calls.
    ''' </summary>
    <DispId(104)>
    Public Function GetNthBinaryPartOfType(ByVal index As Integer, ByVal contentType As String, ByVal inlineOnly As Boolean, ByVal excludeAttachments As Boolean) As Byte()
        GetNthBinaryPartOfType = pBase.GetNthBinaryPartOfType(index, contentType, inlineOnly, excludeAttachments)
    End Function

    <DispId(105)>
    Public Function GetNthTextPartOfType(ByVal index As Integer, ByVal contentType As String, ByVal inlineOnly As Boolean, ByVal excludeAttachments As Boolean) As String
        GetNthTextPartOfType = pBase.GetNthTextPartOfType(index, contentType, inlineOnly, excludeAttachments)
    End Function

    <DispId(106)>
    Public Function GetNumPartsOfType(ByVal contentType As String, ByVal inlineOnly As Boolean, ByVal excludeAttachments As Boolean) As Integer
        GetNumPartsOfType = pBase.GetNumPartsOfType(contentType, inlineOnly, excludeAttachments)
    End Function

    <DispId(107)>
    Public Function GetPlainTextBody() As String
        GetPlainTextBody = pBase.GetPlainTextBody()
    End Function

    <DispId(108)>
    Public Function GetRelatedAttr(ByVal index As Integer, ByVal fieldName As String, ByVal attrName As String) As String
        GetRelatedAttr = pBase.GetRelatedAttr(index, fieldName, attrName)
    End Function

    <DispId(109)>
    Public Function GetRelatedContentID(ByVal index As Integer) As String
        GetRelatedContentID = pBase.GetRelatedContentID(index)
    End Function

    <DispId(110)>
    Public Function GetRelatedContentLocation(ByVal index As Integer) As String
        GetRelatedContentLocation = pBase.GetRelatedContentLocation(index)
    End Function

    <DispId(111)>
    Public Function GetRelatedContentType(ByVal index As Integer) As String
        GetRelatedContentType = pBase.GetRelatedContentType(index)
    End Function

    <DispId(112)>
    Public Function GetRelatedData(ByVal index As Integer) As Byte()
        GetRelatedData = pBase.GetRelatedData(index)
    End Function

    <DispId(113)>
    Public Function GetRelatedFilename(ByVal index As Integer) As String
        GetRelatedFilename = pBase.GetRelatedFilename(index)
    End Function

    <DispId(114)>
    Public Function GetRelatedString(ByVal index As Integer, ByVal charset As String) As String
        GetRelatedString = pBase.GetRelatedString(index, charset)
    End Function

    <DispId(115)>
    Public Function GetRelatedStringCrLf(ByVal index As Integer, ByVal charset As String) As String
        GetRelatedStringCrLf = pBase.GetRelatedStringCrLf(index, charset)
    End Function

    <DispId(116)>
    Public Function GetReplacePattern(ByVal index As Integer) As String
        GetReplacePattern = pBase.GetReplacePattern(index)
    End Function

    <DispId(117)>
    Public Function GetReplaceString(ByVal index As Integer) As String
        GetReplaceString = pBase.GetReplaceString(index)
    End Function

    <DispId(118)>
    Public Function GetReplaceString2(ByVal pattern As String) As String
        GetReplaceString2 = pBase.GetReplaceString2(pattern)
    End Function

    <DispId(119)>
    Public Function GetReport(ByVal index As Integer) As String
        GetReport = pBase.GetReport(index)
    End Function

    ''' <summary>
    ''' DispIds 120 to 122 are not used, so GetTo follows GetReport with 123.
    ''' </summary>
    <DispId(123)>
    Public Function GetTo(ByVal index As Integer) As String
        GetTo = pBase.GetTo(index)
    End Function

    <DispId(124)>
    Public Function GetToAddr(ByVal index As Integer) As String
        GetToAddr = pBase.GetToAddr(index)
    End Function

    <DispId(125)>
    Public Function GetToName(ByVal index As Integer) As String
        GetToName = pBase.GetToName(index)
    End Function

    <DispId(126)>
    Public Function GetXml() As String
        GetXml = pBase.GetXml()
    End Function

    ''' <summary>
    ''' All three arguments go to the library unchanged. The wrapper does no matching of its own, so
    ''' the pattern syntax and case handling are whatever the library applies.
    ''' </summary>
    <DispId(127)>
    Public Function HasHeaderMatching(ByVal fieldName As String, ByVal valuePattern As String, ByVal caseSensitive As Boolean) As Boolean
        HasHeaderMatching = pBase.HasHeaderMatching(fieldName, valuePattern, caseSensitive)
    End Function

    <DispId(128)>
    Public Function HasHtmlBody() As Boolean
        HasHtmlBody = pBase.HasHtmlBody()
    End Function

    <DispId(129)>
    Public Function HasPlainTextBody() As Boolean
        HasPlainTextBody = pBase.HasPlainTextBody()
    End Function

    <DispId(130)>
    Public Function IsMultipartReport() As Boolean
        IsMultipartReport = pBase.IsMultipartReport()
    End Function

    ''' <summary>
    ''' Paths here, in LoadXml, SaveEml, SaveXml and the other Save methods are passed as given,
    ''' with no normalising or existence check in the wrapper. DispId 132 is not used, so LoadXml
    ''' follows at 133.
    ''' </summary>
    <DispId(131)>
    Public Function LoadEml(ByVal mimePath As String) As Boolean
        LoadEml = pBase.LoadEml(mimePath)
    End Function

    <DispId(133)>
    Public Function LoadXml(ByVal xmlPath As String) As Boolean
        LoadXml = pBase.LoadXml(xmlPath)
    End Function

    <DispId(134)>
    Public Function LoadXmlString(ByVal xmlStr As String) As Boolean
        LoadXmlString = pBase.LoadXmlString(xmlStr)
    End Function

    ''' <summary>
    ''' QEncodeBytes, QEncodeString, BEncodeBytes and BEncodeString add no encoding of their own.
    ''' Each returns the library's string as is.
    ''' </summary>
    <DispId(135)>
    Public Function QEncodeBytes(ByVal inData() As Byte, ByVal charset As String) As String
        QEncodeBytes = pBase.QEncodeBytes(inData, charset)
    End Function

    <DispId(136)>
    Public Function QEncodeString(ByVal str As String, ByVal charset As String) As String
        QEncodeString = pBase.QEncodeString(str, charset)
    End Function

    ''' <summary>
    ''' idx is bounded by NumAttachedMessages. Read that count again after removing, because it is
    ''' not cached here.
    ''' </summary>
    <DispId(137)>
    Public Sub RemoveAttachedMessage(ByVal idx As Integer)
        Call pBase.RemoveAttachedMessage(idx)
    End Sub

    <DispId(138)>
    Public Sub RemoveAttachedMessages()
        Call pBase.RemoveAttachedMessages()
    End Sub

    <DispId(139)>
    Public Sub RemoveAttachmentPaths()
        Call pBase.RemoveAttachmentPaths()
    End Sub

    <DispId(140)>
    Public Sub RemoveHeaderField(ByVal fieldName As String)
        Call pBase.RemoveHeaderField(fieldName)
    End Sub

    <DispId(141)>
    Public Sub RemoveHtmlAlternative()
        Call pBase.RemoveHtmlAlternative()
    End Sub

    <DispId(142)>
    Public Sub RemovePlainTextAlternative()
        Call pBase.RemovePlainTextAlternative()
    End Sub

    <DispId(143)>
    Public Function SaveAllAttachments(ByVal dirPath As String) As Boolean
        SaveAllAttachments = pBase.SaveAllAttachments(dirPath)
    End Function

    <DispId(144)>
    Public Function SaveAttachedFile(ByVal index As Integer, ByVal dirPath As String) As Boolean
        SaveAttachedFile = pBase.SaveAttachedFile(index, dirPath)
    End Function

    <DispId(145)>
    Public Function SaveEml(ByVal emlFilePath As String) As Boolean
        SaveEml = pBase.SaveEml(emlFilePath)
    End Function

    <DispId(146)>
    Public Function SaveLastError(ByVal path As String) As Boolean
        SaveLastError = pBase.SaveLastError(path)
    End Function

    <DispId(147)>
    Public Function SaveRelatedItem(ByVal index As Integer, ByVal dirPath As String) As Boolean
        SaveRelatedItem = pBase.SaveRelatedItem(index, dirPath)
    End Function

    <DispId(148)>
    Public Function SaveXml(ByVal path As String) As Boolean
        SaveXml = pBase.SaveXml(path)
    End Function

    <DispId(149)>
    Public Function SetAttachmentCharset(ByVal index As Integer, ByVal charset As String) As Boolean
        SetAttachmentCharset = pBase.SetAttachmentCharset(index, charset)
    End Function

    <DispId(150)>
    Public Function SetAttachmentDisposition(ByVal index As Integer, ByVal disposition As String) As Boolean
        SetAttachmentDisposition = pBase.SetAttachmentDisposition(index, disposition)
    End Function

    <DispId(151)>
    Public Function SetAttachmentFilename(ByVal index As Integer, ByVal filename As String) As Boolean
        SetAttachmentFilename = pBase.SetAttachmentFilename(index, filename)
    End Function

    ''' <summary>
    ''' DispIds 153 to 156 are not used, so SetEdifactBody follows this method at 157.
    ''' </summary>
    <DispId(152)>
    Public Function SetBinaryBody(ByVal byteData() As Byte, ByVal contentType As String, ByVal disposition As String, ByVal filename As String) As Boolean
        SetBinaryBody = pBase.SetBinaryBody(byteData, contentType, disposition, filename)
    End Function

    <DispId(157)>
    Public Sub SetEdifactBody(ByVal message As String, ByVal name As String, ByVal filename As String, ByVal charset As String)
        Call pBase.SetEdifactBody(message, name, filename, charset)
    End Sub

    ''' <summary>
    ''' DispIds 158 and 159 are not used. SetFromMimeBytes and SetFromMimeBytes2 differ only in the
    ''' extra charset argument that the second passes on.
    ''' </summary>
    <DispId(160)>
    Public Function SetFromMimeBytes(ByVal mimeBytes() As Byte) As Boolean
        SetFromMimeBytes = pBase.SetFromMimeBytes(mimeBytes)
    End Function

    <DispId(161)>
    Public Function SetFromMimeBytes2(ByVal mimeBytes() As Byte, ByVal charset As String) As Boolean
        SetFromMimeBytes2 = pBase.SetFromMimeBytes2(mimeBytes, charset)
    End Function

    ''' <summary>
    ''' DispId 162 is not used, so AddAttachmentHeader takes 163.
    ''' </summary>
    <DispId(163)>
    Public Sub AddAttachmentHeader(ByVal index As Integer, ByVal fieldName As String, ByVal fieldValue As String)
        Call pBase.AddAttachmentHeader(index, fieldName, fieldValue)
    End Sub

    ''' <summary>
    ''' AddBcc, AddCC and AddTo pass a name and an address as two arguments. The AddMultiple methods
    ''' pass one comma-separated string, and any splitting of it happens in the library.
    ''' </summary>
    <DispId(164)>
    Public Function AddBcc(ByVal friendlyName As String, ByVal emailAddress As String) As Boolean
        AddBcc = pBase.AddBcc(friendlyName, emailAddress)
    End Function

    <DispId(165)>
    Public Function AddCC(ByVal friendlyName As String, ByVal emailAddress As String) As Boolean
        AddCC = pBase.AddCC(friendlyName, emailAddress)
    End Function

    <DispId(166)>
    Public Function AddDataAttachment(ByVal fileName As String, ByVal content() As Byte) As Boolean
        AddDataAttachment = pBase.AddDataAttachment(fileName, content)
    End Function

    <DispId(167)>
    Public Function AddDataAttachment2(ByVal fileName As String, ByVal content() As Byte, ByVal contentType As String) As Boolean
        AddDataAttachment2 = pBase.AddDataAttachment2(fileName, content, contentType)
    End Function

    ''' <summary>
    ''' DispId 168 is not used. Unlike AddFileAttachment2, this method returns the library's String
    ''' result, so a caller has no Boolean to test here.
    ''' </summary>
    <DispId(169)>
    Public Function AddFileAttachment(ByVal path As String) As String
        AddFileAttachment = pBase.AddFileAttachment(path)
    End Function

    <DispId(170)>
    Public Function AddFileAttachment2(ByVal path As String, ByVal contentType As String) As Boolean
        AddFileAttachment2 = pBase.AddFileAttachment2(path, contentType)
    End Function

    <DispId(171)>
    Public Sub AddHeaderField(ByVal fieldName As String, ByVal fieldValue As String)
        Call pBase.AddHeaderField(fieldName, fieldValue)
    End Sub

    <DispId(172)>
    Public Sub AddHeaderField2(ByVal fieldName As String, ByVal fieldValue As String)
        Call pBase.AddHeaderField2(fieldName, fieldValue)
    End Sub

    ''' <summary>
    ''' AddHtmlAlternativeBody, AddPlainTextAlternativeBody and AddiCalendarAlternativeBody forward
    ''' straight to the library. NumAlternatives is read fresh afterwards, so it reflects whatever
    ''' the library now holds.
    ''' </summary>
    <DispId(173)>
    Public Function AddHtmlAlternativeBody(ByVal body As String) As Boolean
        AddHtmlAlternativeBody = pBase.AddHtmlAlternativeBody(body)
    End Function

    <DispId(174)>
    Public Function AddiCalendarAlternativeBody(ByVal icalContent As String, ByVal methodName As String) As Boolean
        AddiCalendarAlternativeBody = pBase.AddiCalendarAlternativeBody(icalContent, methodName)
    End Function

    <DispId(175)>
    Public Function AddMultipleBcc(ByVal commaSeparatedAddresses As String) As Boolean
        AddMultipleBcc = pBase.AddMultipleBcc(commaSeparatedAddresses)
    End Function

    <DispId(176)>
    Public Function AddMultipleCC(ByVal commaSeparatedAddresses As String) As Boolean
        AddMultipleCC = pBase.AddMultipleCC(commaSeparatedAddresses)
    End Function

    <DispId(177)>
    Public Function AddMultipleTo(ByVal commaSeparatedAddresses As String) As Boolean
        AddMultipleTo = pBase.AddMultipleTo(commaSeparatedAddresses)
    End Function

    ''' <summary>
    ''' The password and the bytes are held only in the arguments and passed straight on. The
    ''' wrapper stores neither of them.
    ''' </summary>
    <DispId(178)>
    Public Function AddPfxSourceData(ByVal pfxBytes() As Byte, ByVal pfxPassword As String) As Boolean
        AddPfxSourceData = pBase.AddPfxSourceData(pfxBytes, pfxPassword)
    End Function

    <DispId(179)>
    Public Function AddPfxSourceFile(ByVal pfxFilePath As String, ByVal pfxPassword As String) As Boolean
        AddPfxSourceFile = pBase.AddPfxSourceFile(pfxFilePath, pfxPassword)
    End Function

    <DispId(180)>
    Public Function AddPlainTextAlternativeBody(ByVal body As String) As Boolean
        AddPlainTextAlternativeBody = pBase.AddPlainTextAlternativeBody(body)
    End Function

    ''' <summary>
    ''' DispIds 181 and 182 are not used. AddRelatedData returns the library's String and takes the
    ''' filename first. AddRelatedData2 is a Sub that takes the bytes first and the name second, so
    ''' watch the argument order when switching between them.
    ''' </summary>
    <DispId(183)>
    Public Function AddRelatedData(ByVal fileName As String, ByVal inData() As Byte) As String
        AddRelatedData = pBase.AddRelatedData(fileName, inData)
    End Function

    <DispId(184)>
    Public Sub AddRelatedData2(ByVal inData() As Byte, ByVal fileNameInHtml As String)
        Call pBase.AddRelatedData2(inData, fileNameInHtml)
    End Sub

    <DispId(185)>
    Public Function AddRelatedFile(ByVal path As String) As String
        AddRelatedFile = pBase.AddRelatedFile(path)
    End Function

    <DispId(186)>
    Public Function AddRelatedFile2(ByVal filenameOnDisk As String, ByVal filenameInHtml As String) As Boolean
        AddRelatedFile2 = pBase.AddRelatedFile2(filenameOnDisk, filenameInHtml)
    End Function

    <DispId(187)>
    Public Sub AddRelatedHeader(ByVal index As Integer, ByVal fieldName As String, ByVal fieldValue As String)
        Call pBase.AddRelatedHeader(index, fieldName, fieldValue)
    End Sub

    ''' <summary>
    ''' AddRelatedString returns the library's String, while AddRelatedString2 is a Sub with no
    ''' result. Otherwise both pass a name, content and charset through unchanged.
    ''' </summary>
    <DispId(188)>
    Public Function AddRelatedString(ByVal nameInHtml As String, ByVal str As String, ByVal charset As String) As String
        AddRelatedString = pBase.AddRelatedString(nameInHtml, str, charset)
    End Function

    <DispId(189)>
    Public Sub AddRelatedString2(ByVal fileNameInHtml As String, ByVal content As String, ByVal charset As String)
        Call pBase.AddRelatedString2(fileNameInHtml, content, charset)
    End Sub

    ''' <summary>
    ''' AddStringAttachment2 differs only by the charset argument it passes on. Neither method reads
    ''' or writes a file itself.
    ''' </summary>
    <DispId(190)>
    Public Function AddStringAttachment(ByVal path As String, ByVal content As String) As Boolean
        AddStringAttachment = pBase.AddStringAttachment(path, content)
    End Function

    <DispId(191)>
    Public Function AddStringAttachment2(ByVal path As String, ByVal content As String, ByVal charset As String) As Boolean
        AddStringAttachment2 = pBase.AddStringAttachment2(path, content, charset)
    End Function

    <DispId(192)>
    Public Function AddTo(ByVal friendlyName As String, ByVal emailAddress As String) As Boolean
        AddTo = pBase.AddTo(friendlyName, emailAddress)
    End Function

    ''' <summary>
    ''' AesDecrypt and AesEncrypt hand the password straight to the library. The wrapper stores it
    ''' nowhere.
    ''' </summary>
    <DispId(193)>
    Public Function AesDecrypt(ByVal password As String) As Boolean
        AesDecrypt = pBase.AesDecrypt(password)
    End Function

    <DispId(194)>
    Public Function AesEncrypt(ByVal password As String) As Boolean
        AesEncrypt = pBase.AesEncrypt(password)
    End Function

    <DispId(195)>
    Public Sub AppendToBody(ByVal str As String)
        Call pBase.AppendToBody(str)
    End Sub

    <DispId(196)>
    Public Function ApplyFixups(ByVal fixups As String) As Boolean
        ApplyFixups = pBase.ApplyFixups(fixups)
    End Function

    ''' <summary>
    ''' AspUnpack and AspUnpack2 take the same four arguments. The first returns the library's
    ''' Boolean and the second returns its Byte() result.
    ''' </summary>
    <DispId(197)>
    Public Function AspUnpack(ByVal prefix As String, ByVal saveDir As String, ByVal urlPath As String, ByVal cleanFiles As Boolean) As Boolean
        AspUnpack = pBase.AspUnpack(prefix, saveDir, urlPath, cleanFiles)
    End Function

    <DispId(198)>
    Public Function AspUnpack2(ByVal prefix As String, ByVal saveDir As String, ByVal urlPath As String, ByVal cleanFiles As Boolean) As Byte()
        AspUnpack2 = pBase.AspUnpack2(prefix, saveDir, urlPath, cleanFiles)
    End Function

    <DispId(199)>
    Public Function AttachMessage(ByVal mimeBytes() As Byte) As Boolean
        AttachMessage = pBase.AttachMessage(mimeBytes)
    End Function

    <DispId(200)>
    Public Function BEncodeBytes(ByVal inData() As Byte, ByVal charset As String) As String
        BEncodeBytes = pBase.BEncodeBytes(inData, charset)
    End Function

    <DispId(201)>
    Public Function BEncodeString(ByVal str As String, ByVal charset As String) As String
        BEncodeString = pBase.BEncodeString(str, charset)
    End Function

    ''' <summary>
    ''' ClearBcc, ClearCC and ClearTo are Subs. Read NumBcc, NumCC or NumTo afterwards to see the
    ''' count the library reports.
    ''' </summary>
    <DispId(202)>
    Public Sub ClearBcc()
        Call pBase.ClearBcc()
    End Sub

    <DispId(203)>
    Public Sub ClearCC()
        Call pBase.ClearCC()
    End Sub

    <DispId(204)>
    Public Sub ClearEncryptCerts()
        Call pBase.ClearEncryptCerts()
    End Sub

    <DispId(205)>
    Public Sub ClearTo()
        Call pBase.ClearTo()
    End Sub

    <DispId(206)>
    Public Function Clone() As ChilkatDotNetEmail
        ' The wrapper holds nothing but pBase, so wrapping the library's clone is the whole copy,
        ' and there is no wrapper-side state to duplicate.
        Clone = New ChilkatDotNetEmail(pBase.Clone())
    End Function

    ''' <summary>
    ''' ComputeGlobalKey and ComputeGlobalKey2 take the same arguments and differ only in the
    ''' library method they call.
    ''' </summary>
    <DispId(207)>
    Public Function ComputeGlobalKey(ByVal encoding As String, ByVal bFold As Boolean) As String
        ComputeGlobalKey = pBase.ComputeGlobalKey(encoding, bFold)
    End Function

    <DispId(208)>
    Public Function ComputeGlobalKey2(ByVal encoding As String, ByVal bFold As Boolean) As String
        ComputeGlobalKey2 = pBase.ComputeGlobalKey2(encoding, bFold)
    End Function

    ''' <summary>
    ''' The caller owns the returned wrapper and must dispose it separately. Disposing this wrapper
    ''' calls Dispose only on its own pBase and never on wrappers it has returned.
    ''' </summary>
    <DispId(209)>
    Public Function CreateDsn(ByVal humanReadableMessage As String, ByVal xmlStatusFields As String, ByVal bHeaderOnly As Boolean) As ChilkatDotNetEmail
        CreateDsn = New ChilkatDotNetEmail(pBase.CreateDsn(humanReadableMessage, xmlStatusFields, bHeaderOnly))
    End Function

    <DispId(210)>
    Public Function CreateForward() As ChilkatDotNetEmail
        CreateForward = New ChilkatDotNetEmail(pBase.CreateForward())
    End Function

    <DispId(211)>
    Public Function CreateMdn(ByVal humanReadableMessage As String, ByVal xmlStatusFields As String, ByVal bHeaderOnly As Boolean) As ChilkatDotNetEmail
        CreateMdn = New ChilkatDotNetEmail(pBase.CreateMdn(humanReadableMessage, xmlStatusFields, bHeaderOnly))
    End Function

    <DispId(212)>
    Public Function CreateReply() As ChilkatDotNetEmail
        CreateReply = New ChilkatDotNetEmail(pBase.CreateReply())
    End Function

    <DispId(213)>
    Public Function CreateTempMht(ByVal inFilename As String) As String
        CreateTempMht = pBase.CreateTempMht(inFilename)
    End Function

    <DispId(214)>
    Public Sub DropAttachments()
        Call pBase.DropAttachments()
    End Sub

    <DispId(215)>
    Public Sub DropRelatedItem(ByVal index As Integer)
        Call pBase.DropRelatedItem(index)
    End Sub

    <DispId(216)>
    Public Sub DropRelatedItems()
        Call pBase.DropRelatedItems()
    End Sub

    <DispId(217)>
    Public Function DropSingleAttachment(ByVal index As Integer) As Boolean
        DropSingleAttachment = pBase.DropSingleAttachment(index)
    End Function

    ''' <summary>
    ''' DispId 218 is not used, so GenerateFilename takes 219.
    ''' </summary>
    <DispId(219)>
    Public Function GenerateFilename() As String
        GenerateFilename = pBase.GenerateFilename()
    End Function

    <DispId(220)>
    Public Function GetAlternativeBody(ByVal index As Integer) As String
        GetAlternativeBody = pBase.GetAlternativeBody(index)
    End Function

    ''' <summary>
    ''' DispId 221 is not used. GetAlternativeBody reads by an index bounded by NumAlternatives,
    ''' while this method looks the body up by content type.
    ''' </summary>
    <DispId(222)>
    Public Function GetAlternativeBodyByContentType(ByVal contentType As String) As String
        GetAlternativeBodyByContentType = pBase.GetAlternativeBodyByContentType(contentType)
    End Function

    <DispId(223)>
    Public Function GetAlternativeContentType(ByVal index As Integer) As String
        GetAlternativeContentType = pBase.GetAlternativeContentType(index)
    End Function

    <DispId(224)>
    Public Function GetAltHeaderField(ByVal index As Integer, ByVal fieldName As String) As String
        GetAltHeaderField = pBase.GetAltHeaderField(index, fieldName)
    End Function

    ''' <summary>
    ''' This index is the same one GetAttachedMessageAttr and GetAttachedMessageFilename take, and
    ''' NumAttachedMessages bounds it.
    ''' </summary>
    <DispId(225)>
    Public Function GetAttachedMessage(ByVal index As Integer) As ChilkatDotNetEmail
        GetAttachedMessage = New ChilkatDotNetEmail(pBase.GetAttachedMessage(index))
    End Function

    <DispId(226)>
    Public Function GetAttachedMessageAttr(ByVal index As Integer, ByVal fieldName As String, ByVal attrName As String) As String
        GetAttachedMessageAttr = pBase.GetAttachedMessageAttr(index, fieldName, attrName)
    End Function

    <DispId(227)>
    Public Function GetAttachedMessageFilename(ByVal index As Integer) As String
        GetAttachedMessageFilename = pBase.GetAttachedMessageFilename(index)
    End Function

    <DispId(228)>
    Public Function GetAttachmentAttr(ByVal index As Integer, ByVal fieldName As String, ByVal attrName As String) As String
        GetAttachmentAttr = pBase.GetAttachmentAttr(index, fieldName, attrName)
    End Function

    ''' <summary>
    ''' DispId 229 is not used, so GetAttachmentContentID takes 230.
    ''' </summary>
    <DispId(230)>
    Public Function GetAttachmentContentID(ByVal index As Integer) As String
        GetAttachmentContentID = pBase.GetAttachmentContentID(index)
    End Function

    <DispId(231)>
    Public Function GetAttachmentContentType(ByVal index As Integer) As String
        GetAttachmentContentType = pBase.GetAttachmentContentType(index)
    End Function

    ''' <summary>
    ''' The wrapper never derives GetAttachmentSize from the length of this array. Each value comes
    ''' from its own library call.
    ''' </summary>
    <DispId(232)>
    Public Function GetAttachmentData(ByVal index As Integer) As Byte()
        GetAttachmentData = pBase.GetAttachmentData(index)
    End Function

    <DispId(233)>
    Public Function GetAttachmentFilename(ByVal index As Integer) As String
        GetAttachmentFilename = pBase.GetAttachmentFilename(index)
    End Function

    <DispId(234)>
    Public Function GetAttachmentHeader(ByVal attachIndex As Integer, ByVal fieldName As String) As String
        GetAttachmentHeader = pBase.GetAttachmentHeader(attachIndex, fieldName)
    End Function

    <DispId(235)>
    Public Function GetAttachmentSize(ByVal index As Integer) As Integer
        GetAttachmentSize = pBase.GetAttachmentSize(index)
    End Function

    <DispId(236)>
    Public Function GetAttachmentString(ByVal index As Integer, ByVal charset As String) As String
        GetAttachmentString = pBase.GetAttachmentString(index, charset)
    End Function

    ''' <summary>
    ''' DispId 237 is not used, so ToString takes 238.
    ''' </summary>
    <DispId(238)>
    Public Overloads Overrides Function ToString() As String
        ' This overrides Object.ToString so that .NET callers and COM clients (through DispId 238)
        ' both get the library object's text instead of the wrapper's type name.
        ToString = pBase.ToString()
    End Function

    ''' <summary>
    ''' This returns the wrapped object itself, not a copy. A round trip through the widening and
    ''' then the narrowing CType therefore yields the original library object. Because the operator
    ''' is Narrowing, VB requires an explicit CType under Option Strict On. bs.Base dereferences bs,
    ''' so converting Nothing throws NullReferenceException.
    ''' </summary>
    <DispId(239)>
    Public Shared Narrowing Operator CType(ByVal bs As ChilkatDotNetEmail) As Chilkat.Email
        ' Shared members are not exposed through COM, so DispId 239 never reaches a COM client and
        ' this conversion serves .NET code only. Reading Base instead of pBase goes through the
        ' Friend getter, which returns the same field.
        Return bs.Base
    End Operator

    ''' <summary>
    ''' Because the operator is Widening, the conversion can happen implicitly. Every conversion
    ''' allocates a fresh wrapper around the same library object, so two conversions of one object
    ''' give two distinct wrappers sharing state and disposal. Nothing converts to a non-Nothing
    ''' wrapper whose members then throw.
    ''' </summary>
    <DispId(240)>
    Public Shared Widening Operator CType(ByVal bs As Chilkat.Email) As ChilkatDotNetEmail
        ' Like the narrowing operator, this Shared member is invisible to COM, so DispId 240 has
        ' no effect for COM clients. The conversion goes through the Friend constructor, which
        ' stores bs by reference.
        Return New ChilkatDotNetEmail(bs)
    End Operator

    ''' <summary>
    ''' This is Friend, so it is not part of the COM interface. It gives code in this assembly the
    ''' library object itself rather than a copy.
    ''' </summary>
    <DispId(241)>
    Friend Property Base() As Chilkat.Email
        Get
            Base = pBase
        End Get
        Set(ByVal value As Chilkat.Email)
            ' This replaces the wrapped object for all later calls on this wrapper. The previous
            ' object is not disposed here, and wrappers built around it earlier keep using it.
            pBase = value
        End Set
    End Property

End Class
