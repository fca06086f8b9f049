Imports Pay = VB56Webservice.LorlaVioDigitBusPayment
Imports Feed = VB56Webservice.LorlaVioDigitBusFeed
Imports Dlv = VB56Webservice.LorlaVioDigitBusDeliver

' Stand-ins (not the real PlugAndPay services): DigitBus Payment, Feed and Deliver, with the
' operations BravoNor's LorlavioPagoPA calls, over the positions of PlugAndPayArchivio. Each
' contract below declares only those operations, with the real names, namespaces and actions, and
' 002's data types. Faults carry their reason (e.g. VARIAZIONE_POSIZIONE_NON_PERMESSA) to the client:
' under Mono only with IncludeExceptionDetailInFaults.

<ServiceContract([Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment")>
Public Interface IPlugAndPayPayment
    <OperationContract(Action:="http://e-fil.eu/PnP/PlugAndPayPayment/IPlugAndPayPayment/InviaCarrelloPosizioni", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayPayment/IPlugAndPayPayment/InviaCarrelloPosizioniResponse")>
    Function InviaCarrelloPosizioni(ByVal request As Pay.RichiestaInviaCarrelloPosizioni) As Pay.RispostaInviaCarrelloPosizioni
End Interface

<ServiceContract([Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed")>
Public Interface IPlugAndPayFeed
    <OperationContract(Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizioneConEsitoArricchito", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizioneConEsitoArricchitoResponse")>
    Function CaricaPosizioneConEsitoArricchito(ByVal request As Feed.RichiestaCaricaPosizione) As Feed.RispostaCaricaPosizioneConEsitoArricchito

    <OperationContract(Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/RettificaPosizione", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/RettificaPosizioneResponse")>
    Function RettificaPosizione(ByVal request As Feed.RichiestaRettificaPosizione) As Feed.RispostaRettificaPosizione

    <OperationContract(Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/RimuoviPosizione", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/RimuoviPosizioneResponse")>
    Function RimuoviPosizione(ByVal request As Feed.RichiestaRimuoviPosizione) As Feed.RispostaRimuoviPosizione
End Interface

<ServiceContract([Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver")>
Public Interface IPlugAndPayDeliver
    <OperationContract(Action:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaArricchitaPosizionePerIdentificavo", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaArricchitaPosizionePerIdentificavoResponse")>
    Function RicercaArricchitaPosizionePerIdentificavo(ByVal request As Dlv.RichiestaRicercaPosizionePerIdentificavo) As Dlv.RispostaRicercaArricchitaPosizionePerIdentificavo

    <OperationContract(Action:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPagamentiGiornalieri", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPagamentiGiornalieriResponse")>
    Function RicercaPagamentiGiornalieri(ByVal request As Dlv.RichiestaRicercaPagamentiGiornalieri) As Dlv.RispostaRicercaPagamentiGiornalieri

    <OperationContract(Action:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPagamentiPerDate", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPagamentiPerDateResponse")>
    Function RicercaPagamentiPerDate(ByVal request As Dlv.RichiestaRicercaPagamentiPerDate) As Dlv.RispostaRicercaPagamentiPerDate

    <OperationContract(Action:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RecuperoDettagliRiversamentoPerIdentificativo", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RecuperoDettagliRiversamentoPerIdentificativoResponse")>
    Function RecuperoDettagliRiversamentoPerIdentificativo(ByVal request As Dlv.RichiestaRicercaDettagliRiversamentoPerIdentificativo) As Dlv.RispostaRicercaDettagliRiversamentoPerIdentificativo
End Interface

''' <summary>
''' Payment: il carrello di posizioni spontanee. Se una posizione non passa la validazione non se ne
''' carica nessuna.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, IncludeExceptionDetailInFaults:=True)>
Public Class PlugAndPayPaymentStandIn
    Implements IPlugAndPayPayment

    Public Function InviaCarrelloPosizioni(ByVal request As Pay.RichiestaInviaCarrelloPosizioni) As Pay.RispostaInviaCarrelloPosizioni Implements IPlugAndPayPayment.InviaCarrelloPosizioni
        Dim esiti As New List(Of Pay.EsitoInvioCarrelloPosizioni)
        Dim nuove As New List(Of PosizionePagoPA)
        Dim idTransazione As Guid = Guid.NewGuid()
        For Each p As Pay.Posizione In If(request.Carrello, New Pay.Posizione() {})
            Dim errori As List(Of KeyValuePair(Of String, String)) = PlugAndPayArchivio.Valida(p)
            If nuove.Exists(Function(n) n.Posizione.NumeroAvviso = p.IdentificativoPosizione) Then errori.Add(New KeyValuePair(Of String, String)("POSIZIONE_DUPLICATA", "Numero avviso ripetuto nel carrello: " & p.IdentificativoPosizione))
            esiti.Add(New Pay.EsitoInvioCarrelloPosizioni With {
                .CodiceRiferimentoCreditore = p.CodiceRiferimentoCreditore, .IdentificativoPosizione = p.IdentificativoPosizione, .TipoRiferimentoCreditore = p.TipoRiferimentoCreditore,
                .Esito = If(errori.Count = 0, Pay.Esito.Corretto, Pay.Esito.Errore),
                .ErroriDiValidazione = errori.ConvertAll(Function(e) New Pay.ErroreDiValidazionePosizione With {.Codice = e.Key, .Descrizione = e.Value}).ToArray()})
            Dim nuova As PosizionePagoPA = PlugAndPayArchivio.NuovaPosizione(p)
            nuova.Spontaneo = True
            nuova.IdTransazione = idTransazione
            nuove.Add(nuova)
        Next
        If esiti.TrueForAll(Function(e) e.Esito = Pay.Esito.Corretto) Then nuove.ForEach(AddressOf PlugAndPayArchivio.Aggiungi)
        Return New Pay.RispostaInviaCarrelloPosizioni With {.EsitiInvioCarrelloPosizioni = esiti.ToArray(), .IdTransazione = idTransazione}
    End Function
End Class

''' <summary>
''' Feed: carico, rettifica e rimozione delle posizioni predeterminate.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, IncludeExceptionDetailInFaults:=True)>
Public Class PlugAndPayFeedStandIn
    Implements IPlugAndPayFeed

    Public Function CaricaPosizioneConEsitoArricchito(ByVal request As Feed.RichiestaCaricaPosizione) As Feed.RispostaCaricaPosizioneConEsitoArricchito Implements IPlugAndPayFeed.CaricaPosizioneConEsitoArricchito
        Dim p As Feed.Posizione = request.Posizione
        Dim errori As List(Of KeyValuePair(Of String, String)) = PlugAndPayArchivio.Valida(p)
        If errori.Count = 0 Then PlugAndPayArchivio.Aggiungi(PlugAndPayArchivio.NuovaPosizione(p))
        Return New Feed.RispostaCaricaPosizioneConEsitoArricchito With {.EsitoDiCaricamentoArricchito = New Feed.EsitoDiCaricamentoArricchito With {
            .Esito = If(errori.Count = 0, Feed.Esito.Corretto, Feed.Esito.Errore),
            .ErroriDiValidazione = errori.ConvertAll(Function(e) New Feed.ErroreDiValidazionePosizione With {.Codice = e.Key, .Descrizione = e.Value}).ToArray()}}
    End Function

    ''' <summary>
    ''' Cambia solo i campi inviati (una causale vuota la lascia com'è). Le ripartizioni, se ci sono,
    ''' devono sommare all'importo. Una posizione pagata non si può più variare.
    ''' </summary>
    Public Function RettificaPosizione(ByVal request As Feed.RichiestaRettificaPosizione) As Feed.RispostaRettificaPosizione Implements IPlugAndPayFeed.RettificaPosizione
        SyncLock PlugAndPayArchivio.Lock
            Dim pos As PosizionePagoPA = PlugAndPayArchivio.Trova(request.CodiceEnte, request.CodiceIdentificativo)
            If pos Is Nothing Then Return New Feed.RispostaRettificaPosizione With {.Esito = Feed.Esito.Errore}
            If pos.Pagata Then Throw New FaultException("VARIAZIONE_POSIZIONE_NON_PERMESSA: la posizione " & request.CodiceIdentificativo & " risulta pagata")
            Dim importo As Long = If(request.ImportoInCentesimi, pos.Posizione.ImportoInCentesimi)
            Dim ripartizioni As Feed.RipartizioneDiImportoInAccertamento() = request.RipartizioniDiImporto
            If importo < 0 OrElse (ripartizioni IsNot Nothing AndAlso ripartizioni.Length > 0 AndAlso ripartizioni.Sum(Function(r) r.ImportoInCentesimi) <> importo) Then
                Return New Feed.RispostaRettificaPosizione With {.Esito = Feed.Esito.Errore}
            End If
            If Not String.IsNullOrEmpty(request.Causale) Then pos.Posizione.Causale = request.Causale
            If request.DataScandenza.HasValue Then pos.Posizione.DataScadenza = request.DataScandenza
            pos.Posizione.ImportoInCentesimi = importo
            If ripartizioni IsNot Nothing AndAlso ripartizioni.Length > 0 Then pos.Ripartizioni = ripartizioni
            Return New Feed.RispostaRettificaPosizione With {.Esito = Feed.Esito.Corretto}
        End SyncLock
    End Function

    Public Function RimuoviPosizione(ByVal request As Feed.RichiestaRimuoviPosizione) As Feed.RispostaRimuoviPosizione Implements IPlugAndPayFeed.RimuoviPosizione
        SyncLock PlugAndPayArchivio.Lock
            Dim pos As PosizionePagoPA = PlugAndPayArchivio.Trova(request.CodiceEnte, request.CodiceIdentificativo)
            If pos Is Nothing OrElse pos.Pagata Then Return New Feed.RispostaRimuoviPosizione With {.Esito = Feed.Esito.Errore}
            PlugAndPayArchivio.Rimuovi(pos)
            Return New Feed.RispostaRimuoviPosizione With {.Esito = Feed.Esito.Corretto}
        End SyncLock
    End Function
End Class

''' <summary>
''' Deliver: ricerche su posizioni e pagamenti dell'ente (e del servizio, per i pagamenti).
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, IncludeExceptionDetailInFaults:=True)>
Public Class PlugAndPayDeliverStandIn
    Implements IPlugAndPayDeliver

    Public Function RicercaArricchitaPosizionePerIdentificavo(ByVal request As Dlv.RichiestaRicercaPosizionePerIdentificavo) As Dlv.RispostaRicercaArricchitaPosizionePerIdentificavo Implements IPlugAndPayDeliver.RicercaArricchitaPosizionePerIdentificavo
        Return New Dlv.RispostaRicercaArricchitaPosizionePerIdentificavo With {.Posizione = Cerca(request.CodiceEnte, request.CodiceIdentificativo).Posizione}
    End Function

    ''' <summary>
    ''' I pagamenti registrati nel giorno pData, tra le ore OraInizio e OraFine comprese se date.
    ''' </summary>
    Public Function RicercaPagamentiGiornalieri(ByVal request As Dlv.RichiestaRicercaPagamentiGiornalieri) As Dlv.RispostaRicercaPagamentiGiornalieri Implements IPlugAndPayDeliver.RicercaPagamentiGiornalieri
        Dim lst As List(Of PosizionePagoPA) = PlugAndPayArchivio.Pagamenti(request.CodiceEnte, request.Codiceservizio).FindAll(
            Function(p) p.DataRegistrazione.Date = request.Data.Date AndAlso p.DataRegistrazione.Hour >= If(request.OraInizio, 0) AndAlso p.DataRegistrazione.Hour <= If(request.OraFine, 23))
        Return New Dlv.RispostaRicercaPagamentiGiornalieri With {.Pagamenti = lst.ConvertAll(Function(p) New Dlv.PagamentoGiornaliero With {
            .CanaleDiPagamento = p.Pagamento.CanaleDiPagamento, .Causale = p.Pagamento.Causale, .CodiceFiscalePartitaIva = p.Pagamento.CodiceFiscalePartitaIva,
            .CodiceRiferimentoCreditore = p.Pagamento.CodiceRiferimentoCreditore, .DataDiPagamento = p.Pagamento.DataDiPagamento,
            .DataRegistrazionePagamento = p.Pagamento.DataRegistrazionePagamento, .DataRegolamento = p.Pagamento.DataRegolamento, .Esito = p.Pagamento.Esito,
            .IdCanaleDiPagamento = p.Pagamento.IdCanaleDiPagamento, .IdFlussoRiversamento = p.Pagamento.IdFlussoRiversamento, .IdRiscossione = p.Pagamento.IdRiscossione,
            .IdentificativoPagamento = p.Pagamento.IdentificativoPagamento, .ImportoPagato = p.Pagamento.ImportoPagato, .ModalitaDiPagamento = p.Pagamento.ModalitaDiPagamento,
            .NominativoDebitore = p.Pagamento.NominativoDebitore, .OraRegistrazionePagamento = p.Pagamento.OraRegistrazionePagamento,
            .TipoRiferimentoCreditore = p.Pagamento.TipoRiferimentoCreditore}).ToArray()}
    End Function

    ''' <summary>
    ''' I pagamenti registrati tra DataInizio e DataFine (giorni compresi), a pagine di
    ''' PlugAndPayArchivio.PagamentiPerPagina numerate da 1.
    ''' </summary>
    Public Function RicercaPagamentiPerDate(ByVal request As Dlv.RichiestaRicercaPagamentiPerDate) As Dlv.RispostaRicercaPagamentiPerDate Implements IPlugAndPayDeliver.RicercaPagamentiPerDate
        Dim perPagina As Integer = PlugAndPayArchivio.PagamentiPerPagina
        Dim lst As List(Of PosizionePagoPA) = PlugAndPayArchivio.Pagamenti(request.CodiceEnte, request.Codiceservizio).FindAll(
            Function(p) p.DataRegistrazione.Date >= request.DataInizio.Date AndAlso p.DataRegistrazione.Date <= request.DataFine.Date)
        Dim primo As Integer = Math.Max(request.NumeroPagina - 1, 0) * perPagina
        Dim pagina As List(Of PosizionePagoPA) = If(request.NumeroPagina < 1 OrElse primo >= lst.Count, New List(Of PosizionePagoPA), lst.GetRange(primo, Math.Min(perPagina, lst.Count - primo)))
        Return New Dlv.RispostaRicercaPagamentiPerDate With {
            .ElencoPagamenti = pagina.ConvertAll(Function(p) p.Pagamento).ToArray(), .NumeroPagina = request.NumeroPagina.ToString(),
            .PagamentiPerPagina = perPagina.ToString(), .PagamentiTotaliPerPeriodo = lst.Count.ToString(),
            .TotalePagine = ((lst.Count + perPagina - 1) \ perPagina).ToString()}
    End Function

    Public Function RecuperoDettagliRiversamentoPerIdentificativo(ByVal request As Dlv.RichiestaRicercaDettagliRiversamentoPerIdentificativo) As Dlv.RispostaRicercaDettagliRiversamentoPerIdentificativo Implements IPlugAndPayDeliver.RecuperoDettagliRiversamentoPerIdentificativo
        Dim pos As PosizionePagoPA = Cerca(request.CodiceEnte, request.CodiceIdentificativo)
        Return New Dlv.RispostaRicercaDettagliRiversamentoPerIdentificativo With {
            .Posizioni = If(pos.Riversamento Is Nothing, New Dlv.PosizioneDebitoria() {}, New Dlv.PosizioneDebitoria() {pos.Riversamento})}
    End Function

    Private Shared Function Cerca(ByVal pCodiceEnte As String, ByVal pIdentificativo As String) As PosizionePagoPA
        Dim pos As PosizionePagoPA = PlugAndPayArchivio.Trova(pCodiceEnte, pIdentificativo)
        If pos Is Nothing Then Throw New FaultException("POSIZIONE_NON_TROVATA: nessuna posizione " & pIdentificativo & " per l'ente " & pCodiceEnte)
        Return pos
    End Function
End Class
