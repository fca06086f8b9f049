' Calls a remote PDF generator service for COM callers and saves the PDF it returns. Each public
' Create method builds a new client through GetWSclient, which reads UsaServerDiTest and the two
' URL properties at that moment, so these must be set before the call they should affect. The
' client sends the creditor code, the service code, the position and an application GUID, then
' writes the returned bytes to the given path. One variant writes the full PDF to a temp file and
' keeps only page 2, using the PDFOne library. Each failure goes through ManageError, which
' records LastErrorMessage and LastErrorDump and logs the error; the method then throws a new
' exception that wraps the original. LorlavioPagoPa_Servizio is a separate data class that copies
' a service code and description out of the proxy type. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.ServiceModel
Imports VB56Webservice.Lorlavio
Imports Gnostice.PDFOne
Imports System.IO
Imports VB56UtilsDotNet.clsVarie


<ComClass(LorlavioPagoPa_Servizio.ClassId, LorlavioPagoPa_Servizio.InterfaceId, LorlavioPagoPa_Servizio.EventsId)> _
Public Class LorlavioPagoPa_Servizio

#Region "COM GUIDs"
    ''' <summary>
    ''' These GUIDs are this class's identity in COM registration; changing them breaks clients that
    ''' are already bound.
    ''' </summary>
    Public Const ClassId As String = "6FC1047E-FD59-413C-99BC-E3AD378BD3A1"
    Public Const InterfaceId As String = "F726FE6B-AFCB-4197-8F8E-0D9685F7D4F8"
    Public Const EventsId As String = "F99C364A-E2D5-4446-977B-48D6657EBB2A"
#End Region

#Region "Proprietà"

    Private CodiceServizioField As String
    Private DescrizioneField As String
#End Region

    Sub New()
    End Sub

    ''' <summary>
    ''' Copies both values straight from the proxy object; a Nothing argument throws
    ''' NullReferenceException.
    ''' </summary>
    Sub New(p As VB56Webservice.LorlaVioDigitBusDeliver.Servizio)
        With p
            CodiceServizioField = p.CodiceServizio
            DescrizioneField = p.Descrizione
        End With
    End Sub

    '
    '   Proprietà
    '
    Public Property CodiceServizio As String
        Get
            Return CodiceServizioField
        End Get
        Set(ByVal value As String)
            ' Guard compares instances, not text; the resulting value is the same either way.
            If Not Object.ReferenceEquals(CodiceServizioField, value) Then
                CodiceServizioField = value
            End If
        End Set
    End Property

    Public Property Descrizione As String
        Get
            Return DescrizioneField
        End Get
        Set(ByVal value As String)
            If Not Object.ReferenceEquals(DescrizioneField, value) Then
                DescrizioneField = value
            End If
        End Set
    End Property

End Class

<ComClass(LorlavioWS.ClassId, LorlavioWS.InterfaceId, LorlavioWS.EventsId)> _
Public Class LorlavioWS

#Region "COM GUIDs"
    Public Const ClassId As String = "398427E8-7DFF-44AF-8C9C-692A96C58721"
    Public Const InterfaceId As String = "E8C41E39-C482-45E4-8E7F-86897B967189"
    Public Const EventsId As String = "05308BB8-8DE3-4E3A-A2A5-421BB124E45B"
