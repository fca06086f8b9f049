' Stand-in services (not the real services): in-memory stand-ins, on loopback only, for the remote
' web services that BravoNor calls. Each one is hosted by a WCF ServiceHost over one object that
' keeps its state, over https on localhost (the setup script's certificate) where the client's
' binding requires Transport, over http otherwise. Tests start them in-process with Start().
Public Class StandInServices
    Public Const HttpsBase As String = "https://localhost:44300/"
    Public Const HttpBase As String = "http://127.0.0.1:8765/"
    ' Plain HTTP stand-ins (HttpStandIn): SAP under SapBase, AlboSmart's Keycloak and back end on AlboSmartBase.
    Public Const SapBase As String = "http://127.0.0.1:8766/http/"
    Public Const AlboSmartBase As String = "http://127.0.0.1:8767/"
    Public Shared Property Sap As SapStandIn
    Public Shared Property Keycloak As KeycloakStandIn
    Public Shared Property AlboSmart As AlboSmartBackEndStandIn

    Private Shared ReadOnly mHosts As New List(Of ServiceHost)
    Private Shared ReadOnly mHttpStandIns As New List(Of HttpStandIn)
    ' Document archive and protocol registers (ObviDexStandIn.vb, ZaldenoStandIn.vb, PelbelixStandIn.vb).
    Public Shared ReadOnly ObviDex As New ObviDexStandIn, Zaldeno As New ZaldenoStandIn, Pelbelix As New PelbelixStandIn

    ''' <summary>
    ''' Starts every stand-in once; later calls do nothing.
    ''' </summary>
    Public Shared Sub Start()
        SyncLock mHosts
            If mHosts.Count > 0 Then Return
            Host(ObviDex, GetType(VB56Webservice.ObviDexPriveroScaricaDoc.IScaricaDocumenti), HttpsBase & "WCFGestioneDocumenti/ScaricaDocumenti.svc")
            Host(ObviDex, GetType(ICaricaDocumentiStandIn), HttpsBase & "WCFGestioneDocumenti/CaricaDocumenti.svc")
            Host(Zaldeno, GetType(IDocAreaProtoStandIn), HttpBase & "WSDocArea/DOCAREAproto.asmx")
            Host(Pelbelix, GetType(IProtocolloStandIn), HttpBase & "Pelbelix/Protocollo.asmx")
            ' PagoPA: PlugAndPay, GeneratorPdf, PagoDigitale.
            Host(New PlugAndPayPaymentStandIn, GetType(IPlugAndPayPayment), HttpsBase & "WsPayment/DigitBusPayment.svc")
            Host(New PlugAndPayFeedStandIn, GetType(IPlugAndPayFeed), HttpsBase & "Feed/DigitBusFeed.svc")
            Host(New PlugAndPayDeliverStandIn, GetType(IPlugAndPayDeliver), HttpsBase & "Deliver/DigitBusDeliver.svc")
            Host(New GeneratorPdfStandIn, GetType(VB56Webservice.Lorlavio.IGeneratorPdfBytes), HttpsBase & "GeneratorPdf/GeneratorPdf.svc")
            Host(New PagoDigitaleStandIn, GetType(VB56Webservice.JalriLio.IPagoDigitaleService), HttpBase & "pagodigitale/PagoDigitaleService.svc")
            Sap = New SapStandIn
            Sap.Start(SapBase)
            Keycloak = New KeycloakStandIn
            Keycloak.Start(AlboSmartBase & "auth/")
            AlboSmart = New AlboSmartBackEndStandIn(Keycloak)
            AlboSmart.Start(AlboSmartBase & "api/")
            mHttpStandIns.AddRange({Sap, Keycloak, AlboSmart})
        End SyncLock
    End Sub

    Public Shared Sub StopAll()
        SyncLock mHosts
            For Each h As ServiceHost In mHosts
                h.Close()
            Next
            mHosts.Clear()
            For Each s As HttpStandIn In mHttpStandIns
                s.Stop()
            Next
            mHttpStandIns.Clear()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Hosts pInstance (a service object with InstanceContextMode.Single) for pContract at pAddress,
    ''' over BasicHttpBinding with Transport security when the address is https.
    ''' </summary>
    Friend Shared Sub Host(ByVal pInstance As Object, ByVal pContract As Type, ByVal pAddress As String)
        Dim binding As New BasicHttpBinding(If(pAddress.StartsWith("https:"), BasicHttpSecurityMode.Transport, BasicHttpSecurityMode.None))
        binding.MaxReceivedMessageSize = 100000000
        binding.MaxBufferSize = 100000000
        binding.ReaderQuotas.MaxArrayLength = 100000000
        binding.ReaderQuotas.MaxStringContentLength = 100000000
        Dim h As New ServiceHost(pInstance)
        h.AddServiceEndpoint(pContract, binding, pAddress)
        h.Open()
        mHosts.Add(h)
    End Sub
End Class
