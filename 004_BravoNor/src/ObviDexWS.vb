Option Compare Text

Imports System.Data.SqlClient
Imports VB56Webservice
Imports System.ServiceModel

<
    Microsoft.VisualBasic.ComClass(ObviDexWS.ClassId, ObviDexWS.InterfaceId, ObviDexWS.EventsId)
> Public Class ObviDexWS

    Public Const ClassId As String = "D6FD8D58-1769-4EB4-81CF-FA9523799684"
    Public Const InterfaceId As String = "EF273288-F1D1-49DB-81A4-44B4A64FDEDF"
    Public Const EventsId As String = "1258872D-C05D-41D1-974D-AFCB311F688E"

    Private mUsaServerDiTest As Boolean = False
    Private mUser As String
    Private mPassword As String
    Private mLastErrorMessage As String
    Private mLastErrorDump As String
    Private mUrlWsScaricaDocumenti_Produzione As String
    Private mUrlWsScaricaDocumenti_Test As String
    Private mUrlWsCaricaDocumenti_Produzione As String
    Private mUrlWsCaricaDocumenti_Test As String

    Private Function GetWsPriveroScaricaDoc() As ObviDexPriveroScaricaDoc.ScaricaDocumentiClient

        VeryCommonCommands.ForceTls12()

        ' http://www.sellfromyourowncode.com/dotnet-wcf-webservice-soap-sample.html
        Dim lBinding As New BasicHttpBinding(BasicHttpSecurityMode.None)
        lBinding.Name = "basicHttpsBinding"
        lBinding.Security.Mode = BasicHttpSecurityMode.Transport

        lBinding.ReaderQuotas.MaxArrayLength = 100000000
        lBinding.ReaderQuotas.MaxBytesPerRead = 100000000
        lBinding.ReaderQuotas.MaxDepth = 100000000
        lBinding.ReaderQuotas.MaxNameTableCharCount = 100000000
        lBinding.ReaderQuotas.MaxStringContentLength = 100000000
        lBinding.MaxBufferSize = 100000000
        lBinding.MaxReceivedMessageSize = 100000000
        lBinding.MaxBufferPoolSize = 100000000
        lBinding.ReaderQuotas.MaxArrayLength = 100000000

        ' http://test.obvidex.eu/WSPrivero/scaricadoc/ScaricaDocumenti.svc

        Dim lEndPointAddress As EndpointAddress

        If UsaServerDiTest Then
            lEndPointAddress = New EndpointAddress(UrlWsScaricaDocumenti_Test)
        Else
            lEndPointAddress = New EndpointAddress(UrlWsScaricaDocumenti_Produzione)
        End If

        Dim myChannelFactory As New ObviDexPriveroScaricaDoc.ScaricaDocumentiClient(lBinding, lEndPointAddress)

        Return myChannelFactory

    End Function

    Private Function GetWsPriveroCaricaDoc() As ObviDexPriveroCaricaDoc.CaricaDocumentiClient

        VeryCommonCommands.ForceTls12()

        ' http://www.sellfromyourowncode.com/dotnet-wcf-webservice-soap-sample.html
        Dim lBinding As New BasicHttpBinding(BasicHttpSecurityMode.None)
        lBinding.Name = "basicHttpsBinding"
        lBinding.Security.Mode = BasicHttpSecurityMode.Transport

        lBinding.ReaderQuotas.MaxArrayLength = 100000000
        lBinding.ReaderQuotas.MaxBytesPerRead = 100000000
        lBinding.ReaderQuotas.MaxDepth = 100000000
        lBinding.ReaderQuotas.MaxNameTableCharCount = 100000000
        lBinding.ReaderQuotas.MaxStringContentLength = 100000000
        lBinding.MaxBufferSize = 100000000
        lBinding.MaxReceivedMessageSize = 100000000
        lBinding.MaxBufferPoolSize = 100000000
        lBinding.ReaderQuotas.MaxArrayLength = 100000000

        ' http://test.obvidex.eu/WSPrivero/Caricadoc/CaricaDocumenti.svc

        Dim lEndPointAddress As EndpointAddress

        If UsaServerDiTest Then
            lEndPointAddress = New EndpointAddress(UrlWsCaricaDocumenti_Test)
        Else
            lEndPointAddress = New EndpointAddress(UrlWsCaricaDocumenti_Produzione)
        End If

        Dim myChannelFactory As New ObviDexPriveroCaricaDoc.CaricaDocumentiClient(lBinding, lEndPointAddress)

        Return myChannelFactory

    End Function

    Private Function GetWsVelvizoCaricaDoc() As ObviDexVelvizoCaricaDoc.CaricaDocumentiClient

        VeryCommonCommands.ForceTls12()

        ' http://www.sellfromyourowncode.com/dotnet-wcf-webservice-soap-sample.html
        Dim lBinding As New BasicHttpBinding(BasicHttpSecurityMode.None)
        lBinding.Name = "basicHttpsBinding"
        lBinding.Security.Mode = BasicHttpSecurityMode.Transport

        lBinding.ReaderQuotas.MaxArrayLength = 100000000
        lBinding.ReaderQuotas.MaxBytesPerRead = 100000000
        lBinding.ReaderQuotas.MaxDepth = 100000000
        lBinding.ReaderQuotas.MaxNameTableCharCount = 100000000
        lBinding.ReaderQuotas.MaxStringContentLength = 100000000
        lBinding.MaxBufferSize = 100000000
        lBinding.MaxReceivedMessageSize = 100000000
        lBinding.MaxBufferPoolSize = 100000000
        lBinding.ReaderQuotas.MaxArrayLength = 100000000

        Dim lEndPointAddress As EndpointAddress

        If UsaServerDiTest Then
            lEndPointAddress = New EndpointAddress(UrlWsCaricaDocumenti_Test)
        Else
            lEndPointAddress = New EndpointAddress(UrlWsCaricaDocumenti_Produzione)
        End If

        Dim myChannelFactory As New ObviDexVelvizoCaricaDoc.CaricaDocumentiClient(lBinding, lEndPointAddress)

        Return myChannelFactory

    End Function

    Public Property UsaServerDiTest As Boolean
        Get
            Return mUsaServerDiTest
        End Get
        Set(value As Boolean)
            mUsaServerDiTest = value
        End Set
    End Property

    Public Property User As String
        Get
            Return mUser
        End Get
        Set(value As String)
            mUser = value
        End Set
    End Property

    Public Property Password As String
        Get
            Return mPassword
        End Get
        Set(value As String)
            mPassword = value
        End Set
    End Property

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

    Public Function ListaDocumenti(pDataDa As Date,
                                   pDataA As Date,
                                   ByRef pRetError As String) As ObviDex_ScaricaDoc_Documento()

        Dim lWS As ObviDexPriveroScaricaDoc.ScaricaDocumentiClient = Nothing
        pRetError = ""
        Try

            lWS = GetWsPriveroScaricaDoc()
            Dim lRetDoc() As ObviDexPriveroScaricaDoc.Documento = lWS.ListaDocumenti(pRetError, User, Password, pDataDa, pDataA)
            Dim lRet(lRetDoc.Length - 1) As ObviDex_ScaricaDoc_Documento
            For I As Integer = 0 To lRetDoc.Length - 1
                lRet(I) = New ObviDex_ScaricaDoc_Documento(lRetDoc(I))
            Next
            Return lRet

        Catch ex As Exception

            Dim lExtraInfo As String = " - pRetError = " & pRetError & " - pDataDa = " & pDataDa.ToShortDateString & " - pDataA = " & pDataA.ToShortDateString
            Throw New Exception(ManageError(ex, lExtraInfo), ex)

        Finally
            VeryCommonCommands.CloseClient(lWS)
        End Try

    End Function

    Public Function ListaFiles(pIdDocumentaleFile As Integer,
                               ByRef pRetError As String) As ObviDex_ScaricaDoc_DocumentoFile()

        Dim lWS As ObviDexPriveroScaricaDoc.ScaricaDocumentiClient = Nothing
        pRetError = ""
        Try

            lWS = GetWsPriveroScaricaDoc()
            Dim lRetDoc() As ObviDexPriveroScaricaDoc.DocumentoFile = lWS.ListaFiles(pRetError, User, Password, pIdDocumentaleFile)
            Dim lRet(lRetDoc.Length - 1) As ObviDex_ScaricaDoc_DocumentoFile
            For I As Integer = 0 To lRetDoc.Length - 1
                lRet(I) = New ObviDex_ScaricaDoc_DocumentoFile(lRetDoc(I))
            Next
            Return lRet

        Catch ex As Exception

            Dim lExtraInfo As String = " - pRetError = " & pRetError & " - pIdDocumentaleFile = " & pIdDocumentaleFile
            Throw New Exception(ManageError(ex, lExtraInfo), ex)

        Finally
            VeryCommonCommands.CloseClient(lWS)
        End Try

    End Function

    Public Function Caricafile(pEntita As Integer,
                               pCodiceEntita As String,
                               pDescrizione As String,
                               pTipoDocumento As String,
                               pCodiceTipoDocumento As String,
                               pDescrizioneCartella As String,
                               pFilename As String,
                               pDescrizioneEntita As String,
                               pIdDocumentaleFile As Integer,
                               pProtocollo As String,
                               pStatoDocumento As String,
                               pStatoMessaggioDocumento As String,
                               ByRef pRetError As String) As Integer

        Dim lIDDoc As Integer?
        Dim lWS As ObviDexPriveroCaricaDoc.CaricaDocumentiClient = Nothing

        pRetError = ""
        Try

            lWS = GetWsPriveroCaricaDoc()
            pRetError = ""
            Dim lDoc As New ObviDexPriveroCaricaDoc.Documento()
            lDoc.CodiceEntita = pCodiceEntita
            lDoc.CodiceTipoDocumento = pCodiceTipoDocumento
            lDoc.Descrizione = pDescrizione
            lDoc.DescrizioneCartella = pDescrizioneCartella
            lDoc.DescrizioneEntita = pDescrizioneEntita
            lDoc.Entita = pEntita

            If pIdDocumentaleFile >= 0 Then
                lDoc.IdDocumentaleFile = pIdDocumentaleFile
            End If
            lDoc.NomeFile = IO.Path.GetFileName(pFilename)
            lDoc.Protocollo = pProtocollo
            lDoc.StatoDocumento = pStatoDocumento
            lDoc.StatoMessaggioDocumento = pStatoMessaggioDocumento
            lDoc.TipoDocumento = pTipoDocumento
            lIDDoc = lWS.Carica(pRetError, User, Password, lDoc, System.IO.File.ReadAllBytes(pFilename))
            Return VeryCommonCommands.NullToInt(lIDDoc, -1)

        Catch ex As Exception

            Dim lExtraInfo As String = " - pRetError = " & pRetError
            lExtraInfo &= " - IDDoc = " & VeryCommonCommands.NullToString(lIDDoc, "")
            lExtraInfo &= " - pEntita = " & pEntita
            lExtraInfo &= " - pCodiceEntita = " & pCodiceEntita
            lExtraInfo &= " - pDescrizione = " & pDescrizione
            lExtraInfo &= " - pTipoDocumento = " & pTipoDocumento
            lExtraInfo &= " - pCodiceTipoDocumento = " & pCodiceTipoDocumento
            lExtraInfo &= " - pDescrizioneCartella = " & pDescrizioneCartella
            lExtraInfo &= " - pFilename = " & pFilename

            lExtraInfo &= " - pDescrizioneEntita = " & pDescrizioneEntita
            lExtraInfo &= " - pIdDocumentaleFile = " & pIdDocumentaleFile
            lExtraInfo &= " - pProtocollo = " & pProtocollo
            lExtraInfo &= " - pStatoDocumento = " & pStatoDocumento
            lExtraInfo &= " - pStatoMessaggioDocumento = " & pStatoMessaggioDocumento

            If System.IO.File.Exists(pFilename) Then
                lExtraInfo &= " - File exist = YES "
                Try
                    Dim lFiInfo As New System.IO.FileInfo(pFilename)
                    lExtraInfo &= " - File size = " & lFiInfo.Length.ToString
                Catch exIO As Exception
                    lExtraInfo &= " - File size = " & exIO.ToString
                End Try

            Else
                lExtraInfo &= " - File exist = NO "
            End If
            Throw New Exception(ManageError(ex, lExtraInfo), ex)

        Finally
            VeryCommonCommands.CloseClient(lWS)
        End Try

    End Function
    Public Function ListaQuoteIscritti(ByRef pRetError As String) As ADODB.Recordset

        Dim lDt As DataTable = Nothing
        Dim lWS As ObviDexPriveroScaricaDoc.ScaricaDocumentiClient = Nothing
        pRetError = ""
        Try

            lWS = GetWsPriveroScaricaDoc()
            lDt = lWS.ListaQuoteIscritti(pRetError, User, Password)
            Return DatatableToRecordset.DtToRecordset(lDt)

        Catch ex As Exception
            Dim lExtraInfo As String = " - pRetError = " & pRetError
            If lDt IsNot Nothing Then
                lExtraInfo &= "dt.Rows.count = " & lDt.Rows.Count
            End If

            Throw New Exception(ManageError(ex, lExtraInfo), ex)

        Finally
            VeryCommonCommands.CloseClient(lWS)
        End Try

    End Function


    Public Function CaricaQuoteIscrittiRiscossiEregistrati(pCodiceFiscale As String,
                                                           pDataVersamento As Date,
                                                           <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)> pImporto As Decimal,
                                                           pAnno As Integer,
                                                           ByRef pRetError As String) As Boolean

        Dim lWS As ObviDexPriveroCaricaDoc.CaricaDocumentiClient = Nothing
        pRetError = ""
        Try

            lWS = GetWsPriveroCaricaDoc()
            pRetError = ""
            Return lWS.CaricaQuoteIscrittiRiscossiEregistrati(pRetError, User, Password, pCodiceFiscale, pDataVersamento, pImporto, pAnno)

        Catch ex As Exception

            Dim lExtraInfo As String = " - pRetError = " & pRetError
            lExtraInfo &= " - pCodiceFiscale = " & VeryCommonCommands.NullToString(pCodiceFiscale, "")
            lExtraInfo &= " - pDataVersamento = " & VeryCommonCommands.NullToString(pDataVersamento, "")
            lExtraInfo &= " - pImporto = " & VeryCommonCommands.NullToString(pImporto, "")
            lExtraInfo &= " - pAnno = " & VeryCommonCommands.NullToString(pAnno, "")

            Throw New Exception(ManageError(ex, lExtraInfo), ex)

        Finally
            VeryCommonCommands.CloseClient(lWS)
        End Try

    End Function

    Public Function CaricaFattura(ByRef pRetNumProtocollo As String, pFilename As String, ByRef pRetError As String) As Boolean

        Dim lWS As ObviDexPriveroCaricaDoc.CaricaDocumentiClient = Nothing
        pRetError = ""
        Try

            lWS = GetWsPriveroCaricaDoc()
            pRetError = ""
            Return lWS.CaricaFattura(pRetError, pRetNumProtocollo, User, Password, System.IO.File.ReadAllBytes(pFilename), IO.Path.GetFileName(pFilename))


        Catch ex As Exception

            Dim lExtraInfo As String = " - pRetError = " & pRetError
            lExtraInfo &= " - pRetNumProtocollo = " & pRetNumProtocollo
            lExtraInfo &= " - pFilename = " & pFilename

            If System.IO.File.Exists(pFilename) Then
                lExtraInfo &= " - File exist = YES "
                Try
                    Dim lFiInfo As New System.IO.FileInfo(pFilename)
                    lExtraInfo &= " - File size = " & lFiInfo.Length.ToString
                Catch exIO As Exception
                    lExtraInfo &= " - File size = " & exIO.ToString
                End Try

            Else
                lExtraInfo &= " - File exist = NO "
            End If
            Throw New Exception(ManageError(ex, lExtraInfo), ex)

        Finally
            VeryCommonCommands.CloseClient(lWS)
        End Try

    End Function

    Public Function CaricaFileQuote(pCodiceFiscale As String,
                               pFilename As String,
                               ByRef pRetError As String) As Boolean

        Dim lWS As ObviDexPriveroCaricaDoc.CaricaDocumentiClient = Nothing
        pRetError = ""
        Try

            lWS = GetWsPriveroCaricaDoc()
            pRetError = ""
            Return lWS.CaricaFileQuote(pRetError, User, Password, pCodiceFiscale, IO.Path.GetFileName(pFilename), System.IO.File.ReadAllBytes(pFilename))


        Catch ex As Exception

            Dim lExtraInfo As String = " - pRetError = " & pRetError
            lExtraInfo &= " - pCodiceFiscale = " & pCodiceFiscale
            lExtraInfo &= " - pFilename = " & pFilename

            If System.IO.File.Exists(pFilename) Then
                lExtraInfo &= " - File exist = YES "
                Try
                    Dim lFiInfo As New System.IO.FileInfo(pFilename)
                    lExtraInfo &= " - File size = " & lFiInfo.Length.ToString
                Catch exIO As Exception
                    lExtraInfo &= " - File size = " & exIO.ToString
                End Try

            Else
                lExtraInfo &= " - File exist = NO "
            End If
            Throw New Exception(ManageError(ex, lExtraInfo), ex)

        Finally
            VeryCommonCommands.CloseClient(lWS)
        End Try

    End Function

    Public Function Caricafile2(pEntita As Integer,
                               pCodiceEntita As String,
                               pDescrizione As String,
                               pTipoDocumento As String,
                               pCodiceTipoDocumento As String,
                               pDescrizioneCartella As String,
                               pFilename As String,
                               pDescrizioneEntita As String,
                               pIdDocumentaleFile As Integer,
                               pProtocollo As String,
                               pStatoDocumento As String,
                               pStatoMessaggioDocumento As String,
                               ByRef pRetError As String,
                               ByVal pIdentificativoSDI As String,
                               ByVal pImportoDellaFattura As String,
                               ByVal pDataConsegnaDaSDI As Object,
                               ByVal pDataEmissioneDocumento As Object) As Integer

        Dim lIDDoc As Integer?
        Dim lWS As ObviDexPriveroCaricaDoc.CaricaDocumentiClient = Nothing

        pRetError = ""
        Try

            lWS = GetWsPriveroCaricaDoc()
            pRetError = ""
            Dim lDoc As New ObviDexPriveroCaricaDoc.Documento()
            lDoc.CodiceEntita = pCodiceEntita
            lDoc.CodiceTipoDocumento = pCodiceTipoDocumento
            lDoc.Descrizione = pDescrizione
            lDoc.DescrizioneCartella = pDescrizioneCartella
            lDoc.DescrizioneEntita = pDescrizioneEntita
            lDoc.Entita = pEntita

            If pIdDocumentaleFile >= 0 Then
                lDoc.IdDocumentaleFile = pIdDocumentaleFile
            End If
            lDoc.NomeFile = IO.Path.GetFileName(pFilename)
            lDoc.Protocollo = pProtocollo
            lDoc.StatoDocumento = pStatoDocumento
            lDoc.StatoMessaggioDocumento = pStatoMessaggioDocumento
            lDoc.TipoDocumento = pTipoDocumento
            lDoc.IdentificativoSDI = pIdentificativoSDI
            lDoc.ImportoDellaFattura = pImportoDellaFattura

            lDoc.DataConsegnaDaSDI = VeryCommonCommands.NullToNullableDate(pDataConsegnaDaSDI, True)
            lDoc.DataEmissioneDocumento = VeryCommonCommands.NullToNullableDate(pDataEmissioneDocumento, True)

            lIDDoc = lWS.Carica(pRetError, User, Password, lDoc, System.IO.File.ReadAllBytes(pFilename))
            Return VeryCommonCommands.NullToInt(lIDDoc, -1)

        Catch ex As Exception

            Dim lExtraInfo As String = " - pRetError = " & pRetError
            lExtraInfo &= " - IDDoc = " & VeryCommonCommands.NullToString(lIDDoc, "")
            lExtraInfo &= " - pEntita = " & pEntita
            lExtraInfo &= " - pCodiceEntita = " & pCodiceEntita
            lExtraInfo &= " - pDescrizione = " & pDescrizione
            lExtraInfo &= " - pTipoDocumento = " & pTipoDocumento
            lExtraInfo &= " - pCodiceTipoDocumento = " & pCodiceTipoDocumento
            lExtraInfo &= " - pDescrizioneCartella = " & pDescrizioneCartella
            lExtraInfo &= " - pFilename = " & pFilename

            lExtraInfo &= " - pDescrizioneEntita = " & pDescrizioneEntita
            lExtraInfo &= " - pIdDocumentaleFile = " & pIdDocumentaleFile
            lExtraInfo &= " - pProtocollo = " & pProtocollo
            lExtraInfo &= " - pStatoDocumento = " & pStatoDocumento
            lExtraInfo &= " - pStatoMessaggioDocumento = " & pStatoMessaggioDocumento

            If System.IO.File.Exists(pFilename) Then
                lExtraInfo &= " - File exist = YES "
                Try
                    Dim lFiInfo As New System.IO.FileInfo(pFilename)
                    lExtraInfo &= " - File size = " & lFiInfo.Length.ToString
                Catch exIO As Exception
                    lExtraInfo &= " - File size = " & exIO.ToString
                End Try

            Else
                lExtraInfo &= " - File exist = NO "
            End If
            Throw New Exception(ManageError(ex, lExtraInfo), ex)

        Finally
            VeryCommonCommands.CloseClient(lWS)
        End Try

    End Function

    Public Property UrlWsScaricaDocumenti_Produzione As String
        Get
            Return mUrlWsScaricaDocumenti_Produzione
        End Get
        Set(value As String)
            mUrlWsScaricaDocumenti_Produzione = value
        End Set
    End Property

    Public Property UrlWsScaricaDocumenti_Test As String
        Get
            Return mUrlWsScaricaDocumenti_Test
        End Get
        Set(value As String)
            mUrlWsScaricaDocumenti_Test = value
        End Set
    End Property

    Public Property UrlWsCaricaDocumenti_Produzione As String
        Get
            Return mUrlWsCaricaDocumenti_Produzione
        End Get
        Set(value As String)
            mUrlWsCaricaDocumenti_Produzione = value
        End Set
    End Property

    Public Property UrlWsCaricaDocumenti_Test As String
        Get
            Return mUrlWsCaricaDocumenti_Test
        End Get
        Set(value As String)
            mUrlWsCaricaDocumenti_Test = value
        End Set
    End Property

    Public Function CaricaQuoteIscrittiRiscossiEregistratiVelvizo(pCodiceFiscale As String,
                                                           pDataVersamento As Date,
                                                           <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)> pImporto As Decimal,
                                                           pAnno As Integer,
                                                           pDataScadenza As Date,
                                                           pCausale As String,
                                                           ByRef pRetError As String) As Boolean

        Dim lWS As ObviDexVelvizoCaricaDoc.CaricaDocumentiClient = Nothing
        pRetError = ""
        Try

            lWS = GetWsVelvizoCaricaDoc()
            pRetError = ""
            Return lWS.CaricaQuoteIscrittiRiscossiEregistrati(pRetError, User, Password, pCodiceFiscale, pDataVersamento, pImporto, pAnno, pDataScadenza, pCausale)

        Catch ex As Exception

            Dim lExtraInfo As String = " - pRetError = " & pRetError
            lExtraInfo &= " - pCodiceFiscale = " & VeryCommonCommands.NullToString(pCodiceFiscale, "")
            lExtraInfo &= " - pDataVersamento = " & VeryCommonCommands.NullToString(pDataVersamento, "")
            lExtraInfo &= " - pImporto = " & VeryCommonCommands.NullToString(pImporto, "")
            lExtraInfo &= " - pAnno = " & VeryCommonCommands.NullToString(pAnno, "")
            lExtraInfo &= " - pDataScadenza = " & VeryCommonCommands.NullToString(pDataScadenza, "")
            lExtraInfo &= " - pCausale = " & VeryCommonCommands.NullToString(pCausale, "")
            lExtraInfo &= " - EndPoint = " & VeryCommonCommands.NullToString(If(UsaServerDiTest, UrlWsCaricaDocumenti_Test, UrlWsCaricaDocumenti_Produzione), "")

            Throw New Exception(ManageError(ex, lExtraInfo), ex)

        Finally
            VeryCommonCommands.CloseClient(lWS)
        End Try

    End Function

    Private Function ManageError(ex As Exception, Optional pExtraInfo As String = "") As String

        Try

            Dim lRetErrorMessage As String = ""
            If pExtraInfo <> "" Then lRetErrorMessage &= pExtraInfo & vbCrLf

            lRetErrorMessage &= ErrorLog.GetMethodName(2) & " - ex.Message = " & ex.Message

            mLastErrorMessage = lRetErrorMessage
            mLastErrorDump = ErrorLog.GetFullExceptionErrorDump(ex)

            VeryCommonCommands.Log(ex, lRetErrorMessage, True)

            ManageError = lRetErrorMessage

        Catch exx As Exception
            mLastErrorMessage = "Errore nella gestione del messaggio di errore"
            mLastErrorDump = exx.ToString
            Return exx.ToString
        End Try


    End Function

End Class
