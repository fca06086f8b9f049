Imports System.IO
Imports StandIns

''' <summary>
''' Archivio documentale e registri di protocollo attraverso BravoNor.ObviDexWS, ZaldenoWS e
''' PelbelixWS, creati per ProgID come fa un programma VB6, contro gli stand-in di stubs/Services.
''' </summary>
Public Class DocumentiProtocolloTests
    Implements IDisposable

    ''' <summary>
    ''' One temp folder per test instance, created as the field initializes and removed in Dispose;
    ''' xUnit makes a new instance for each test, so no files carry over.
    ''' </summary>
    Private ReadOnly mCartella As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "DocumentiTests_" & Guid.NewGuid().ToString("N"))).FullName

    ''' <summary>
    ''' Runs before each test, so the local test services are started before any wrapper call.
    ''' </summary>
    Public Sub New()
        StandInServices.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(mCartella, True)
    End Sub

    ''' <summary>
    ''' Writes pTesto into the test folder and returns the full path that the upload methods take.
    ''' </summary>
    Private Function NuovoFile(ByVal pNome As String, ByVal pTesto As String) As String
        Dim f As String = Path.Combine(mCartella, pNome)
        File.WriteAllText(f, pTesto)
        Return f
    End Function

    ''' <summary>
    ''' UsaServerDiTest makes the wrapper use the _Test URLs, both set here to the local HTTPS
    ''' services; the password is a parameter so a test can log in with a wrong one.
    ''' </summary>
    Private Shared Function ObviDex(Optional ByVal pPassword As String = ObviDexStandIn.Password) As Object
        Dim ws As Object = CreateObject("BravoNor.ObviDexWS")
        ws.UsaServerDiTest = True
        ws.UrlWsScaricaDocumenti_Test = StandInServices.HttpsBase & "WCFGestioneDocumenti/ScaricaDocumenti.svc"
        ws.UrlWsCaricaDocumenti_Test = StandInServices.HttpsBase & "WCFGestioneDocumenti/CaricaDocumenti.svc"
        ws.User = ObviDexStandIn.Utente
        ws.Password = pPassword
        Return ws
    End Function

    ''' <summary>
    ''' Same pattern over plain HTTP, with the entity code and credentials that ZaldenoStandIn
    ''' declares.
    ''' </summary>
    Private Shared Function Zaldeno() As Object
        Dim ws As Object = CreateObject("BravoNor.ZaldenoWS")
        ws.UsaServerDiTest = True
        ws.UrlWsTest = StandInServices.HttpBase & "WSDocArea/DOCAREAproto.asmx"
        ws.CodEnte = ZaldenoStandIn.CodEnte
        ws.Username = ZaldenoStandIn.Utente
        ws.Password = ZaldenoStandIn.Password
        Return ws
    End Function

    ''' <summary>
    ''' Only the test URL is set; no credentials are passed to this wrapper.
    ''' </summary>
    Private Shared Function Pelbelix() As Object
        Dim ws As Object = CreateObject("BravoNor.PelbelixWS")
        ws.UsaServerDiTest = True
        ws.UrlWsTest = StandInServices.HttpBase & "Pelbelix/Protocollo.asmx"
        Return ws
    End Function

    <Fact>
    Public Sub ListaDocumentiDaIDocumentiEmessiNelPeriodo()
        Dim ws As Object = ObviDex()
        Dim err As String = Nothing
        ' Caricafile2 takes the Caricafile arguments plus an SDI identifier, the amount as text
        ' and two dates; -1 asks for a new document, whose id is returned, and err comes back
        ' ByRef.
        Dim id As Integer = ws.Caricafile2(2, "F01", "Fattura maggio", "FT", "FAT", "Fatture", NuovoFile("mag.xml", "<f/>"), "Fornitore",
                                           -1, "", "", "", err, "SDI-2001-5", "10,50", #5/2/2001#, #5/10/2001#)

        Dim docs() As Object = ws.ListaDocumenti(#5/1/2001#, #5/31/2001#, err)
        ' Single picks this test's document, since other documents may be present in the same
        ' services.
        Dim doc As Object = docs.Single(Function(d) d.IdDocumentaleFile = id)
        Assert.Equal("", err)
        Assert.Equal("SDI-2001-5", doc.IdentificativoSDI)
        ' The amount travels as text and comes back unchanged, comma included, and err stays empty
        ' on success.
        Assert.Equal("10,50", doc.ImportoDellaFattura)
        Assert.Equal(#5/2/2001#, doc.DataConsegnaDaSDI)
        Assert.Equal(2, doc.Entita)
        ' A period with no documents must give an empty array, not Nothing.
        Assert.Empty(CType(ws.ListaDocumenti(#6/1/2001#, #6/30/2001#, err), Object()))
    End Sub

    <Fact>
    Public Sub CaricafileAggiungeIFileAlDocumentoEListaFilesLiRestituisce()
        Dim ws As Object = ObviDex()
        Dim err As String = Nothing
        Dim id As Integer = ws.Caricafile(0, "RSSMRA80A01H501U", "Domanda", "DOM", "D1", "Iscritti", NuovoFile("domanda.txt", "uno"), "Rossi Mario",
                                          -1, "", "", "", err)
        Assert.True(id > 0)
        ' Passing the returned id instead of -1 adds the file to that document, and the same id
        ' comes back.
        Assert.Equal(id, ws.Caricafile(0, "RSSMRA80A01H501U", "Allegato", "DOM", "D1", "Iscritti", NuovoFile("allegato.txt", "due"), "Rossi Mario",
                                       id, "", "", "", err))

        Dim files() As Object = ws.ListaFiles(id, err)
        ' The files come back in upload order, with their names and contents.
        Assert.Equal({"domanda.txt", "allegato.txt"}, files.Select(Function(f) CStr(f.NomeFile)).ToArray())
        Assert.Equal("due", Text.Encoding.UTF8.GetString(files(1).ByteFile))
    End Sub

    <Fact>
    Public Sub CaricaFatturaDaIlProtocolloSeguenteDellAnno()
        Dim ws As Object = ObviDex()
        Dim err As String = Nothing, prot1 As String = Nothing, prot2 As String = Nothing
        ' The protocol comes back through the first ByRef argument as number/year.
        Assert.True(ws.CaricaFattura(prot1, NuovoFile("ft1.xml", "<ft1/>"), err))
        Assert.True(ws.CaricaFattura(prot2, NuovoFile("ft2.xml", "<ft2/>"), err))

        ' For example, if the first invoice gets 7/Y, the second must get 8/Y, Y being the current
        ' year.
        Dim n As Integer = CInt(prot1.Split("/"c)(0))
        Assert.Equal(n + 1 & "/" & Today.Year, prot2)
        Dim docs() As Object = ws.ListaDocumenti(Today, Today, err)
        ' Today's listing must find the second invoice by that protocol and report its file name.
        Assert.Equal("ft2.xml", docs.Single(Function(d) d.Protocollo = prot2).NomeFile)
    End Sub

    <Fact>
    Public Sub CaricaFileQuoteArchiviaIlFileSottoIlCodiceFiscale()
        Dim err As String = Nothing
        Assert.True(ObviDex().CaricaFileQuote("VRDLGU70B02F205X", NuovoFile("quote.csv", "2024;100"), err))
        ' The check reads StandInServices directly, where the file is stored under the fiscal
        ' code.
        Assert.Contains(StandInServices.ObviDex.FileQuote, Function(q) q.Key = "VRDLGU70B02F205X" AndAlso q.Value.NomeFile = "quote.csv")
    End Sub

    <Fact>
    Public Sub VersamentiRegistratiNelleDueFormeEListatiComeRecordset()
        Dim ws As Object = ObviDex()
        Dim err As String = Nothing
        ' The second form also sends a due date and a reason, which the first does not.
        Assert.True(ws.CaricaQuoteIscrittiRiscossiEregistrati("BNCLRA75C43L219K", #3/4/2024#, 123.45D, 2024, err))
        Assert.True(ws.CaricaQuoteIscrittiRiscossiEregistratiVelvizo("NREPLA60D04A944Y", #3/5/2024#, 80D, 2024, #12/31/2024#, "Quota 2024", err))
        ' An empty fiscal code returns False, with the reason in err.
        Assert.False(ws.CaricaQuoteIscrittiRiscossiEregistrati("", #3/4/2024#, 1D, 2024, err))
        Assert.Equal("Codice fiscale mancante", err)

        Dim rs As Object = ws.ListaQuoteIscritti(err)
        Dim letti As New Dictionary(Of String, Object())
        ' The recordset is read row by row until EOF, calling MoveNext after each row.
        Do Until rs.EOF
            ' Rows are keyed by fiscal code, so a later row with the same code overwrites an
            ' earlier one.
            letti(rs.Fields("CodiceFiscale").Value) = {rs.Fields("Importo").Value, rs.Fields("DataScadenza").Value, rs.Fields("Causale").Value}
            rs.MoveNext()
        Loop
        ' The first form stores neither a due date nor a reason, so both come back as DBNull.
        Assert.Equal({123.45D, DBNull.Value, DBNull.Value}, letti("BNCLRA75C43L219K"))
        Assert.Equal({80D, #12/31/2024#, "Quota 2024"}, letti("NREPLA60D04A944Y"))
    End Sub

    <Fact>
    Public Sub PasswordErrataDaIlTestoDelServizioInPRetError()
        Dim err As String = Nothing
        ' A wrong password returns -1 as the id and puts the service's text in err.
        Assert.Equal(-1, ObviDex("sbagliata").Caricafile(0, "X", "d", "t", "c", "k", NuovoFile("x.txt", "x"), "e", -1, "", "", "", err))
        Assert.Equal(ObviDexStandIn.CredenzialiErrate, err)
    End Sub

    <Fact>
    Public Sub ZaldenoLoginInserimentoEProtocollazione()
        Dim ws As Object = Zaldeno()
        ' errNum starts at -1, so the check for 0 shows that Login wrote it; sid receives the
        ' session id that every later call takes.
        Dim sid As String = "", errNum As Decimal = -1, errMsg As String = ""
        ws.Login(sid, errNum, errMsg)
        Assert.Equal(0D, errNum)

        Dim docId As Decimal
        ' Inserimento uploads the file and returns its id through docId, under which the service
        ' keeps the bytes.
        ws.Inserimento(sid, NuovoFile("paginaprova.pdf", "%PDF-1.4 prova"), docId, errNum, errMsg)
        Assert.Equal(0D, errNum)
        Assert.Equal("%PDF-1.4 prova", Text.Encoding.ASCII.GetString(StandInServices.Zaldeno.Documenti(CLng(docId))))

        Dim segnatura As String = NuovoFile("sign2.XML", "<Segnatura><Intestazione><Oggetto>Prova</Oggetto></Intestazione></Segnatura>")
        Dim anno As Decimal, num1 As Decimal, num2 As Decimal, data As String = ""
        ' The same signature file is registered twice: the numbers must be consecutive, the year
        ' current and the date returned as dd/MM/yyyy text; errNum is checked only after the
        ' second call.
        ws.Protocollazione(sid, segnatura, anno, num1, data, errNum, errMsg)
        ws.Protocollazione(sid, segnatura, anno, num2, data, errNum, errMsg)
        Assert.Equal(0D, errNum)
        Assert.Equal(CDec(Today.Year), anno)
        Assert.Equal(num1 + 1, num2)
        Assert.Equal(Today.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), data)
    End Sub

    <Fact>
    Public Sub ZaldenoLoginErrataDaUnNumeroDiErroreSenzaEccezione()
        Dim ws As Object = Zaldeno()
        ws.Password = "sbagliata"
        ' sid starts as "x", so the assertion shows that a failed Login clears it; the failure
        ' comes back as a number and a message, not an exception.
        Dim sid As String = "x", errNum As Decimal, errMsg As String = ""
        ws.Login(sid, errNum, errMsg)
        Assert.Equal(CDec(ZaldenoStandIn.ErrCredenziali), errNum)
        Assert.Equal("", sid)
        Assert.NotEqual("", errMsg)
    End Sub

    <Fact>
    Public Sub PelbelixProtocollaEAggiornaLAnagrafica()
        Dim ws As Object = Pelbelix()
        ' errCode starts at -1, so the checks for 0 show that each call set it.
        Dim errMsg As String = "", errCode As Integer = -1, anno As Integer, num1 As Integer, num2 As Integer
        Dim data As Date, idProt As String = "", riga As Integer, col As Integer
        Dim allegato As String = NuovoFile("request corretta.xml", "<richiesta/>")
        ' The first call attaches a file; the second passes no attachment and True, with the same
        ' party code and a new name.
        ws.InserisciProtocolloEAnagraficheString(Now, "", "", "GEN", "Prima", "P", "SEGRETERIA", "", "Cartaceo",
                                                 "10000000000", "test nome 1", False, allegato, errMsg, errCode, anno, num1, data, idProt, riga, col)
        Assert.Equal(0, errCode)
        ws.InserisciProtocolloEAnagraficheString(Now, "", "", "GEN", "Seconda", "A", "SEGRETERIA", "", "PEC",
                                                 "10000000000", "test nome 2", True, "", errMsg, errCode, anno, num2, data, idProt, riga, col)
        Assert.Equal(0, errCode)
        Assert.Equal(num1 + 1, num2)
        Assert.Equal(Today.Year, anno)
        Assert.Equal(Today, data)

        ' idProt is the key under which the service stores each request XML.
        Dim richiesta As XElement = StandInServices.Pelbelix.Protocolli(CInt(idProt))
        Assert.Equal("Seconda", richiesta.Element("Oggetto").Value)
        ' The second call's name has replaced the first one under the same party code.
        Assert.Equal("test nome 2", StandInServices.Pelbelix.Anagrafiche("10000000000"))
    End Sub

    <Fact>
    Public Sub PelbelixRichiestaMalformataDaIlMessaggioDiErrore()
        Dim errMsg As String = "", errCode As Integer, anno As Integer, num As Integer
        Dim data As Date, idProt As String = "", riga As Integer, col As Integer
        ' un carattere di controllo nell'oggetto rende la richiesta XML non ben formata
        Pelbelix().InserisciProtocolloEAnagraficheString(Now, "", "", "GEN", "a" & ChrW(1) & "b", "P", "SEGRETERIA", "", "Cartaceo",
                                                         "10000000000", "test nome 1", False, "", errMsg, errCode, anno, num, data, idProt, riga, col)
        ' A malformed request returns code 1 with the message instead of raising an error, and
        ' leaves the protocol number at 0.
        Assert.Equal(1, errCode)
        Assert.StartsWith("XML della richiesta non valido", errMsg)
        Assert.Equal(0, num)
    End Sub
End Class