#End Region

    ''' <summary>
    ''' Passed to every PDFDocument constructor in this class.
    ''' </summary>
    Private Const PDFOneCode As String = "PDFONE-LICENSE-KEY-PLACEHOLDER"

    ''' <summary>
    ''' Overwritten by ManageError on each failure and never cleared on success, so it may describe
    ''' an earlier call.
    ''' </summary>
    Private mLastErrorMessage As String
    Private mLastErrorDump As String
    ''' <summary>
    ''' With the default False, every call goes to the production endpoint.
    ''' </summary>
    Private mUsaServerDiTest As Boolean = False
    Private mUrlWsTest As String = "https://generatorpdf.integrazione.plugandpay.it/GeneratorPdf.svc"
    Private mUrlWsProduzione As String = "https://generatorpdf.plugandpay.it/GeneratorPdf.svc"

    Sub New()
    End Sub

    Public Property LastErrorMessage As String
        Get
            Return mLastErrorMessage
        End Get
        Set(ByVal value As String)
            mLastErrorMessage = value
        End Set
    End Property

    Public Property LastErrorDump As String
        Get
            Return mLastErrorDump
        End Get
        Set(ByVal value As String)
            mLastErrorDump = value
        End Set
    End Property

    Private Function GetWSclient() As GeneratorPdfBytesClient
        VeryCommonCommands.ForceTls12()
        ' The binding starts with no security and is then switched to Transport, which means HTTPS
        ' without client credentials; WCF rejects a non-https endpoint address in this mode.
        Dim binding As New BasicHttpBinding(BasicHttpSecurityMode.None)
        binding.Name = "BasicHttpBinding_IGeneratorPdfBytes"
        binding.Security.Mode = BasicHttpSecurityMode.Transport
        binding.Security.Transport.ClientCredentialType = HttpClientCredentialType.None
        ' The large limits let big PDF byte arrays through, since the WCF defaults for received
        ' message size and array length are far smaller; with buffered transfer, MaxBufferSize
        ' must match MaxReceivedMessageSize.
        binding.MaxBufferSize = 100000000
        binding.MaxReceivedMessageSize = 100000000
        binding.MaxBufferPoolSize = 100000000
        binding.ReaderQuotas.MaxArrayLength = 100000000
        Dim endpoint As EndpointAddress
        ' The endpoint is chosen again on every call, so toggling UsaServerDiTest between calls
        ' takes effect at once.
        If UsaServerDiTest Then
            endpoint = New EndpointAddress(UrlWsTest)
        Else
            endpoint = New EndpointAddress(UrlWsProduzione)
        End If
        Return New GeneratorPdfBytesClient(binding, endpoint)
    End Function

    ''' <summary>
    ''' Fetches the payment notice PDF and writes all of it to pPdfSaveFilename.
    ''' </summary>
    Public Sub CreatePdfAvviso(pCodiceEnteCreditore As String, pCodiceServizio As String, pIdentificativoPosizione As String, pIdApplicazione As String, pPdfSaveFilename As String)
        Dim client As GeneratorPdfBytesClient = Nothing
        Try
            client = GetWSclient()
            Dim richiesta As New RichiestaCreaAvvisoPdf()
            ' Both codes are trimmed but the position identifier is sent as given; a Nothing
            ' argument throws inside the Try and is reported through ManageError.
            richiesta.codiceEnteCreditore = pCodiceEnteCreditore.Trim()
            richiesta.codiceServizio = pCodiceServizio.Trim()
            richiesta.identificativoPosizione = pIdentificativoPosizione
            ' Text that is not a valid GUID throws FormatException here, before any network call.
            richiesta.IdApplicazione = New Guid(pIdApplicazione.Trim())
            Dim risposta As RispostaCreaAvvisoPdf = client.CreatePdfAvviso(richiesta)
            ' WriteAllBytes creates the file or overwrites it.
            File.WriteAllBytes(pPdfSaveFilename, risposta.AvvisoPdf)
        Catch ex As Exception
            ' pIdApplicazione is masked as *** (or empty when missing), so its value never reaches
            ' the log or the exception text.
            Dim extraInfo As String = " - pCodiceEnteCreditore = " & VeryCommonCommands.NullToString(pCodiceEnteCreditore, "") & " - pCodiceServizio = " & VeryCommonCommands.NullToString(pCodiceServizio, "") & " - pIdentificativoPosizione = " & VeryCommonCommands.NullToString(pIdentificativoPosizione, "") & " - pIdApplicazione = " & If(String.IsNullOrEmpty(pIdApplicazione), "", "***") & " - pPdfSaveFilename = " & VeryCommonCommands.NullToString(pPdfSaveFilename, "")
            ' The thrown message is the text ManageError builds, and the original exception is
            ' kept as the inner exception.
            Throw New Exception(ManageError(ex, extraInfo), ex)
        Finally
            ' Runs on success and on failure; client is still Nothing if GetWSclient itself threw.
            VeryCommonCommands.CloseClient(client)
        End Try
    End Sub

    ''' <summary>
    ''' Same request as CreatePdfAvviso, but only page 2 of the returned PDF is saved to
    ''' pPdfSaveFilename.
    ''' </summary>
    Public Sub CreatePdfAvviso_SalvaSoloSecondaPagina(pCodiceEnteCreditore As String, pCodiceServizio As String, pIdentificativoPosizione As String, pIdApplicazione As String, pPdfSaveFilename As String)
        ' Stays empty until the temp file exists, so an error raised earlier reports an empty temp
        ' path.
        Dim tempFile As String = ""
        Dim client As GeneratorPdfBytesClient = Nothing
        Try
            client = GetWSclient()
            Dim richiesta As New RichiestaCreaAvvisoPdf()
            richiesta.codiceEnteCreditore = pCodiceEnteCreditore.Trim()
            richiesta.codiceServizio = pCodiceServizio.Trim()
            richiesta.identificativoPosizione = pIdentificativoPosizione
            richiesta.IdApplicazione = New Guid(pIdApplicazione.Trim())
            Dim risposta As RispostaCreaAvvisoPdf = client.CreatePdfAvviso(richiesta)
            ' GetTempFileName creates an empty file on disk, which WriteAllBytes then overwrites.
            tempFile = Path.GetTempFileName()
            File.WriteAllBytes(tempFile, risposta.AvvisoPdf)
            Using doc As New PDFDocument(PDFOneCode)
                doc.Load(tempFile)
                ' "2" is a page-range string that selects the second page only.
                doc.ExtractPagesTo(pPdfSaveFilename, "2")
                doc.Close()
            End Using
            ' The file is deleted only on the success path; after a failure it stays on disk and
            ' its path appears in the error text.
            File.Delete(tempFile)
        Catch ex As Exception
            Dim extraInfo As String = " - pCodiceEnteCreditore = " & VeryCommonCommands.NullToString(pCodiceEnteCreditore, "") & " - pCodiceServizio = " & VeryCommonCommands.NullToString(pCodiceServizio, "") & " - pIdentificativoPosizione = " & VeryCommonCommands.NullToString(pIdentificativoPosizione, "") & " - pIdApplicazione = " & If(String.IsNullOrEmpty(pIdApplicazione), "", "***") & " - pPdfSaveFilename = " & VeryCommonCommands.NullToString(pPdfSaveFilename, "") & " - File PDF temporaneo completo = " & VeryCommonCommands.NullToString(tempFile, "")
            Throw New Exception(ManageError(ex, extraInfo), ex)
        Finally
            VeryCommonCommands.CloseClient(client)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as CreatePdfAvviso, but it requests the RT document and saves RTPdf.
    ''' </summary>
    Public Sub CreatePdfRT(pCodiceEnteCreditore As String, pCodiceServizio As String, pIdentificativoPosizione As String, pIdApplicazione As String, pPdfSaveFilename As String)
        Dim client As GeneratorPdfBytesClient = Nothing
        Try
            client = GetWSclient()
            Dim richiesta As New RichiestaCreaRTPdf()
            richiesta.codiceEnteCreditore = pCodiceEnteCreditore.Trim()
            richiesta.codiceServizio = pCodiceServizio.Trim()
            richiesta.identificativoPosizione = pIdentificativoPosizione
            richiesta.IdApplicazione = New Guid(pIdApplicazione.Trim())
            Dim risposta As RispostaCreaRTPdf = client.CreatePdfRT(richiesta)
            File.WriteAllBytes(pPdfSaveFilename, risposta.RTPdf)
        Catch ex As Exception
            Dim extraInfo As String = " - pCodiceEnteCreditore = " & VeryCommonCommands.NullToString(pCodiceEnteCreditore, "") & " - pCodiceServizio = " & VeryCommonCommands.NullToString(pCodiceServizio, "") & " - pIdentificativoPosizione = " & VeryCommonCommands.NullToString(pIdentificativoPosizione, "") & " - pIdApplicazione = " & If(String.IsNullOrEmpty(pIdApplicazione), "", "***") & " - pPdfSaveFilename = " & VeryCommonCommands.NullToString(pPdfSaveFilename, "")
            Throw New Exception(ManageError(ex, extraInfo), ex)
        Finally
            VeryCommonCommands.CloseClient(client)
        End Try
    End Sub

    ''' <summary>
    ''' GetWSclient reads this on every call to pick the endpoint.
    ''' </summary>
    Public Property UsaServerDiTest As Boolean
        Get
            Return mUsaServerDiTest
        End Get
        Set(ByVal value As Boolean)
            mUsaServerDiTest = value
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

    Public Property UrlWsProduzione As String
        Get
            Return mUrlWsProduzione
        End Get
        Set(ByVal value As String)
            mUrlWsProduzione = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the error text as the extra info (when given), then CRLF, then the calling method
    ''' name and ex.Message; it stores that text, stores a full dump, logs both and returns the text
    ''' for the thrown exception.
    ''' </summary>
    Private Function ManageError(ex As Exception, Optional pExtraInfo As String = "") As String
        Try
            Dim messaggio As String = ""
            ' The Create methods always pass non-empty extra info, so in practice the message
            ' always starts with the parameter list.
            If pExtraInfo <> "" Then
                messaggio = messaggio & pExtraInfo & vbCrLf
            End If
            messaggio = messaggio & ErrorLog.GetMethodName(2) & " - ex.Message = " & ex.Message
            mLastErrorMessage = messaggio
            mLastErrorDump = ErrorLog.GetFullExceptionErrorDump(ex)
            VeryCommonCommands.Log(ex, messaggio, True)
            Return messaggio
        Catch exGestione As Exception
            ' If building the message fails, a fixed message is stored and the handler's own
            ' exception text is returned, so the caller still gets a message to throw.
            mLastErrorMessage = "Errore nella gestione del messaggio di errore"
            mLastErrorDump = exGestione.ToString()
            Return exGestione.ToString()
        End Try
    End Function

End Class
