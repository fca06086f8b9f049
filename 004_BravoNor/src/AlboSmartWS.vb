' Exposes to COM callers a client for a REST back end that lists and reads registry records and
' reads, creates and deletes quote, late-payment, instalment and payment records. A caller first
' sets the credential, endpoint, agency and optional proxy properties. Each public API method then
' validates them, gets a new bearer token through the OpenID Connect discovery document under
' KeyCloakUrl and a client-credentials grant, builds a URL under BackEndUrl, and hands it to
' UrlGET, UrlPOST or UrlDELETE. These all funnel into UrlMETHOD, which records LastRequest and
' LastResponse and returns True only for a 2xx status. Every caught exception passes through
' ManageError, which fills LastErrorMessage and LastErrorDump before the exception is rethrown
' wrapped.
Option Compare Text
Option Explicit On
Option Strict On

Imports System.Net
Imports System.IO
Imports System.Web
Imports System.Runtime.InteropServices


''' <summary>
''' The three GUIDs register the class, its dispatch interface and its event interface for COM.
''' Together with the DispId numbers on the members, they are what late-bound callers bind to, so
''' changing any of them breaks existing clients.
''' </summary>
<ComClass("48B99676-0D48-4C2E-B992-E47B37AD7DDE", "38AFB19F-33BD-47D1-B7CC-D06BC2877804", "DAA20176-2E54-467E-9F52-383AFA833821")> _
Public Class AlboSmartWS
    ''' <summary>
    ''' These constants must stay identical to the ComClass arguments above, in the same order:
    ''' class, interface, events.
    ''' </summary>
    Public Const ClassId As String = "48B99676-0D48-4C2E-B992-E47B37AD7DDE"
    Public Const InterfaceId As String = "38AFB19F-33BD-47D1-B7CC-D06BC2877804"
    Public Const EventsId As String = "DAA20176-2E54-467E-9F52-383AFA833821"


    '***************************
    'DA NISWS
    '***************************


    '--------- INIZIO - Gestione errori ---------
    Private mLastErrorMessage As String = ""
    ''' <summary>
    ''' ManageError overwrites this on every handled exception and nothing ever clears it, so after
    ''' a successful call it can still hold the text of an earlier failure.
    ''' </summary>
    <DispId(1)> _
    Public Property LastErrorMessage() As String
        Get
            ' After a nested failure this holds the outermost layer's text, which embeds each
            ' inner layer's message in turn (see ManageError).
            Return mLastErrorMessage
        End Get
        Set(ByVal value As String)
            mLastErrorMessage = value
        End Set
    End Property
    ''' <summary>
    ''' Holds ErrorLog.GetFullExceptionErrorDump of the last exception that ManageError handled, or
    ''' the fallback exception's ToString when ManageError itself failed.
    ''' </summary>
    Private mLastErrorDump As String = ""
    <DispId(2)> _
    Public Property LastErrorDump() As String
        Get
            Return mLastErrorDump
        End Get
        Set(ByVal value As String)
            mLastErrorDump = value
        End Set
    End Property
    '--------- FINE - Gestione errori ---------


    '--------- INIZIO - client credentials ---------
    Private mClientId As String = ""
    ''' <summary>
    ''' Sent as client_id in the client-credentials form body. TrowExceptionOnMissingParameters does
    ''' not check it, so a blank value only surfaces as a failed token request.
    ''' </summary>
    <DispId(4)> _
    Public Property ClientId() As String
        Get
            Return mClientId
        End Get
        Set(ByVal value As String)
            mClientId = value
        End Set
    End Property
    Private mSecret As String = ""
    ''' <summary>
    ''' Sent as client_secret next to ClientId in the token request body, concatenated as given with
    ''' no URL encoding.
    ''' </summary>
    <DispId(6)> _
    Public Property Secret() As String
        Get
            Return mSecret
        End Get
        Set(ByVal value As String)
            mSecret = value
        End Set
    End Property
    '--------- FINE - client credentials ---------


    '--------- INIZIO - Endpoint - AlboSmart ---------
    Private mKeyCloakUrl As String = ""
    ''' <summary>
    ''' Base for the discovery document: the fixed path
    ''' /auth/realms/albosmart/.well-known/openid-configuration is appended to it. The value must
    ''' therefore have no trailing slash, or the path gets a double slash.
    ''' </summary>
    <DispId(7)> _
    Public Property KeyCloakUrl() As String
        Get
            Return mKeyCloakUrl
        End Get
        Set(ByVal value As String)
            mKeyCloakUrl = value
        End Set
    End Property
    Private mBackEndUrl As String = ""
    ''' <summary>
    ''' Prefix of every API URL, since each method appends a path that starts with "/". It must be
    ''' non-blank before any API call.
    ''' </summary>
    <DispId(8)> _
    Public Property BackEndUrl() As String
        Get
            Return mBackEndUrl
        End Get
        Set(ByVal value As String)
            mBackEndUrl = value
        End Set
    End Property
    '--------- FINE - Endpoint - AlboSmart ---------


    '--------- INIZIO - Dati da passare a AlboSmart ---------
    Private mAgencyID As Long = -1
    ''' <summary>
    ''' Stored as a Long but exposed to COM as a String. Reads return its decimal text, for example
    ''' "-1" before it is set.
    ''' </summary>
    <DispId(9)> _
    Public Property AgencyID() As String
        Get
            Return mAgencyID.ToString
        End Get
        Set(ByVal value As String)
            ' CLng converts the incoming text. A non-numeric string makes the setter throw and
            ' leaves the previous value in place.
            mAgencyID = CLng(value)
        End Set
    End Property
    Private mAgencyCF As String = ""
    ''' <summary>
    ''' Appended as given, with no UrlEncode, after agency-cf= in every API query string. The checks
    ''' require it to be non-Nothing and non-blank.
    ''' </summary>
    <DispId(10)> _
    Public Property AgencyCF() As String
        Get
            Return mAgencyCF
        End Get
        Set(ByVal value As String)
            mAgencyCF = value
        End Set
    End Property
    '--------- FINE - Dati da passare a AlboSmart ---------


    '--------- INIZIO - Request Response - AlboSmart ---------
    Private mLastRequest As String = ""
    ''' <summary>
    ''' Only UrlMETHOD writes this, and it does so before sending. After a failed API call it
    ''' therefore shows the attempted request. Token requests never appear here.
    ''' </summary>
    <DispId(11)> _
    Public Property LastRequest() As String
        Get
            Return mLastRequest
        End Get
        Set(ByVal value As String)
            mLastRequest = value
        End Set
    End Property
    ''' <summary>
    ''' Written by UrlMETHOD only after a response has been read. A transport failure therefore
    ''' leaves the text of the previous call here.
    ''' </summary>
    Private mLastResponse As String = ""
    <DispId(12)> _
    Public Property LastResponse() As String
        Get
            Return mLastResponse
        End Get
        Set(ByVal value As String)
            mLastResponse = value
        End Set
    End Property
    '--------- FINE - Request Response - AlboSmart ---------


    '--------- INIZIO - Proxy server - AlboSmart ---------
    Private mUseProxyServer As String = ""
    ''' <summary>
    ''' When non-blank, both the token POST and every API request get a WebProxy built from this
    ''' address. The discovery download through WebClient ignores it.
    ''' </summary>
    <DispId(13)> _
    Public Property UseProxyServer() As String
        Get
            Return mUseProxyServer
        End Get
        Set(ByVal value As String)
            mUseProxyServer = value
        End Set
    End Property
    '--------- FINE - Proxy server - AlboSmart ---------



    Public Sub New()
        ' Called again before the discovery download, so the setting is renewed on every token
        ' fetch.
        VeryCommonCommands.ForceTls12()
    End Sub


    ''' <summary>
    ''' Finds the token endpoint by downloading the OpenID Connect discovery document under
    ''' KeyCloakUrl and reading its token_endpoint field. This runs on every token request, so each
    ''' API call makes three HTTP requests: discovery, token, then the call itself.
    ''' </summary>
    Private Function GetUrl_AuthorizationTokenRequest() As String
        Dim urlMetadatiOidc As String = ""
        Try
            urlMetadatiOidc = mKeyCloakUrl & "/auth/realms/albosmart/.well-known/openid-configuration"

            VeryCommonCommands.ForceTls12()
            ' WebClient.DownloadString throws a WebException on a non-2xx status, so a wrong
            ' KeyCloakUrl ends in the Catch below and not in an empty result.
            Dim wc As New WebClient()
            Dim json As String = wc.DownloadString(urlMetadatiOidc)
            ' Only token_endpoint from the deserialized type is used. Other fields in the
            ' discovery document are ignored.
            Dim OIDCconfig_Redux As Json_AlboSmart_OIDCconfig_Redux = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Json_AlboSmart_OIDCconfig_Redux)(json)
            Return OIDCconfig_Redux.token_endpoint
        Catch ex As Exception
            ' urlMetadatiOidc is declared before the Try so that the catch can log which discovery
            ' address failed, even when the failure came from the download itself.
            Dim ExtraInfo As String = " - urlMetadatiOidc = " & VeryCommonCommands.NullToString(urlMetadatiOidc, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function


    ''' <summary>
    ''' Performs the client-credentials grant and returns the raw JSON from the token endpoint
    ''' through pRETjsonAuthInfo. It either returns True or throws, so callers ignore the return
    ''' value.
    ''' </summary>
    Private Function GetJsonWithAuthInfo_ClientSecret(ByRef pRETjsonAuthInfo As String) As Boolean
        Try
            pRETjsonAuthInfo = ""

            ' The body is application/x-www-form-urlencoded text. For client id A and secret B it
            ' reads grant_type=client_credentials&client_id=A&client_secret=B, with neither value
            ' escaped.
            Dim JsonBodyData As String = "grant_type=client_credentials&client_id=" & mClientId & "&client_secret=" & mSecret
            Dim authUrl As String = GetUrl_AuthorizationTokenRequest()
            ' PostDataUrlEncoded uses WebRequest.GetResponse directly, which throws on 4xx and
            ' 5xx. Rejected credentials therefore surface as an exception from the public method,
            ' not as a False return with a status code.
            PostDataUrlEncoded(authUrl, JsonBodyData, pRETjsonAuthInfo)

            Return True
        Catch ex As Exception
            Dim ExtraInfo As String = ""
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function


    ''' <summary>
    ''' Extracts access_token from the token endpoint's JSON using Newtonsoft.Json. Malformed JSON
    ''' throws and is wrapped by ManageError.
    ''' </summary>
    Private Function GetJwtBearerTokenInternal(ByVal pJsonAuthInfo As String, ByRef pRETjwtBearerToken As String) As Boolean
        Try
            pRETjwtBearerToken = ""

            Dim AlboSmart_AuthInfo As Json_AlboSmart_AuthInfo = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Json_AlboSmart_AuthInfo)(pJsonAuthInfo)
            pRETjwtBearerToken = AlboSmart_AuthInfo.access_token

            Return True
        Catch ex As Exception
            Dim ExtraInfo As String = ""
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function


    ''' <summary>
    ''' Guards that every API method runs before any network traffic, so a missing setting fails
    ''' fast with an Italian message that names the property.
    ''' </summary>
    Private Sub TrowExceptionOnMissingParameters()
        ' The three Nothing checks come before any Trim call, so a Nothing field raises these
        ' messages and not a NullReferenceException.
        If mAgencyCF Is Nothing Then
            Throw New Exception("AgencyCF non specificato (è nothing)")
        End If
        If mBackEndUrl Is Nothing Then
            Throw New Exception("BackEndUrl non specificato (è nothing)")
        End If
        If mKeyCloakUrl Is Nothing Then
            Throw New Exception("KeyCloakUrl non specificato (è nothing)")
        End If
        If mAgencyCF.Trim = "" Then
            Throw New Exception("AgencyCF non specificato (è una stringa vuota)")
        End If
        ' Only negative values are rejected: the -1 default fails, and 0 passes despite the
        ' wording of the message.
        If mAgencyID < 0 Then
            Throw New Exception("AgencyID deve essere maggiore di zero")
        End If
        If mBackEndUrl.Trim = "" Then
            Throw New Exception("BackEndUrl non specificato (è una stringa vuota)")
        End If
        If mKeyCloakUrl.Trim = "" Then
            Throw New Exception("KeyCloakUrl non specificato (è una stringa vuota)")
        End If
        Return
    End Sub


    ''' <summary>
    ''' Validates the settings, then chains discovery, the token request and token parsing into a
    ''' bearer token. Nothing is cached, so each public call gets a new token and repeats the whole
    ''' chain.
    ''' </summary>
    Private Function GetJwtBearerToken() As String
        TrowExceptionOnMissingParameters()

        Dim JsonAuthInfo As String = ""
        GetJsonWithAuthInfo_ClientSecret(JsonAuthInfo)
        Dim JwtBearerToken As String = ""
        GetJwtBearerTokenInternal(JsonAuthInfo, JwtBearerToken)

        Return JwtBearerToken
    End Function

    'GET - registries/integrations
    '---------------------------------------------------------------------------
    '/registries/integrations/{id-anagrafica}
    '[Required]  agency-id integer($int64)


    <DispId(100)> _
    Public Function GetJsonAnagrafiche(ByVal pPageSize As Integer, ByVal pPage As Integer, ByVal pRegistryCategory As String, ByVal pRegistryStatus As String, ByVal pRegistryCf As String, ByVal pExtensions As String, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' url is declared outside the Try so the Catch can log as much of the URL as was built. It
        ' stays empty if the token step failed.
        Dim url As String = ""
        Try
            pRETresposne = ""

            ' The token is fetched before the URL is built. A validation or token failure
            ' therefore reaches the Catch with url still empty.
            Dim JwtBearerToken As String = GetJwtBearerToken()

            url = mBackEndUrl & "/registries/integrations?"
            ' For AgencyID 5 and AgencyCF ABC, the query starts as agency-id=5&agency-cf=ABC.
            ' Every optional filter below adds &name=value after it.
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF
            ' Zero or a negative value leaves page-size out of the query. The same rule applies to
            ' page below.
            If pPageSize > 0 Then
                url = url & "&page-size=" & CStr(pPageSize)
            End If
            If pPage > 0 Then
                url = url & "&page=" & CStr(pPage)
            End If
            ' Each text filter is sent only when its trimmed value is non-blank. Only the category
            ' is trimmed before encoding; the others keep surrounding spaces. UrlEncode turns a
            ' space into "+" and "&" into %26.
            If VeryCommonCommands.NullToString(pRegistryCategory, "").Trim <> "" Then
                url = url & "&registry-category=" & HttpUtility.UrlEncode(pRegistryCategory.Trim)
            End If
            If VeryCommonCommands.NullToString(pRegistryStatus, "").Trim <> "" Then
                url = url & "&registry-status=" & HttpUtility.UrlEncode(pRegistryStatus)
            End If
            If VeryCommonCommands.NullToString(pRegistryCf, "").Trim <> "" Then
                url = url & "&registry-cf=" & HttpUtility.UrlEncode(pRegistryCf)
            End If
            If VeryCommonCommands.NullToString(pExtensions, "").Trim <> "" Then
                url = url & "&extensions=" & HttpUtility.UrlEncode(pExtensions)
            End If

            ' Returns True only for a 2xx status. Any other HTTP status still fills the three
            ' ByRef outputs and returns False, and only transport or code errors throw.
            Return UrlGET(url, JwtBearerToken, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            ' The Catch records context through ManageError, which sets LastErrorMessage, and
            ' throws a new exception that keeps ex as its InnerException. COM callers therefore
            ' see an error, not a False return.
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pPageSize = " & VeryCommonCommands.NullToString(pPageSize, "")
            ExtraInfo = ExtraInfo & " - pPage = " & VeryCommonCommands.NullToString(pPage, "")
            ExtraInfo = ExtraInfo & " - pRegistryCategory = " & VeryCommonCommands.NullToString(pRegistryCategory, "")
            ExtraInfo = ExtraInfo & " - pRegistryStatus = " & VeryCommonCommands.NullToString(pRegistryStatus, "")
            ExtraInfo = ExtraInfo & " - pRegistryCf = " & VeryCommonCommands.NullToString(pRegistryCf, "")
            ExtraInfo = ExtraInfo & " - pExtensions = " & VeryCommonCommands.NullToString(pExtensions, "")
            ' At this point pRETresposne is either empty or whatever UrlMETHOD had read before the
            ' failure.
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function


    '--------------------------------------


    'GET - registries/integrations/{id}
    '---------------------------------------------------------------------------
    '/registries/integrations/{id-anagrafica}
    '[Required]  agency-id integer($int64)


    <DispId(101)> _
    Public Function GetJsonAnagrafica(ByVal pRegistryId As Integer, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' Reads a single registry record: the id goes into the path and the agency pair into the
        ' query.
        Dim url As String = ""
        Try
            pRETresposne = ""

            Dim JwtBearerToken As String = GetJwtBearerToken()

            url = mBackEndUrl & "/registries/integrations/"
            ' For pRegistryId 42 the URL becomes
            ' BackEndUrl/registries/integrations/42?agency-id=…&agency-cf=…, with the id written
            ' by Integer.ToString.
            url = url & pRegistryId.ToString & "?"
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF

            Return UrlGET(url, JwtBearerToken, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pRegistryId = " & VeryCommonCommands.NullToString(pRegistryId, "")
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function

    'GET - /quote/integrations/quote-latepayment

    '---------------------------------------------------------------------------

    <DispId(102)> _
    Public Function GetJsonQuoteLatepayment(ByRef pRETrespStatusCode As Integer,
                                     ByRef pRETrespStatusCodeDesc As String,
                                     ByRef pRETresposne As String,
                                     ByVal pYear As Integer,
                                     ByVal pRegistryCategory As String,
                                     Optional pPaymentStatus As String = "",
                                     Optional pIssue As String = "",
                                     Optional pIsManual As enNullableBoolean = enNullableBoolean.eNothing,
                                     Optional pPaymentContribution As String = "",
                                     Optional pPaymentMethod As String = "",
                                     Optional pExpirationDate As Date = #1/1/1900#,
                                     <MarshalAs(UnmanagedType.Currency)> Optional pAmount As Decimal = -922337203685477D,
                                     Optional pDescription As String = "",
                                     Optional pSkipAccounted As Boolean = False) As Boolean
        ' Lists late-payment quotes for one year and registry category. The optional parameters
        ' use sentinel defaults (empty text, eNothing, the 1900 date, a non-positive amount,
        ' False) that leave their query parameter out.
        Dim url As String = ""
        Try
            pRETresposne = ""
            Dim JwtBearerToken As String = GetJwtBearerToken()
            url = mBackEndUrl & "/quote/integrations/quote-latepayment?"
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF
            ' year is always sent, even as 0, because this endpoint's URL always contains it.
            url = url & "&year=" & HttpUtility.UrlEncode(pYear.ToString)
            ' pRegistryCategory must not be Nothing, because Trim would throw a
            ' NullReferenceException that ends in the Catch. A blank value is sent as an empty
            ' registry-category.
            url = url & "&registry-category=" & HttpUtility.UrlEncode(pRegistryCategory.Trim())
            If VeryCommonCommands.NullToString(pPaymentStatus, "").Trim <> "" Then
                url = url & "&payment-status=" & HttpUtility.UrlEncode(pPaymentStatus)
            End If
            If VeryCommonCommands.NullToString(pIssue, "").Trim <> "" Then
                url = url & "&issue=" & HttpUtility.UrlEncode(pIssue)
            End If
            ' Any value other than eNothing goes through CBool and is lowercased, so the query
            ' carries is-manual=true or is-manual=false.
            If pIsManual <> enNullableBoolean.eNothing Then
                url = url & "&is-manual=" & HttpUtility.UrlEncode(CBool(pIsManual).ToString.ToLower)
            End If
            If VeryCommonCommands.NullToString(pPaymentContribution, "").Trim <> "" Then
                url = url & "&payment-contribution=" & HttpUtility.UrlEncode(pPaymentContribution)
            End If
            If VeryCommonCommands.NullToString(pPaymentMethod, "").Trim <> "" Then
                url = url & "&payment-method=" & HttpUtility.UrlEncode(pPaymentMethod)
            End If
            ' The 1900 sentinel means no expiration filter. Any other date is sent as yyyy-MM-dd,
            ' and its time part is dropped.
            If pExpirationDate <> #1/1/1900# Then
                url = url & "&expiration-date=" & HttpUtility.UrlEncode(pExpirationDate.ToString("yyyy-MM-dd"))
            End If
            ' The amount is sent only when it is positive, so the default and zero both omit it.
            ' The invariant culture gives a point decimal separator: 12.5 is sent as 12.5, never
            ' 12,5.
            If pAmount > 0 Then
                url = url & "&amount=" & HttpUtility.UrlEncode(pAmount.ToString(System.Globalization.CultureInfo.InvariantCulture))
            End If
            If VeryCommonCommands.NullToString(pDescription, "").Trim <> "" Then
                url = url & "&description=" & HttpUtility.UrlEncode(pDescription)
            End If
            ' skip-accounted is sent as a bare key with an empty value, and only when the flag is
            ' True.
            If (pSkipAccounted) Then
                url = url & "&skip-accounted="
            End If
            Return UrlGET(url, JwtBearerToken, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pYear = " & VeryCommonCommands.NullToString(pYear, "")
            ExtraInfo = ExtraInfo & " - pRegistryCategory = " & VeryCommonCommands.NullToString(pRegistryCategory, "")
            ExtraInfo = ExtraInfo & " - pPaymentStatus = " & VeryCommonCommands.NullToString(pPaymentStatus, "")
            ExtraInfo = ExtraInfo & " - pIssue = " & VeryCommonCommands.NullToString(pIssue, "")
            ' The enum value is logged by name through ToString, not passed through NullToString
            ' like the other parameters.
            ExtraInfo = ExtraInfo & " - pIsManual_Boolean = " & pIsManual.ToString
            ExtraInfo = ExtraInfo & " - pPaymentContribution = " & VeryCommonCommands.NullToString(pPaymentContribution, "")
            ExtraInfo = ExtraInfo & " - pPaymentMethod = " & VeryCommonCommands.NullToString(pPaymentMethod, "")
            ' ToShortDateString uses the current culture, so the logged date format can differ
            ' from the yyyy-MM-dd form in the URL.
            ExtraInfo = ExtraInfo & " - pExpirationDate_YYYY_MM_DD = " & pExpirationDate.ToShortDateString
            ExtraInfo = ExtraInfo & " - pAmount = " & VeryCommonCommands.NullToString(pAmount, "")
            ExtraInfo = ExtraInfo & " - pDescription = " & VeryCommonCommands.NullToString(pDescription, "")
            ExtraInfo = ExtraInfo & " - pSkipAccounted_Boolean = " & pSkipAccounted.ToString
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function
    '--------------------------------------


    'GET - /quote/integrations/quote-latepayment/{id}
    '---------------------------------------------------------------------------

    <DispId(103)> _
    Public Function GetJsonQuotaLatePayment(ByVal pId As Integer, ByVal pPaymentContribution As String, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' Reads one late-payment quote by id. The payment-contribution filter is appended only
        ' when its trimmed text is non-blank.
        Dim url As String = ""
        Try
            pRETresposne = ""

            Dim JwtBearerToken As String = GetJwtBearerToken()

            url = mBackEndUrl & "/quote/integrations/quote-latepayment/"
            url = url & pId.ToString & "?"
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF
            If VeryCommonCommands.NullToString(pPaymentContribution, "").Trim <> "" Then
                url = url & "&payment-contribution=" & HttpUtility.UrlEncode(pPaymentContribution)
            End If

            Return UrlGET(url, JwtBearerToken, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pId = " & VeryCommonCommands.NullToString(pId, "")
            ExtraInfo = ExtraInfo & " - pPaymentContribution = " & VeryCommonCommands.NullToString(pPaymentContribution, "")
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function
    '--------------------------------------

    'POST - /quote/integrations/instalment
    '---------------------------------------------------------------------------
    'pRequestBodyJson
    '[Required]  agency-id integer($int64)

    <DispId(104)> _
    Public Function PostJsonQuotaInstalment(ByVal pRequestBodyJson As String, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' Posts pRequestBodyJson unchanged as a UTF-8 application/json body to the instalment
        ' endpoint. A blank body sends no content and no Content-Type.
        Dim url As String = ""
        Try
            pRETresposne = ""

            Dim JwtBearerToken As String = GetJwtBearerToken()

            url = mBackEndUrl & "/quote/integrations/instalment?"
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF

            Return UrlPOST(url, JwtBearerToken, pRequestBodyJson, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pRequestBodyJson = " & VeryCommonCommands.NullToString(pRequestBodyJson, "")
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function

    'POST - /quote/integrations/late-payment
    '---------------------------------------------------------------------------
    'pRequestBodyJson
    '[Required]  agency-id integer($int64)

    <DispId(105)> _
    Public Function PostJsonQuotaLatePayment(ByVal pRequestBodyJson As String, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' Same flow as PostJsonQuotaInstalment, but aimed at the late-payment endpoint.
        Dim url As String = ""
        Try
            pRETresposne = ""

            Dim JwtBearerToken As String = GetJwtBearerToken()

            url = mBackEndUrl & "/quote/integrations/late-payment?"
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF

            Return UrlPOST(url, JwtBearerToken, pRequestBodyJson, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pRequestBodyJson = " & VeryCommonCommands.NullToString(pRequestBodyJson, "")
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function

    'POST - /quote/integrations/quote-latepayment/accounting
    '---------------------------------------------------------------------------
    'pRequestBodyJson
    '[Required]  agency-id integer($int64)

    <DispId(106)> _
    Public Function PostJsonQuotaLatePaymentAccounting(ByVal pRequestBodyJson As String, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' Same POST flow, aimed at the quote-latepayment accounting endpoint. The body is passed
        ' through as given.
        Dim url As String = ""
        Try
            pRETresposne = ""

            Dim JwtBearerToken As String = GetJwtBearerToken()

            url = mBackEndUrl & "/quote/integrations/quote-latepayment/accounting?"
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF

            Return UrlPOST(url, JwtBearerToken, pRequestBodyJson, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pRequestBodyJson = " & VeryCommonCommands.NullToString(pRequestBodyJson, "")
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function

    'DELETE - /quote/integrations/instalment
    '---------------------------------------------------------------------------
    '/quote/integrations/instalment/{id}
    '[Required]  agency-id integer($int64)


    <DispId(107)> _
    Public Function DeleteQuotaInstalmentId(ByVal pId As Integer, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' Deletes an instalment by id through the DELETE verb with no request body. A 404 returns
        ' False with its status in the outputs and does not throw.
        Dim url As String = ""
        Try
            pRETresposne = ""

            Dim JwtBearerToken As String = GetJwtBearerToken()

            url = mBackEndUrl & "/quote/integrations/instalment/" & pId.ToString & "?"
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF

            Return UrlDELETE(url, JwtBearerToken, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function


    'DELETE - /quote/integrations/late-payment/{id}
    '---------------------------------------------------------------------------
    '/quote/integrations/late-payment/{id}
    '[Required]  agency-id integer($int64)

    <DispId(108)> _
    Public Function DeleteQuotaLatePaymentId(ByVal pId As Integer, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' Deletes a late payment by id. It behaves like DeleteQuotaInstalmentId; only the path
        ' differs.
        Dim url As String = ""
        Try
            pRETresposne = ""

            Dim JwtBearerToken As String = GetJwtBearerToken()

            url = mBackEndUrl & "/quote/integrations/late-payment/" & pId.ToString & "?"
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF

            Return UrlDELETE(url, JwtBearerToken, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function


    'POST - /quote/integrations/payment/accounting
    '---------------------------------------------------------------------------
    'pRequestBodyJson
    '[Required]  agency-id integer($int64)

    <DispId(109)> _
    Public Function PostJsonQuotePaymentAccounting(ByVal pRequestBodyJson As String, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' Same POST flow, aimed at the payment accounting endpoint.
        Dim url As String = ""
        Try
            pRETresposne = ""

            Dim JwtBearerToken As String = GetJwtBearerToken()

            url = mBackEndUrl & "/quote/integrations/payment/accounting?"
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF

            Return UrlPOST(url, JwtBearerToken, pRequestBodyJson, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pRequestBodyJson = " & VeryCommonCommands.NullToString(pRequestBodyJson, "")
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function


    'POST - /quote/integrations/payment
    '---------------------------------------------------------------------------
    'pRequestBodyJson
    '[Required]  agency-id integer($int64)

    <DispId(110)> _
    Public Function PostJsonQuotePayment(ByVal pRequestBodyJson As String, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' Same POST flow, aimed at the payment endpoint. That path is shared with
        ' GetJsonQuotePayment, and the HTTP verb is what tells the two calls apart.
        Dim url As String = ""
        Try
            pRETresposne = ""

            Dim JwtBearerToken As String = GetJwtBearerToken()

            url = mBackEndUrl & "/quote/integrations/payment?"
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF

            Return UrlPOST(url, JwtBearerToken, pRequestBodyJson, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pRequestBodyJson = " & VeryCommonCommands.NullToString(pRequestBodyJson, "")
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function


    'GET - /quote/integrations/payment
    '---------------------------------------------------------------------------

    <DispId(111)> _
    Public Function GetJsonQuotePayment(ByRef pRETrespStatusCode As Integer,
                                     ByRef pRETrespStatusCodeDesc As String,
                                     ByRef pRETresposne As String,
                                     ByVal pYear As Integer,
                                     ByVal pRegistryCategory As String,
                                     Optional pPaymentType As String = "",
                                     Optional pPaymentDateFrom As Date = #1/1/1900#,
                                     Optional pPaymentDateTo As Date = #1/1/1900#,
                                     Optional pDescription As String = "",
                                     Optional pId As Integer = Integer.MinValue,
                                     Optional pPaymentContribution As String = "",
                                     Optional pSkipAccounted As Boolean = False,
                                     Optional pPage As Integer = Integer.MinValue,
                                     Optional pPageSize As Integer = Integer.MinValue
                                     ) As Boolean
        ' Lists payments for a year and category. The Integer parameters use Integer.MinValue as
        ' their absent marker here, unlike GetJsonAnagrafiche, so 0 or a negative page is still
        ' sent.
        Dim url As String = ""
        Try
            pRETresposne = ""
            Dim JwtBearerToken As String = GetJwtBearerToken()

            url = mBackEndUrl & "/quote/integrations/payment?"
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF
            url = url & "&year=" & HttpUtility.UrlEncode(pYear.ToString)
            url = url & "&registry-category=" & HttpUtility.UrlEncode(pRegistryCategory.Trim())

            If VeryCommonCommands.NullToString(pPaymentType, "").Trim <> "" Then
                url = url & "&payment-type=" & HttpUtility.UrlEncode(pPaymentType)
            End If

            ' Each date bound is sent on its own, so either end of the range can be left open by
            ' keeping the 1900 default.
            If pPaymentDateFrom <> #1/1/1900# Then
                url = url & "&payment-date-from=" & HttpUtility.UrlEncode(pPaymentDateFrom.ToString("yyyy-MM-dd"))
            End If
            If pPaymentDateTo <> #1/1/1900# Then
                url = url & "&payment-date-to=" & HttpUtility.UrlEncode(pPaymentDateTo.ToString("yyyy-MM-dd"))
            End If
            If VeryCommonCommands.NullToString(pDescription, "").Trim <> "" Then
                url = url & "&description=" & HttpUtility.UrlEncode(pDescription)
            End If
            ' id is sent whenever it differs from Integer.MinValue, so an explicit 0 is sent as
            ' id=0.
            If (pId <> Integer.MinValue) Then
                url = url & "&id=" & HttpUtility.UrlEncode(pId.ToString)
            End If
            If VeryCommonCommands.NullToString(pPaymentContribution, "").Trim <> "" Then
                url = url & "&payment-contribution=" & HttpUtility.UrlEncode(pPaymentContribution)
            End If
            ' skip-accounted is appended as a bare key with an empty value, the same as in
            ' GetJsonQuoteLatepayment.
            If (pSkipAccounted) Then
                url = url & "&skip-accounted="
            End If
            ' An explicit 0 or negative page is sent as given, because only Integer.MinValue
            ' leaves the parameter out.
            If (pPage <> Integer.MinValue) Then
                url = url & "&page=" & HttpUtility.UrlEncode(pPage.ToString)
            End If
            If (pPageSize <> Integer.MinValue) Then
                url = url & "&page-size=" & HttpUtility.UrlEncode(pPageSize.ToString)
            End If

            Return UrlGET(url, JwtBearerToken, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pYear = " & VeryCommonCommands.NullToString(pYear, "")
            ExtraInfo = ExtraInfo & " - pRegistryCategory = " & VeryCommonCommands.NullToString(pRegistryCategory, "")
            ExtraInfo = ExtraInfo & " - pPaymentType = " & VeryCommonCommands.NullToString(pPaymentType, "")
            ExtraInfo = ExtraInfo & " - pPaymentDateFrom = " & VeryCommonCommands.NullToString(pPaymentDateFrom, "")
            ExtraInfo = ExtraInfo & " - pPaymentDateTo = " & VeryCommonCommands.NullToString(pPaymentDateTo, "")
            ExtraInfo = ExtraInfo & " - pDescription = " & VeryCommonCommands.NullToString(pDescription, "")
            ExtraInfo = ExtraInfo & " - pId = " & VeryCommonCommands.NullToString(pId, "")
            ExtraInfo = ExtraInfo & " - pPaymentContribution = " & VeryCommonCommands.NullToString(pPaymentContribution, "")
            ExtraInfo = ExtraInfo & " - pSkipAccounted = " & VeryCommonCommands.NullToString(pSkipAccounted, "")
            ExtraInfo = ExtraInfo & " - pPage = " & VeryCommonCommands.NullToString(pPage, "")
            ExtraInfo = ExtraInfo & " - pPageSize = " & VeryCommonCommands.NullToString(pPageSize, "")
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function


    'GET - /quote/integrations/payment/{id}
    '---------------------------------------------------------------------------

    <DispId(112)> _
    Public Function GetJsonQuotePaymentId(ByVal pId As Integer, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' Reads one payment by id through GET. The id goes into the path and the agency pair into
        ' the query.
        Dim url As String = ""
        Try
            pRETresposne = ""

            Dim JwtBearerToken As String = GetJwtBearerToken()

            url = mBackEndUrl & "/quote/integrations/payment/" & pId.ToString & "?"
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF

            Return UrlGET(url, JwtBearerToken, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function


    'DELETE - /quote/integrations/payment/{id}
    '---------------------------------------------------------------------------
    '/quote/integrations/payment/{id}
    '[Required]  agency-id integer($int64)

    <DispId(113)> _
    Public Function DeleteQuotaPaymentId(ByVal pId As Integer, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' Deletes one payment by id. Like the other DELETE methods, it returns False without
        ' throwing on a non-2xx status.
        Dim url As String = ""
        Try
            pRETresposne = ""

            Dim JwtBearerToken As String = GetJwtBearerToken()

            url = mBackEndUrl & "/quote/integrations/payment/" & pId.ToString & "?"
            url = url & "agency-id=" & CStr(mAgencyID) & "&agency-cf=" & mAgencyCF

            Return UrlDELETE(url, JwtBearerToken, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
        Catch ex As Exception
            Dim ExtraInfo As String = " - url = " & VeryCommonCommands.NullToString(url, "")
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function




    ''' <summary>
    ''' Builds the error text from optional context, the value of ErrorLog.GetMethodName(2), and
    ''' ex.Message. It stores that text and a full dump in the error properties, logs it, and
    ''' returns it so the caller can throw a wrapped exception.
    ''' </summary>
    Private Function ManageError(ByVal ex As Exception, Optional ByVal pExtraInfo As String = "") As String
        Try
            Dim ErrMsg As String = ""
            ' Each layer passes its own context. When UrlMETHOD fails inside GetJsonAnagrafica,
            ' the first message M1 becomes the Message of the wrapping exception, so the outer
            ' call builds its context, a new line, then "… - ex.Message = " followed by M1. The
            ' final text nests every layer, and each layer is logged once.
            If pExtraInfo <> "" Then
                ErrMsg = ErrMsg & pExtraInfo & vbNewLine
            End If
            ErrMsg = ErrMsg & ErrorLog.GetMethodName(2) & " - ex.Message = " & ex.Message
            mLastErrorMessage = ErrMsg
            mLastErrorDump = ErrorLog.GetFullExceptionErrorDump(ex)
            VeryCommonCommands.Log(ex, ErrMsg, True)
            Return ErrMsg
        Catch exIn As Exception
            ' If building or logging the message throws, the properties get a fixed Italian text
            ' and the inner exception's text, and the caller wraps that instead of the original
            ' error.
            mLastErrorMessage = "Errore nella gestione del messaggio di errore"
            mLastErrorDump = exIn.ToString
            Return exIn.ToString
        End Try
    End Function


    ''' <summary>
    ''' Sends a form-encoded POST and reads the whole response body. The token request is the only
    ''' caller. WebRequest.GetResponse throws on a non-2xx status, so an error status always becomes
    ''' an exception here.
    ''' </summary>
    Private Function PostDataUrlEncoded(ByVal pUrl As String, ByVal pPostDataUrlEncoded As String, ByRef pRETresponse As String) As Boolean
        Try
            pRETresponse = ""

            Dim request As System.Net.WebRequest

            'Creazione della richiesta
            request = System.Net.WebRequest.Create(pUrl)

            'Conversione della stringa JSON in stream di dati
            request.ContentType = "application/x-www-form-urlencoded"

            ' The method must be set before GetRequestStream opens the body for writing.
            request.Method = "POST"

            'Connessione del request al proxy server
            If mUseProxyServer.Trim <> "" Then
                ' A non-blank UseProxyServer sends the request through that proxy. A blank value
                ' leaves WebRequest's default proxy in place.
                request.Proxy = New System.Net.WebProxy(mUseProxyServer)
            End If

            ' Disposing the request stream ends the body before GetResponse is called. The write
            ' has to finish first.
            Using writer = request.GetRequestStream()
                ' The body is encoded as ASCII, so any character outside ASCII in the credentials
                ' is sent as "?".
                Dim data As Byte() = System.Text.Encoding.ASCII.GetBytes(pPostDataUrlEncoded)
                writer.Write(data, 0, data.Length)
            End Using

            ' Both the response and its reader are disposed after the body is read, which releases
            ' the connection.
            Using response = request.GetResponse()
                Using reader As New System.IO.StreamReader(response.GetResponseStream())
                    pRETresponse = reader.ReadToEnd()
                End Using
            End Using

            Return True
        Catch exIn As Exception
            ' The context names this method and the URL; it is the token endpoint URL read from
            ' the discovery document.
            Dim ExtraInfo As String = "PostDataUrlEncoded - pUrl = " & VeryCommonCommands.NullToString(pUrl, "")
            Throw New Exception(ManageError(exIn, ExtraInfo), exIn)
        End Try
    End Function


    ''' <summary>
    ''' Sends one authenticated API request and reports the status code, status name and body
    ''' through ByRef outputs. It returns True for 2xx, and it throws only when no HTTP response
    ''' arrives or the local code fails.
    ''' </summary>
    Private Function UrlMETHOD(ByVal pMethod As String, ByVal pUrl As String, ByVal pJwtAuthToken As String, ByVal pRequestBody As String, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        Try
            pRETresposne = ""
            ' The outputs are reset first. If the request fails before a response arrives, the -1
            ' code and the text "undefined" are what remain.
            pRETrespStatusCode = -1
            pRETrespStatusCodeDesc = "undefined"

            ' LastRequest is written before sending, so it shows the attempt even when the send
            ' throws.
            mLastRequest = "Method: " & pMethod & " - Url: " & pUrl
            ' In VB string comparison, Nothing equals "", so a Nothing body is not recorded here
            ' either.
            If pRequestBody <> "" Then
                mLastRequest = mLastRequest & vbNewLine & "Request body: " & pRequestBody
            End If

            Dim request As System.Net.WebRequest
            'creazione della richiesta
            request = System.Net.WebRequest.Create(pUrl)
            ' Each request carries the token that was just fetched, in a Bearer Authorization
            ' header.
            request.Headers.Add("Authorization", "Bearer " & pJwtAuthToken)
            request.Method = pMethod
            'connessione del request al proxy server
            If mUseProxyServer.Trim <> "" Then
                ' The proxy rule here matches PostDataUrlEncoded, so token and API calls both use
                ' UseProxyServer.
                request.Proxy = New System.Net.WebProxy(mUseProxyServer)
            End If

            'conversione della stringa JSON in stream di dati
            'se e' previsto un body
            If (pRequestBody IsNot Nothing) AndAlso (pRequestBody.Trim.Length > 0) Then
                ' Content-Type and a body are set only for a non-blank body. UrlGET and UrlDELETE
                ' pass "", so those verbs send neither.
                request.ContentType = "application/json"
                Using writer = request.GetRequestStream()
                    ' The body is encoded as UTF-8 here, while the token body is encoded as ASCII.
                    Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(pRequestBody)
                    writer.Write(data, 0, data.Length)
                End Using
            End If

            ' An HTTP error status comes back as normal output from this call, not as an
            ' exception. That is why an API method can return False with a filled response.
            GetResponseNoException(request, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)

            ' For a 404 this reads StatusCode: 404 - StatusCodeDesc: NotFound, then the response
            ' body on the next line.
            mLastResponse = "StatusCode: " & pRETrespStatusCode & " - StatusCodeDesc: " & pRETrespStatusCodeDesc & vbNewLine & "Response: " & pRETresposne

            ' For example, 200, 201 and 204 return True, while 301, 404 and 500 return False.
            Return (pRETrespStatusCode >= 200 AndAlso pRETrespStatusCode < 300)
        Catch ex As Exception
            Dim ExtraInfo As String = " - pMethod = " & VeryCommonCommands.NullToString(pMethod, "")
            ExtraInfo = ExtraInfo & " - pUrl = " & VeryCommonCommands.NullToString(pUrl, "")
            ExtraInfo = ExtraInfo & " - pRequestBody = " & VeryCommonCommands.NullToString(pRequestBody, "")
            ExtraInfo = ExtraInfo & " - pRETresposne = " & VeryCommonCommands.NullToString(pRETresposne, "")
            Throw New Exception(ManageError(ex, ExtraInfo), ex)
        End Try
    End Function

    ''' <summary>
    ''' Gets a response even for HTTP error statuses. WebRequest.GetResponse throws a WebException
    ''' for 4xx and 5xx, but that exception carries the server's response, which is used as if the
    ''' call had succeeded.
    ''' </summary>
    Private Sub GetResponseNoException(ByVal pReq As System.Net.WebRequest, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String)
        'http://stackoverflow.com/questions/692696/how-do-i-make-httpwebrequest-not-throw-an-exception-for-404-responses#

        Dim resp As HttpWebResponse
        Try
            ' The cast assumes an HTTP or HTTPS URL. Any other scheme would fail the cast.
            resp = CType(pReq.GetResponse(), HttpWebResponse)
        Catch errResp As WebException
            ' A failed request that got no HTTP response at all, such as a timeout or name lookup
            ' failure, is rethrown as is, and UrlMETHOD's handler reports it. Exceptions other
            ' than WebException are not caught here and reach the same handler.
            If errResp.Response Is Nothing Then
                Throw
            End If
            ' This is the response the server actually sent for the error status, so the error
            ' body can be read.
            resp = CType(errResp.Response, HttpWebResponse)
        End Try
        ' The HttpStatusCode enum yields both outputs. NotFound gives 404 and the text NotFound.
        pRETrespStatusCode = CType(resp.StatusCode, Integer)
        pRETrespStatusCodeDesc = resp.StatusCode.ToString
        ' The body is read for success and error statuses alike, so callers get the server's error
        ' detail.
        Dim ExplainMessage As String = ReadResponseStream(resp)
        pRETresposne = ExplainMessage
    End Sub

    ''' <summary>
    ''' Reads the whole response body as text. The Using blocks dispose the stream and the reader,
    ''' which frees the connection for reuse. StreamReader's default encoding is UTF-8 unless a byte
    ''' order mark says otherwise.
    ''' </summary>
    Private Function ReadResponseStream(ByVal pResp As HttpWebResponse) As String
        Using dataStream As Stream = pResp.GetResponseStream()
            Using reader As New StreamReader(dataStream)
                Return reader.ReadToEnd()
            End Using
        End Using
    End Function

    Private Function UrlGET(ByVal pUrl As String, ByVal pJwtAuthToken As String, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' GET sends an empty body, so UrlMETHOD adds no Content-Type and no stream.
        Return UrlMETHOD("GET", pUrl, pJwtAuthToken, "", pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
    End Function

    Private Function UrlPOST(ByVal pUrl As String, ByVal pJwtAuthToken As String, ByVal pRequestBody As String, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' This is the only wrapper that forwards a caller's body. The body is sent as JSON only
        ' when it is non-blank.
        Return UrlMETHOD("POST", pUrl, pJwtAuthToken, pRequestBody, pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
    End Function

    Private Function UrlDELETE(ByVal pUrl As String, ByVal pJwtAuthToken As String, ByRef pRETrespStatusCode As Integer, ByRef pRETrespStatusCodeDesc As String, ByRef pRETresposne As String) As Boolean
        ' DELETE also sends an empty body; the resource id travels in the URL path.
        Return UrlMETHOD("DELETE", pUrl, pJwtAuthToken, "", pRETrespStatusCode, pRETrespStatusCodeDesc, pRETresposne)
    End Function

End Class
