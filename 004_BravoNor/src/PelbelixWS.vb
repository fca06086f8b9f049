Option Compare Text

Imports System.ServiceModel
Imports System.Xml.Serialization
Imports VB56Webservice.PelbelixProtocollo

''' <summary>
''' Wraps the protocol register's SOAP service for COM callers: files a protocol together with its
''' correspondent in the register's people (anagrafiche). The request travels as the XML of a
''' PelbelixSoap.ProtoIn and the reply as the XML of a PelbelixSoap.ProtocolloOut. Service-side
''' failures come back in pRetErrCode and pRetErrMsg; local and transport failures are thrown, with
''' their text also kept in LastErrorMessage and LastErrorDump.
''' </summary>
<Microsoft.VisualBasic.ComClass(PelbelixWS.ClassId, PelbelixWS.InterfaceId, PelbelixWS.EventsId)>
Public Class PelbelixWS

    ''' <summary>
    ''' The three GUIDs fix the COM identity of the class, its default interface and its event
    ''' interface through the ComClass attribute, so COM clients registered against these values
    ''' stop finding the class if any of them changes.
    ''' </summary>
    Public Const ClassId As String = "3120409C-589B-4666-B174-8987D4F7A3D5"
    Public Const InterfaceId As String = "0C99C4B1-11B0-4B81-8C11-434D8B568ACD"
    Public Const EventsId As String = "A06994BB-E89A-41E6-9BFD-2845813780D8"

    ''' <summary>pRetErrCode: the service refused the request, its reason in pRetErrMsg.</summary>
    Public Const ErrServizio As Integer = 1
    ''' <summary>pRetErrCode: the reply is not a ProtocolloOut; pRetRiga and pRetColonna locate the fault.</summary>
    Public Const ErrRisposta As Integer = 2

    ''' <summary>
    ''' Written by ManageError on each failure and otherwise only through the public setters, so
    ''' after a successful call they still hold the text of the last failure.
    ''' </summary>
    Private mLastErrorMessage As String = ""
    Private mLastErrorDump As String = ""
    ''' <summary>
    ''' Read by GetUrlWS on every call, so changing it between calls redirects the next request
    ''' without a new instance; by default the production URL is used.
    ''' </summary>
    Private mUsaServerDiTest As Boolean = False
    Private mUrlWsProduzione As String = ""
    Private mUrlWsTest As String = ""

    ''' <summary>
    ''' COM creation needs a public parameterless constructor, so all configuration arrives
    ''' afterwards through the properties.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Property LastErrorMessage As String
        Get
            Return mLastErrorMessage
        End Get
        Set(value As String)
            mLastErrorMessage = value
        End Set
    End Property

    Public Property LastErrorDump As String
        Get
            Return mLastErrorDump
        End Get
        Set(value As String)
            mLastErrorDump = value
        End Set
    End Property

    Public Property UsaServerDiTest As Boolean
        Get
            Return mUsaServerDiTest
        End Get
        Set(ByVal value As Boolean)
            mUsaServerDiTest = value
        End Set
    End Property

    Public Property UrlWsProduzione As String
        Get
            Return mUrlWsProduzione
        End Get
        Set(ByVal value As String)
            mUrlWsProduzione = value
        End Set
    End Property

    Public Property UrlWsTest As String
        Get
            Return mUrlWsTest
        End Get
        Set(ByVal value As String)
            mUrlWsTest = value
        End Set
    End Property

    ''' <summary>
    ''' Called both when the client is built and when the error text is composed, so the endpoint
    ''' named in an error is the one selected at that moment.
    ''' </summary>
    Private Function GetUrlWS() As String
        If mUsaServerDiTest Then
            Return mUrlWsTest
        Else
            Return mUrlWsProduzione
        End If
    End Function

    ''' <summary>
    ''' A new client is built for every call; the caller owns it and closes it in its Finally.
    ''' </summary>
    Private Function GetWS() As ProtocolloSoapClient

        VeryCommonCommands.ForceTls12()

        Dim basicBinding As New BasicHttpBinding(BasicHttpSecurityMode.None)
        basicBinding.Name = "BasicHttpBinding_PelbelixProtocolloSoap"
        If Me.GetUrlWS.ToLower.StartsWith("https://") Then
            basicBinding.Security.Mode = BasicHttpSecurityMode.Transport
        End If

        ' Attachments travel inside the request string, so the limits are as wide as ZaldenoWS's.
        basicBinding.MaxBufferSize = 100000000
        ' In buffered transfer WCF requires MaxBufferSize and MaxReceivedMessageSize to be equal,
        ' so change the two together.
        basicBinding.MaxReceivedMessageSize = 100000000
        basicBinding.MaxBufferPoolSize = 100000000
        basicBinding.ReaderQuotas.MaxArrayLength = 100000000
        ' The reply arrives as one string element, so this quota bounds the size of the whole
        ' reply XML.
        basicBinding.ReaderQuotas.MaxStringContentLength = 100000000

        Return New ProtocolloSoapClient(basicBinding, New EndpointAddress(GetUrlWS))

    End Function

    ''' <summary>
    ''' Files one protocol: pOrigine is A (arrivo), P (partenza) or I (interno); pCodiceFiscale and
    ''' pCognomeNome name the correspondent, whose registry entry is updated when
    ''' pAggiornaAnagrafiche is set; pFileAllegato, when not empty, is attached. The results go back
    ''' through the ByRef parameters: year, number, date and id of the protocol, or pRetErrCode
    ''' (ErrServizio, ErrRisposta) with pRetErrMsg.
    ''' </summary>
    Public Sub InserisciProtocolloEAnagraficheString(ByVal pData As Date, ByVal pDataProt As String, ByVal pNumProt As String,
                                                     ByVal pTipoDocumento As String, ByVal pOggetto As String, ByVal pOrigine As String,
                                                     ByVal pMittenteInterno As String, ByVal pInCaricoA As String, ByVal pMezzoInvio As String,
                                                     ByVal pCodiceFiscale As String, ByVal pCognomeNome As String, ByVal pAggiornaAnagrafiche As Boolean,
                                                     ByVal pFileAllegato As String,
                                                     ByRef pRetErrMsg As String, ByRef pRetErrCode As Integer,
                                                     ByRef pRetAnno As Integer, ByRef pRetNumero As Integer, ByRef pRetDataRegistrazione As Date,
                                                     ByRef pRetIdProtocollo As String, ByRef pRetRiga As Integer, ByRef pRetColonna As Integer)

        ' Error outputs are reset first, so a reused variable never shows a stale code or
        ' position; the year, number, date and id outputs keep their incoming values unless the
        ' call succeeds.
        pRetErrMsg = ""
        pRetErrCode = 0
        pRetRiga = 0
        pRetColonna = 0
        ' Declared outside Try so Finally can close it; it is still Nothing if the failure comes
        ' before GetWS, for example when the attachment cannot be read.
        Dim lWS As ProtocolloSoapClient = Nothing
        Try

            Dim lProto As New PelbelixSoap.ProtoIn()
            ' Only year, month and day are sent, each with leading zeros; the time of day is
            ' dropped.
            lProto.Data = pData.ToString("yyyy-MM-dd")
            lProto.DataProt = pDataProt
            lProto.NumProt = pNumProt
            lProto.TipoDocumento = pTipoDocumento
            lProto.Oggetto = pOggetto
            lProto.Origine = pOrigine
            lProto.MittenteInterno = pMittenteInterno
            lProto.InCaricoA = pInCaricoA
            lProto.MezzoInvio = pMezzoInvio

            Dim lMittDest As New PelbelixSoap.MittenteDestinatarioIn()
            lMittDest.CodiceFiscale = pCodiceFiscale
            lMittDest.CognomeNome = pCognomeNome
            ' Each call sends exactly one correspondent.
            lProto.MittentiDestinatari.Add(lMittDest)
            ' XmlConvert writes "true" or "false" in lower case, the XML Schema form, unlike
            ' Boolean.ToString's "True".
            lProto.AggiornaAnagrafiche = System.Xml.XmlConvert.ToString(pAggiornaAnagrafiche)

            ' In VB a Nothing string compares equal to "", so Nothing also means no attachment.
            If pFileAllegato <> "" Then
                Dim lAllegato As New PelbelixSoap.Allegato()
                ' For "C:\docs\lettera.pdf" this gives "lettera.pdf" and TipoFile "pdf"; a file
                ' without an extension gives an empty TipoFile.
                lAllegato.NomeAllegato = IO.Path.GetFileName(pFileAllegato)
                lAllegato.TipoFile = IO.Path.GetExtension(pFileAllegato).TrimStart("."c)
                ' The whole file is loaded into memory, and XmlSerializer writes the bytes as
                ' base64 text in the request; a missing file throws before the service is called.
                lAllegato.Image = IO.File.ReadAllBytes(pFileAllegato)
                lProto.Allegati.Add(lAllegato)
            End If
            ' Counted after the optional attachment, so the value is "0" or "1".
            lProto.NumeroAllegati = lProto.Allegati.Count.ToString

            Dim lXmlIn As New IO.StringWriter()
            Dim lSerializer As New XmlSerializer(GetType(PelbelixSoap.ProtoIn))
            ' Serializing into a StringWriter makes the XML declaration state utf-16.
            lSerializer.Serialize(lXmlIn, lProto)

            lWS = GetWS()
            ' Transport and SOAP faults throw here and reach the Catch.
            Dim lXmlOut As String = lWS.InserisciProtocolloEAnagraficheString(lXmlIn.ToString)

            Dim lOut As PelbelixSoap.ProtocolloOut = Nothing
            Dim lEx As Exception = Nothing
            ' A reply that is not a ProtocolloOut is reported through the outputs, not thrown;
            ' when the parse error is wrapped around an XmlException, its line and column locate
            ' the fault in lXmlOut.
            If Not PelbelixSoap.ProtocolloOut.Deserialize(lXmlOut, lOut, lEx) Then
                pRetErrCode = ErrRisposta
                pRetErrMsg = lEx.Message
                Dim lXmlEx As System.Xml.XmlException = TryCast(lEx.InnerException, System.Xml.XmlException)
                If lXmlEx IsNot Nothing Then
                    pRetRiga = lXmlEx.LineNumber
                    pRetColonna = lXmlEx.LinePosition
                End If
                ' Returning inside Try still runs Finally, so the client is closed.
                Return
            End If

            ' A non-empty Errore takes precedence over any protocol data in the reply; Nothing
            ' counts as empty.
            If VeryCommonCommands.NullToString(lOut.Errore, "") <> "" Then
                pRetErrCode = ErrServizio
                pRetErrMsg = lOut.Errore
                Return
            End If

            pRetAnno = lOut.AnnoProtocollo
            pRetNumero = lOut.NumeroProtocollo
            pRetDataRegistrazione = lOut.DataProtocolloOk
            pRetIdProtocollo = lOut.IdDocumento.ToString
            ' Messaggio comes back even on success, so a non-empty pRetErrMsg with pRetErrCode 0
            ' is informational.
            pRetErrMsg = VeryCommonCommands.NullToString(lOut.Messaggio, "")

        Catch ex As Exception

            ' Only the subject, fiscal code, attachment path and endpoint go into the context,
            ' which ManageError places before the exception message.
            Dim msg As String = " - pOggetto = " & VeryCommonCommands.NullToString(pOggetto, "") & vbCrLf &
                                " - pCodiceFiscale = " & VeryCommonCommands.NullToString(pCodiceFiscale, "") & vbCrLf &
                                " - pFileAllegato = " & VeryCommonCommands.NullToString(pFileAllegato, "") & vbCrLf &
                                " - EndPoint = " & VeryCommonCommands.NullToString(GetUrlWS(), "") & vbCrLf

            ' The original exception stays as InnerException; the message is ManageError's text,
            ' which is also kept in LastErrorMessage.
            Throw New Exception(ManageError(ex, msg), ex)

        Finally
            ' Runs on every path, early Returns and throws included, and lWS may still be Nothing
            ' here.
            VeryCommonCommands.CloseClient(lWS)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the text from the extra context and the exception message, stores it together with
    ''' the full dump, logs it, and returns it for the thrown exception.
    ''' </summary>
    Private Function ManageError(ex As Exception, Optional pExtraInfo As String = "") As String

        Try
            Dim msg As String = ""

            If pExtraInfo <> "" Then
                msg = msg & pExtraInfo & vbCrLf
            End If
            ' Frame 0 is GetMethodName and frame 1 is ManageError, so frame 2 names the public
            ' method that failed, such as InserisciProtocolloEAnagraficheString.
            msg = msg & ErrorLog.GetMethodName(2) & " - ex.Message = " & ex.Message

            mLastErrorMessage = msg
            mLastErrorDump = ErrorLog.GetFullExceptionErrorDump(ex)

            VeryCommonCommands.Log(ex, msg, True)

            ManageError = msg
        Catch ex2 As Exception
            ' A failure while handling the error is contained, so the caller still gets a message,
            ' here the text of ex2 rather than the original error.
            mLastErrorMessage = "Errore nella gestione del messaggio di errore"
            mLastErrorDump = ex2.ToString

            ManageError = ex2.ToString
        End Try

    End Function

End Class
