' Each operation looks the position up through Cerca, which throws a FaultException coded
' POSIZIONE_NON_TROVATA when the archive has no entry for the entity and identifier, or when the
' entry's service code differs from the request; the receipt also refuses a position that is not
' paid. The text lines are then built from the stored position and handed to Pdf, which draws each
' (title, lines) pair on its own A4 page at 16 points per line, leaves a blank line for each empty
' string, and returns the saved bytes. Amounts are cents shown in Italian format, so 123456
' becomes € 1.234,56.
Imports System.Globalization
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports VB56Webservice.Lorlavio

' Stand-in (not the real PDF generator): GeneratorPdf, the two operations BravoNor's LorlavioWS
' calls, over 002's contract and types. It writes with PDFsharp, from the position stored in
' PlugAndPayArchivio, the payment notice (two pages: the notice, then the slip to pay at a payment
' provider) and, for a paid position, the receipt.

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, IncludeExceptionDetailInFaults:=True)>
Public Class GeneratorPdfStandIn
    Implements IGeneratorPdfBytes

    Private Shared ReadOnly mItaliano As New CultureInfo("it-IT")

    Public Function CreatePdfAvviso(ByVal request As RichiestaCreaAvvisoPdf) As RispostaCreaAvvisoPdf Implements IGeneratorPdfBytes.CreatePdfAvviso
        Dim pos As PosizionePagoPA = Cerca(request.codiceEnteCreditore, request.codiceServizio, request.identificativoPosizione)
        Dim p As VB56Webservice.LorlaVioDigitBusDeliver.PosizioneArricchita = pos.Posizione
        Dim avviso As New List(Of String) From {
            "Ente creditore: " & Ente(p), "Servizio: " & p.Servizio.CodiceServizio & " " & p.Servizio.Descrizione, "Oggetto del pagamento: " & p.Causale, "",
            "Destinatario dell'avviso: " & p.Debitore.Nominativo, "Codice fiscale / partita IVA: " & p.Debitore.CodiceFiscalePartitaIva,
            "Indirizzo: " & p.Debitore.Indirizzo & " " & p.Debitore.Civico & ", " & p.Debitore.CodiceAvviamentoPostale & " " & p.Debitore.Localita & " " & p.Debitore.Provincia, "",
            "Importo: " & Euro(p.ImportoInCentesimi), "Da pagare entro il: " & Scadenza(p), "Codice avviso: " & p.NumeroAvviso, "IUV: " & pos.Iuv}
        If pos.Ripartizioni IsNot Nothing Then
            avviso.Add("")
            avviso.Add("Ripartizione dell'importo:")
            For Each r As VB56Webservice.LorlaVioDigitBusFeed.RipartizioneDiImportoInAccertamento In pos.Ripartizioni
                avviso.Add("  " & r.Codice & " " & r.Descrizione & " (" & r.PeriodoDiRiferimento & "): " & Euro(r.ImportoInCentesimi))
            Next
        End If
        Dim bollettino As New List(Of String) From {
            "Destinatario: " & p.Debitore.Nominativo, "Ente creditore: " & Ente(p), "Oggetto del pagamento: " & p.Causale, "",
            "Codice avviso: " & p.NumeroAvviso, "Importo: " & Euro(p.ImportoInCentesimi), "Entro il: " & Scadenza(p)}
        Return New RispostaCreaAvvisoPdf With {.AvvisoPdf = Pdf("Avviso di pagamento " & p.NumeroAvviso,
            New KeyValuePair(Of String, List(Of String))("AVVISO DI PAGAMENTO", avviso),
            New KeyValuePair(Of String, List(Of String))("PAGA PRESSO UN PRESTATORE DI SERVIZI DI PAGAMENTO", bollettino))}
    End Function

    Public Function CreatePdfRT(ByVal request As RichiestaCreaRTPdf) As RispostaCreaRTPdf Implements IGeneratorPdfBytes.CreatePdfRT
        Dim pos As PosizionePagoPA = Cerca(request.codiceEnteCreditore, request.codiceServizio, request.identificativoPosizione)
        If Not pos.Pagata Then Throw New FaultException("POSIZIONE_NON_PAGATA: la posizione " & request.identificativoPosizione & " non risulta pagata")
        Dim p As VB56Webservice.LorlaVioDigitBusDeliver.PosizioneArricchita = pos.Posizione
        Dim ricevuta As New List(Of String) From {
            "Esito: " & pos.Pagamento.Esito.ToString(), "Data del pagamento: " & pos.DataRegistrazione.ToString("dd/MM/yyyy HH:mm"),
            "Importo pagato: " & Euro(pos.Pagamento.ImportoPagato), "", "Ente creditore: " & Ente(p), "Oggetto del pagamento: " & p.Causale,
            "Debitore: " & p.Debitore.Nominativo & " (" & p.Debitore.CodiceFiscalePartitaIva & ")", "",
            "Codice avviso: " & p.NumeroAvviso, "IUV: " & pos.Iuv, "Identificativo riscossione: " & pos.Pagamento.IdRiscossione,
            "Prestatore: " & pos.Pagamento.CanaleDiPagamento & " (" & pos.Pagamento.IdCanaleDiPagamento & ")", "Flusso di riversamento: " & p.IdentificativoFlusso}
        Return New RispostaCreaRTPdf With {.RTPdf = Pdf("Ricevuta " & p.NumeroAvviso, New KeyValuePair(Of String, List(Of String))("RICEVUTA DI PAGAMENTO", ricevuta))}
    End Function

    Private Shared Function Cerca(ByVal pCodiceEnte As String, ByVal pCodiceServizio As String, ByVal pIdentificativo As String) As PosizionePagoPA
        Dim pos As PosizionePagoPA = PlugAndPayArchivio.Trova(pCodiceEnte, pIdentificativo)
        If pos Is Nothing OrElse pos.Posizione.Servizio.CodiceServizio <> pCodiceServizio Then
            Throw New FaultException("POSIZIONE_NON_TROVATA: nessuna posizione " & pIdentificativo & " per l'ente " & pCodiceEnte & " e il servizio " & pCodiceServizio)
        End If
        Return pos
    End Function

    Private Shared Function Ente(ByVal p As VB56Webservice.LorlaVioDigitBusDeliver.PosizioneArricchita) As String
        Return (p.Creditore.Intestazione & " (codice ente " & p.Creditore.CodiceEnte & ")").Trim()
    End Function

    Private Shared Function Euro(ByVal pCentesimi As Long) As String
        Return "€ " & (pCentesimi / 100D).ToString("#,##0.00", mItaliano)
    End Function

    Private Shared Function Scadenza(ByVal p As VB56Webservice.LorlaVioDigitBusDeliver.PosizioneArricchita) As String
        Return If(p.DataScadenza.HasValue, p.DataScadenza.Value.ToString("dd/MM/yyyy"), "-")
    End Function

    ''' <summary>
    ''' Un PDF A4 con una pagina per ogni (titolo, righe).
    ''' </summary>
    Private Shared Function Pdf(ByVal pTitolo As String, ByVal ParamArray pPagine() As KeyValuePair(Of String, List(Of String))) As Byte()
        VB56UtilsDotNet.DejaVuFontResolver.Register()
        Using doc As New PdfDocument
            doc.Info.Title = pTitolo
            Dim titolo As New XFont("Arial", 16, XFontStyleEx.Bold)
            Dim testo As New XFont("Arial", 10)
            For Each pg As KeyValuePair(Of String, List(Of String)) In pPagine
                Dim page As PdfPage = doc.AddPage()
                page.Size = PdfSharp.PageSize.A4
                Using gfx As XGraphics = XGraphics.FromPdfPage(page)
                    gfx.DrawString(pg.Key, titolo, XBrushes.Black, 50, 70)
                    Dim y As Double = 110
                    For Each riga As String In pg.Value
                        If riga <> "" Then gfx.DrawString(riga, testo, XBrushes.Black, 50, y)
                        y += 16
                    Next
                End Using
            Next
            Using ms As New MemoryStream
                doc.Save(ms)
                Return ms.ToArray()
            End Using
        End Using
    End Function
End Class
