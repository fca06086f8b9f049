Option Compare Text

Imports System.ServiceModel
Imports System.Runtime.InteropServices

Imports VELVOVOUtils
Imports VB56UtilsDotNet.WebService
Imports VB56Webservice.LorlaVioDigitBusPayment
Imports VB56Webservice.LorlaVioDigitBusDeliver
Imports VB56Webservice.LorlaVioDigitBusFeed


''' <summary>
''' The three GUIDs are the COM class, interface and events interface identities that registered
''' clients use to find this class. ClassId, InterfaceId and EventsId below repeat them as literal
''' copies.
''' </summary>
<Microsoft.VisualBasic.ComClass("D35C2621-8EE2-48AE-8B8A-22C09CAB612E", "C0A90701-1C33-473C-B2E3-F57A940A298C", "06F2928C-9AAA-40E8-8462-552C9C41029A")> _
Public Class LorlavioPagoPA

    ''' <summary>
    ''' COM can create the class only through a public parameterless constructor. Nothing is set up
    ''' here because every field has its own initializer.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' The ComClass attribute does not read these constants; it repeats the same literals. A change
    ''' to a GUID must therefore be made in both places.
    ''' </summary>
    Public Const ClassId As String = "D35C2621-8EE2-48AE-8B8A-22C09CAB612E"
    Public Const InterfaceId As String = "C0A90701-1C33-473C-B2E3-F57A940A298C"
    Public Const EventsId As String = "06F2928C-9AAA-40E8-8462-552C9C41029A"

#Region "Public properties"

    ''' <summary>
    ''' Only ManageError writes this value, and a successful call never resets it, so after a
    ''' success it may still hold the text of an earlier failure. The rejection that
    ''' RettificaPosizione tolerates does not change it either.
    ''' </summary>
    Private mLastErrorMessage As String = ""
    ''' <summary>
    ''' DispId values are the fixed dispatch numbers that late-bound COM callers use. Properties and
    ''' methods of this class share one numbering, so a new member needs a number not already taken,
    ''' and existing numbers must not move.
    ''' </summary>
    <DispId(1)> _
    Public Property LastErrorMessage As String
        Get
            Return mLastErrorMessage
        End Get
        Set(value As String)
            mLastErrorMessage = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the dump built by ErrorLog.GetFullExceptionErrorDump for the last failure that
    ''' ManageError handled. If ManageError itself failed, it holds that handler exception's text
    ''' instead.
    ''' </summary>
    Private mLastErrorDump As String = ""
    <DispId(2)> _
    Public Property LastErrorDump As String
        Get
            Return mLastErrorDump
        End Get
        Set(value As String)
            mLastErrorDump = value
        End Set
    End Property

    ''' <summary>
    ''' Sent as CodiceEnte in every request and as the creditor code in both position uploads. The
    ''' setter trims spaces, and because it calls Trim on the value, assigning Nothing raises an
    ''' exception instead of storing it.
    ''' </summary>
    Private mCodEnteCreditore As String = ""
    <DispId(3)> _
    Public Property CodEnteCreditore As String
        Get
            Return mCodEnteCreditore
        End Get
        Set(value As String)
            mCodEnteCreditore = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Used as the service code for both position uploads and for both payment searches. It is
    ''' trimmed on assignment, like CodEnteCreditore.
    ''' </summary>
    Private mCodServizioBase As String = ""
    <DispId(4)> _
    Public Property CodServizioBase As String
        Get
            Return mCodServizioBase
        End Get
        Set(value As String)
            mCodServizioBase = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Sent as IdApplicazione in every request this class builds. It is trimmed on assignment.
    ''' </summary>
    Private mIDApplicazione As String = ""
    <DispId(5)> _
    Public Property IDApplicazione As String
        Get
            Return mIDApplicazione
        End Get
        Set(value As String)
            mIDApplicazione = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Read each time a client is built. True picks the three _Test URLs and False the _Produzione
    ''' ones, so a change takes effect on the next call without recreating the object.
    ''' </summary>
    Private mUsaServerDiTest As Boolean = False
    <DispId(6)> _
    Public Property UsaServerDiTest As Boolean
        Get
            Return mUsaServerDiTest
        End Get
        Set(value As Boolean)
            mUsaServerDiTest = value
        End Set
    End Property

    ''' <summary>
    ''' When True at the moment a client is built, a WsXmBehaviorInspector is added to that client's
    ''' endpoint behaviors. Clients built earlier keep their behaviors.
    ''' </summary>
    Private mLogXML As Boolean = False
    <DispId(10)> _
    Public Property LogXML As Boolean
        Get
            Return mLogXML
        End Get
        Set(value As Boolean)
            mLogXML = value
        End Set
    End Property

    ''' <summary>
    ''' When True, each public method writes its arguments through LogMessage2 before it builds the
    ''' client.
    ''' </summary>
    Private mLogParams As Boolean = False
    <DispId(11)> _
    Public Property LogParams As Boolean
        Get
            Return mLogParams
        End Get
        Set(value As Boolean)
            mLogParams = value
        End Set
    End Property

    ''' <summary>
    ''' Given in seconds and used as both the send and the receive timeout of every binding. The
    ''' default 600 becomes TimeSpan(0, 0, 600), which is 10 minutes.
    ''' </summary>
    Private mTimeout As Integer = 600
    <DispId(19)> _
    Public Property Timeout As Integer
        Get
            Return mTimeout
        End Get
        Set(value As Integer)
            mTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Each of the three services has a test address and a production address. They are read when a
    ''' client is built, so a caller can redirect a service by setting the matching pair before a
    ''' call.
    ''' </summary>
    Private mUrlWsPayment_Test As String = "https://pos.integrazione.plugandpay.it/WsPayment/DigitBusPayment.svc"
    <DispId(20)> _
    Public Property UrlWsPayment_Test As String
        Get
            Return mUrlWsPayment_Test
        End Get
        Set(value As String)
            mUrlWsPayment_Test = value
        End Set
    End Property

    Private mUrlWsPayment_Produzione As String = "https://pos.plugandpay.it/Payment/DigitBusPayment.svc"
    <DispId(21)> _
    Public Property UrlWsPayment_Produzione As String
        Get
            Return mUrlWsPayment_Produzione
        End Get
        Set(value As String)
            mUrlWsPayment_Produzione = value
        End Set
    End Property

    Private mUrlWsDeliver_Test As String = "https://services.integrazione.plugandpay.it/Deliver/DigitBusDeliver.svc"
    <DispId(22)> _
    Public Property UrlWsDeliver_Test As String
        Get
            Return mUrlWsDeliver_Test
        End Get
        Set(value As String)
            mUrlWsDeliver_Test = value
        End Set
    End Property

    Private mUrlWsDeliver_Produzione As String = "https://services.plugandpay.it/Deliver/DigitBusDeliver.svc"
    <DispId(23)> _
    Public Property UrlWsDeliver_Produzione As String
        Get
            Return mUrlWsDeliver_Produzione
        End Get
        Set(value As String)
            mUrlWsDeliver_Produzione = value
        End Set
    End Property

    Private mUrlWsFeed_Test As String = "https://services.integrazione.plugandpay.it/Feed/DigitBusFeed.svc"
    <DispId(24)> _
    Public Property UrlWsFeed_Test As String
        Get
            Return mUrlWsFeed_Test
        End Get
        Set(value As String)
            mUrlWsFeed_Test = value
        End Set
    End Property

    Private mUrlWsFeed_Produzione As String = "https://services.plugandpay.it/Feed/DigitBusFeed.svc"
    <DispId(25)> _
    Public Property UrlWsFeed_Produzione As String
        Get
            Return mUrlWsFeed_Produzione
        End Get
        Set(value As String)
            mUrlWsFeed_Produzione = value
        End Set
    End Property


