' Stand-in (not the real service) for the document archive that ObviDexWS calls: ScaricaDocumenti
' (ListaDocumenti, ListaFiles, ListaQuoteIscritti) and CaricaDocumenti (Carica, CaricaFattura,
' CaricaFileQuote, CaricaQuoteIscrittiRiscossiEregistrati in its 7- and 9-argument forms). One
' object keeps, in memory, the documents with their files, the fee files and the fee payments,
' numbers the invoices' protocols per year and checks user and password on every call; errors go
' back in the errore out-parameter, as the client reads them.
Imports Scarica = VB56Webservice.ObviDexPriveroScaricaDoc
Imports Carica = VB56Webservice.ObviDexPriveroCaricaDoc

''' <summary>
''' The upload contract as the service holds it: the Privero operations, with the Velvizo form of
''' CaricaQuoteIscrittiRiscossiEregistrati (DataScadenza and Causale are left out by the 7-argument
''' callers and arrive as Nothing).
''' </summary>
<ServiceContract(Name:="ICaricaDocumenti", [Namespace]:="http://tempuri.org/")>
Public Interface ICaricaDocumentiStandIn
    <OperationContract(Action:="http://tempuri.org/ICaricaDocumenti/Carica", ReplyAction:="http://tempuri.org/ICaricaDocumenti/CaricaResponse")>
    Function Carica(ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal documento As Carica.Documento, ByVal bufferFile() As Byte) As Integer?

    <OperationContract(Action:="http://tempuri.org/ICaricaDocumenti/CaricaFattura", ReplyAction:="http://tempuri.org/ICaricaDocumenti/CaricaFatturaResponse")>
    Function CaricaFattura(ByRef errore As String, ByRef numProtocollo As String, ByVal utente As String, ByVal password As String, ByVal bufferFile() As Byte, ByVal fileName As String) As Boolean

    <OperationContract(Action:="http://tempuri.org/ICaricaDocumenti/CaricaQuoteIscrittiRiscossiEregistrati", ReplyAction:="http://tempuri.org/ICaricaDocumenti/CaricaQuoteIscrittiRiscossiEregistratiResponse")>
    Function CaricaQuoteIscrittiRiscossiEregistrati(ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal CodiceFiscale As String, ByVal DataVersamento As Date?, ByVal Importo As Decimal?, ByVal Anno As Integer?, ByVal DataScadenza As Date?, ByVal Causale As String) As Boolean

    <OperationContract(Action:="http://tempuri.org/ICaricaDocumenti/CaricaFileQuote", ReplyAction:="http://tempuri.org/ICaricaDocumenti/CaricaFileQuoteResponse")>
    Function CaricaFileQuote(ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal codiceFiscale As String, ByVal nomeFile As String, ByVal bufferFile() As Byte) As Boolean
End Interface

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single)>
Public Class ObviDexStandIn
    Implements Scarica.IScaricaDocumenti, ICaricaDocumentiStandIn

    Public Const Utente As String = "obvidex"
    Public Const Password As String = "obvidex-segreta"
    Public Const CredenzialiErrate As String = "Utente o password non validi"

    ''' <summary>One uploaded file with the metadata it came with.</summary>
    Public Class Caricamento
        Public Documento As Carica.Documento
        Public Dati() As Byte
        Public DataCaricamento As Date
    End Class

    Public ReadOnly Caricamenti As New List(Of Caricamento)
    Public ReadOnly FileQuote As New List(Of KeyValuePair(Of String, Scarica.DocumentoFile))
    Public ReadOnly Quote As New DataTable("Quote")
    Private ReadOnly mProtocolliAnno As New Dictionary(Of Integer, Integer)
    Private mUltimoId As Integer = 0

    Public Sub New()
        Quote.Columns.Add("CodiceFiscale", GetType(String))
        Quote.Columns.Add("Anno", GetType(Integer))
        Quote.Columns.Add("Importo", GetType(Decimal))
        Quote.Columns.Add("DataVersamento", GetType(Date))
        Quote.Columns.Add("DataScadenza", GetType(Date))
        Quote.Columns.Add("Causale", GetType(String))
    End Sub

    Private Function Autorizzato(utente As String, password As String, ByRef errore As String) As Boolean
        If utente = ObviDexStandIn.Utente AndAlso password = ObviDexStandIn.Password Then
            errore = ""
            Return True
        End If
        errore = CredenzialiErrate
        Return False
    End Function

    Public Function ListaDocumenti(ByRef errore As String, utente As String, password As String, dataDal As Date, dataAl As Date) As Scarica.Documento() Implements Scarica.IScaricaDocumenti.ListaDocumenti
        Dim lRet As New List(Of Scarica.Documento)
        If Not Autorizzato(utente, password, errore) Then Return lRet.ToArray()
        For Each c As Caricamento In Caricamenti
            Dim lData As Date = If(c.Documento.DataEmissioneDocumento, c.DataCaricamento).Date
            If lData >= dataDal.Date AndAlso lData <= dataAl.Date Then
                Dim d As Carica.Documento = c.Documento
                lRet.Add(New Scarica.Documento With {
                    .CodiceEntita = d.CodiceEntita, .CodiceTipoDocumento = d.CodiceTipoDocumento,
                    .DataConsegnaDaSDI = d.DataConsegnaDaSDI, .DataEmissioneDocumento = d.DataEmissioneDocumento,
                    .Descrizione = d.Descrizione, .DescrizioneCartella = d.DescrizioneCartella,
                    .DescrizioneEntita = d.DescrizioneEntita, .Entita = CType(CInt(d.Entita), Scarica.Entita),
                    .IdDocumentaleFile = d.IdDocumentaleFile, .IdentificativoSDI = d.IdentificativoSDI,
                    .ImportoDellaFattura = d.ImportoDellaFattura, .NomeFile = d.NomeFile, .Protocollo = d.Protocollo,
                    .StatoDocumento = d.StatoDocumento, .StatoMessaggioDocumento = d.StatoMessaggioDocumento,
                    .TipoDocumento = d.TipoDocumento})
            End If
        Next
        Return lRet.ToArray()
    End Function

    Public Function ListaFiles(ByRef errore As String, utente As String, password As String, idDocumentaleFile As Integer) As Scarica.DocumentoFile() Implements Scarica.IScaricaDocumenti.ListaFiles
        Dim lRet As New List(Of Scarica.DocumentoFile)
        If Not Autorizzato(utente, password, errore) Then Return lRet.ToArray()
        For Each c As Caricamento In Caricamenti
            If c.Documento.IdDocumentaleFile = idDocumentaleFile Then
                lRet.Add(New Scarica.DocumentoFile With {.NomeFile = c.Documento.NomeFile, .ByteFile = c.Dati})
            End If
        Next
        If lRet.Count = 0 Then errore = "Documento " & idDocumentaleFile & " inesistente"
        Return lRet.ToArray()
    End Function

    Public Function ListaQuoteIscritti(ByRef errore As String, utente As String, password As String) As DataTable Implements Scarica.IScaricaDocumenti.ListaQuoteIscritti
        If Not Autorizzato(utente, password, errore) Then Return Quote.Clone()
        Return Quote.Copy()
    End Function

    Public Function Carica(ByRef errore As String, utente As String, password As String, documento As Carica.Documento, bufferFile() As Byte) As Integer? Implements ICaricaDocumentiStandIn.Carica
        If Not Autorizzato(utente, password, errore) Then Return Nothing
        ' A file for a document already archived joins it; otherwise the document gets a new id.
        If Not documento.IdDocumentaleFile.HasValue OrElse
           Not Caricamenti.Exists(Function(c) c.Documento.IdDocumentaleFile = documento.IdDocumentaleFile) Then
            mUltimoId += 1
            documento.IdDocumentaleFile = mUltimoId
        End If
        Caricamenti.Add(New Caricamento With {.Documento = documento, .Dati = bufferFile, .DataCaricamento = Now})
        Return documento.IdDocumentaleFile
    End Function

    Public Function CaricaFattura(ByRef errore As String, ByRef numProtocollo As String, utente As String, password As String, bufferFile() As Byte, fileName As String) As Boolean Implements ICaricaDocumentiStandIn.CaricaFattura
        If Not Autorizzato(utente, password, errore) Then Return False
        Dim lAnno As Integer = Today.Year
        Dim lNumero As Integer = 0
        mProtocolliAnno.TryGetValue(lAnno, lNumero)
        lNumero += 1
        mProtocolliAnno(lAnno) = lNumero
        numProtocollo = lNumero & "/" & lAnno
        Dim lDoc As New Carica.Documento With {.Entita = VB56Webservice.ObviDexPriveroCaricaDoc.Entita.FORNITORE, .NomeFile = fileName,
                                               .Protocollo = numProtocollo, .TipoDocumento = "Fattura", .Descrizione = fileName}
        Return Carica(errore, utente, password, lDoc, bufferFile).HasValue
    End Function

    Public Function CaricaQuoteIscrittiRiscossiEregistrati(ByRef errore As String, utente As String, password As String, CodiceFiscale As String, DataVersamento As Date?, Importo As Decimal?, Anno As Integer?, DataScadenza As Date?, Causale As String) As Boolean Implements ICaricaDocumentiStandIn.CaricaQuoteIscrittiRiscossiEregistrati
        If Not Autorizzato(utente, password, errore) Then Return False
        If String.IsNullOrEmpty(CodiceFiscale) Then
            errore = "Codice fiscale mancante"
            Return False
        End If
        Quote.Rows.Add(CodiceFiscale, If(Anno, CObj(DBNull.Value)), If(Importo, CObj(DBNull.Value)), If(DataVersamento, CObj(DBNull.Value)),
                       If(DataScadenza, CObj(DBNull.Value)), If(Causale, CObj(DBNull.Value)))
        Return True
    End Function

    Public Function CaricaFileQuote(ByRef errore As String, utente As String, password As String, codiceFiscale As String, nomeFile As String, bufferFile() As Byte) As Boolean Implements ICaricaDocumentiStandIn.CaricaFileQuote
        If Not Autorizzato(utente, password, errore) Then Return False
        FileQuote.Add(New KeyValuePair(Of String, Scarica.DocumentoFile)(codiceFiscale, New Scarica.DocumentoFile With {.NomeFile = nomeFile, .ByteFile = bufferFile}))
        Return True
    End Function
End Class
