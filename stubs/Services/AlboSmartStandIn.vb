' AlboSmart stand-ins (not the real services) for AlboSmartWS: a Keycloak stand-in (realm
' albosmart: discovery document and client-credentials token endpoint over a table of clients and
' secrets) and a back-end stand-in that checks the bearer token and agency-id/agency-cf and keeps
' registries, late-payment quotes, instalments and payments in memory, per agency. The repo fixes
' no JSON shapes, so these are the plainest: an object's fields are named like the query filters
' that select it (year, registry-category, payment-date, ...), plus id and accounted; a list is
' {"page", "page-size", "total", "items"}; an accounting request is a JSON array of ids.
Imports System.Collections.Specialized
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Web
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class KeycloakStandIn
    Inherits HttpStandIn

    Private Const Realm As String = "/auth/realms/albosmart"

    ''' <summary>Client id and secret of each client allowed the client_credentials grant.</summary>
    Public ReadOnly Clients As New Dictionary(Of String, String) From {{"albosmart-integration-COM-Demo", "albosmart-demo-secret"}}

    Private ReadOnly mTokens As New Dictionary(Of String, Date)

    ''' <summary>True for a token this stand-in issued that has not expired (ten minutes).</summary>
    Public Function TokenValido(ByVal pToken As String) As Boolean
        SyncLock mTokens
            Return pToken IsNot Nothing AndAlso mTokens.ContainsKey(pToken) AndAlso mTokens(pToken) > Date.UtcNow
        End SyncLock
    End Function

    Protected Overrides Sub Handle(ByVal pCtx As HttpListenerContext)
        Dim path As String = pCtx.Request.Url.AbsolutePath
        Dim issuer As String = pCtx.Request.Url.GetLeftPart(UriPartial.Authority) & Realm
        If pCtx.Request.HttpMethod = "GET" AndAlso path = Realm & "/.well-known/openid-configuration" Then
            ' The discovery document carries only issuer, token_endpoint and
            ' grant_types_supported. Keycloak's own document also lists jwks_uri,
            ' authorization_endpoint and further endpoints, and a client that reads any of those
            ' finds them missing here.
            Reply(pCtx, 200, "application/json", New JObject(New JProperty("issuer", issuer),
                New JProperty("token_endpoint", issuer & "/protocol/openid-connect/token"),
                New JProperty("grant_types_supported", New JArray("client_credentials"))).ToString())
        ElseIf pCtx.Request.HttpMethod = "POST" AndAlso path = Realm & "/protocol/openid-connect/token" Then
            ' Client credentials are read only from the form body. Keycloak also accepts them in
            ' an HTTP Basic Authorization header. A client that sends them only that way passes
            ' the grant_type check and then gets 401 invalid_client here, because its client_id
            ' reads as empty.
            Dim form As NameValueCollection = HttpUtility.ParseQueryString(ReadBody(pCtx))
            Dim client As String = If(form("client_id"), "")
            If form("grant_type") <> "client_credentials" Then
                Reply(pCtx, 400, "application/json", "{""error"":""unsupported_grant_type""}")
            ElseIf Not Clients.ContainsKey(client) OrElse Clients(client) <> form("client_secret") Then
                Reply(pCtx, 401, "application/json", "{""error"":""invalid_client"",""error_description"":""Invalid client credentials""}")
            Else
                ' The token is a random GUID of 32 hex digits, known only to this process, not the
                ' signed JWT that Keycloak issues. It can be checked only through TokenValido, and
                ' a client that decodes the token's claims fails on it.
                Dim token As String = Guid.NewGuid().ToString("N")
                SyncLock mTokens
                    mTokens(token) = Date.UtcNow.AddSeconds(600)
                End SyncLock
                Reply(pCtx, 200, "application/json", New JObject(New JProperty("access_token", token),
                    New JProperty("expires_in", 600), New JProperty("refresh_expires_in", 0), New JProperty("token_type", "Bearer"),
                    New JProperty("not-before-policy", 0), New JProperty("scope", "")).ToString())
            End If
        Else
            ' Every other path and method gets 404 here, including the certs, userinfo and
            ' introspection endpoints that Keycloak serves under the same realm.
            Reply(pCtx, 404, "application/json", "{""error"":""not found""}")
        End If
    End Sub
