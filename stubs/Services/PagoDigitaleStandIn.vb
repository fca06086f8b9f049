Imports VB56Webservice.JalriLio

' Stand-in (not the real register service): PagoDigitale, the register of members' debt positions
' that BravoNor's JalriLioWS calls (GetAllPosizioniDebitorie, SetAvvisiDiPagamento,
' SetPosizioniDebitorie), over 002's contract and types, kept in memory. Every call checks the
' serial key, user and password against the stand-in's own (SerialKey, Utente, Password).

''' <summary>
''' Una posizione del registro, con quanto il client vi ha caricato: l'avviso PDF e lo stato.
''' </summary>
Public Class PosizioneAlbo
    Public Dati As PosizioniDebitorie
    Public Iuv As String
    Public Avviso As Byte()
    Public Stato As String
    Public IdentificativoFlusso As String
    Public ImportoPagato As Decimal
    Public DataChiusura As Date
End Class

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Public Class PagoDigitaleStandIn
    Implements IPagoDigitaleService

    Public Const SerialKey As String = "PAGODIGITALE-STANDIN"
    Public Const Utente As String = "standin"
    Public Const Password As String = "standin-password"

    Private Shared ReadOnly mPosizioni As New List(Of PosizioneAlbo)

    ''' <summary>Mette una posizione nel registro (i dati che GetAllPosizioniDebitorie elenca).</summary>
    Public Shared Sub AggiungiPosizione(ByVal pDati As PosizioniDebitorie)
        SyncLock mPosizioni
            mPosizioni.Add(New PosizioneAlbo With {.Dati = pDati})
        End SyncLock
    End Sub

    ''' <summary>La posizione con quel codice di riferimento, o Nothing.</summary>
    Public Shared Function Trova(ByVal pCodiceRiferimento As String) As PosizioneAlbo
        SyncLock mPosizioni
            Return mPosizioni.Find(Function(p) p.Dati.CodiceRiferimento = pCodiceRiferimento)
        End SyncLock
    End Function

    Private Shared Function Autorizzato(ByVal pSerialKey As String, ByVal pUserName As String, ByVal pPassword As String) As Boolean
        Return pSerialKey = SerialKey AndAlso pUserName = Utente AndAlso pPassword = Password
    End Function

    Public Function GetAllPosizioniDebitorie(ByVal pSerialKey As String, ByVal UserName As String, ByVal pPassword As String, ByVal Anno As String) As EsitoPosizioniDebitorie Implements IPagoDigitaleService.GetAllPosizioniDebitorie
        If Not Autorizzato(pSerialKey, UserName, pPassword) Then Return New EsitoPosizioniDebitorie With {.StatoEsito = False, .MessaggioErrore = "Credenziali non valide"}
        Dim n As Integer
        If Not Integer.TryParse(Anno, n) Then Return New EsitoPosizioniDebitorie With {.StatoEsito = False, .MessaggioErrore = "Anno non valido: " & Anno}
        SyncLock mPosizioni
            Return New EsitoPosizioniDebitorie With {.StatoEsito = True, .MessaggioErrore = "",
                .ElencoPosizioniDebitorie = mPosizioni.FindAll(Function(p) p.Dati.Anno = n).ConvertAll(Function(p) p.Dati).ToArray()}
        End SyncLock
    End Function

    Public Function SetAvvisiDiPagamento(ByVal pSerialKey As String, ByVal UserName As String, ByVal pPassword As String, ByVal AvvisoDiPagamento As AvvisoPagamento) As EsitoAvvisiPagamento Implements IPagoDigitaleService.SetAvvisiDiPagamento
        If Not Autorizzato(pSerialKey, UserName, pPassword) Then Return New EsitoAvvisiPagamento With {.StatoEsito = False, .MessaggioErrore = "Credenziali non valide"}
        Dim pos As PosizioneAlbo = Trova(AvvisoDiPagamento.CodiceRiferimento)
        If pos Is Nothing Then Return New EsitoAvvisiPagamento With {.StatoEsito = False, .MessaggioErrore = "Posizione debitoria non trovata: " & AvvisoDiPagamento.CodiceRiferimento}
        pos.Iuv = AvvisoDiPagamento.IUV
        pos.Avviso = AvvisoDiPagamento.AvvisoDiPagamento
        Return New EsitoAvvisiPagamento With {.StatoEsito = True, .MessaggioErrore = ""}
    End Function

    Public Function SetPosizioniDebitorie(ByVal pSerialKey As String, ByVal UserName As String, ByVal pPassword As String, ByVal InfoSituazioneContributiva As SituazioneContributiva) As EsitoSituazioneContributiva Implements IPagoDigitaleService.SetPosizioniDebitorie
        If Not Autorizzato(pSerialKey, UserName, pPassword) Then Return New EsitoSituazioneContributiva With {.StatoEsito = False, .MessaggioErrore = "Credenziali non valide"}
        Dim s As SituazioneContributiva = InfoSituazioneContributiva
        Dim pos As PosizioneAlbo = Trova(s.CodiceRiferimento)
        If pos Is Nothing Then Return New EsitoSituazioneContributiva With {.StatoEsito = False, .MessaggioErrore = "Posizione debitoria non trovata: " & s.CodiceRiferimento}
        pos.Iuv = s.IUV
        pos.Stato = s.Stato
        pos.IdentificativoFlusso = s.IdentificativoFlusso
        pos.ImportoPagato = s.Importo
        pos.DataChiusura = s.DataChiusura
        Return New EsitoSituazioneContributiva With {.StatoEsito = True, .MessaggioErrore = ""}
    End Function
End Class