#End Region

#Region "Private properties"

    ''' <summary>
    ''' Builds a new payment-service client on every call, reading Timeout, UsaServerDiTest and
    ''' LogXML at that moment. The caller owns the client, and each caller closes it with
    ''' CloseClient in its Finally block. The Deliver and Feed factories below repeat the same steps
    ''' with their own binding name, URL pair and client type, so a change to one usually belongs in
    ''' all three.
    ''' </summary>
    Private Function GetWSclient_Payment() As VB56Webservice.LorlaVioDigitBusPayment.PlugAndPayPaymentClient

        VeryCommonCommands.ForceTls12()

        ' The security mode passed here is replaced two lines below by Transport, which sends the
        ' SOAP messages over HTTPS with no client credential.
        Dim BasicHttpBinding_LorlavioDigitBusPayment As New System.ServiceModel.BasicHttpBinding(BasicHttpSecurityMode.None)

        BasicHttpBinding_LorlavioDigitBusPayment.Name = "BasicHttpBinding_LorlavioDigitBusPayment"
        BasicHttpBinding_LorlavioDigitBusPayment.Security.Mode = BasicHttpSecurityMode.Transport
        BasicHttpBinding_LorlavioDigitBusPayment.Security.Transport.ClientCredentialType = HttpClientCredentialType.None

        ' These limits accept messages of up to 100,000,000 bytes instead of the binding's much
        ' smaller defaults, so large result lists are not rejected. In buffered mode MaxBufferSize
        ' has to match MaxReceivedMessageSize, which is why both get the same value.
        BasicHttpBinding_LorlavioDigitBusPayment.MaxBufferSize = 100000000
        BasicHttpBinding_LorlavioDigitBusPayment.MaxReceivedMessageSize = 100000000
        BasicHttpBinding_LorlavioDigitBusPayment.MaxBufferPoolSize = 100000000
        BasicHttpBinding_LorlavioDigitBusPayment.ReaderQuotas.MaxArrayLength = 100000000

        ' TimeSpan(hours, minutes, seconds) carries seconds above 59 into minutes, so a Timeout of
        ' 90 gives 1 minute 30 seconds.
        BasicHttpBinding_LorlavioDigitBusPayment.SendTimeout = New TimeSpan(0, 0, Timeout)
        BasicHttpBinding_LorlavioDigitBusPayment.ReceiveTimeout = New TimeSpan(0, 0, Timeout)

        Dim endpointAddress As System.ServiceModel.EndpointAddress

        If UsaServerDiTest Then
            endpointAddress = New System.ServiceModel.EndpointAddress(UrlWsPayment_Test)
        Else
            endpointAddress = New System.ServiceModel.EndpointAddress(UrlWsPayment_Produzione)
        End If

        ' Passing the binding and the address to the constructor builds the client entirely in
        ' code, so it needs no endpoint section in a configuration file.
        Dim client As New VB56Webservice.LorlaVioDigitBusPayment.PlugAndPayPaymentClient(BasicHttpBinding_LorlavioDigitBusPayment, endpointAddress)

        If mLogXML Then
            client.Endpoint.Behaviors.Add(New WsXmBehaviorInspector)
        End If

        Return client

    End Function

    ''' <summary>
    ''' Built the same way as GetWSclient_Payment, but for the deliver service. The payment searches
    ''' and the remittance lookup use it.
    ''' </summary>
    Private Function GetWSclient_Deliver() As VB56Webservice.LorlaVioDigitBusDeliver.PlugAndPayDeliverClient
        VeryCommonCommands.ForceTls12()

        Dim BasicHttpBinding_LorlavioDigitBusDeliver As New System.ServiceModel.BasicHttpBinding(BasicHttpSecurityMode.None)

        BasicHttpBinding_LorlavioDigitBusDeliver.Name = "BasicHttpBinding_LorlavioDigitBusDeliver"
        BasicHttpBinding_LorlavioDigitBusDeliver.Security.Mode = BasicHttpSecurityMode.Transport
        BasicHttpBinding_LorlavioDigitBusDeliver.Security.Transport.ClientCredentialType = HttpClientCredentialType.None

        BasicHttpBinding_LorlavioDigitBusDeliver.MaxBufferSize = 100000000
        BasicHttpBinding_LorlavioDigitBusDeliver.MaxReceivedMessageSize = 100000000
        BasicHttpBinding_LorlavioDigitBusDeliver.MaxBufferPoolSize = 100000000
        BasicHttpBinding_LorlavioDigitBusDeliver.ReaderQuotas.MaxArrayLength = 100000000

        BasicHttpBinding_LorlavioDigitBusDeliver.SendTimeout = New TimeSpan(0, 0, Timeout)
        BasicHttpBinding_LorlavioDigitBusDeliver.ReceiveTimeout = New TimeSpan(0, 0, Timeout)

        Dim endpointAddress As System.ServiceModel.EndpointAddress

        If UsaServerDiTest Then
            endpointAddress = New System.ServiceModel.EndpointAddress(UrlWsDeliver_Test)
        Else
            endpointAddress = New System.ServiceModel.EndpointAddress(UrlWsDeliver_Produzione)
        End If

        Dim client As New VB56Webservice.LorlaVioDigitBusDeliver.PlugAndPayDeliverClient(BasicHttpBinding_LorlavioDigitBusDeliver, endpointAddress)

        If mLogXML Then
            client.Endpoint.Behaviors.Add(New WsXmBehaviorInspector)
        End If

        Return client

    End Function

    ''' <summary>
    ''' Built the same way for the feed service, which EliminaPosizione, RettificaPosizione and
    ''' CaricaPosizionePredeterminata use. RettificaPosizione may add one more behavior to the
    ''' client it receives.
    ''' </summary>
    Private Function GetWSclient_Feed() As VB56Webservice.LorlaVioDigitBusFeed.PlugAndPayFeedClient
        VeryCommonCommands.ForceTls12()

        Dim BasicHttpBinding_LorlavioDigitBusFeed As New System.ServiceModel.BasicHttpBinding(BasicHttpSecurityMode.None)

        BasicHttpBinding_LorlavioDigitBusFeed.Name = "BasicHttpBinding_LorlavioDigitBusFeed"
        BasicHttpBinding_LorlavioDigitBusFeed.Security.Mode = BasicHttpSecurityMode.Transport
        BasicHttpBinding_LorlavioDigitBusFeed.Security.Transport.ClientCredentialType = HttpClientCredentialType.None

        BasicHttpBinding_LorlavioDigitBusFeed.MaxBufferSize = 100000000
        BasicHttpBinding_LorlavioDigitBusFeed.MaxReceivedMessageSize = 100000000
        BasicHttpBinding_LorlavioDigitBusFeed.MaxBufferPoolSize = 100000000
        BasicHttpBinding_LorlavioDigitBusFeed.ReaderQuotas.MaxArrayLength = 100000000

        BasicHttpBinding_LorlavioDigitBusFeed.SendTimeout = New TimeSpan(0, 0, Timeout)
        BasicHttpBinding_LorlavioDigitBusFeed.ReceiveTimeout = New TimeSpan(0, 0, Timeout)

        Dim endpointAddress As System.ServiceModel.EndpointAddress

        If UsaServerDiTest Then
            endpointAddress = New System.ServiceModel.EndpointAddress(UrlWsFeed_Test)
        Else
            endpointAddress = New System.ServiceModel.EndpointAddress(UrlWsFeed_Produzione)
        End If

        Dim client As New VB56Webservice.LorlaVioDigitBusFeed.PlugAndPayFeedClient(BasicHttpBinding_LorlavioDigitBusFeed, endpointAddress)

        If mLogXML Then
            client.Endpoint.Behaviors.Add(New WsXmBehaviorInspector)
        End If

        Return client

    End Function

