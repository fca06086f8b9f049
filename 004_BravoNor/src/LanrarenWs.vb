' Exposes to COM a client that files one inbound document on the Lanraren instance service over
' WCF. Callers set User and Password, and optionally UsaServerDiTest, and then call
' InstanceMessageCreate. Each call builds a fresh InstancePort3Client through
' GetInstancePort3Client, so property changes take effect on the next call. The request combines
' fixed routing values with the caller's contact, header and attachment data, is sent once, and
' the reply fields are copied back through ByRef parameters. Any failure goes through ManageError,
' which fills LastErrorMessage and LastErrorDump, and is rethrown wrapped with the original as
' inner exception; the client is closed in every case.
Option Compare Text
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Security
Imports System.Windows.Forms
Imports VB56Webservice.Lanraren

''' <summary>
''' The three GUID constants below are the COM class, interface and events identities; changing any
''' of them breaks clients registered against the current values.
''' </summary>
<ComClass(LanrarenWs.ClassId, LanrarenWs.InterfaceId, LanrarenWs.EventsId)>
Public Class LanrarenWs
    Public Const ClassId As String = "CF63179B-26BD-4931-9853-BE2FCA6833EA"
    Public Const InterfaceId As String = "854E53CE-99CB-487A-9C33-9E09524F035A"
    Public Const EventsId As String = "42AAF91A-A21C-4A8A-ACCE-43E60E883A58"

    '--- Default
    '-------------------------------------
    Private mUsaServerDiTest As Boolean = False
    ''' <summary>
    ''' Read only when a client is built inside InstanceMessageCreate, so credentials must be set
    ''' before that call.
    ''' </summary>
    Private mUser As String
    Private mPassword As String
    ''' <summary>
    ''' Overwritten by ManageError on each failure; a successful call leaves the previous values in
    ''' place.
    ''' </summary>
    Private mLastErrorMessage As String
    Private mLastErrorDump As String

    '--- Get instance
    '-------------------------------------
    Private Function GetInstancePort3Client() As InstancePort3Client
        ' A new client with its own binding is built for every call; ForceTls12 runs before any
        ' binding or endpoint is created.
        ForceTls12()

        Dim vUrlEndpoint As String

        ' The default False selects the production endpoint; True selects the test one.
        If Me.mUsaServerDiTest Then
            vUrlEndpoint = "https://docs-test.example/isharedoc/webservices/instanceService3/"
        Else
            vUrlEndpoint = "https://docs.example/isharedoc/webservices/instanceService3/"
        End If

        ' User name and password travel as a WS-Security header inside the message while HTTPS
        ' protects the transport; timestamps are off, and messages use SOAP 1.1 with MTOM
        ' encoding.
        Dim vGeeBinding As CustomBinding = New CustomBinding()
        Dim vGeeTransportSec As TransportSecurityBindingElement = SecurityBindingElement.CreateUserNameOverTransportBindingElement()
        vGeeTransportSec.IncludeTimestamp = False
        vGeeTransportSec.DefaultAlgorithmSuite = SecurityAlgorithmSuite.Basic256
        vGeeTransportSec.MessageSecurityVersion = MessageSecurityVersion.WSSecurity10WSTrustFebruary2005WSSecureConversationFebruary2005WSSecurityPolicy11BasicSecurityProfile10
        Dim vEncoding As MtomMessageEncodingBindingElement = New MtomMessageEncodingBindingElement()
        vEncoding.MessageVersion = MessageVersion.Soap11
        Dim vHttps As HttpsTransportBindingElement = New HttpsTransportBindingElement()
        ' Replies larger than 20,000,000 bytes are rejected by WCF with an exception, which then
        ' reaches ManageError in the caller.
        vHttps.MaxReceivedMessageSize = 20000000
        ' Order matters: WCF expects the security element first and the transport element last in
        ' a custom binding.
        vGeeBinding.Elements.Add(vGeeTransportSec)
        vGeeBinding.Elements.Add(vEncoding)
        vGeeBinding.Elements.Add(vHttps)
        Dim vRetValue As InstancePort3Client = New InstancePort3Client(vGeeBinding, New EndpointAddress(vUrlEndpoint))
        ' The default ClientCredentials behavior is swapped for
        ' LanrarenWs_Utils_CustomCredentials first; user name and password are assigned after
        ' the swap so they apply to the behavior now on the endpoint.
        vRetValue.ChannelFactory.Endpoint.Behaviors.Remove(Of ClientCredentials)()
        vRetValue.ChannelFactory.Endpoint.Behaviors.Add(New LanrarenWs_Utils_CustomCredentials())
        vRetValue.ClientCredentials.UserName.UserName = Me.mUser
        vRetValue.ClientCredentials.UserName.Password = Me.mPassword

        Return vRetValue
    End Function

