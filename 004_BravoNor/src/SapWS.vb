' Exposes to COM two calls that post customer master data and invoicing data as XML over HTTP with
' Basic authentication, then read typed replies. SendAnagrafica and SendFatture follow the same
' path: serialize the request with SapSoapHelper.SerializeToXmlStringUtf8, POST it with
' SapSoapHelper.SendSOAPRequest to the URL held in a property, and deserialize the reply into the
' matching response type. User, Password and the URLs must be set before a call. LogXML controls
' logging on success; on failure both texts are always logged, and ManageError records the error
' and wraps it.
Option Compare Text
Imports System.IO
Imports System.Net
Imports System.Runtime.InteropServices
Imports System.ServiceModel.Channels
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization

<ComClass(SapWS.ClassId, SapWS.InterfaceId, SapWS.EventsId)>
Public Class SapWS
    Public Const ClassId As String = "2D3C81C6-9FD5-458C-A425-A6A617018042"
    Public Const InterfaceId As String = "29628155-79A0-4645-BC04-FD22D037BAB5"
    Public Const EventsId As String = "A62EE50B-291A-47E9-911E-152D6362E261"

    '--- Default
    '-------------------------------------
    Private mLastErrorMessage As String = ""
    Private mLastErrorDump As String = ""
    Private mUser As String = ""
    Private mPassword As String = ""
    ''' <summary>
    ''' Defaults that apply unless UrlAnagrafiche or UrlFatture is changed; each URL is also the key
    ''' under which the Basic credential is registered.
    ''' </summary>
    Private mUrlAnagrafiche As String = "https://sap-integration.example/http/AnagraficheClienti"
    Private mUrlFatture As String = "https://sap-integration.example/http/ProcessoDiFatturazione"
    ''' <summary>
    ''' When True, the request and reply texts are logged on successful calls too.
    ''' </summary>
    Private mLogXML As Boolean = False

#Region "Proprieta'"
    Property LastErrorMessage As String
        Get
            Return Me.mLastErrorMessage
        End Get
        Set(value As String)
            Me.mLastErrorMessage = value
        End Set
    End Property
    Public Property LastErrorDump As String
        Get
            Return Me.mLastErrorDump
        End Get
        Set(value As String)
            Me.mLastErrorDump = value
        End Set
    End Property
    Public Property User As String
        Get
            Return Me.mUser
        End Get
        Set(value As String)
            Me.mUser = value
        End Set
    End Property
    Public Property Password As String
        Get
            Return Me.mPassword
        End Get
        Set(value As String)
            Me.mPassword = value
        End Set
    End Property

    Public Property UrlAnagrafiche As String
        Get
            Return Me.mUrlAnagrafiche
        End Get
        Set(value As String)
            Me.mUrlAnagrafiche = value
        End Set
    End Property
    Public Property UrlFatture As String
        Get
            Return Me.mUrlFatture
        End Get
        Set(value As String)
            Me.mUrlFatture = value
        End Set
    End Property
    Public Property LogXML As Boolean
        Get
            Return Me.mLogXML
        End Get
        Set(value As Boolean)
            Me.mLogXML = value
        End Set
    End Property
#End Region

    Public Function SendAnagrafica(pSapAnag As SapAnag.AnagraficaClienti) As SapAnag.AnagraficaClienti_Response
        ' Declared outside the Try so the Catch can log whatever was produced; a value still empty
        ' there shows the failure happened before that step.
        Dim vRequest As String = ""
        Dim vRetResponse As String = ""
        Try
            vRequest = SapSoapHelper.SerializeToXmlStringUtf8(pSapAnag)

            If Me.LogXML = True Then
                LogMessage2("Request" & vbCrLf & vRequest, True)
            End If

            vRetResponse = ""
            SapSoapHelper.SendSOAPRequest(Me.UrlAnagrafiche,
                                          vRequest,
                                          Me.mUser,
                                          Me.mPassword,
                                          vRetResponse)

            If Me.LogXML = True Then
                LogMessage2("Response" & vbCrLf & vRetResponse, True)
            End If

            Dim vRetValue As SapAnag.AnagraficaClienti_Response

            ' The whole reply text is deserialized directly as the response type, so its root
            ' element must match that type's XML root, since no envelope is stripped here. An
            ' empty reply makes Deserialize throw, and that exception reaches the Catch.
            Using vSr = New StringReader(vRetResponse)
                Dim vSerializer = New XmlSerializer(GetType(SapAnag.AnagraficaClienti_Response))
                vRetValue = DirectCast(vSerializer.Deserialize(vSr), SapAnag.AnagraficaClienti_Response)
            End Using

            Return vRetValue
        Catch ex As Exception
            ' Logged unconditionally here, regardless of LogXML.
            LogMessage2("Request" & vbCrLf & vRequest, True)
            LogMessage2("Response" & vbCrLf & vRetResponse, True)
            Throw New Exception(Me.ManageError(ex), ex)
        End Try
    End Function

    ''' <summary>
    ''' Same steps as SendAnagrafica, using the invoicing types and UrlFatture.
    ''' </summary>
    Public Function SendFatture(pSapFatt As SapFatt.ProcessoDiFatturazione) As SapFatt.ProcessoDiFatturazione_Response
        Dim vRequest As String = ""
        Dim vRetResponse As String = ""
        Try
            vRequest = SapSoapHelper.SerializeToXmlStringUtf8(pSapFatt)

            If Me.LogXML = True Then
                LogMessage2("Request" & vbCrLf & vRequest, True)
            End If

            vRetResponse = ""
            SapSoapHelper.SendSOAPRequest(Me.UrlFatture,
                                          vRequest,
                                          Me.mUser,
                                          Me.mPassword,
                                          vRetResponse)

            If Me.LogXML = True Then
                LogMessage2("Response" & vbCrLf & vRetResponse, True)
            End If

            Dim vRetValue As SapFatt.ProcessoDiFatturazione_Response

            Using vSr = New StringReader(vRetResponse)
                Dim vSerializer = New XmlSerializer(GetType(SapFatt.ProcessoDiFatturazione_Response))
                vRetValue = DirectCast(vSerializer.Deserialize(vSr), SapFatt.ProcessoDiFatturazione_Response)
            End Using

            Return vRetValue
        Catch ex As Exception
            LogMessage2("Request" & vbCrLf & vRequest, True)
            LogMessage2("Response" & vbCrLf & vRetResponse, True)
            Throw New Exception(Me.ManageError(ex), ex)
        End Try
    End Function