#End Region


    ''' <summary>
    ''' Uploads one spontaneous position through the payment service as a one-item cart. If no cart
    ''' result reports Errore, it returns True and puts the transaction id in
    ''' pRETidTransazionePagoPa_Guid. Otherwise it returns False, clears the id and writes the
    ''' collected validation errors and key inputs to pRETerrore. Transport or service exceptions do
    ''' not go through pRETerrore; they are thrown after ManageError has recorded them.
    ''' </summary>
    <DispId(7)> _
    Public Function CaricaPosizioneSpontanea( _
        pCodiceRiferimentoCreditore As String, _
        pTipoRiferimentoCreditore As String, _
        pNumeroAvviso As String, _
        pCausale As String, _
        pQuotaIscrizione_InCentesimi As Integer, _
        pDataScadenza As Date, _
        pEmailInvioRicevuta As String, _
        pDatiFatturazione_PersonaGiuridica As Boolean, _
        pDatiFatturazione_Codicefiscale_o_PIVA As String, _
        pDatiFatturazione_NomeCognome_o_RagioneSociale As String, _
        pDatiFatturazione_NumCivico As String, _
        pDatiFatturazione_Indirizzo As String, _
        pDatiFatturazione_Localita As String, _
        pDatiFatturazione_SiglaProvincia As String, _
        pDatiFatturazione_CAP As String, _
        pDatiFatturazione_CodiceIsoNazione As String, _
        pDatiFatturazione_Nazione As String, _
        ByRef pRETidTransazionePagoPa_Guid As String, _
        ByRef pRETerrore As String _
    ) As Boolean

        ' Declared outside the Try so that Finally can close it. It is still Nothing there if the
        ' failure happened before GetWSclient_Payment returned.
        Dim client As VB56Webservice.LorlaVioDigitBusPayment.PlugAndPayPaymentClient = Nothing
        Try

            If LogParams Then
                Dim params_to_string As String = " - pCodiceRiferimentoCreditore  = " & pCodiceRiferimentoCreditore _
                              & vbNewLine & " - pTipoRiferimentoCreditore  = " & pTipoRiferimentoCreditore _
                              & vbNewLine & " - pNumeroAvviso  = " & pNumeroAvviso _
                              & vbNewLine & " - pCausale  = " & pCausale _
                              & vbNewLine & " - pQuotaIscrizione_InCentesimi  = " & pQuotaIscrizione_InCentesimi _
                              & vbNewLine & " - pDataScadenza  = " & pDataScadenza _
                              & vbNewLine & " - pEmailInvioRicevuta  = " & pEmailInvioRicevuta _
                              & vbNewLine & " - pDatiFatturazione_PersonaGiuridica  = " & pDatiFatturazione_PersonaGiuridica _
                              & vbNewLine & " - pDatiFatturazione_Codicefiscale_o_PIVA  = " & pDatiFatturazione_Codicefiscale_o_PIVA _
                              & vbNewLine & " - pDatiFatturazione_NomeCognome_o_RagioneSociale  = " & pDatiFatturazione_NomeCognome_o_RagioneSociale _
                              & vbNewLine & " - pDatiFatturazione_NumCivico  = " & pDatiFatturazione_NumCivico _
                              & vbNewLine & " - pDatiFatturazione_Indirizzo  = " & pDatiFatturazione_Indirizzo _
                              & vbNewLine & " - pDatiFatturazione_Localita  = " & pDatiFatturazione_Localita _
                              & vbNewLine & " - pDatiFatturazione_SiglaProvincia  = " & pDatiFatturazione_SiglaProvincia _
                              & vbNewLine & " - pDatiFatturazione_CAP  = " & pDatiFatturazione_CAP _
                              & vbNewLine & " - pDatiFatturazione_CodiceIsoNazione  = " & pDatiFatturazione_CodiceIsoNazione _
                              & vbNewLine & " - pDatiFatturazione_Nazione  = " & pDatiFatturazione_Nazione & vbNewLine

                VeryCommonCommands.LogMessage2("Parametri CaricaPosizioneSpontanea: " & vbNewLine & params_to_string & vbNewLine & vbNewLine, True)
            End If


            ' The client is created only after the argument logging, so the arguments are logged
            ' even when building the client fails.
            client = GetWSclient_Payment()

            ' The request carries a cart array of exactly one Posizione. The posizione object is
            ' filled in after it goes into the array, which works because the array holds a
            ' reference to that same object.
            Dim rq As New VB56Webservice.LorlaVioDigitBusPayment.RichiestaInviaCarrelloPosizioni

            Dim posizione As New VB56Webservice.LorlaVioDigitBusPayment.Posizione
            Dim arr_posizione(0) As VB56Webservice.LorlaVioDigitBusPayment.Posizione
            arr_posizione(0) = posizione

            Dim debitore As New VB56Webservice.LorlaVioDigitBusPayment.Debitore
            Dim creditore As New VB56Webservice.LorlaVioDigitBusPayment.Creditore
            Dim servizio As New VB56Webservice.LorlaVioDigitBusPayment.Servizio
            Dim nazione As New VB56Webservice.LorlaVioDigitBusPayment.Nazione

            rq.IdApplicazione = IDApplicazione
            ' The return and back addresses are fixed strings, the same for both, and do not come
            ' from the caller.
            rq.UrlReturn = "http://www.portale-pagamenti.example"
            rq.UrlBack = "http://www.portale-pagamenti.example"
            rq.Carrello = arr_posizione

            ' Spontaneo is set only in this method. The predetermined upload uses the feed
            ' service's own Posizione type and does not set it.
            posizione.Spontaneo = True
            posizione.TipoRiferimentoCreditore = pTipoRiferimentoCreditore
            ' Left-pads the creditor reference with dashes to 35 characters, so "12345" becomes 30
            ' dashes followed by "12345". A value of 35 characters or more is sent unchanged.
            posizione.CodiceRiferimentoCreditore = pCodiceRiferimentoCreditore.PadLeft(35, "-"c)
            posizione.Causale = pCausale
            ' Causale is cut to its first 100 characters, so a 150-character text loses its last
            ' 50. A Nothing causale fails at Length and ends up in the Catch.
            If posizione.Causale.Length > 100 Then posizione.Causale = posizione.Causale.Substring(0, 100)
            posizione.IdentificativoPosizione = pNumeroAvviso
            posizione.ImportoInCentesimi = pQuotaIscrizione_InCentesimi
            posizione.DataScadenza = pDataScadenza

            posizione.EmailInvioRicevuta = pEmailInvioRicevuta

            ' One parameter with an empty key and an empty value is always sent, so
            ' ParametriPosizione is never an empty array.
            Dim arr_par(0) As VB56Webservice.LorlaVioDigitBusPayment.ParametroPosizione
            arr_par(0) = New VB56Webservice.LorlaVioDigitBusPayment.ParametroPosizione
            arr_par(0).Chiave = ""
            arr_par(0).Valore = ""
            posizione.ParametriPosizione = arr_par

            ' Linking the child objects before filling them is fine, because the position holds
            ' references and the values set below are the ones that get serialised.
            posizione.Debitore = debitore
            posizione.Creditore = creditore
            posizione.Servizio = servizio

            If pDatiFatturazione_PersonaGiuridica Then
                debitore.TipoPagatore = VB56Webservice.LorlaVioDigitBusPayment.TipoPagatore.PersonaGiuridica
            Else
                debitore.TipoPagatore = VB56Webservice.LorlaVioDigitBusPayment.TipoPagatore.PersonaFisica
            End If
            debitore.CodiceFiscalePartitaIva = pDatiFatturazione_Codicefiscale_o_PIVA
            debitore.Nominativo = pDatiFatturazione_NomeCognome_o_RagioneSociale
            ' The receipt email is used twice: as the position's EmailInvioRicevuta and as the
            ' payer's Email.
            debitore.Email = pEmailInvioRicevuta
            debitore.Cellulare = ""
            debitore.Civico = pDatiFatturazione_NumCivico
            debitore.Indirizzo = pDatiFatturazione_Indirizzo
            debitore.Localita = pDatiFatturazione_Localita
            debitore.Provincia = pDatiFatturazione_SiglaProvincia
            debitore.CodiceAvviamentoPostale = pDatiFatturazione_CAP
            debitore.Nazione = nazione

            nazione.CodiceIsoNazione = pDatiFatturazione_CodiceIsoNazione
            nazione.NomeNazione = pDatiFatturazione_Nazione

            ' Only the creditor code is supplied. IBAN, tax code and header are sent as empty
            ' strings.
            creditore.CodiceEnte = CodEnteCreditore
            creditore.IBAN = ""
            creditore.CodiceFiscalePartitaIva = ""
            creditore.Intestazione = ""

            servizio.CodiceServizio = CodServizioBase
            servizio.Descrizione = ""

            Dim richiesta_esito = client.InviaCarrelloPosizioni(rq)

            Dim msg_error As String = ""
            Dim esito As Boolean = True

            ' Any cart result with Esito.Errore makes the whole call fail. Each of its validation
            ' errors adds a "Codice: Descrizione" line, so two errors give two lines inside the
            ' brackets of pRETerrore.
            For Each esito_posizione As VB56Webservice.LorlaVioDigitBusPayment.EsitoInvioCarrelloPosizioni In richiesta_esito.EsitiInvioCarrelloPosizioni
                If esito_posizione.Esito = VB56Webservice.LorlaVioDigitBusPayment.Esito.Errore Then
                    esito = False
                    For Each erroreValidazione As VB56Webservice.LorlaVioDigitBusPayment.ErroreDiValidazionePosizione In esito_posizione.ErroriDiValidazione
                        msg_error &= erroreValidazione.Codice & ": " & erroreValidazione.Descrizione & vbNewLine
                    Next
                End If
            Next

            If esito Then

                pRETidTransazionePagoPa_Guid = richiesta_esito.IdTransazione.ToString
                pRETerrore = ""

            Else

                ' The message quotes the caller's pCodiceRiferimentoCreditore without padding.
                ' CaricaPosizionePredeterminata quotes the padded value instead.
                pRETerrore = "PagoPA: Errore caricamento posizione spontanea. [" & msg_error & "]" & _
                             "    pNumeroAvviso = " & pNumeroAvviso & _
                             "   pCodiceRiferimentoCreditore = " & pCodiceRiferimentoCreditore & _
                             "   CF_PIVA = " & pDatiFatturazione_Codicefiscale_o_PIVA & _
                             "   Nominativo = " & pDatiFatturazione_NomeCognome_o_RagioneSociale

                ' The id is cleared on failure so the caller's variable never keeps a value from
                ' an earlier call.
                pRETidTransazionePagoPa_Guid = ""
            End If

            CaricaPosizioneSpontanea = esito

        Catch ex As Exception
            ' Holds the same values as the logging block, joined on one line without breaks, and
            ' is passed to ManageError as extra information.
            Dim params_to_string As String = " - pCodiceRiferimentoCreditore  = " & pCodiceRiferimentoCreditore _
                              & " - pTipoRiferimentoCreditore  = " & pTipoRiferimentoCreditore _
                              & " - pNumeroAvviso  = " & pNumeroAvviso _
                              & " - pCausale  = " & pCausale _
                              & " - pQuotaIscrizione_InCentesimi  = " & pQuotaIscrizione_InCentesimi _
                              & " - pDataScadenza  = " & pDataScadenza _
                              & " - pEmailInvioRicevuta  = " & pEmailInvioRicevuta _
                              & " - pDatiFatturazione_PersonaGiuridica  = " & pDatiFatturazione_PersonaGiuridica _
                              & " - pDatiFatturazione_Codicefiscale_o_PIVA  = " & pDatiFatturazione_Codicefiscale_o_PIVA _
                              & " - pDatiFatturazione_NomeCognome_o_RagioneSociale  = " & pDatiFatturazione_NomeCognome_o_RagioneSociale _
                              & " - pDatiFatturazione_NumCivico  = " & pDatiFatturazione_NumCivico _
                              & " - pDatiFatturazione_Indirizzo  = " & pDatiFatturazione_Indirizzo _
                              & " - pDatiFatturazione_Localita  = " & pDatiFatturazione_Localita _
                              & " - pDatiFatturazione_SiglaProvincia  = " & pDatiFatturazione_SiglaProvincia _
                              & " - pDatiFatturazione_CAP  = " & pDatiFatturazione_CAP _
                              & " - pDatiFatturazione_CodiceIsoNazione  = " & pDatiFatturazione_CodiceIsoNazione _
                              & " - pDatiFatturazione_Nazione  = " & pDatiFatturazione_Nazione

            ' ManageError runs first: it sets LastErrorMessage and LastErrorDump and logs the
            ' failure. Its returned text becomes the message of the new exception, and the
            ' original exception is kept as InnerException.
            Throw New Exception(ManageError(ex, params_to_string), ex)
        Finally
            ' Runs on both success and failure, and client may still be Nothing at this point.
            VeryCommonCommands.CloseClient(client)
        End Try

    End Function

    ''' <summary>
    ''' Removes the position identified by pIUV through the feed service. It returns True only when
    ''' the service answers Esito.Corretto and False for any other result. Exceptions are rethrown
    ''' after ManageError.
    ''' </summary>
    <DispId(9)> _
    Public Function EliminaPosizione(pIUV As String) As Boolean
        Dim client As VB56Webservice.LorlaVioDigitBusFeed.PlugAndPayFeedClient = Nothing
        Try

            If LogParams Then
                Dim params_to_string As String = " - pIUV  = " & pIUV
                VeryCommonCommands.LogMessage2("Parametri EliminaPosizione: " & vbNewLine & params_to_string & vbNewLine & vbNewLine, True)
            End If

            client = GetWSclient_Feed()

            Dim rq_elimina As New VB56Webservice.LorlaVioDigitBusFeed.RichiestaRimuoviPosizione

            rq_elimina.IdApplicazione = IDApplicazione
            rq_elimina.CodiceEnte = CodEnteCreditore
            rq_elimina.CodiceIdentificativo = pIUV

            EliminaPosizione = client.RimuoviPosizione(rq_elimina).Esito = VB56Webservice.LorlaVioDigitBusFeed.Esito.Corretto

        Catch ex As Exception
            Dim params_to_string As String = " - pIUV = " & pIUV
            Throw New Exception(ManageError(ex, params_to_string), ex)
        Finally
            VeryCommonCommands.CloseClient(client)
        End Try
    End Function

    ''' <summary>
    ''' Lists the day's payments for the configured creditor and service, optionally limited to a
    ''' range of hours. A negative pOraInizio or pOraFine leaves that bound as Nothing, so (date,
    ''' -1, -1) asks for the whole day and (date, 8, -1) fixes only the start hour. Each returned
    ''' payment is wrapped in a LorlavioPagoPa_PagamentoGiornaliero and kept in service order.
    ''' </summary>
    <DispId(12)> _
    Public Function RicercaPagamentiGiornalieriDataOra(pData As Date, pOraInizio As Integer, pOraFine As Integer) As LorlavioPagoPa_PagamentoGiornaliero()
        Dim client As VB56Webservice.LorlaVioDigitBusDeliver.PlugAndPayDeliverClient = Nothing
        Try
            If LogParams Then
                Dim params_to_string As String = " - pData  = " & pData.ToShortDateString _
                                & vbNewLine & " - pOraInizio  = " & VeryCommonCommands.NullToInt(pOraInizio, -1) _
                                & vbNewLine & " - pOraFine  = " & VeryCommonCommands.NullToInt(pOraFine, -1) & vbNewLine
                VeryCommonCommands.LogMessage2("Parametri RicercaPagamentiGiornalieri: " & vbNewLine & params_to_string & vbNewLine & vbNewLine, True)
            End If

            client = GetWSclient_Deliver()

            Dim rq_files As New VB56Webservice.LorlaVioDigitBusDeliver.RichiestaRicercaPagamentiGiornalieri

            rq_files.CodiceEnte = CodEnteCreditore
            rq_files.Codiceservizio = CodServizioBase
            rq_files.IdApplicazione = IDApplicazione

            ' Op and [Of] hold the optional hour bounds. Of needs brackets because it is a Visual
            ' Basic keyword.
            Dim Op As Integer? = Nothing
            Dim [Of] As Integer? = Nothing
            If pOraInizio >= 0 Then Op = pOraInizio
            If pOraFine >= 0 Then [Of] = pOraFine

            rq_files.Data = pData
            rq_files.OraInizio = Op
            rq_files.OraFine = [Of]
            Dim risp_dettaglioFiles As VB56Webservice.LorlaVioDigitBusDeliver.RispostaRicercaPagamentiGiornalieri = client.RicercaPagamentiGiornalieri(rq_files)

            Dim arr As New List(Of LorlavioPagoPa_PagamentoGiornaliero)
            Dim I As Integer = 0
            Dim pag As LorlavioPagoPa_PagamentoGiornaliero
            ' An empty Pagamenti array gives zero iterations and an empty result. A Nothing array
            ' throws at Length inside the Try, and that exception is rethrown through ManageError.
            For I = 0 To risp_dettaglioFiles.Pagamenti.Length - 1
                pag = New LorlavioPagoPa_PagamentoGiornaliero(risp_dettaglioFiles.Pagamenti(I))
                arr.Add(pag)
            Next

            RicercaPagamentiGiornalieriDataOra = arr.ToArray
        Catch ex As Exception
            Dim params_to_string As String = " - pData  = " & pData.ToShortDateString _
                                               & vbNewLine & " - pOraInizio  = " & VeryCommonCommands.NullToInt(pOraInizio, -1) _
                                               & vbNewLine & " - pOraFine  = " & VeryCommonCommands.NullToInt(pOraFine, -1) & vbNewLine
            Throw New Exception(ManageError(ex, params_to_string), ex)
        Finally
            VeryCommonCommands.CloseClient(client)
        End Try
    End Function

    ''' <summary>
    ''' Overload for COM callers that need no hour limits. Passing -1 for both hours sends both
    ''' bounds as Nothing, as RicercaPagamentiGiornalieriDataOra shows.
    ''' </summary>
    <DispId(13)> _
    Public Function RicercaPagamentiGiornalieriData(pData As Date) As LorlavioPagoPa_PagamentoGiornaliero()
        Return RicercaPagamentiGiornalieriDataOra(pData, -1, -1)
    End Function

    ''' <summary>
    ''' Fetches one enriched position from the deliver service by its identifying code and wraps the
    ''' returned Posizione in a LorlavioPagoPa_PosizioneArricchita.
    ''' </summary>
    <DispId(14)> _
    Public Function RicercaArricchitaPosizionePerIdentificativo(pCodiceIdentificativo As String) As LorlavioPagoPa_PosizioneArricchita
        Dim client As VB56Webservice.LorlaVioDigitBusDeliver.PlugAndPayDeliverClient = Nothing
        Try

            If LogParams Then
                Dim params_to_string As String = " - pCodiceIdentificativo  = " & pCodiceIdentificativo
                VeryCommonCommands.LogMessage2("Parametri RicercaArricchitaPosizionePerIdentificativo: " & vbNewLine & params_to_string & vbNewLine & vbNewLine, True)
            End If

            client = GetWSclient_Deliver()

            Dim rq_ricerca_arricchitaPosizionePerIdentificativo As New VB56Webservice.LorlaVioDigitBusDeliver.RichiestaRicercaPosizionePerIdentificavo
            rq_ricerca_arricchitaPosizionePerIdentificativo.CodiceEnte = CodEnteCreditore
            rq_ricerca_arricchitaPosizionePerIdentificativo.IdApplicazione = IDApplicazione
            rq_ricerca_arricchitaPosizionePerIdentificativo.CodiceIdentificativo = pCodiceIdentificativo
            Dim risp_posizione As VB56Webservice.LorlaVioDigitBusDeliver.RispostaRicercaArricchitaPosizionePerIdentificavo = client.RicercaArricchitaPosizionePerIdentificavo(rq_ricerca_arricchitaPosizionePerIdentificativo)

            Dim posArric As New LorlavioPagoPa_PosizioneArricchita(risp_posizione.Posizione)

            RicercaArricchitaPosizionePerIdentificativo = posArric
        Catch ex As Exception
            Dim params_to_string As String = " - pCodiceIdentificativo  = " & pCodiceIdentificativo
            Throw New Exception(ManageError(ex, params_to_string), ex)
        Finally
            VeryCommonCommands.CloseClient(client)
        End Try
    End Function

    ''' <summary>
    ''' Fetches remittance details for one identifying code and wraps each returned position in a
    ''' LorlavioPagoPa_PosizioneDebitoria, keeping the service order. A response with no positions
    ''' gives an empty array.
    ''' </summary>
    <DispId(15)> _
    Public Function RecuperoDettagliRiversamentoPerIdentificativo(pCodiceIdentificativo As String) As LorlavioPagoPa_PosizioneDebitoria()
        Dim client As VB56Webservice.LorlaVioDigitBusDeliver.PlugAndPayDeliverClient = Nothing
        Try

            If LogParams Then
                Dim params_to_string As String = " - pCodiceIdentificativo  = " & pCodiceIdentificativo
                VeryCommonCommands.LogMessage2("Parametri RecuperoDettagliRiversamentoPerIdentificativo: " & vbNewLine & params_to_string & vbNewLine & vbNewLine, True)
            End If

            client = GetWSclient_Deliver()

            Dim rq_dettaglio As New VB56Webservice.LorlaVioDigitBusDeliver.RichiestaRicercaDettagliRiversamentoPerIdentificativo
            rq_dettaglio.CodiceEnte = CodEnteCreditore
            rq_dettaglio.IdApplicazione = IDApplicazione
            rq_dettaglio.CodiceIdentificativo = pCodiceIdentificativo
            Dim risp_posizione As VB56Webservice.LorlaVioDigitBusDeliver.RispostaRicercaDettagliRiversamentoPerIdentificativo = client.RecuperoDettagliRiversamentoPerIdentificativo(rq_dettaglio)

            Dim arr As New List(Of LorlavioPagoPa_PosizioneDebitoria)
            Dim I As Integer = 0
            Dim pos As LorlavioPagoPa_PosizioneDebitoria
            For I = 0 To risp_posizione.Posizioni.Length - 1
                pos = New LorlavioPagoPa_PosizioneDebitoria(risp_posizione.Posizioni(I))
                arr.Add(pos)
            Next

            RecuperoDettagliRiversamentoPerIdentificativo = arr.ToArray


        Catch ex As Exception
            Dim params_to_string As String = " - pCodiceIdentificativo  = " & pCodiceIdentificativo
            Throw New Exception(ManageError(ex, params_to_string), ex)
        Finally
            VeryCommonCommands.CloseClient(client)
        End Try
    End Function

    ''' <summary>
    ''' Returns one page of enriched payments between two dates. Besides the array, three ByRef
    ''' strings carry the page size, the total payments for the period and the number of pages, all
    ''' copied from the response, so a caller can step pNumeroPagina through the pages.
    ''' </summary>
    <DispId(16)> _
    Public Function RicercaPagamentiPerDate( _
        pDataInizio As Date, _
        pDataFine As Date, _
        pNumeroPagina As Integer, _
        ByRef pRETpagamentiPerPagina As String, _
        ByRef pRETpagamentiTotaliPerPeriodo As String, _
        ByRef pRETtotalePagine As String _
    ) As LorlavioPagoPa_PagamentoGiornalieroArricchito()

        Dim client As VB56Webservice.LorlaVioDigitBusDeliver.PlugAndPayDeliverClient = Nothing
        Try
            If LogParams Then
                Dim params_to_string As String = " - pDataInizio  = " & pDataInizio.ToShortDateString _
                           & vbNewLine & " - pDataFine  = " & pDataFine.ToShortDateString _
                           & vbNewLine & " - pNumeroPagina  = " & VeryCommonCommands.NullToInt(pNumeroPagina, -1) _
                           & vbNewLine
                VeryCommonCommands.LogMessage2("Parametri RicercaPagamentiPerDate: " & vbNewLine & params_to_string & vbNewLine & vbNewLine, True)
            End If

            client = GetWSclient_Deliver()

            Dim rq_pagamentiArricchita As New VB56Webservice.LorlaVioDigitBusDeliver.RichiestaRicercaPagamentiPerDate
            rq_pagamentiArricchita.CodiceEnte = CodEnteCreditore
            rq_pagamentiArricchita.Codiceservizio = CodServizioBase
            rq_pagamentiArricchita.IdApplicazione = IDApplicazione


            rq_pagamentiArricchita.DataInizio = pDataInizio
            rq_pagamentiArricchita.DataFine = pDataFine
            ' The page number is sent as given; this method does not check it against the total
            ' number of pages.
            rq_pagamentiArricchita.NumeroPagina = pNumeroPagina


            Dim invio_rq_pagamentiArricchita As VB56Webservice.LorlaVioDigitBusDeliver.RispostaRicercaPagamentiPerDate = client.RicercaPagamentiPerDate(rq_pagamentiArricchita)

            pRETpagamentiPerPagina = invio_rq_pagamentiArricchita.PagamentiPerPagina
            pRETpagamentiTotaliPerPeriodo = invio_rq_pagamentiArricchita.PagamentiTotaliPerPeriodo
            pRETtotalePagine = invio_rq_pagamentiArricchita.TotalePagine


            Dim arr As New List(Of LorlavioPagoPa_PagamentoGiornalieroArricchito)
            Dim I As Integer = 0
            Dim pag As LorlavioPagoPa_PagamentoGiornalieroArricchito
            For I = 0 To invio_rq_pagamentiArricchita.ElencoPagamenti.Length - 1
                pag = New LorlavioPagoPa_PagamentoGiornalieroArricchito(invio_rq_pagamentiArricchita.ElencoPagamenti(I))
                arr.Add(pag)
            Next

            RicercaPagamentiPerDate = arr.ToArray
        Catch ex As Exception
            Dim params_to_string As String = " - pDataInizio  = " & pDataInizio.ToShortDateString _
                           & vbNewLine & " - pDataFine  = " & pDataFine.ToShortDateString _
                           & vbNewLine & " - pNumeroPagina  = " & VeryCommonCommands.NullToInt(pNumeroPagina, -1) _
                           & vbNewLine
            Throw New Exception(ManageError(ex, params_to_string), ex)
        Finally
            VeryCommonCommands.CloseClient(client)
        End Try
    End Function

    ''' <summary>
    ''' Amends an existing position identified by pIUV: its causale, due date, amount in cents and,
    ''' optionally, its split into accounting amounts. It returns True when the service answers
    ''' Corretto. It returns False for any other answer, and also when the service rejects the
    ''' change with VARIAZIONE_POSIZIONE_NON_PERMESSA. Other failures are rethrown after
    ''' ManageError. pImportoInCentesimi arrives from COM as the Currency type.
    ''' </summary>
    <DispId(17)> _
    Public Function RettificaPosizione( _
        pIUV As String, _
        pCausale As String, _
        pDataScadenza As Date, _
        <MarshalAs(UnmanagedType.Currency)> pImportoInCentesimi As Decimal, _
        ByRef pArray_RipartizioneDiImportoInAccertamento As LorlavioPagoPa_RipartizioneDiImportoInAccertamento() _
    ) As Boolean

        Dim rq_rettifica As VB56Webservice.LorlaVioDigitBusFeed.RichiestaRettificaPosizione
        Dim client As VB56Webservice.LorlaVioDigitBusFeed.PlugAndPayFeedClient = Nothing
        Try

            If LogParams Then
                Dim params_to_string As String = " - pIUV  = " & pIUV & _
                                    " - pCausale = " & pCausale & _
                                    " - pDataScadenza = " & VeryCommonCommands.NullToDate(pDataScadenza, Nothing).ToShortDateString & _
                                    " - pImportoInCentesimi = " & VeryCommonCommands.NullToDecimal(pImportoInCentesimi, -1) & _
                                    " - pArray_RipartizioneDiImportoInAccertamento.Lenght = " & If(pArray_RipartizioneDiImportoInAccertamento Is Nothing, "<nothing>", pArray_RipartizioneDiImportoInAccertamento.Length.ToString)
                VeryCommonCommands.LogMessage2("Parametri RettificaPosizione: " & vbNewLine & params_to_string & vbNewLine & vbNewLine, True)
            End If


            client = GetWSclient_Feed()

            rq_rettifica = New VB56Webservice.LorlaVioDigitBusFeed.RichiestaRettificaPosizione
            rq_rettifica.CodiceEnte = CodEnteCreditore
            rq_rettifica.IdApplicazione = IDApplicazione
            rq_rettifica.CodiceIdentificativo = pIUV
            rq_rettifica.Causale = pCausale
            ' Dates not later than the threshold set DataScandenza to Nothing instead of sending
            ' the given value. This includes the default Date a COM caller passes when it has no
            ' date.
            If pDataScadenza > New Date(2000, 1, 1) Then
                rq_rettifica.DataScandenza = pDataScadenza
            Else
                rq_rettifica.DataScandenza = Nothing
            End If
            ' A negative amount sets ImportoInCentesimi to Nothing, so -1 sends no amount while 0
            ' is sent as zero.
            If pImportoInCentesimi >= 0 Then
                rq_rettifica.ImportoInCentesimi = pImportoInCentesimi
            Else
                rq_rettifica.ImportoInCentesimi = Nothing
            End If


            Dim posizioniTrovate As Boolean = False
            ' Nothing items are dropped before conversion. An input of {Nothing, A, Nothing} sends
            ' one split built from A, while {Nothing}, an empty array or a missing array leaves no
            ' split to send.
            If pArray_RipartizioneDiImportoInAccertamento IsNot Nothing AndAlso pArray_RipartizioneDiImportoInAccertamento.Length > 0 Then

                Dim lst As New List(Of LorlavioPagoPa_RipartizioneDiImportoInAccertamento)
                For I As Integer = 0 To pArray_RipartizioneDiImportoInAccertamento.Length - 1
                    If pArray_RipartizioneDiImportoInAccertamento(I) IsNot Nothing Then
                        lst.Add(pArray_RipartizioneDiImportoInAccertamento(I))
                    End If
                Next

                If lst.Count > 0 Then

                    ' Each remaining wrapper is turned into the service's
                    ' RipartizioneDiImportoInAccertamento by
                    ' GetNew_RipartizioneDiImportoInAccertamento, in input order.
                    Dim arr(lst.Count - 1) As VB56Webservice.LorlaVioDigitBusFeed.RipartizioneDiImportoInAccertamento
                    For I As Integer = 0 To lst.Count - 1
                        arr(I) = LorlavioPagoPa_RipartizioneDiImportoInAccertamento.GetNew_RipartizioneDiImportoInAccertamento(lst(I))
                    Next
                    rq_rettifica.RipartizioniDiImporto = arr

                Else

                    ' Reached when every supplied item was Nothing. Despite its name, the flag is
                    ' True whenever there is no split to send.
                    posizioniTrovate = True

                End If

            Else

                posizioniTrovate = True

            End If

            If posizioniTrovate Then

                'non esistono ripartizioni importi in accertamento
                'occorre eliminare il tag XML "RipartizioniDiImporto" nella richiesta SOAP
                'ATTENZIONE: a causa di un baco lato server, non basta semplicemente non mettere il tag a []
                'OCCORRE COMPLETAMENTE ELIMINARE IL TAG
                Dim behavior As New WsXmBehaviorEditor
                ' The editor behavior is added only to the client this call built, so the tag
                ' removal cannot affect any other request.
                behavior.TagToRemove = "RipartizioniDiImporto"
                client.Endpoint.Behaviors.Add(behavior)

            End If

            RettificaPosizione = client.RettificaPosizione(rq_rettifica).Esito = VB56Webservice.LorlaVioDigitBusFeed.Esito.Corretto

        Catch ex As Exception

            ' The message is upper-cased before the search, so the service code matches in any
            ' letter case. This branch returns False without calling ManageError, so
            ' LastErrorMessage and LastErrorDump keep their earlier values and nothing is logged.
            If ex.Message.ToUpper.Contains("VARIAZIONE_POSIZIONE_NON_PERMESSA") Then

                'questo è un errore lato PagoPA.
                'una volta che un IUV (o Numero Avviso) è andato in pre-estinto
                'non è possibile eseguire una campagna di update

                RettificaPosizione = False

            Else

                Dim params_to_string As String = " - pIUV = " & pIUV & _
                                    " - pCausale = " & pCausale & _
                                    " - pDataScadenza = " & VeryCommonCommands.NullToDate(pDataScadenza, Nothing).ToShortDateString & _
                                    " - pImportoInCentesimi = " & VeryCommonCommands.NullToDecimal(pImportoInCentesimi, -1) & _
                                    " - pArray_RipartizioneDiImportoInAccertamento.Lenght = " & If(pArray_RipartizioneDiImportoInAccertamento Is Nothing, "<nothing>", pArray_RipartizioneDiImportoInAccertamento.Length.ToString)
                Throw New Exception(ManageError(ex, params_to_string), ex)

            End If

        Finally
            VeryCommonCommands.CloseClient(client)
        End Try

    End Function

    ''' <summary>
    ''' Loads one predetermined position through the feed service and asks for the enriched outcome.
    ''' It returns True only when EsitoDiCaricamentoArricchito is present and Corretto; otherwise it
    ''' returns False and pRETerrore lists any validation errors and key inputs. Unlike the
    ''' spontaneous upload, it sends a single Posizione rather than a cart, sets neither Spontaneo
    ''' nor a receipt email on the position, and returns no transaction id.
    ''' </summary>
    <DispId(18)> _
    Public Function CaricaPosizionePredeterminata( _
        pCodiceRiferimentoCreditore As String, _
        pTipoRiferimentoCreditore As String, _
        pNumeroAvviso As String, _
        pCausale As String, _
        pQuotaIscrizione_InCentesimi As Integer, _
        pDataScadenza As Date, _
        pDatiFatturazione_Email As String, _
        pDatiFatturazione_PersonaGiuridica As Boolean, _
        pDatiFatturazione_Codicefiscale_o_PIVA As String, _
        pDatiFatturazione_NomeCognome_o_RagioneSociale As String, _
        pDatiFatturazione_NumCivico As String, _
        pDatiFatturazione_Indirizzo As String, _
        pDatiFatturazione_Localita As String, _
        pDatiFatturazione_SiglaProvincia As String, _
        pDatiFatturazione_CAP As String, _
        pDatiFatturazione_CodiceIsoNazione As String, _
        pDatiFatturazione_Nazione As String, _
        ByRef pRETerrore As String _
    ) As Boolean


        Dim client As VB56Webservice.LorlaVioDigitBusFeed.PlugAndPayFeedClient = Nothing
        Try

            If LogParams Then
                Dim params_to_string As String = " - pCodiceRiferimentoCreditore  = " & pCodiceRiferimentoCreditore _
                              & vbNewLine & " - pTipoRiferimentoCreditore  = " & pTipoRiferimentoCreditore _
                              & vbNewLine & " - pNumeroAvviso  = " & pNumeroAvviso _
                              & vbNewLine & " - pCausale  = " & pCausale _
                              & vbNewLine & " - pQuotaIscrizione_InCentesimi  = " & pQuotaIscrizione_InCentesimi _
                              & vbNewLine & " - pDataScadenza  = " & pDataScadenza _
                              & vbNewLine & " - pDatiFatturazione_Email  = " & pDatiFatturazione_Email _
                              & vbNewLine & " - pDatiFatturazione_PersonaGiuridica  = " & pDatiFatturazione_PersonaGiuridica _
                              & vbNewLine & " - pDatiFatturazione_Codicefiscale_o_PIVA  = " & pDatiFatturazione_Codicefiscale_o_PIVA _
                              & vbNewLine & " - pDatiFatturazione_NomeCognome_o_RagioneSociale  = " & pDatiFatturazione_NomeCognome_o_RagioneSociale _
                              & vbNewLine & " - pDatiFatturazione_NumCivico  = " & pDatiFatturazione_NumCivico _
                              & vbNewLine & " - pDatiFatturazione_Indirizzo  = " & pDatiFatturazione_Indirizzo _
                              & vbNewLine & " - pDatiFatturazione_Localita  = " & pDatiFatturazione_Localita _
                              & vbNewLine & " - pDatiFatturazione_SiglaProvincia  = " & pDatiFatturazione_SiglaProvincia _
                              & vbNewLine & " - pDatiFatturazione_CAP  = " & pDatiFatturazione_CAP _
                              & vbNewLine & " - pDatiFatturazione_CodiceIsoNazione  = " & pDatiFatturazione_CodiceIsoNazione _
                              & vbNewLine & " - pDatiFatturazione_Nazione  = " & pDatiFatturazione_Nazione & vbNewLine
                VeryCommonCommands.LogMessage2("Parametri CaricaPosizionePredeterminata: " & vbNewLine & params_to_string & vbNewLine & vbNewLine, True)
            End If

            client = GetWSclient_Feed()

            Dim rq As New VB56Webservice.LorlaVioDigitBusFeed.RichiestaCaricaPosizione

            Dim posizione As New VB56Webservice.LorlaVioDigitBusFeed.Posizione

            Dim debitore As New VB56Webservice.LorlaVioDigitBusFeed.Debitore
            Dim creditore As New VB56Webservice.LorlaVioDigitBusFeed.Creditore
            Dim servizio As New VB56Webservice.LorlaVioDigitBusFeed.Servizio
            Dim nazione As New VB56Webservice.LorlaVioDigitBusFeed.Nazione

            rq.IdApplicazione = IDApplicazione
            rq.Posizione = posizione

            'NOTA BENE: in posizione.CodiceRiferimentoCreditore questo webservice usa i TRATTINI (-) invece degli zero (0)
            posizione.TipoRiferimentoCreditore = pTipoRiferimentoCreditore
            ' The padding is the same as in the spontaneous upload, so a 10-character code gets 25
            ' leading dashes.
            posizione.CodiceRiferimentoCreditore = pCodiceRiferimentoCreditore.PadLeft(35, "-"c)
            posizione.Causale = pCausale
            ' As in the spontaneous upload, Causale is limited to 100 characters, and a Nothing
            ' value fails at Length.
            If posizione.Causale.Length > 100 Then posizione.Causale = posizione.Causale.Substring(0, 100)
            posizione.IdentificativoPosizione = pNumeroAvviso
            posizione.ImportoInCentesimi = pQuotaIscrizione_InCentesimi
            posizione.DataScadenza = pDataScadenza

            Dim arr_par(0) As VB56Webservice.LorlaVioDigitBusFeed.ParametroPosizione
            arr_par(0) = New VB56Webservice.LorlaVioDigitBusFeed.ParametroPosizione
            arr_par(0).Chiave = ""
            arr_par(0).Valore = ""

            posizione.ParametriPosizione = arr_par
            posizione.Debitore = debitore
            posizione.Creditore = creditore
            posizione.Servizio = servizio

            If pDatiFatturazione_PersonaGiuridica Then
                debitore.TipoPagatore = VB56Webservice.LorlaVioDigitBusFeed.TipoPagatore.PersonaGiuridica
            Else
                debitore.TipoPagatore = VB56Webservice.LorlaVioDigitBusFeed.TipoPagatore.PersonaFisica
            End If
            debitore.CodiceFiscalePartitaIva = pDatiFatturazione_Codicefiscale_o_PIVA
            debitore.Nominativo = pDatiFatturazione_NomeCognome_o_RagioneSociale
            ' The billing email becomes the payer's Email. The position itself gets no separate
            ' receipt address.
            debitore.Email = pDatiFatturazione_Email
            debitore.Cellulare = ""
            debitore.Civico = pDatiFatturazione_NumCivico
            debitore.Indirizzo = pDatiFatturazione_Indirizzo
            debitore.Localita = pDatiFatturazione_Localita
            debitore.Provincia = pDatiFatturazione_SiglaProvincia
            debitore.CodiceAvviamentoPostale = pDatiFatturazione_CAP
            debitore.Nazione = nazione


            nazione.CodiceIsoNazione = pDatiFatturazione_CodiceIsoNazione
            nazione.NomeNazione = pDatiFatturazione_Nazione

            creditore.CodiceEnte = CodEnteCreditore
            creditore.IBAN = ""
            creditore.CodiceFiscalePartitaIva = ""
            creditore.Intestazione = ""

            servizio.CodiceServizio = CodServizioBase
            servizio.Descrizione = ""

            Dim richiesta_esito As VB56Webservice.LorlaVioDigitBusFeed.RispostaCaricaPosizioneConEsitoArricchito = client.CaricaPosizioneConEsitoArricchito(rq)

            ' AndAlso skips the Esito check when the enriched outcome is missing, so a response
            ' without one counts as a failure instead of throwing.
            If richiesta_esito.EsitoDiCaricamentoArricchito IsNot Nothing AndAlso _
               richiesta_esito.EsitoDiCaricamentoArricchito.Esito = VB56Webservice.LorlaVioDigitBusFeed.Esito.Corretto Then

                CaricaPosizionePredeterminata = True
                pRETerrore = ""

            Else

                ' The False result is set before the message is built.
                CaricaPosizionePredeterminata = False

                Dim msg As New Text.StringBuilder()

                ' With no enriched outcome, the brackets in pRETerrore stay empty. Otherwise each
                ' validation error adds a "Codice - Descrizione" line through AppendLine.
                If richiesta_esito.EsitoDiCaricamentoArricchito IsNot Nothing Then
                    For Each erroreValidazione As VB56Webservice.LorlaVioDigitBusFeed.ErroreDiValidazionePosizione In richiesta_esito.EsitoDiCaricamentoArricchito.ErroriDiValidazione
                        msg.AppendLine(erroreValidazione.Codice & " - " & erroreValidazione.Descrizione)
                    Next
                End If

                ' Quotes posizione.CodiceRiferimentoCreditore, which is the dash-padded
                ' 35-character form actually sent.
                pRETerrore = "Errore caricamento posizione predeterminata. [" & msg.ToString() & "]" & _
                             "  IUV = " & pNumeroAvviso & _
                             "  CodiceRiferimentoCreditore = " & posizione.CodiceRiferimentoCreditore & _
                             "   CF_PIVA = " & pDatiFatturazione_Codicefiscale_o_PIVA & _
                             "   Nominativo = " & pDatiFatturazione_NomeCognome_o_RagioneSociale

            End If

        Catch ex As Exception
            Dim params_to_string As String = " - pCodiceRiferimentoCreditore  = " & pCodiceRiferimentoCreditore _
                              & " - pTipoRiferimentoCreditore  = " & pTipoRiferimentoCreditore _
                              & " - pNumeroAvviso  = " & pNumeroAvviso _
                              & " - pCausale  = " & pCausale _
                              & " - pQuotaIscrizione_InCentesimi  = " & pQuotaIscrizione_InCentesimi _
                              & " - pDataScadenza  = " & pDataScadenza _
                              & " - pDatiFatturazione_Email  = " & pDatiFatturazione_Email _
                              & " - pDatiFatturazione_PersonaGiuridica  = " & pDatiFatturazione_PersonaGiuridica _
                              & " - pDatiFatturazione_Codicefiscale_o_PIVA  = " & pDatiFatturazione_Codicefiscale_o_PIVA _
                              & " - pDatiFatturazione_NomeCognome_o_RagioneSociale  = " & pDatiFatturazione_NomeCognome_o_RagioneSociale _
                              & " - pDatiFatturazione_NumCivico  = " & pDatiFatturazione_NumCivico _
                              & " - pDatiFatturazione_Indirizzo  = " & pDatiFatturazione_Indirizzo _
                              & " - pDatiFatturazione_Localita  = " & pDatiFatturazione_Localita _
                              & " - pDatiFatturazione_SiglaProvincia  = " & pDatiFatturazione_SiglaProvincia _
                              & " - pDatiFatturazione_CAP  = " & pDatiFatturazione_CAP _
                              & " - pDatiFatturazione_CodiceIsoNazione  = " & pDatiFatturazione_CodiceIsoNazione _
                              & " - pDatiFatturazione_Nazione  = " & pDatiFatturazione_Nazione
            Throw New Exception(ManageError(ex, params_to_string), ex)
        Finally
            VeryCommonCommands.CloseClient(client)
        End Try

    End Function


    ''' <summary>
    ''' Builds the error text that every public method uses: the extra information on its own line
    ''' if given, then the result of ErrorLog.GetMethodName and the exception message. It stores
    ''' that text in LastErrorMessage and the full dump in LastErrorDump, logs through
    ''' VeryCommonCommands.Log, and returns the text so the caller can rethrow it.
    ''' </summary>
    Private Function ManageError(ex As Exception, Optional pExtraInfo As String = "") As String
        Try
            Dim KeySearch As String = ""

            ' Extra information is added only when supplied, followed by a line break that keeps
            ' it apart from the method-name part.
            If pExtraInfo <> "" Then
                KeySearch &= pExtraInfo & vbNewLine
            End If
            KeySearch &= ErrorLog.GetMethodName(2) & " - ex.Message = " & ex.Message

            mLastErrorMessage = KeySearch
            mLastErrorDump = ErrorLog.GetFullExceptionErrorDump(ex)

            VeryCommonCommands.Log(ex, KeySearch, True)

            ManageError = KeySearch
        Catch ex2 As Exception
            mLastErrorMessage = "Errore nella gestione del messaggio di errore"
            mLastErrorDump = ex2.ToString()
            ManageError = ex2.ToString()
        End Try
    End Function

End Class