#Region "Proprietà"
    ''' <summary>
    ''' Only read by GetInstancePort3Client, so a change affects the next request, not one already
    ''' in progress.
    ''' </summary>
    Public Property UsaServerDiTest As Boolean
        Get
            Return Me.mUsaServerDiTest
        End Get
        Set(value As Boolean)
            Me.mUsaServerDiTest = value
        End Set
    End Property
    Public Property User As String
        Get
            Return Me.mUser
        End Get
        Set(value As String)
            Me.mUser = value
        End Set
    End Property
    Public Property Password As String
        Get
            Return Me.mPassword
        End Get
        Set(value As String)
            Me.mPassword = value
        End Set
    End Property
    Public Property LastErrorMessage As String
        Get
            Return Me.mLastErrorMessage
        End Get
        Set(value As String)
            Me.mLastErrorMessage = value
        End Set
    End Property
    Public Property LastErrorDump As String
        Get
            Return Me.mLastErrorDump
        End Get
        Set(value As String)
            Me.mLastErrorDump = value
        End Set
    End Property
#End Region

    '--- InstanceMessageCreate2
    '-------------------------------------
    Public Function InstanceMessageCreate(ByRef pRetId As String,
                                          ByRef pRetIdentifier As String,
                                          ByRef pRetIdentifierDateSpecified As Boolean,
                                          ByRef pRetIdentifierDate As DateTime,
                                          ByRef pRetViewUrl As String,
                                          pContact_searchValue As String,
                                          pContact_description As String,
                                          pContact_email As String,
                                          pContact_info1 As String,
                                          pContact_info2 As String,
                                          pContact_info3 As String,
                                          pSubject As String,
                                          pHeader1_value As String,
                                          pHeader2_name As String,
                                          pHeader2_value As String,
                                          pAttachment_Filename As String) As Boolean
        ' Declared outside the Try so the Finally can close it; it stays Nothing if building the
        ' client throws.
        Dim vPort As InstancePort3Client = Nothing
        Try
            vPort = GetInstancePort3Client()

            ' Fixed routing values: item, instance type, storyboard, direction and workflow start.
            ' startWorkflowSpecified must also be True, or the XML serializer omits startWorkflow.
            Dim vReq As New InstanceMessageCreateRequest()
            vReq.ItemElementName = ItemChoiceType10.itemId
            vReq.Item = "0189"
            vReq.Item1ElementName = Item1ChoiceType2.instanceTypeId
            vReq.Item1 = "fatture-elettroniche"
            vReq.storyboardCode = "protocollo"
            vReq.direction = "IN"
            vReq.subject = pSubject
            vReq.startWorkflow = True
            vReq.startWorkflowSpecified = True
            vReq.instanceOperation = "Protocolla"    '--- se valorizzato e corrispondente al nome di un transition dello storyboard, richiede la cd. "validazione" e quindi, in successione, uno o piu' script di asserzione specifici del document type predisposti sul server
            vReq.postCreationScript = "scriptPostCreationWS.jy" '--- nome script jython custom per eseguire istruzioni successive alla creazione a sistema (varia a seconda del soggetto)
            ' VB array bounds are inclusive, so (3) yields four contacts at indices 0 to 3, and
            ' each slot must be instantiated before its fields are set.
            Dim vContacts(3) As InstanceMessageCreateRequestContact
            vContacts(0) = New InstanceMessageCreateRequestContact()
            vContacts(1) = New InstanceMessageCreateRequestContact()
            vContacts(2) = New InstanceMessageCreateRequestContact()
            vContacts(3) = New InstanceMessageCreateRequestContact()
            vContacts(0).type = "F"
            vContacts(0).referenceType = "AB" '--- la rubrica principale
            vContacts(0).searchType = "EXTID"   '-- Partita Iva / C.F.
            vContacts(0).searchMode = "NOTFOUNDDEF"
            ' Contact 0 is the only contact built from caller data; the other three are fixed
            ' codes of types T, O and A, looked up by CODE.
            vContacts(0).searchValue = pContact_searchValue
            vContacts(0).description = pContact_description
            vContacts(0).email = pContact_email  '--- email sulla quale avvisare il mittente sull'esito
            vContacts(0).info1 = pContact_info1   '--- Cliente
            vContacts(0).info2 = pContact_info2    '---- Codice lavoro o Case
            vContacts(0).info3 = pContact_info3   '--- Tipo cliente (Studio professionale, commercialista, ecc)
            vContacts(1).type = "T"
            vContacts(1).referenceType = "GBOX" '--- gbox teorico 1
            vContacts(1).searchType = "CODE"
            vContacts(1).searchMode = "NOTFOUNDTEX"
            vContacts(1).searchValue = "DCEC051"
            vContacts(2).type = "O"
            vContacts(2).referenceType = "GBOX" '--- gbox organizzativo
            vContacts(2).searchType = "CODE"
            vContacts(2).searchMode = "NOTFOUNDTEX"
            vContacts(2).searchValue = "DCEC065"
            vContacts(3).type = "A"
            vContacts(3).referenceType = "GBOX" '--- gbox asseganto
            vContacts(3).searchType = "CODE"
            vContacts(3).searchMode = "NOTFOUNDTEX"
            vContacts(3).searchValue = "DCEC051"
            vReq.contacts = vContacts
            ' Four headers again. The first two carry the caller's invoice value and a header
            ' named by the caller, and the last two are derived from contact 0's data.
            Dim vArrayHeaders(3) As InstanceMessageCreateRequestHeader
            vArrayHeaders(0) = New InstanceMessageCreateRequestHeader()
            vArrayHeaders(1) = New InstanceMessageCreateRequestHeader()
            vArrayHeaders(2) = New InstanceMessageCreateRequestHeader()
            vArrayHeaders(3) = New InstanceMessageCreateRequestHeader()
            vArrayHeaders(0).type = "INTERNAL"
            vArrayHeaders(0).name = "invoiceUID"
            vArrayHeaders(0).value = pHeader1_value
            vArrayHeaders(1).type = "INTERNAL"
            vArrayHeaders(1).name = pHeader2_name
            vArrayHeaders(1).value = pHeader2_value
            ' Length is tested after Trim, but the untrimmed value is stored. A 16-character value
            ' produces header CodiceFiscale, and an 11-character value produces PartitaIVA. A
            ' Nothing value throws here and ends up in ManageError.
            If pContact_searchValue.Trim.Length >= 16 Then
                vArrayHeaders(2).type = "INTERNAL"
                vArrayHeaders(2).name = "CodiceFiscale"
                vArrayHeaders(2).value = pContact_searchValue
            Else
                vArrayHeaders(2).type = "INTERNAL"
                vArrayHeaders(2).name = "PartitaIVA"
                vArrayHeaders(2).value = pContact_searchValue
            End If
            vArrayHeaders(3).type = "INTERNAL" '--- direzione/tipo metadato
            vArrayHeaders(3).name = "NomeAzienda"
            vArrayHeaders(3).value = pContact_description
            vReq.headers = vArrayHeaders
            ' A single variable named transition, with string value ProtocollaAssegna.
            Dim vArrayTransitions(0) As InstanceMessageCreateRequestVariable
            vArrayTransitions(0) = New InstanceMessageCreateRequestVariable()
            vArrayTransitions(0).key = "transition"
            vArrayTransitions(0).type = "string"
            vArrayTransitions(0).ItemElementName = ItemChoiceType11.stringValue
            vArrayTransitions(0).Item = "ProtocollaAssegna"
            vReq.variables = vArrayTransitions
            Dim vArrayAttachment(0) As InstanceMessageCreateRequestAttachment
            vArrayAttachment(0) = New InstanceMessageCreateRequestAttachment()
            vArrayAttachment(0).fileset = "isharedocMailMainAttach"   '--- che predisposto sullo storyboard "acquisizione" nella stanza/workroom ricevute
            ' Only the file name is sent, while the full path is still used below to read the
            ' bytes.
            vArrayAttachment(0).filename = Path.GetFileName(pAttachment_Filename)
            ' For example, invoice.xml.P7M has extension .P7M, lowered to .p7m, giving
            ' application/pkcs7-mime. Any other extension, including none, is sent as
            ' application/xml.
            If Path.GetExtension(pAttachment_Filename).ToLower = ".p7m" Then
                vArrayAttachment(0).contentType = "application/pkcs7-mime"
            Else
                vArrayAttachment(0).contentType = "application/xml"
            End If
            ' The whole file is loaded into memory, and a missing or unreadable file throws before
            ' any request is sent.
            vArrayAttachment(0).data = System.IO.File.ReadAllBytes(pAttachment_Filename)
            vReq.attachments = vArrayAttachment
            Dim vRes As InstanceMessageCreateResponse = vPort.InstanceMessageCreate(vReq)
            pRetId = vRes.id
            pRetIdentifier = vRes.identifier
            pRetIdentifierDateSpecified = vRes.identifierDateSpecified
            ' identifierDate is read only when the service flags it as present; otherwise
            ' pRetIdentifierDate keeps whatever value the caller passed in.
            If vRes.identifierDateSpecified Then
                pRetIdentifierDate = vRes.identifierDate.Value
            End If
            pRetViewUrl = vRes.viewUrl

            ' True is the only return value; failure is reported solely by the rethrown exception.
            Return True
        Catch ex As Exception
            Dim vExtraInfo As String = ""
            ' vExtraInfo is empty, so ManageError adds no leading line, and its returned text
            ' becomes the new exception's message.
            Throw New Exception(Me.ManageError(ex, vExtraInfo), ex)
        Finally
            ' Runs on both success and failure, including when vPort is still Nothing because
            ' client creation threw.
            VeryCommonCommands.CloseClient(vPort)
        End Try
    End Function

#Region "Gestione errori"
    ''' <summary>
    ''' The message is built from optional extra info plus the name from ErrorLog.GetMethodName(2)
    ''' and the exception message, then stored, logged and returned. For example, empty extra info
    ''' and message Timeout give the method name followed by " - ex.Message = Timeout".
    ''' </summary>
    Private Function ManageError(ex As Exception, Optional pExtraInfo As String = "") As String
        Try
            Dim vRetValue As String = ""
            If pExtraInfo <> "" Then
                vRetValue &= pExtraInfo & vbCrLf
            End If
            vRetValue &= ErrorLog.GetMethodName(2) & " - ex.Message = " & ex.Message
            Me.mLastErrorMessage = vRetValue
            Me.mLastErrorDump = ErrorLog.GetFullExceptionErrorDump(ex)
            Log(ex, vRetValue, True)
            Return vRetValue
        Catch ex2 As Exception
            Me.mLastErrorMessage = "Errore nella gestione del messaggio di errore"
            Me.mLastErrorDump = ex2.ToString
            Return ex2.ToString
        End Try
    End Function
#End Region
End Class