#Region "Gestione Errori"
    Private Function ManageError(ex As Exception, Optional pExtraInfo As String = "") As String
        Try
            Dim vWSEx As WebException
            Dim vResponseText As String
            Dim vRetValue As String = ""

            If pExtraInfo <> "" Then
                vRetValue &= pExtraInfo & vbCrLf
            End If
            vRetValue &= ErrorLog.GetMethodName(2) & " - ex.Message = " & ex.Message

            ' HttpWebRequest.GetResponse throws WebException for error statuses, with the server
            ' reply attached, and that body is put in front. For example, an error reply with body
            ' X gives "Response (error): X", a blank line, then the method line.
            If TypeOf ex Is WebException AndAlso CType(ex, WebException).Response IsNot Nothing Then
                vWSEx = CType(ex, WebException)
                vResponseText = ""

                Try
                    Using vReader As StreamReader = New StreamReader(vWSEx.Response.GetResponseStream())
                        vResponseText = vReader.ReadToEnd()
                    End Using
                Catch ex2 As Exception
                End Try

                vRetValue = "Response (error): " & vResponseText & "" & vbCrLf & vbCrLf &
                            vRetValue
            End If

            Me.mLastErrorMessage = vRetValue
            Me.mLastErrorDump = ErrorLog.GetFullExceptionErrorDump(ex)

            Log(ex, vRetValue, True)
            Return vRetValue
        Catch ex3 As Exception
            Me.mLastErrorMessage = "Errore nella gestione del messaggio di errore"
            Me.mLastErrorDump = ex3.ToString
            Return ex3.ToString
        End Try
    End Function
#End Region
End Class

