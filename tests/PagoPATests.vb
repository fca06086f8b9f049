Imports StandIns
Imports PigDocument = UglyToad.PdfPig.PdfDocument

''' <summary>
''' The PagoPA jobs through LorlavioPagoPA, LorlavioWS and JalriLioWS, created by ProgID as a VB6
''' program does, against the stand-in services started in-process. Each test uses its own notice
''' numbers (and service code where it searches payments), since the stand-ins keep their state.
''' </summary>
Public Class PagoPATests
    ''' <summary>
    ''' Every position in these tests is created and looked up under this creditor code. Servizio is
    ''' the default service code; the payment searches swap in their own code so they see only the
    ''' positions they made.
    ''' </summary>
    Private Const Ente As String = "0000076"
    Private Const Servizio As String = "0000060"
    Private Const IdApplicazione As String = "00000000-0000-0000-0000-000000000002"
    ''' <summary>
    ''' Temporary folder under the system temp path where the PDF tests write their output. The file
    ''' names are fixed, so each run overwrites the files of the previous one.
    ''' </summary>
    Private ReadOnly mDir As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "BravoNorPagoPATests")

    ''' <summary>
    ''' Runs before each test, because xUnit builds a new instance of the class for every test. It
    ''' starts the in-process services and makes sure the output folder exists.
    ''' </summary>
    Public Sub New()
        StandInServices.Start()
        System.IO.Directory.CreateDirectory(mDir)
    End Sub

    ''' <summary>Il numero avviso di 18 cifre per n: "001" e lo IUV di 15 cifre.</summary>
    Private Shared Function Avviso(ByVal n As Integer) As String
        ' Adds n to a 15-digit base, so n = 1 gives "001410000000000001". Because n is an Integer,
        ' the sum always keeps exactly 15 digits.
        Return "001" & (410000000000000L + n).ToString()
    End Function

    ''' <summary>
    ''' Creates the component late-bound through its ProgID, as a COM client would. It fills in the
    ''' creditor, service and application ids, the test flag and the three _Test endpoint URLs on
    ''' the local HTTPS base. The optional service code lets a test work in a service of its own.
    ''' </summary>
    Private Shared Function PagoPA(Optional ByVal pServizio As String = Servizio) As Object
        Dim pago As Object = CreateObject("BravoNor.LorlavioPagoPA")
        pago.CodEnteCreditore = Ente
        pago.CodServizioBase = pServizio
        pago.IDApplicazione = IdApplicazione
        pago.UsaServerDiTest = True
        pago.UrlWsPayment_Test = StandInServices.HttpsBase & "WsPayment/DigitBusPayment.svc"
        pago.UrlWsFeed_Test = StandInServices.HttpsBase & "Feed/DigitBusFeed.svc"
        pago.UrlWsDeliver_Test = StandInServices.HttpsBase & "Deliver/DigitBusDeliver.svc"
        Return pago
    End Function

    ''' <summary>
    ''' Loads a predetermined position with a fixed causale, due date and address, and False as the
    ''' boolean argument. The amount is in cents and defaults to 12300. The creditor reference is
    ''' "Quota" plus the notice number, so each notice gets its own reference. pErrore is ByRef so
    ''' that callers can read the service's error text.
    ''' </summary>
    Private Shared Function Carica(ByVal pago As Object, ByVal pNumeroAvviso As String, Optional ByVal pImporto As Integer = 12300, Optional ByRef pErrore As String = "") As Boolean
        Return pago.CaricaPosizionePredeterminata("Quota" & pNumeroAvviso, "PagQuota", pNumeroAvviso, "Quota di iscrizione 2024", pImporto, New Date(2024, 6, 30),
                                                  "mario.rossi@test.example", False, "RSSMRA00A01A271U", "Mario Rossi", "1", "Via Milano", "Parma", "PR", "43100", "IT", "Italia", pErrore)
    End Function

    ''' <summary>
    ''' Drops the three-character "001" prefix, so "001410000000000001" gives the IUV
    ''' "410000000000001".
    ''' </summary>
    Private Shared Function Iuv(ByVal pNumeroAvviso As String) As String
        Return pNumeroAvviso.Substring(3)
    End Function

    <Fact>
    Public Sub CaricaPosizioneSpontanea()
        ' errore starts as "x" so that the later check for "" proves the call cleared it rather
        ' than leaving it untouched.
        Dim idTransazione As String = "", errore As String = "x"
        ' Here the boolean argument is True and the payer code has 11 digits, and the position
        ' comes back as PersonaGiuridica. Positions loaded through Carica, with False, come back
        ' as PersonaFisica.
        Dim ok As Boolean = PagoPA().CaricaPosizioneSpontanea("PortaleFpc-306311", "IscrizioneEventoFPC", Avviso(1), "Iscrizione all'evento formativo", 2500, New Date(2024, 4, 4),
                                                             "luca.bianchi@test.example", True, "01234567890", "Bianchi Srl", "11", "Via Garibaldi", "Brescia", "BS", "25100", "IT", "Italia", idTransazione, errore)
        Assert.True(ok, errore)
        Assert.Equal("", errore)
        ' The spontaneous position is looked up by its 15-digit IUV. The predetermined positions
        ' below are looked up by the full notice number instead.
        Dim pos As PosizionePagoPA = PlugAndPayArchivio.Trova(Ente, Iuv(Avviso(1)))
        Assert.True(pos.Spontaneo)
        ' idTransazione is a ByRef output and must match the transaction id the service stored for
        ' the position.
        Assert.Equal(pos.IdTransazione.ToString(), idTransazione)
        ' The creditor reference is expected left-padded with dashes to 35 characters. The
        ' 17-character "PortaleFpc-306311" gains 18 leading dashes.
        Assert.Equal("PortaleFpc-306311".PadLeft(35, "-"c), pos.Posizione.CodiceRiferimentoCreditore)
        Assert.Equal(2500, pos.Posizione.ImportoInCentesimi)
        Assert.Equal("PersonaGiuridica", pos.Posizione.Debitore.TipoPagatore.ToString())
    End Sub

    <Fact>
    Public Sub CaricaPosizionePredeterminata()
        Dim errore As String = "x"
        Assert.True(Carica(PagoPA(), Avviso(2), 12300, errore), errore)
        Assert.Equal("", errore)
        Dim pos As PosizionePagoPA = PlugAndPayArchivio.Trova(Ente, Avviso(2))
        Assert.False(pos.Spontaneo)
        Assert.Equal(12300, pos.Posizione.ImportoInCentesimi)
        Assert.Equal("Mario Rossi", pos.Posizione.Debitore.Nominativo)
        ' No service argument was passed to PagoPA, so the stored service code must be the default
        ' Servizio.
        Assert.Equal(Servizio, pos.Posizione.Servizio.CodiceServizio)
    End Sub

    <Fact>
    Public Sub CaricamentoRifiutatoDallaValidazione()
        Dim pago As Object = PagoPA()
        ' The first load must succeed so that a second load of the same notice can be refused as a
        ' duplicate.
        Assert.True(Carica(pago, Avviso(3)))
        Dim errore As String = ""
        ' The refusal comes back as False, with the service's error code and the notice number in
        ' the ByRef error text.
        Assert.False(Carica(pago, Avviso(3), 12300, errore))
        Assert.Contains("POSIZIONE_DUPLICATA", errore)
        Assert.Contains(Avviso(3), errore)
        ' Seeded with "x" so that the assert below proves a refused load clears the transaction
        ' id.
        Dim idTransazione As String = "x"
        ' A payer code of "CF" fails the tax-code check. Nothing may be stored, so the later
        ' lookup must return Nothing.
        Assert.False(pago.CaricaPosizioneSpontanea("Rif", "Tipo", Avviso(4), "Causale", 100, New Date(2024, 4, 4), "a@test.example", False, "CF", "Nome", "1", "Via", "Citta", "PR",
                                                  "43100", "IT", "Italia", idTransazione, errore))
        Assert.Contains("CODICE_FISCALE_NON_VALIDO", errore)
        Assert.Equal("", idTransazione)
        Assert.Null(PlugAndPayArchivio.Trova(Ente, Avviso(4)))
    End Sub

    <Fact>
    Public Sub RettificaPosizione()
        Dim pago As Object = PagoPA()
        Assert.True(Carica(pago, Avviso(5), 10000))
        ' pos is read once, before any change. The asserts that follow rely on Trova handing back
        ' the same object that the service updates.
        Dim pos As PosizionePagoPA = PlugAndPayArchivio.Trova(Ente, Avviso(5))
        ' Only the causale: no date, no amount, no splits (their tag is stripped from the request).
        Assert.True(pago.RettificaPosizione(Iuv(Avviso(5)), "Quota 2024 rettificata", New Date(1990, 1, 1), -1D, Nothing))
        Assert.Equal("Quota 2024 rettificata", pos.Posizione.Causale)
        Assert.Equal(10000, pos.Posizione.ImportoInCentesimi)
        Dim r1 As Object = CreateObject("BravoNor.LorlavioPagoPa_RipartizioneDiImportoInAccertamento")
        r1.Codice = "QUOTA" : r1.Descrizione = "Quota" : r1.ImportoInCentesimi = 9000.4D : r1.PeriodoDiRiferimento = "2024"
        Dim r2 As Object = CreateObject("BravoNor.LorlavioPagoPa_RipartizioneDiImportoInAccertamento")
        r2.Codice = "BOLLO" : r2.Descrizione = "Bollo" : r2.ImportoInCentesimi = 3000D : r2.PeriodoDiRiferimento = "2024"
        Dim ripartizioni() As BravoNor.LorlavioPagoPa_RipartizioneDiImportoInAccertamento = {r1, Nothing, r2}
        ' An empty causale keeps the current one. The splits array holds a Nothing entry, which
        ' must be skipped. 9000.4 cents is stored as 9000, so the two splits add up to the new
        ' amount: 9000 + 3000 = 12000.
        Assert.True(pago.RettificaPosizione(Iuv(Avviso(5)), "", New Date(2024, 9, 30), 12000D, ripartizioni))
        Assert.Equal("Quota 2024 rettificata", pos.Posizione.Causale)
        Assert.Equal(12000, pos.Posizione.ImportoInCentesimi)
        Assert.Equal(New Date(2024, 9, 30), pos.Posizione.DataScadenza.Value.Date)
        Assert.Equal({"QUOTA", "BOLLO"}, pos.Ripartizioni.Select(Function(r) r.Codice).ToArray())
        Assert.Equal({9000L, 3000L}, pos.Ripartizioni.Select(Function(r) r.ImportoInCentesimi).ToArray())
        ' Once paid the service refuses the change with VARIAZIONE_POSIZIONE_NON_PERMESSA: False, no error.
        PlugAndPayArchivio.SegnaPagata(Ente, Avviso(5), New Date(2024, 5, 6, 10, 0, 0))
        Assert.False(pago.RettificaPosizione(Iuv(Avviso(5)), "Altra causale", New Date(1990, 1, 1), -1D, Nothing))
        Assert.Equal("Quota 2024 rettificata", pos.Posizione.Causale)
        Assert.Equal("", pago.LastErrorMessage)
    End Sub

    <Fact>
    Public Sub EliminaPosizione()
        Dim pago As Object = PagoPA()
        Assert.True(Carica(pago, Avviso(6)))
        ' The first delete returns True. Repeating it on the now missing IUV returns False.
        Assert.True(pago.EliminaPosizione(Iuv(Avviso(6))))
        Assert.Null(PlugAndPayArchivio.Trova(Ente, Avviso(6)))
        Assert.False(pago.EliminaPosizione(Iuv(Avviso(6))))
    End Sub

    <Fact>
    Public Sub PagamentiGiornalieriConFasciaOraria()
        ' A service code of its own, so the search sees only the three positions made here.
        Dim pago As Object = PagoPA("0000061")
        For n As Integer = 7 To 9
            ' Amounts are 1000 × n cents, so notice 8 carries 8000.
            Assert.True(Carica(pago, Avviso(n), 1000 * n))
        Next
        PlugAndPayArchivio.SegnaPagata(Ente, Avviso(7), New Date(2024, 5, 6, 9, 15, 0))
        PlugAndPayArchivio.SegnaPagata(Ente, Avviso(8), New Date(2024, 5, 6, 11, 40, 0))
        PlugAndPayArchivio.SegnaPagata(Ente, Avviso(9), New Date(2024, 5, 7, 11, 0, 0))
        ' The day filter drops the payment made on the following day, and the hour range 11–12
        ' drops the 9:15 payment. Only the 11:40 payment of notice 8 is left.
        Dim pagamenti() As Object = pago.RicercaPagamentiGiornalieriDataOra(New Date(2024, 5, 6), 11, 12)
        Assert.Single(pagamenti)
        Assert.Equal(Iuv(Avviso(8)), pagamenti(0).IdentificativoPagamento)
        Assert.Equal(8000D, pagamenti(0).ImportoPagato)
        Assert.Equal("11:40", pagamenti(0).OraRegistrazionePagamento)
        Assert.Equal("PagamentoEseguito", pagamenti(0).EsitoDesc)
        ' Without an hour range, both payments of that day are returned.
        Assert.Equal(2, pago.RicercaPagamentiGiornalieriData(New Date(2024, 5, 6)).Length)
    End Sub

    <Fact>
    Public Sub PagamentiPerDateAPagine()
        Dim pago As Object = PagoPA("0000062")
        For n As Integer = 10 To 12
            Assert.True(Carica(pago, Avviso(n)))
            PlugAndPayArchivio.SegnaPagata(Ente, Avviso(n), New Date(2024, 5, n, 10, 0, 0))
        Next
        ' PagamentiPerPagina is shared archive state. Setting it to 2 splits the three payments
        ' across pages, and the Finally puts back 50 so that other tests are not paged.
        PlugAndPayArchivio.PagamentiPerPagina = 2
        Try
            Dim perPagina As String = "", totali As String = "", pagine As String = ""
            ' Asks for page 1. The per-page size, the total and the page count come back as
            ' strings through ByRef arguments: 2 per page, 3 payments, 2 pages.
            Dim prima() As Object = pago.RicercaPagamentiPerDate(New Date(2024, 5, 1), New Date(2024, 5, 31), 1, perPagina, totali, pagine)
            Assert.Equal({"2", "3", "2"}, {perPagina, totali, pagine})
            Assert.Equal({Avviso(10), Avviso(11)}, prima.Select(Function(p) CStr(p.NumeroAvviso)).ToArray())
            ' Page 2 holds the one remaining payment, notice 12, which was loaded through Carica
            ' with a private payer.
            Dim seconda() As Object = pago.RicercaPagamentiPerDate(New Date(2024, 5, 1), New Date(2024, 5, 31), 2, perPagina, totali, pagine)
            Assert.Equal(Avviso(12), Assert.Single(seconda).NumeroAvviso)
            Assert.Equal("PersonaFisica", seconda(0).TipoPagatoreDesc)
            Assert.Single(seconda(0).ParametriPosizione)
        Finally
            PlugAndPayArchivio.PagamentiPerPagina = 50
        End Try
    End Sub

    <Fact>
    Public Sub RicercaArricchitaPosizionePerIdentificativo()
        Dim pago As Object = PagoPA()
        Assert.True(Carica(pago, Avviso(13)))
        ' The position was never marked paid, so its state must read NonPagata. Its amount is the
        ' Carica default of 12300 cents.
        Dim pos As Object = pago.RicercaArricchitaPosizionePerIdentificativo(Iuv(Avviso(13)))
        Assert.Equal(Avviso(13), pos.NumeroAvviso)
        Assert.Equal("Quota di iscrizione 2024", pos.Causale)
        Assert.Equal(12300D, pos.ImportoInCentesimi)
        Assert.Equal("NonPagata", pos.StatoPosizioneDesc)
        Assert.Equal("Mario Rossi", pos.Debitore.Nominativo)
        Assert.Equal(Ente, pos.Creditore.CodiceEnte)
        Assert.Equal(Servizio, pos.Servizio.CodiceServizio)
        Assert.Equal(New Date(2024, 6, 30), CDate(pos.DataScadenza).Date)
    End Sub

    <Fact>
    Public Sub RecuperoDettagliRiversamento()
        Dim pago As Object = PagoPA()
        Assert.True(Carica(pago, Avviso(14)))
        ' Before payment there is no transfer detail, so the array is empty.
        Assert.Empty(pago.RecuperoDettagliRiversamentoPerIdentificativo(Iuv(Avviso(14))))
        PlugAndPayArchivio.SegnaPagata(Ente, Avviso(14), New Date(2024, 5, 6, 10, 0, 0))
        Dim righe() As Object = pago.RecuperoDettagliRiversamentoPerIdentificativo(Iuv(Avviso(14)))
        Assert.Equal("PagamentoEseguito", Assert.Single(righe).EsitoSingoloPagamentoDesc)
        ' The settlement date is expected one day after the payment. The collection id must match
        ' the one the archive gave the payment.
        Assert.Equal("2024-05-07", righe(0).DataRegolamento)
        Assert.Equal(PlugAndPayArchivio.Trova(Ente, Avviso(14)).Pagamento.IdRiscossione, righe(0).IdentificativoUnivocoRiscossione)
    End Sub

    ''' <summary>
    ''' Builds the PDF generator component late-bound and points it at the local HTTPS GeneratorPdf
    ''' endpoint.
    ''' </summary>
    Private Shared Function LorlavioWS() As Object
        Dim ws As Object = CreateObject("BravoNor.LorlavioWS")
        ws.UsaServerDiTest = True
        ws.UrlWsTest = StandInServices.HttpsBase & "GeneratorPdf/GeneratorPdf.svc"
        Return ws
    End Function

    Private Shared Function Testi(ByVal pFile As String) As String()
        ' The ToArray runs inside the Using block, so the page texts are read before the document
        ' is disposed.
        Using doc As PigDocument = PigDocument.Open(pFile)
            Return doc.GetPages().Select(Function(p) p.Text).ToArray()
        End Using
    End Function

    <Fact>
    Public Sub PdfAvviso()
        ' The notice PDF needs the position to exist on the service, so each PDF test first loads
        ' a notice of its own.
        Assert.True(Carica(PagoPA(), Avviso(15)))
        Dim file As String = System.IO.Path.Combine(mDir, "avviso.pdf")
        LorlavioWS().CreatePdfAvviso(Ente, Servizio, Iuv(Avviso(15)), IdApplicazione, file)
        Dim pagine() As String = Testi(file)
        ' The full notice has two pages, and the first page shows the 18-digit notice number.
        Assert.Equal(2, pagine.Length)
        Assert.Contains("AVVISO DI PAGAMENTO", pagine(0))
        Assert.Contains(Avviso(15), pagine(0))
    End Sub

    <Fact>
    Public Sub PdfAvvisoSoloSecondaPagina()
        Assert.True(Carica(PagoPA(), Avviso(16)))
        Dim file As String = System.IO.Path.Combine(mDir, "avviso-pagina2.pdf")
        ' Only the second page is saved, so the file has a single page.
        LorlavioWS().CreatePdfAvviso_SalvaSoloSecondaPagina(Ente, Servizio, Iuv(Avviso(16)), IdApplicazione, file)
        Dim pagine() As String = Testi(file)
        Assert.Contains("PAGA PRESSO", Assert.Single(pagine))
        Assert.Contains(Avviso(16), pagine(0))
    End Sub

    <Fact>
    Public Sub PdfRicevuta()
        Assert.True(Carica(PagoPA(), Avviso(17)))
        ' The receipt is produced for a paid position, so the payment is recorded first.
        PlugAndPayArchivio.SegnaPagata(Ente, Avviso(17), New Date(2024, 5, 6, 10, 0, 0))
        Dim file As String = System.IO.Path.Combine(mDir, "ricevuta.pdf")
        LorlavioWS().CreatePdfRT(Ente, Servizio, Iuv(Avviso(17)), IdApplicazione, file)
        Dim pagina As String = Assert.Single(Testi(file))
        Assert.Contains("RICEVUTA DI PAGAMENTO", pagina)
        Assert.Contains(Iuv(Avviso(17)), pagina)
    End Sub

    ''' <summary>
    ''' Builds the component against the plain-HTTP endpoint, using the serial key, user and
    ''' password of PagoDigitaleStandIn. The optional password lets a test pass a wrong one.
    ''' </summary>
    Private Shared Function JalriLio(Optional ByVal pPassword As String = PagoDigitaleStandIn.Password) As Object
        Dim ws As Object = CreateObject("BravoNor.JalriLioWS")
        ws.UrlWS = StandInServices.HttpBase & "pagodigitale/PagoDigitaleService.svc"
        ws.SerialKey = PagoDigitaleStandIn.SerialKey
        ws.User = PagoDigitaleStandIn.Utente
        ws.Password = pPassword
        Return ws
    End Function

    ''' <summary>
    ''' Adds a position straight into the register held by PagoDigitaleStandIn, with an amount of
    ''' 85.5 and a due date in the given year. The register keeps its state, so each test uses its
    ''' own year and references.
    ''' </summary>
    Private Shared Sub NelRegistro(ByVal pAnno As Integer, ByVal pRiferimento As String)
        PagoDigitaleStandIn.AggiungiPosizione(New VB56Webservice.JalriLio.PosizioniDebitorie With {
            .Anno = pAnno, .CodiceRiferimento = pRiferimento, .CodiceFiscale = "RSSMRA00A01A271U", .Denominazione = "Mario Rossi",
            .Causale = "Quota " & pAnno, .Importo = 85.5D, .DataScadenza = New Date(pAnno, 3, 31), .TipoDebitore = "F"})
    End Sub

    <Fact>
    Public Sub JalriLioPosizioniDellAnno()
        NelRegistro(2031, "R2031-1")
        NelRegistro(2031, "R2031-2")
        NelRegistro(2032, "R2032-1")
        ' The year filter must return the two positions of that year, in insertion order, and
        ' leave out the position of the following year.
        Dim esito As Object = JalriLio().GetAllPosizioniDebitorie(2031)
        Assert.True(esito.StatoEsito)
        Dim elenco() As Object = esito.ElencoPosizioniDebitorie
        Assert.Equal({"R2031-1", "R2031-2"}, elenco.Select(Function(p) CStr(p.CodiceRiferimento)).ToArray())
        Assert.Equal(85.5D, elenco(0).Importo)
        Assert.Equal(New Date(2031, 3, 31), elenco(0).DataScadenza)
    End Sub

    <Fact>
    Public Sub JalriLioCaricaAvviso()
        NelRegistro(2033, "R2033-1")
        Dim file As String = System.IO.Path.Combine(mDir, "avviso-jalrilio.pdf")
        ' The byte values themselves don't matter. The assert below checks that the uploaded file
        ' reaches the register byte for byte.
        System.IO.File.WriteAllBytes(file, {37, 80, 68, 70, 45, 49, 46, 52})
        Dim esito As Object = JalriLio().SetAvvisiDiPagamento("RSSMRA00A01A271U", "R2033-1", "Mario Rossi", "410000000002033", "F", file)
        Assert.True(esito.StatoEsito, esito.MessaggioErrore)
        Assert.Equal(System.IO.File.ReadAllBytes(file), PagoDigitaleStandIn.Trova("R2033-1").Avviso)
        Assert.Equal("410000000002033", PagoDigitaleStandIn.Trova("R2033-1").Iuv)
    End Sub

    <Fact>
    Public Sub JalriLioStatoPosizione()
        NelRegistro(2034, "R2034-1")
        ' Sets the state, flow id, IUV, paid amount and closing date of an existing reference, and
        ' each one is read back from the register.
        Dim esito As Object = JalriLio().SetPosizioniDebitorie("RSSMRA00A01A271U", "R2034-1", "Mario Rossi", "FL1", 85.5D, "410000000002034", "PAGATO", "F", New Date(2034, 3, 1))
        Assert.True(esito.StatoEsito, esito.MessaggioErrore)
        Dim pos As PosizioneAlbo = PagoDigitaleStandIn.Trova("R2034-1")
        Assert.Equal({"PAGATO", "FL1", "410000000002034"}, {pos.Stato, pos.IdentificativoFlusso, pos.Iuv})
        Assert.Equal(85.5D, pos.ImportoPagato)
        Assert.Equal(New Date(2034, 3, 1), pos.DataChiusura)
    End Sub

    <Fact>
    Public Sub JalriLioCredenzialiErrate()
        NelRegistro(2035, "R2035-1")
        ' A wrong password gives a failed outcome with a message and no list, not an exception.
        Dim esito As Object = JalriLio("password-sbagliata").GetAllPosizioniDebitorie(2035)
        Assert.False(esito.StatoEsito)
        Assert.NotEqual("", esito.MessaggioErrore)
        Assert.Null(esito.ElencoPosizioniDebitorie)
    End Sub
End Class
