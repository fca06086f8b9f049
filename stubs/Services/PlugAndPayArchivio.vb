Imports Dlv = VB56Webservice.LorlaVioDigitBusDeliver
Imports Feed = VB56Webservice.LorlaVioDigitBusFeed

' Stand-in (not the real PagoPA back end): the in-memory archive of payment positions that the
' PlugAndPay stand-ins (Payment, Feed, Deliver) and the GeneratorPdf stand-in share. Positions are
' kept per ente and identifier: the 18-digit notice number (numero avviso) and its last 15 digits
' (the IUV) both find one. Payment happens outside these services: SegnaPagata, called by a test
' or by the stand-in program's "paga" command, marks a position paid.

''' <summary>
''' Una posizione debitoria caricata: i dati come li restituisce la ricerca arricchita, più quelli
''' che servono al carico, alla rettifica e al pagamento.
''' </summary>
Public Class PosizionePagoPA
    Public Posizione As Dlv.PosizioneArricchita
    Public Iuv As String
    Public Spontaneo As Boolean
    Public IdTransazione As Guid
    Public Ripartizioni As Feed.RipartizioneDiImportoInAccertamento()
    ''' <summary>La riga di pagamento e quella di riversamento: Nothing finché non è pagata.</summary>
    Public Pagamento As Dlv.PagamentoGiornalieroArricchito
    Public Riversamento As Dlv.PosizioneDebitoria
    Public DataRegistrazione As Date

    Public ReadOnly Property CodiceEnte As String
        Get
            Return Posizione.Creditore.CodiceEnte
        End Get
    End Property

    Public ReadOnly Property Pagata As Boolean
        Get
            Return Posizione.StatoPosizione = Dlv.StatoPosizione.Pagata
        End Get
    End Property
End Class

Public Class PlugAndPayArchivio
    Private Shared ReadOnly mPosizioni As New List(Of PosizionePagoPA)
    Private Shared mRiscossioni As Integer

    ''' <summary>Pagamenti per pagina di RicercaPagamentiPerDate.</summary>
    Public Shared Property PagamentiPerPagina As Integer = 50

    Friend Shared ReadOnly Property Lock As Object
        Get
            Return mPosizioni
        End Get
    End Property

    ''' <summary>
    ''' La posizione dell'ente con quel numero avviso o IUV, o Nothing.
    ''' </summary>
    Public Shared Function Trova(ByVal pCodiceEnte As String, ByVal pIdentificativo As String) As PosizionePagoPA
        SyncLock mPosizioni
            Return mPosizioni.Find(Function(p) p.CodiceEnte = pCodiceEnte AndAlso (p.Posizione.NumeroAvviso = pIdentificativo OrElse p.Iuv = pIdentificativo))
        End SyncLock
    End Function

    Friend Shared Function Pagamenti(ByVal pCodiceEnte As String, ByVal pCodiceServizio As String) As List(Of PosizionePagoPA)
        SyncLock mPosizioni
            Dim lst As List(Of PosizionePagoPA) = mPosizioni.FindAll(Function(p) p.Pagamento IsNot Nothing AndAlso p.CodiceEnte = pCodiceEnte AndAlso p.Posizione.Servizio.CodiceServizio = pCodiceServizio)
            lst.Sort(Function(a, b) a.DataRegistrazione.CompareTo(b.DataRegistrazione))
            Return lst
        End SyncLock
    End Function

    ''' <summary>
    ''' Controlla una posizione da caricare, del Payment o del Feed (gli stessi campi): gli errori di
    ''' validazione come (codice, descrizione), nessuno se va bene.
    ''' </summary>
    Friend Shared Function Valida(ByVal p As Object) As List(Of KeyValuePair(Of String, String))
        Dim errori As New List(Of KeyValuePair(Of String, String))
        Dim ente As String = p.Creditore.CodiceEnte
        Dim id As String = p.IdentificativoPosizione
        Dim cf As String = p.Debitore.CodiceFiscalePartitaIva
        If String.IsNullOrEmpty(ente) Then errori.Add(Errore("CODICE_ENTE_MANCANTE", "Il codice dell'ente creditore è obbligatorio"))
        If String.IsNullOrEmpty(p.Servizio.CodiceServizio) Then errori.Add(Errore("CODICE_SERVIZIO_MANCANTE", "Il codice del servizio è obbligatorio"))
        If id Is Nothing OrElse Not System.Text.RegularExpressions.Regex.IsMatch(id, "^[0-9]{18}$") Then
            errori.Add(Errore("IDENTIFICATIVO_POSIZIONE_NON_VALIDO", "Il numero avviso deve avere 18 cifre: " & id))
        ElseIf Trova(ente, id) IsNot Nothing OrElse Trova(ente, id.Substring(3)) IsNot Nothing Then
            errori.Add(Errore("POSIZIONE_DUPLICATA", "Esiste già una posizione con il numero avviso " & id))
        End If
        If String.IsNullOrEmpty(p.Causale) Then errori.Add(Errore("CAUSALE_MANCANTE", "La causale è obbligatoria"))
        If p.ImportoInCentesimi <= 0 Then errori.Add(Errore("IMPORTO_NON_VALIDO", "L'importo deve essere maggiore di zero"))
        If cf Is Nothing OrElse (cf.Length <> 11 AndAlso cf.Length <> 16) Then
            errori.Add(Errore("CODICE_FISCALE_NON_VALIDO", "Codice fiscale o partita IVA del debitore non valido: " & cf))
        End If
        If String.IsNullOrEmpty(p.Debitore.Nominativo) Then errori.Add(Errore("NOMINATIVO_MANCANTE", "Il nominativo del debitore è obbligatorio"))
        Return errori
    End Function

    ''' <summary>
    ''' La posizione da archiviare, fatta da una del Payment o del Feed.
    ''' </summary>
    Friend Shared Function NuovaPosizione(ByVal p As Object) As PosizionePagoPA
        Dim d As Object = p.Debitore
        Dim parametri As New List(Of Dlv.ParametroPosizione)
        If p.ParametriPosizione IsNot Nothing Then
            For Each k As Object In p.ParametriPosizione
                parametri.Add(New Dlv.ParametroPosizione With {.Chiave = k.Chiave, .Valore = k.Valore})
            Next
        End If
        Return New PosizionePagoPA With {.Posizione = New Dlv.PosizioneArricchita With {
            .Causale = p.Causale, .CodiceRiferimentoCreditore = p.CodiceRiferimentoCreditore, .DataScadenza = p.DataScadenza,
            .IdentificativoPosizione = p.IdentificativoPosizione, .NumeroAvviso = p.IdentificativoPosizione, .ImportoInCentesimi = p.ImportoInCentesimi,
            .TipoRiferimentoCreditore = p.TipoRiferimentoCreditore, .ParametriPosizione = parametri.ToArray(),
            .Creditore = New Dlv.Creditore With {.CodiceEnte = p.Creditore.CodiceEnte, .CodiceFiscalePartitaIva = p.Creditore.CodiceFiscalePartitaIva, .IBAN = p.Creditore.IBAN, .Intestazione = p.Creditore.Intestazione},
            .Debitore = New Dlv.Debitore With {.Civico = d.Civico, .CodiceAvviamentoPostale = d.CodiceAvviamentoPostale, .CodiceFiscalePartitaIva = d.CodiceFiscalePartitaIva,
                                               .Email = d.Email, .Indirizzo = d.Indirizzo, .Localita = d.Localita, .Nominativo = d.Nominativo, .Provincia = d.Provincia,
                                               .TipoPagatore = CType(CInt(d.TipoPagatore), Dlv.TipoPagatore)},
            .Servizio = New Dlv.Servizio With {.CodiceServizio = p.Servizio.CodiceServizio, .Descrizione = p.Servizio.Descrizione}}}
    End Function

    Private Shared Function Errore(ByVal pCodice As String, ByVal pDescrizione As String) As KeyValuePair(Of String, String)
        Return New KeyValuePair(Of String, String)(pCodice, pDescrizione)
    End Function

    Friend Shared Sub Aggiungi(ByVal pPosizione As PosizionePagoPA)
        pPosizione.Iuv = pPosizione.Posizione.NumeroAvviso.Substring(3)
        pPosizione.Posizione.StatoPosizione = Dlv.StatoPosizione.NonPagata
        SyncLock mPosizioni
            mPosizioni.Add(pPosizione)
        End SyncLock
    End Sub

    Friend Shared Sub Rimuovi(ByVal pPosizione As PosizionePagoPA)
        SyncLock mPosizioni
            mPosizioni.Remove(pPosizione)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Segna pagata la posizione (numero avviso o IUV) in pQuando: ne registra la riga di pagamento
    ''' e quella di riversamento, con il regolamento il giorno dopo.
    ''' </summary>
    Public Shared Sub SegnaPagata(ByVal pCodiceEnte As String, ByVal pIdentificativo As String, ByVal pQuando As Date)
        SyncLock mPosizioni
            Dim pos As PosizionePagoPA = Trova(pCodiceEnte, pIdentificativo)
            If pos Is Nothing Then Throw New ArgumentException("Posizione non trovata: ente " & pCodiceEnte & ", identificativo " & pIdentificativo)
            If pos.Pagata Then Throw New InvalidOperationException("Posizione già pagata: " & pIdentificativo)
            mRiscossioni += 1
            Dim p As Dlv.PosizioneArricchita = pos.Posizione
            Dim flusso As String = pQuando.AddDays(1).ToString("yyyy-MM-dd") & "PSPSTANDIN-" & pCodiceEnte
            Dim riscossione As String = "RIS" & mRiscossioni.ToString("D8")
            p.StatoPosizione = Dlv.StatoPosizione.Pagata
            p.DataPagamento = pQuando
            p.IdentificativoFlusso = flusso
            pos.DataRegistrazione = pQuando
            pos.Pagamento = New Dlv.PagamentoGiornalieroArricchito With {
                .CanaleDiPagamento = "PSP stand-in", .Causale = p.Causale, .CodiceFiscalePartitaIva = p.Debitore.CodiceFiscalePartitaIva,
                .CodiceRiferimentoCreditore = p.CodiceRiferimentoCreditore, .DataDiPagamento = pQuando.ToString("dd/MM/yyyy"),
                .DataRegistrazionePagamento = pQuando.ToString("dd/MM/yyyy"), .DataRegolamento = pQuando.AddDays(1).ToString("dd/MM/yyyy"),
                .Esito = Dlv.EsitoPagamento.PagamentoEseguito, .IdCanaleDiPagamento = "PSPSTANDIN", .IdFlussoRiversamento = flusso,
                .IdRiscossione = riscossione, .IdentificativoPagamento = pos.Iuv, .ImportoPagato = p.ImportoInCentesimi,
                .ModalitaDiPagamento = "CartaDiCredito", .NominativoDebitore = p.Debitore.Nominativo, .NumeroAvviso = p.NumeroAvviso,
                .OraRegistrazionePagamento = pQuando.ToString("HH:mm"), .ParametriPosizione = p.ParametriPosizione,
                .TipoPagatore = p.Debitore.TipoPagatore, .TipoRiferimentoCreditore = p.TipoRiferimentoCreditore}
            pos.Riversamento = New Dlv.PosizioneDebitoria With {
                .CanaleDiPagamento = pos.Pagamento.CanaleDiPagamento, .CodiceIdentificativoUnivocoPSP = pos.Pagamento.IdCanaleDiPagamento,
                .DataEsitoSingoloPagamento = pQuando.ToString("yyyy-MM-dd"), .DataRegolamento = pQuando.AddDays(1).ToString("yyyy-MM-dd"),
                .EsitoSingoloPagamento = Dlv.EsitoPagamento.PagamentoEseguito, .IdentificativoFlussoRiversamento = flusso,
                .IdentificativoUnivocoRiscossione = riscossione}
        End SyncLock
    End Sub
End Class