End Class

Public Class AlboSmartBackEndStandIn
    Inherits HttpStandIn

    ''' <summary>Method, resource and form of each call AlboSmartWS makes.</summary>
    Private Shared ReadOnly Operazioni As String() = {
        "GET registries", "GET registries/{id}",
        "GET quote-latepayment", "GET quote-latepayment/{id}", "POST late-payment", "POST quote-latepayment/accounting", "DELETE late-payment/{id}",
        "POST instalment", "DELETE instalment/{id}",
        "GET payment", "GET payment/{id}", "POST payment", "POST payment/accounting", "DELETE payment/{id}"}

    ''' <summary>Query parameters that are not filters on the objects' fields.</summary>
    Private Shared ReadOnly NonFiltri As String() = {"agency-id", "agency-cf", "page", "page-size", "extensions"}

    Private ReadOnly mKeycloak As KeycloakStandIn
    Private ReadOnly mDati As New Dictionary(Of String, List(Of JObject))
    Private mUltimoId As Integer = 0

    ''' <summary>agency-id and agency-cf of each agency the back end serves.</summary>
    Public ReadOnly Enti As New Dictionary(Of Long, String) From {{11, "00000000000"}}

    Public Sub New(ByVal pKeycloak As KeycloakStandIn)
        mKeycloak = pKeycloak
        ' Registries are not created through the API: agency 11 starts with three.
        For Each r As JObject In Leggi("[" &
            "{""id"":1399,""registry-category"":""ALBO"",""registry-status"":""ATTIVO"",""registry-cf"":""RSSMRA80A01H501U"",""name"":""Mario Rossi"",""extensions"":{""addresses"":[{""city"":""Roma""}],""contacts"":[{""email"":""mario.rossi@example.org""}]}}," &
            "{""id"":1400,""registry-category"":""ALBO"",""registry-status"":""SOSPESO"",""registry-cf"":""VRDLGU75B02F205X"",""name"":""Luigi Verdi"",""extensions"":{""addresses"":[{""city"":""Milano""}]}}," &
            "{""id"":1401,""registry-category"":""STP"",""registry-status"":""ATTIVO"",""registry-cf"":""01234567890"",""name"":""Studio Bianchi"",""extensions"":{}}]")
            Dati(11, "registries").Add(r)
        Next
    End Sub

    Protected Overrides Sub Handle(ByVal pCtx As HttpListenerContext)
        Dim q As NameValueCollection = pCtx.Request.QueryString
        Dim auth As String = If(pCtx.Request.Headers("Authorization"), "")
        If Not auth.StartsWith("Bearer ") OrElse Not mKeycloak.TokenValido(auth.Substring(7)) Then
            Reply(pCtx, 401, "application/json", Errore("missing or invalid bearer token"))
            Return
        End If
        Dim ente As Long
        If Not Long.TryParse(q("agency-id"), ente) OrElse Trim(q("agency-cf")) = "" Then
            Reply(pCtx, 400, "application/json", Errore("agency-id (int64) and agency-cf are required"))
            Return
        End If
        If Not Enti.ContainsKey(ente) OrElse Enti(ente) <> q("agency-cf") Then
            Reply(pCtx, 403, "application/json", Errore("agency-cf does not match agency-id"))
            Return
        End If

        Dim m As Match = Regex.Match(pCtx.Request.Url.AbsolutePath, "^/api/(registries/integrations|quote/integrations/([a-z-]+))(?:/([^/]+))?/?$")
        Dim risorsa As String = If(m.Groups(2).Success, m.Groups(2).Value, "registries")
        Dim coda As String = m.Groups(3).Value
        Dim id As Integer
        Dim forma As String = If(coda = "", "", If(coda = "accounting", "/accounting", If(Integer.TryParse(coda, id), "/{id}", "/?")))
        If Not m.Success OrElse Not Operazioni.Contains(pCtx.Request.HttpMethod & " " & risorsa & forma) Then
            Reply(pCtx, 404, "application/json", Errore("no such operation: " & pCtx.Request.HttpMethod & " " & pCtx.Request.Url.AbsolutePath))
            Return
        End If

        If pCtx.Request.HttpMethod = "POST" AndAlso Not If(pCtx.Request.ContentType, "").StartsWith("application/json") Then
            Reply(pCtx, 415, "application/json", Errore("a JSON body needs Content-Type application/json"))
            Return
        End If
        Dim body As String = ReadBody(pCtx)
        Dim esito As KeyValuePair(Of Integer, String)
        SyncLock mDati
            ' late-payment (create, delete) and quote-latepayment (read, account) are one store.
            Dim elenco As List(Of JObject) = Dati(ente, risorsa.Replace("quote-latepayment", "late-payment"))
            Dim trovato As JObject = elenco.FirstOrDefault(Function(o) o.Value(Of Integer)("id") = id)
            Select Case pCtx.Request.HttpMethod & forma
                Case "GET"
                    esito = Lista(elenco, q, risorsa)
                Case "GET/{id}"
                    esito = If(trovato IsNot Nothing AndAlso Corrisponde(trovato, q), Ok(200, trovato), NonTrovato(id))
                Case "POST"
                    esito = Crea(ente, elenco, risorsa, body)
                Case "POST/accounting"
                    esito = Contabilizza(elenco, body)
                Case Else ' DELETE/{id}
                    esito = If(trovato IsNot Nothing AndAlso elenco.Remove(trovato), New KeyValuePair(Of Integer, String)(204, ""), NonTrovato(id))
            End Select
        End SyncLock
        Reply(pCtx, esito.Key, "application/json", esito.Value)
    End Sub

    Private Function Lista(ByVal pElenco As List(Of JObject), ByVal q As NameValueCollection, ByVal pRisorsa As String) As KeyValuePair(Of Integer, String)
        If pRisorsa <> "registries" AndAlso (q("year") Is Nothing OrElse Trim(q("registry-category")) = "") Then
            Return Rifiuto(400, "year and registry-category are required")
        End If
        Dim pagina As Integer = 1
        Dim dimensione As Integer = 20
        If (q("page") IsNot Nothing AndAlso Not Integer.TryParse(q("page"), pagina)) OrElse (q("page-size") IsNot Nothing AndAlso Not Integer.TryParse(q("page-size"), dimensione)) OrElse pagina < 1 OrElse dimensione < 1 Then
            Return Rifiuto(400, "page and page-size must be positive integers")
        End If
        Dim estensioni As String() = If(q("extensions"), "").Split(","c).Select(Function(e) e.Trim()).ToArray()
        Dim trovati As List(Of JObject) = pElenco.Where(Function(o) Corrisponde(o, q)).ToList()
        Dim items As New JArray
        For Each o As JObject In trovati.Skip((pagina - 1) * dimensione).Take(dimensione)
            o = CType(o.DeepClone(), JObject)
            ' Each registry's extension sections are sent only when named in "extensions".
            Dim ext As JObject = TryCast(o("extensions"), JObject)
            If ext IsNot Nothing Then
                For Each p As JProperty In ext.Properties().ToList()
                    If Not estensioni.Contains(p.Name) Then p.Remove()
                Next
            End If
            items.Add(o)
        Next
        Return Ok(200, New JObject(New JProperty("page", pagina), New JProperty("page-size", dimensione), New JProperty("total", trovati.Count), New JProperty("items", items)))
    End Function

    Private Function Crea(ByVal pEnte As Long, ByVal pElenco As List(Of JObject), ByVal pRisorsa As String, ByVal pBody As String) As KeyValuePair(Of Integer, String)
        Dim o As JObject
        Try
            o = TryCast(Leggi(pBody), JObject)
        Catch ex As JsonException
            o = Nothing
        End Try
        If o Is Nothing Then Return Rifiuto(400, "the body must be a JSON object")
        If pRisorsa = "instalment" Then
            ' An instalment belongs to a late-payment quote of the same agency.
            If Not Dati(pEnte, "late-payment").Any(Function(x) o("quote-id") IsNot Nothing AndAlso Uguale(x("id"), o("quote-id").ToString())) Then
                Return Rifiuto(400, "quote-id does not name a late-payment quote")
            End If
        ElseIf o("year") Is Nothing OrElse Trim(o.Value(Of String)("registry-category")) = "" Then
            Return Rifiuto(400, "year and registry-category are required")
        Else
            o("accounted") = False
        End If
        mUltimoId += 1
        o("id") = mUltimoId
        pElenco.Add(o)
        Return Ok(201, o)
    End Function

    ''' <summary>Marks the listed ids as accounted; if any is unknown, none is marked.</summary>
    Private Function Contabilizza(ByVal pElenco As List(Of JObject), ByVal pBody As String) As KeyValuePair(Of Integer, String)
        Dim ids As JArray
        Try
            ids = TryCast(Leggi(pBody), JArray)
        Catch ex As JsonException
            ids = Nothing
        End Try
        If ids Is Nothing Then Return Rifiuto(400, "the body must be a JSON array of ids")
        Dim items As List(Of JObject) = ids.Select(Function(i) pElenco.FirstOrDefault(Function(o) Uguale(o("id"), i.ToString()))).ToList()
        If items.Contains(Nothing) Then Return Rifiuto(404, "not found: " & ids(items.IndexOf(Nothing)).ToString())
        For Each o As JObject In items
            o("accounted") = True
        Next
        Return Ok(200, New JArray(items))
    End Function

    ''' <summary>
    ''' True when every filter in the query holds: equal field (numbers by value, text ignoring
    ''' case), payment-date within payment-date-from/-to, and not accounted under skip-accounted.
    ''' </summary>
    Private Shared Function Corrisponde(ByVal o As JObject, ByVal q As NameValueCollection) As Boolean
        For Each k As String In q.AllKeys
            If k Is Nothing OrElse NonFiltri.Contains(k) Then Continue For
            Select Case k
                Case "skip-accounted"
                    If o.Value(Of Boolean)("accounted") Then Return False
                Case "payment-date-from"
                    If String.CompareOrdinal(o.Value(Of String)("payment-date"), q(k)) < 0 Then Return False
                Case "payment-date-to"
                    If o.Value(Of String)("payment-date") Is Nothing OrElse String.CompareOrdinal(o.Value(Of String)("payment-date"), q(k)) > 0 Then Return False
                Case Else
                    If Not Uguale(o(k), q(k)) Then Return False
            End Select
        Next
        Return True
    End Function

    Private Shared Function Uguale(ByVal t As JToken, ByVal s As String) As Boolean
        If t Is Nothing OrElse t.Type = JTokenType.Null Then Return False
        Dim n As Decimal
        If t.Type = JTokenType.Integer OrElse t.Type = JTokenType.Float Then
            Return Decimal.TryParse(s, NumberStyles.Number, CultureInfo.InvariantCulture, n) AndAlso n = t.Value(Of Decimal)()
        End If
        Return String.Equals(t.ToString(), s, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function Dati(ByVal pEnte As Long, ByVal pRisorsa As String) As List(Of JObject)
        Dim chiave As String = pEnte & "/" & pRisorsa
        If Not mDati.ContainsKey(chiave) Then mDati(chiave) = New List(Of JObject)
        Return mDati(chiave)
    End Function

    ''' <summary>Dates stay text, as sent.</summary>
    Private Shared Function Leggi(ByVal pJson As String) As JToken
        Using r As New JsonTextReader(New StringReader(pJson)) With {.DateParseHandling = DateParseHandling.None}
            Return JToken.ReadFrom(r)
        End Using
    End Function

    Private Shared Function Ok(ByVal pStatus As Integer, ByVal pJson As JToken) As KeyValuePair(Of Integer, String)
        Return New KeyValuePair(Of Integer, String)(pStatus, pJson.ToString(Formatting.None))
    End Function

    Private Shared Function NonTrovato(ByVal pId As Integer) As KeyValuePair(Of Integer, String)
        Return Rifiuto(404, "not found: " & pId)
    End Function

    Private Shared Function Rifiuto(ByVal pStatus As Integer, ByVal pMessaggio As String) As KeyValuePair(Of Integer, String)
        Return New KeyValuePair(Of Integer, String)(pStatus, Errore(pMessaggio))
    End Function

    Private Shared Function Errore(ByVal pMessaggio As String) As String
        Return New JObject(New JProperty("error", pMessaggio)).ToString(Formatting.None)
    End Function
End Class
