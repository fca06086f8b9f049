' Stand-in (not the real service) for the protocol register that PelbelixWS calls:
' InserisciProtocolloEAnagraficheString reads the protocol request XML (root ProtoIn), files it
' under the next number of the year, adds or updates its correspondents in the registry of
' people (anagrafiche) and answers a ProtocolloOut XML; a request that is not well-formed XML,
' or has no subject, gets a ProtocolloOut with the reason in Errore. All in memory.
Imports System.Xml
Imports System.Xml.Linq
Imports VB56Webservice.PelbelixProtocollo

''' <summary>The operation of ProtocolloSoap that PelbelixWS calls, as the service holds it.</summary>
<ServiceContract(Name:="ProtocolloSoap", [Namespace]:="http://tempuri.org/")>
Public Interface IProtocolloStandIn
    <OperationContract(Action:="http://tempuri.org/InserisciProtocolloEAnagraficheString")>
    Function InserisciProtocolloEAnagraficheString(ByVal request As InserisciProtocolloEAnagraficheStringRequest) As InserisciProtocolloEAnagraficheStringResponse
End Interface

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single)>
Public Class PelbelixStandIn
    Implements IProtocolloStandIn

    Public Const TipoRegistro As String = "PG"

    ''' <summary>Registry of people: tax code to name.</summary>
    Public ReadOnly Anagrafiche As New Dictionary(Of String, String)
    ''' <summary>Filed requests by document id.</summary>
    Public ReadOnly Protocolli As New Dictionary(Of Integer, XElement)
    Private ReadOnly mNumeroAnno As New Dictionary(Of Integer, Integer)
    Private mUltimoId As Integer = 0
    Private mUltimoSerial As Long = 0

    Public Function InserisciProtocolloEAnagraficheString(request As InserisciProtocolloEAnagraficheStringRequest) As InserisciProtocolloEAnagraficheStringResponse Implements IProtocolloStandIn.InserisciProtocolloEAnagraficheString
        Dim lXml As String = If(request.Body Is Nothing, Nothing, request.Body.ProtocolloInStr)
        Return New InserisciProtocolloEAnagraficheStringResponse(New InserisciProtocolloEAnagraficheStringResponseBody(Protocolla(lXml).ToString()))
    End Function

    Private Function Protocolla(pXml As String) As XElement
        Dim lIn As XElement
        Try
            lIn = XElement.Parse(If(pXml, ""))
        Catch ex As XmlException
            ' Only the position: the parser's text may quote the offending character.
            Return Risposta(0, 0, 0, Nothing, "XML della richiesta non valido alla riga " & ex.LineNumber & ", colonna " & ex.LinePosition)
        End Try
        If lIn.Name.LocalName <> "ProtoIn" Then Return Risposta(0, 0, 0, Nothing, "Elemento radice atteso: ProtoIn")
        If String.IsNullOrWhiteSpace(CStr(lIn.Element("Oggetto"))) Then Return Risposta(0, 0, 0, Nothing, "Oggetto mancante")

        Dim lAggiorna As Boolean = CStr(lIn.Element("AggiornaAnagrafiche")) = "true"
        For Each md As XElement In lIn.Elements("MittentiDestinatari").Elements("MittenteDestinatario")
            Dim lCF As String = CStr(md.Element("CodiceFiscale"))
            If String.IsNullOrEmpty(lCF) Then Continue For
            If lAggiorna OrElse Not Anagrafiche.ContainsKey(lCF) Then Anagrafiche(lCF) = CStr(md.Element("CognomeNome"))
        Next

        Dim lAnno As Integer = Today.Year
        Dim lNumero As Integer = 0
        mNumeroAnno.TryGetValue(lAnno, lNumero)
        lNumero += 1
        mNumeroAnno(lAnno) = lNumero
        mUltimoId += 1
        Protocolli(mUltimoId) = lIn
        Return Risposta(mUltimoId, lAnno, lNumero, lIn.Elements("Allegati").Elements("Allegato").ToList(), "")
    End Function

    Private Function Risposta(pId As Integer, pAnno As Integer, pNumero As Integer, pAllegati As List(Of XElement), pErrore As String) As XElement
        Dim lOut As New XElement("ProtocolloOut",
            New XElement("IdDocumento", pId),
            New XElement("AnnoProtocollo", pAnno),
            New XElement("NumeroProtocollo", pNumero),
            New XElement("DataProtocollo", If(pId = 0, "", Today.ToString("yyyy-MM-dd"))),
            New XElement("Messaggio", ""))
        If pId <> 0 Then
            lOut.Add(New XElement("Registri", New XElement("Registro",
                New XElement("TipoRegistro", TipoRegistro), New XElement("AnnoRegistro", pAnno), New XElement("NumeroRegistro", pNumero))))
            Dim lAllegati As New XElement("Allegati")
            For Each a As XElement In pAllegati
                mUltimoSerial += 1
                lAllegati.Add(New XElement("Allegato", New XElement("Serial", mUltimoSerial), New XElement("IDBase", pId), New XElement("Versione", 1)))
            Next
            lOut.Add(lAllegati)
        End If
        lOut.Add(New XElement("Errore", pErrore))
        Return lOut
    End Function
End Class