''' <summary>
''' ComVisible(False) keeps these shared helpers out of the COM interface.
''' </summary>
<ComVisible(False)>
Public Class SapSoapHelper
    ''' <summary>
    ''' The cache maps this URL to the Basic scheme only, so the credential is offered just for that
    ''' URI prefix and scheme.
    ''' </summary>
    Private Shared Function GetCredential(pUrl As String, pUser As String, pPassword As String) As CredentialCache
        Dim vCredentialCache As New CredentialCache From
            {
                {New Uri(pUrl), "Basic", New NetworkCredential(pUser, pPassword)}
            }
        Return vCredentialCache
    End Function

    Public Shared Sub SendSOAPRequest(pUrl As String,
                                      pRequestXml As String,
                                      pUser As String,
                                      pPassword As String,
                                      ByRef pRetResponse As String)

        ' ForceTls12 runs before the request object is created.
        ForceTls12()

        Dim vWebRequest As HttpWebRequest = DirectCast(WebRequest.Create(pUrl), HttpWebRequest)
        vWebRequest.ContentType = "text/xml"
        vWebRequest.Accept = "text/xml"
        vWebRequest.Method = "POST"
        vWebRequest.Credentials = GetCredential(pUrl, pUser, pPassword)
        vWebRequest.PreAuthenticate = True
        ' Setting Expect100Continue to False sends the body at once instead of waiting for an
        ' interim 100-Continue reply.
        vWebRequest.ServicePoint.Expect100Continue = False

        '--- Scrittura dei dati
        Using vStream As Stream = vWebRequest.GetRequestStream()
            ' UTF8Encoding(False) encodes without a byte order mark, so the body starts directly
            ' with the XML declaration.
            Dim vMssXmlByte() As Byte = New UTF8Encoding(False).GetBytes(pRequestXml)
            vStream.Write(vMssXmlByte, 0, vMssXmlByte.Length)
        End Using

        '--- Svolgimento della richiesta e acquisizione della risposta
        Dim vResponseXml As String = ""
        ' GetResponse throws WebException on error statuses and timeouts, and the exception
        ' propagates to the calling method's ManageError.
        Using vWebResponse As WebResponse = vWebRequest.GetResponse()
            Using vStreamReader As StreamReader = New StreamReader(vWebResponse.GetResponseStream())
                vResponseXml = vStreamReader.ReadToEnd()
            End Using
        End Using

        ' Assigned only after the full reply is read, so on failure the caller's variable keeps
        ' its earlier value.
        pRetResponse = vResponseXml
    End Sub

    ''' <summary>
    ''' The XmlSerializer is built from the type parameter, not the runtime type of pDati. Output is
    ''' indented, and the empty prefix and namespace pair suppresses the default xsi and xsd
    ''' declarations on the root.
    ''' </summary>
    Public Shared Function SerializeToXmlStringUtf8(Of TTipoDaSerializzare)(pDati As TTipoDaSerializzare) As String
        Dim vSettings As New XmlWriterSettings
        vSettings.Indent = True
        vSettings.Encoding = Encoding.UTF8

        Using vMs As New System.IO.MemoryStream
            Dim vWriter As XmlWriter = XmlWriter.Create(vMs, vSettings)
            Dim vS As New XmlSerializerNamespaces
            vS.Add("", "")
            Dim vSerializer As New XmlSerializer(GetType(TTipoDaSerializzare))
            vSerializer.Serialize(vWriter, pDati, vS)
            ' With Encoding.UTF8 in the settings, the writer puts a byte order mark in the stream.
            ' Decoding the bytes keeps it as a leading U+FEFF character, which RemoveUtf8Bom then
            ' strips.
            Return RemoveUtf8Bom(New Text.UTF8Encoding(False).GetString(vMs.ToArray))
        End Using
    End Function

    Private Shared Function RemoveUtf8Bom(pSt As String) As String
        ' The preamble bytes decode to the single byte order mark character. After the check, null
        ' characters anywhere in the text are also removed.
        Dim vBom As String = System.Text.Encoding.UTF8.GetString(System.Text.Encoding.UTF8.GetPreamble())

        If pSt.StartsWith(vBom) Then
            pSt = pSt.Remove(0, vBom.Length)
        End If

        Return pSt.Replace(vbNullChar, "")
    End Function
End Class
