Imports BravoNor
Imports Newtonsoft.Json.Linq
Imports StandIns

Public Class SapAlboSmartTests
    ''' <summary>
    ''' ByRef outputs shared by the AlboSmartWS calls: status code, status description and response
    ''' body. Each call overwrites them, and Ids reads the latest json.
    ''' </summary>
    Private code As Integer
    Private desc As String = ""
    Private json As String = ""

    Public Sub New()
        StandInServices.Start()
    End Sub

    ''' <summary>
    ''' A SapWS aimed at the two endpoints under StandInServices.SapBase, with credentials the
    ''' service accepts. A test that changes the password changes only its own instance.
    ''' </summary>
    Private Shared Function Sap() As SapWS
        Dim ws As New SapWS
        ws.UrlAnagrafiche = StandInServices.SapBase & "AnagraficheClienti"
        ws.UrlFatture = StandInServices.SapBase & "ProcessoDiFatturazione"
        ws.User = "sapuser"
        ws.Password = "sappassword"
        Return ws
    End Function

    ''' <summary>The sample invoice of frmSapTest: customer 122 against revenue 100 plus VAT pIva.</summary>
    Private Shared Function Fattura(ByVal pIva As String) As SapFatt.ProcessoDiFatturazione
        ' The customer line of 122 is balanced by revenue of 100 plus the VAT passed in. With
        ' "22.00-" the lines sum to zero; with "20.00-" a balance of 2.00 is left. Amounts on the
        ' revenue side carry a trailing minus sign.
        Dim fatt As New SapFatt.ProcessoDiFatturazione
        fatt.Testata = New SapFatt.ProcessoDiFatturazioneTestata With {.IdSyst = "SY05", .IdFlow = "ID03", .Bukrs = "1904", .Blart = "GA", .Budat = "2021-12-31", .Waers = "EUR"}
        fatt.AddPosizioneClienteItem(New SapFatt.ProcessoDiFatturazioneCliente With {.Buzei = "001", .Newko = "2002146", .Wrbtr = "122", .Dmbtr = "122"})
        fatt.AddPosizioneCogeItem(New SapFatt.ProcessoDiFatturazioneCoge With {.Buzei = "002", .Newko = "141103155", .Wrbtr = "100.00-", .Dmbtr = "100.00-", .VatAmount = pIva})
        Return fatt
    End Function

    <Fact>
    Public Sub SapSendsACustomerAndUpdatesIt()
        Dim anag As New SapAnag.AnagraficaClienti
        anag.DatiGeneraliObbligatori = New SapAnag.AnagraficaClientiDatiGeneraliObbligatori With {
            .TipoOperazione = "C", .CodiceBp = "", .CategBp = "3", .GruppoBp = "CNAZ", .CodcliEsterno = "TEST01", .Name1 = "Luigino", .Country = "IT"}
        anag.DatiGeneraliObbligatori.AddNumeriDiTelefono("029876543")
        Dim ws As SapWS = Sap()

        ' An empty CodiceBp with operation "C" creates a new partner. The reply must hold a single
        ' item that echoes the external code.
        Dim creato As SapAnag.AnagraficaClienti_ResponseItem = ws.SendAnagrafica(anag).item.Single()
        Assert.Equal("TEST01", creato.CodiceEsterno)
        ' The phone number is checked in the record the service stored, not only in the reply.
        Assert.Equal("029876543", StandInServices.Sap.Cliente(creato.BusinessPartner).Descendants("Telefono").Single().Value)

        ' Sending again with the returned partner code updates that partner. The reply must give
        ' the same code, and the stored name must change.
        anag.DatiGeneraliObbligatori.CodiceBp = creato.BusinessPartner
        anag.DatiGeneraliObbligatori.Name1 = "Luigi"
        Assert.Equal(creato.BusinessPartner, ws.SendAnagrafica(anag).item.Single().BusinessPartner)
        Assert.Equal("Luigi", StandInServices.Sap.Cliente(creato.BusinessPartner).Descendants("Name1").Single().Value)
    End Sub

    <Fact>
    Public Sub SapPostsABalancedInvoice()
        Dim res As SapFatt.ProcessoDiFatturazione_ResponseItem = Sap().SendFatture(Fattura("22.00-")).item.Single()
        Assert.Equal("S", res.ReturnCode)
        ' A successful posting returns code "S" and a document number made only of digits.
        Assert.Matches("^\d+$", res.Document)
    End Sub

    <Fact>
    Public Sub SapRefusalsThrowWithTheServerText()
        Dim ws As SapWS = Sap()
        ' The refusal is thrown as a plain Exception whose message equals LastErrorMessage, which
        ' starts with the server's text.
        Dim ex As Exception = Assert.Throws(Of Exception)(Function() ws.SendFatture(Fattura("20.00-")))
        Assert.StartsWith("Response (error): Documento non bilanciato: saldo 2.00", ws.LastErrorMessage)
        Assert.Equal(ws.LastErrorMessage, ex.Message)

        ws.Password = "wrong"
        ' A wrong password is refused the same way, even for an empty customer record.
        Assert.Throws(Of Exception)(Function() ws.SendAnagrafica(New SapAnag.AnagraficaClienti))
        Assert.StartsWith("Response (error): Utente o password non validi", ws.LastErrorMessage)
    End Sub

    Private Shared Function Albo() As AlboSmartWS
        Dim ws As New AlboSmartWS
        ' KeyCloakUrl gets the base with its trailing slash removed, while BackEndUrl appends
        ' "api" straight onto the base.
        ws.KeyCloakUrl = StandInServices.AlboSmartBase.TrimEnd("/"c)
        ws.BackEndUrl = StandInServices.AlboSmartBase & "api"
        ws.ClientId = "albosmart-integration-COM-Demo"
        ws.Secret = "albosmart-demo-secret"
        ws.AgencyID = "11"
        ws.AgencyCF = "00000000000"
        Return ws
    End Function

    Private Function Ids() As Integer()
        ' Parses the latest json body and returns the id of each element of its "items" array, in
        ' order.
        Return JObject.Parse(json)("items").Select(Function(i) CInt(i("id"))).ToArray()
    End Function

    <Fact>
    Public Sub AlboSmartRegistriesListAndOne()
        Dim ws As AlboSmartWS = Albo()
        ' With the first two arguments set to 1, the body reports a total of 2 but lists a single
        ' item, carrying only the requested "contacts" extension.
        Assert.True(ws.GetJsonAnagrafiche(1, 1, "ALBO", "", "", "contacts", code, desc, json))
        Assert.Equal(2, CInt(JObject.Parse(json)("total")))
        Assert.Equal({1399}, Ids())
        Assert.Equal({"contacts"}, CType(JObject.Parse(json)("items")(0)("extensions"), JObject).Properties().Select(Function(p) p.Name))

        Assert.True(ws.GetJsonAnagrafica(1399, code, desc, json))
        Assert.Equal("Mario Rossi", CStr(JObject.Parse(json)("name")))
    End Sub

    <Fact>
    Public Sub AlboSmartLatePaymentQuotes()
        Dim ws As AlboSmartWS = Albo()
        Assert.True(ws.PostJsonQuotaLatePayment("{""year"":2031,""registry-category"":""ALBO"",""is-manual"":true,""payment-contribution"":""ORD"",""amount"":12.5}", code, desc, json))
        Dim id As Integer = CInt(JObject.Parse(json)("id"))
        ' is-manual is passed as enNullableBoolean.eTrue, matching the manual quota just created.
        ' Skipping accounted quotas still returns it, because it is not yet accounted.
        Assert.True(ws.GetJsonQuoteLatepayment(code, desc, json, 2031, "ALBO", pIsManual:=enNullableBoolean.eTrue, pSkipAccounted:=True))
        Assert.Equal({id}, Ids())
        ' The amount filter is sent with a decimal point, also where the culture writes a comma.
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Try
            Assert.True(ws.GetJsonQuoteLatepayment(code, desc, json, 2031, "ALBO", pAmount:=12.5D))
        Finally
            ' Restored in the Finally so that a failed assert does not leave the thread in the
            ' it-IT culture for later tests.
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
        Assert.Equal({id}, Ids())
        Assert.True(ws.GetJsonQuotaLatePayment(id, "ORD", code, desc, json))

        ' Accounting takes a JSON array of ids. Once accounted, the quota drops out of a search
        ' that skips accounted ones.
        Assert.True(ws.PostJsonQuotaLatePaymentAccounting("[" & id & "]", code, desc, json))
        Assert.True(ws.GetJsonQuoteLatepayment(code, desc, json, 2031, "ALBO", pSkipAccounted:=True))
        Assert.Empty(Ids())

        Assert.True(ws.DeleteQuotaLatePaymentId(id, code, desc, json))
        ' After deletion the read fails, with status 404 and description "NotFound" in the ByRef
        ' outputs.
        Assert.False(ws.GetJsonQuotaLatePayment(id, "", code, desc, json))
        Assert.Equal(404, code)
        Assert.Equal("NotFound", desc)
    End Sub

    <Fact>
    Public Sub AlboSmartInstalmentsCreateAndDelete()
        Dim ws As AlboSmartWS = Albo()
        Assert.True(ws.PostJsonQuotaLatePayment("{""year"":2032,""registry-category"":""ALBO""}", code, desc, json))
        Dim quota As Integer = CInt(JObject.Parse(json)("id"))
        Assert.True(ws.PostJsonQuotaInstalment("{""quote-id"":" & quota & ",""amount"":50}", code, desc, json))
        ' Creating an instalment answers 201, and its id is then used to delete it.
        Assert.Equal(201, code)
        Dim id As Integer = CInt(JObject.Parse(json)("id"))

        Assert.True(ws.DeleteQuotaInstalmentId(id, code, desc, json))
        ' A second delete of the same id fails with 404.
        Assert.False(ws.DeleteQuotaInstalmentId(id, code, desc, json))
        Assert.Equal(404, code)
    End Sub

    <Fact>
    Public Sub AlboSmartPayments()
        Dim ws As AlboSmartWS = Albo()
        Assert.True(ws.PostJsonQuotePayment("{""year"":2031,""registry-category"":""ALBO"",""payment-type"":""PAGOPA"",""payment-date"":""2031-02-10""}", code, desc, json))
        Dim id As Integer = CInt(JObject.Parse(json)("id"))
        ' The filter combines payment type, a date range around the payment date, skipping of
        ' accounted payments and paging. It must return only the new payment.
        Assert.True(ws.GetJsonQuotePayment(code, desc, json, 2031, "ALBO", pPaymentType:="PAGOPA", pPaymentDateFrom:=#2/1/2031#, pPaymentDateTo:=#2/28/2031#, pSkipAccounted:=True, pPage:=1, pPageSize:=10))
        Assert.Equal({id}, Ids())
        Assert.True(ws.GetJsonQuotePaymentId(id, code, desc, json))

        Assert.True(ws.PostJsonQuotePaymentAccounting("[" & id & "]", code, desc, json))
        ' Filtering by id while skipping accounted payments leaves nothing once the payment is
        ' accounted.
        Assert.True(ws.GetJsonQuotePayment(code, desc, json, 2031, "ALBO", pId:=id, pSkipAccounted:=True))
        Assert.Empty(Ids())

        Assert.True(ws.DeleteQuotaPaymentId(id, code, desc, json))
        Assert.False(ws.GetJsonQuotePaymentId(id, code, desc, json))
        Assert.Equal(404, code)
    End Sub

    <Fact>
    Public Sub AlboSmartRefusals()
        ' A wrong secret: the token endpoint answers 401 and the token request throws (it is the
        ' one request AlboSmartWS does not turn into a status).
        Dim ws As AlboSmartWS = Albo()
        ws.Secret = "wrong"
        Assert.Throws(Of Exception)(Function() ws.GetJsonAnagrafica(1399, code, desc, json))
        Assert.Contains("(401)", ws.LastErrorMessage)

        ' An agency-cf that is not the agency's: an error status, not an exception.
        ws = Albo()
        ws.AgencyCF = "99999999999"
        Assert.False(ws.GetJsonAnagrafica(1399, code, desc, json))
        Assert.Equal(403, code)

        ' A back end that gives no response: the network error itself is reported.
        ws = Albo()
        ws.BackEndUrl = "http://127.0.0.1:1/api"
        ' Nothing answers on port 1, so the thrown exception wraps a SocketException, reached
        ' through GetBaseException.
        Assert.IsType(Of Net.Sockets.SocketException)(Assert.Throws(Of Exception)(Function() ws.GetJsonAnagrafica(1399, code, desc, json)).GetBaseException())

        ' A missing AgencyCF is refused before any call.
        ws.AgencyCF = ""
        ' This instance still points at the unreachable back end. Getting a message about AgencyCF
        ' instead of a socket error shows the check runs before any request.
        Dim ex As Exception = Assert.Throws(Of Exception)(Function() ws.GetJsonAnagrafica(1399, code, desc, json))
        Assert.Contains("AgencyCF non specificato", ex.Message)
    End Sub
End Class
