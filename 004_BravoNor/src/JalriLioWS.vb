Option Compare Text

Imports VB56UtilsDotNet


''' <summary>
''' COM clients create this class through the three GUIDs below and call its public members. The
''' User, Password and SerialKey values are sent as the first three arguments of every service call.
''' </summary>
<ComClass("354DCCFA-D8E8-4081-A919-6E927474C67E", "7A50D349-A90A-4393-BE99-7786D7447F38", "8E9E66FF-A2A3-4D92-9524-257EB39F7C0B")>
Public Class JalriLioWS


#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "354DCCFA-D8E8-4081-A919-6E927474C67E"
    ''' <summary>
    ''' These constants must stay identical to the GUIDs passed to the ComClass attribute above,
    ''' since both describe the same COM identity.
    ''' </summary>
    Public Const InterfaceId As String = "7A50D349-A90A-4393-BE99-7786D7447F38"
    Public Const EventsId As String = "8E9E66FF-A2A3-4D92-9524-257EB39F7C0B"
#End Region

    ' A creatable COM class must have a Public Sub New() 
    ' with no parameters, otherwise, the class will not be 
    ' registered in the COM registry and cannot be created 
    ' via CreateObject.
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Backing field for User. It is read again on each service call, so a change takes effect on
    ''' the next call.
    ''' </summary>
    Private mUser As String
    Public Property [User]() As String
        Get
            Return mUser
        End Get
        Set(ByVal value As String)
            mUser = value
        End Set
    End Property

    Private mPassword As String
    Public Property [Password]() As String
        Get
            Return mPassword
        End Get
        Set(ByVal value As String)
            mPassword = value
        End Set
    End Property

    Private mSerialKey As String
    Public Property [SerialKey]() As String
        Get
            Return mSerialKey
        End Get
        Set(ByVal value As String)
            mSerialKey = value
        End Set
    End Property


    ''' <summary>
    ''' Builds a new client for every public call and never reuses one; each caller closes it in its
    ''' Finally block. LogXML and UrlWS are read here, so changing them only affects clients built
    ''' after the change.
    ''' </summary>
    Private Function GetWs() As VB56Webservice.JalriLio.PagoDigitaleServiceClient
        ' Runs before each binding is built, so every call goes through it, not just the first
        ' one.
        VeryCommonCommands.ForceTls12()
        Dim Binding As New System.ServiceModel.BasicHttpBinding(System.ServiceModel.BasicHttpSecurityMode.None)
        Binding.Name = "BasicHttpBinding_IPagoDigitaleService"
        If mUrlWS.ToLower.StartsWith("https://") Then
            Binding.Security.Mode = System.ServiceModel.BasicHttpSecurityMode.Transport
            Binding.Security.Transport.ClientCredentialType = ServiceModel.HttpClientCredentialType.None
        End If
        ' Raises the default message, buffer and array quotas to 100,000,000. This lets large
        ' payloads, such as the byte array sent by SetAvvisiDiPagamento, pass without quota
        ' faults.
        Binding.MaxBufferSize = 100000000
        Binding.MaxReceivedMessageSize = 100000000
        Binding.MaxBufferPoolSize = 100000000
        Binding.ReaderQuotas.MaxArrayLength = 100000000
        Dim Endpoint As New System.ServiceModel.EndpointAddress(mUrlWS)
        Dim Ws As New VB56Webservice.JalriLio.PagoDigitaleServiceClient(Binding, Endpoint)
        ' When enabled, adds an inspector to the endpoint behaviours so the exchanged messages can
        ' be logged.
        If mLogXML Then
            Ws.Endpoint.Behaviors.Add(New WsXmBehaviorInspector)
        End If
        Return Ws
    End Function


    ''' <summary>
    ''' Set only by ManageError, so it holds the prefix text of the most recent failure. It is not
    ''' cleared on success.
    ''' </summary>
    Private mLastErrorMessage As String
    Public Property LastErrorMessage As String
        Get
            Return mLastErrorMessage
        End Get
        Set(value As String)
            mLastErrorMessage = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the full exception dump that matches LastErrorMessage, or the secondary exception's
    ''' text if building the message failed.
    ''' </summary>
    Private mLastErrorDump As String
    Public Property LastErrorDump As String
        Get
            Return mLastErrorDump
        End Get
        Set(value As String)
            mLastErrorDump = value
        End Set
    End Property

    ''' <summary>
    ''' Wraps the raw service result in JalriLio_EsitoPosizioniDebitorie. Any failure is rethrown as
    ''' a new Exception whose message comes from ManageError, with the original kept as
    ''' InnerException.
    ''' </summary>
    Public Function GetAllPosizioniDebitorie(pAnno As Integer) As JalriLio_EsitoPosizioniDebitorie
        Dim R1 As VB56Webservice.JalriLio.EsitoPosizioniDebitorie = Nothing
        Dim Ws As VB56Webservice.JalriLio.PagoDigitaleServiceClient = Nothing
        Try
            Ws = GetWs()
            R1 = Ws.GetAllPosizioniDebitorie(SerialKey, [User], [Password], pAnno.ToString)
            Return New JalriLio_EsitoPosizioniDebitorie(R1)
        Catch ex As Exception
            ' R1 is only assigned once the service call returns. A transport or service fault
            ' therefore leaves it Nothing and MessaggioErrore empty. The text only comes from R1
            ' when the wrapper constructor itself throws.
            Dim R1MessaggioErrore As String = ""
            If R1 IsNot Nothing Then R1MessaggioErrore = R1.MessaggioErrore
            Dim ExtraInfo As String = " - MessaggioErrore = " & R1MessaggioErrore & " - pAnno = " & pAnno.ToString
            Throw New Exception(Me.ManageError(ex, ExtraInfo), ex)
        Finally
            ' Runs on both success and failure. If GetWs threw, Ws is still Nothing when it is
            ' passed here.
            VeryCommonCommands.CloseClient(Ws)
        End Try
    End Function


    ''' <summary>
    ''' Builds an AvvisoPagamento from the arguments and the bytes of a local file, then sends it in
    ''' one call.
    ''' </summary>
    Public Function SetAvvisiDiPagamento(pCodiceFiscale As String, pCodiceRiferimento As String, pDenominazione As String, pIUV As String, pTipoDebitore As String, pNomeFileAvvisoDiPagamento As String) As JalriLio_EsitoAvvisoPagamento
        Dim R1 As VB56Webservice.JalriLio.EsitoAvvisiPagamento = Nothing
        Dim Ws As VB56Webservice.JalriLio.PagoDigitaleServiceClient = Nothing
        Try
            Dim AvvisoPagamento As New VB56Webservice.JalriLio.AvvisoPagamento
            AvvisoPagamento.CodiceFiscale = pCodiceFiscale
            AvvisoPagamento.CodiceRiferimento = pCodiceRiferimento
            AvvisoPagamento.Denominazione = pDenominazione
            AvvisoPagamento.IUV = pIUV
            AvvisoPagamento.TipoDebitore = pTipoDebitore
            ' The file is read before the client is built. A missing or unreadable path therefore
            ' fails without contacting the service, and the path appears in the error text.
            AvvisoPagamento.AvvisoDiPagamento = System.IO.File.ReadAllBytes(pNomeFileAvvisoDiPagamento)
            Ws = GetWs()
            R1 = Ws.SetAvvisiDiPagamento(SerialKey, [User], [Password], AvvisoPagamento)
            Return New JalriLio_EsitoAvvisoPagamento(R1)
        Catch ex As Exception
            Dim R1MessaggioErrore As String = ""
            If R1 IsNot Nothing Then R1MessaggioErrore = R1.MessaggioErrore
            Dim ExtraInfo As String = " - MessaggioErrore = " & R1MessaggioErrore
            ExtraInfo += " - pCodiceFiscale = " & pCodiceFiscale
            ExtraInfo += " - pCodiceRiferimento = " & pCodiceRiferimento
            ExtraInfo += " - pDenominazione = " & pDenominazione
            ExtraInfo += " - pIUV = " & pIUV
            ExtraInfo += " - pTipoDebitore = " & pTipoDebitore
            ExtraInfo += " - pNomeFileAvvisoDiPagamento = " & pNomeFileAvvisoDiPagamento
            Throw New Exception(Me.ManageError(ex, ExtraInfo), ex)
        Finally
            VeryCommonCommands.CloseClient(Ws)
        End Try
    End Function


    ''' <summary>
    ''' pImporto is marshalled as the COM Currency type, so COM callers pass a Currency value that
    ''' arrives here as Decimal.
    ''' </summary>
    Public Function SetPosizioniDebitorie(pCodiceFiscale As String, pCodiceRiferimento As String, pDenominazione As String, pIdentificativoFlusso As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.Currency)> pImporto As Decimal, pIUV As String, pStato As String, pTipoDebitore As String, pDataChiusura As Date) As JalriLio_EsitoSituazioneContributiva
        Dim R1 As VB56Webservice.JalriLio.EsitoSituazioneContributiva = Nothing
        Dim Ws As VB56Webservice.JalriLio.PagoDigitaleServiceClient = Nothing
        Try
            Dim SituazioneContributiva As New VB56Webservice.JalriLio.SituazioneContributiva
            SituazioneContributiva.CodiceFiscale = pCodiceFiscale
            SituazioneContributiva.CodiceRiferimento = pCodiceRiferimento
            SituazioneContributiva.Denominazione = pDenominazione
            SituazioneContributiva.IdentificativoFlusso = pIdentificativoFlusso
            SituazioneContributiva.Importo = pImporto
            SituazioneContributiva.IUV = pIUV
            SituazioneContributiva.Stato = pStato
            SituazioneContributiva.TipoDebitore = pTipoDebitore
            SituazioneContributiva.DataChiusura = pDataChiusura
            Ws = GetWs()
            R1 = Ws.SetPosizioniDebitorie(SerialKey, [User], [Password], SituazioneContributiva)
            Return New JalriLio_EsitoSituazioneContributiva(R1)
        Catch ex As Exception
            Dim R1MessaggioErrore As String = ""
            If R1 IsNot Nothing Then R1MessaggioErrore = R1.MessaggioErrore
            Dim ExtraInfo As String = " - MessaggioErrore = " & R1MessaggioErrore
            ExtraInfo += " - pCodiceFiscale = " & pCodiceFiscale
            ExtraInfo += " - pCodiceRiferimento = " & pCodiceRiferimento
            ExtraInfo += " - pDenominazione = " & pDenominazione
            ExtraInfo += " - pIdentificativoFlusso = " & pIdentificativoFlusso
            ' The amount is formatted with the current culture's default Decimal formatting.
            ExtraInfo += " - pImporto = " & pImporto.ToString
            ExtraInfo += " - pIUV = " & pIUV
            ExtraInfo += " - pStato = " & pStato
            ExtraInfo += " - pTipoDebitore = " & pTipoDebitore
            Throw New Exception(Me.ManageError(ex, ExtraInfo), ex)
        Finally
            VeryCommonCommands.CloseClient(Ws)
        End Try
    End Function


    ''' <summary>
    ''' Off by default. GetWs reads it when attaching the message inspector.
    ''' </summary>
    Private mLogXML As Boolean = False
    ''' <summary>
    ''' Attiva il Log dei messaggi WS
    ''' </summary>
    Public Property LogXML() As Boolean
        Get
            Return mLogXML
        End Get
        Set(ByVal value As Boolean)
            mLogXML = value
        End Set
    End Property


    ''' <summary>
    ''' The default endpoint. Callers can replace it through UrlWS before calling any service
    ''' method.
    ''' </summary>
    Private mUrlWS As String = "http://webservice.example/pagodigitale/PagoDigitaleService.svc"
    Public Property UrlWS As String
        Get
            Return mUrlWS
        End Get
        Set(value As String)
            mUrlWS = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the error text that the public methods use as their new exception message, and also
    ''' stores it in LastErrorMessage and LastErrorDump. It returns a string in every case instead
    ''' of throwing, so the caller's Throw always has a message.
    ''' </summary>
    Private Function ManageError(ex As Exception, Optional ByVal pExtraInfo As String = "") As String
        Try
            Dim sPrefix As String = ""
            ' The extra context comes first, on its own line, followed by the method name and the
            ' exception message.
            If pExtraInfo <> "" Then sPrefix = sPrefix & pExtraInfo & vbCrLf
            sPrefix = sPrefix & ErrorLog.GetMethodName(2) & " - ex.Message = " & ex.Message
            mLastErrorMessage = sPrefix
            mLastErrorDump = ErrorLog.GetFullExceptionErrorDump(ex)
            ' Logging happens after both error properties are set, so they are already populated
            ' even if logging fails and the Catch below replaces them.
            VeryCommonCommands.Log(ex, sPrefix, True)
            Return sPrefix
        Catch exCatch As Exception
            mLastErrorMessage = "Errore nella gestione del messaggio di errore"
            mLastErrorDump = exCatch.ToString
            Return exCatch.ToString
        End Try
    End Function

End Class
