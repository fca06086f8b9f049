' Helpers for a WCF client layer that also serves VB6 and VBA callers. A family of NullTo*
' functions turns Nothing, DBNull and empty Nullable values into a caller-chosen default before
' converting. Thin wrappers route logging to ErrorLog. CloseClient ends a service client. The
' credentials classes form a chain: the credentials create a token manager, which always builds a
' WS-Security 1.1 token serializer. Two endpoint behaviors each add a message inspector to the
' client runtime. One removes a named element from every outgoing request body, and the other logs
' each request and reply through LogMessage2.
Option Compare Text

Imports System.Data.SqlClient
Imports System.IO
Imports Gnostice.PDFOne
Imports Gnostice.PDFOne.PDF
Imports Gnostice.PDFOne.Barcodes
Imports Gnostice.PDFOne.Forms
Imports Gnostice.PDFOne.Annotations
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.ComponentModel
Imports System.ServiceModel
Imports System.IdentityModel.Selectors
Imports System.Security.Cryptography
Imports System.ServiceModel.Dispatcher
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Security
Imports Gnostice.PDFOne.Operations
Imports MicroRei.MR.sys
Imports VB56UtilsDotNet.VB56UtilsDotNet
Imports Chilkat


<System.Runtime.InteropServices.ComVisible(False)> _
Public Class Vb6const

    ''' <summary>
    ''' MinInteger is -2147483648, the smallest Integer, and MinDate is the first day of 1900; both
    ''' are exposed as compile-time constants.
    ''' </summary>
    Public Const MinInteger As Integer = Integer.MinValue
    Public Const MinCurrency As Decimal = -922337203685477D
    Public Const MinDate As Date = #1/1/1900#

End Class

''' <summary>
''' Boolean facoltativo per i client VB6: eNothing = non indicato; eFalse ed eTrue valgono 0 e -1
''' come False e True di VB6, quindi CBool li converte.
''' </summary>
Public Enum enNullableBoolean
    eFalse = 0
    eTrue = -1
    ''' <summary>
    ''' eNothing is 1, and CBool(1) is True, so callers must test for eNothing before converting
    ''' with CBool, or "not given" will read as True.
    ''' </summary>
    eNothing = 1
End Enum

<System.Runtime.InteropServices.ComVisible(False)> _
Module VeryCommonCommands

    ''' <summary>
    ''' Forwards its arguments unchanged to ErrorLog, so code in this module can log without
    ''' qualifying the class.
    ''' </summary>
    Public Sub Log(ByVal ex As Exception, Optional ByVal ErrorDescription As String = "", Optional LogAllStack As Boolean = True)
        ErrorLog.Log(ex, ErrorDescription, LogAllStack)
    End Sub

    Public Sub LogMessage(ByVal Titolo As String, Optional ByVal Descrizione As String = "")
        ErrorLog.LogMessage(Titolo, Descrizione)
    End Sub

    Public Sub LogMessage2(ByVal pString As String, Optional ByVal pIncludeDateTime As Boolean = False)
        ErrorLog.LogMessage2(pString, pIncludeDateTime)
    End Sub

    ' Returns Nothing or an Int
    Public Function NullToNullableInt(ByVal pIntegerObj As Object) As Integer?
        Return NullToNullableInt(pIntegerObj, False)
    End Function
    ''' <summary>
    ''' With the flag set, a blank or whitespace-only string gives Nothing; without it, CInt("")
    ''' throws. CInt rounds fractions, so "2.6" gives 3, and non-numeric text throws
    ''' InvalidCastException.
    ''' </summary>
    Public Function NullToNullableInt(ByVal pIntegerObj As Object, ByVal pEmprtyStringAsNull As Boolean) As Integer?
        If pIntegerObj Is Nothing Then
            Return Nothing
        ElseIf TypeOf pIntegerObj Is DBNull Then
            Return Nothing
        ElseIf pEmprtyStringAsNull Then
            If NullToString(pIntegerObj).Trim = "" Then Return Nothing Else Return CInt(pIntegerObj)
        Else
            Dim j As Integer? = CInt(pIntegerObj)
            Return j
        End If
    End Function

    ' Returns Nothing or a Date
    Public Function NullToNullableDate(ByVal pDateObj As Object, ByVal pEmprtyStringAsNull As Boolean) As Date?
        If pDateObj Is Nothing Then
            Return Nothing
        ElseIf TypeOf pDateObj Is DBNull Then
            Return Nothing
        ElseIf pEmprtyStringAsNull Then
            If NullToString(pDateObj).Trim = "" Then Return Nothing Else Return CDate(pDateObj)
        Else
            Dim j As Date? = CDate(pDateObj)
            Return j
        End If
    End Function

    ' Returns 0
    Public Function NullToDecimal(ByVal pDecimalObj As Object, Optional ByVal pReturnValueOnDBNullOrNothing As Decimal = 0) As Decimal
        If pDecimalObj Is Nothing Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf TypeOf pDecimalObj Is DBNull Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf IsNullableWithoutValue(pDecimalObj) Then
            Return pReturnValueOnDBNullOrNothing
        Else
            Return CDec(pDecimalObj)
        End If
    End Function

    Public Function NullToDouble(ByVal pDoubleObj As Object, Optional ByVal pReturnValueOnDBNullOrNothing As Double = 0) As Double
        If pDoubleObj Is Nothing Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf TypeOf pDoubleObj Is DBNull Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf IsNullableWithoutValue(pDoubleObj) Then
            Return pReturnValueOnDBNullOrNothing
        Else
            Return CDbl(pDoubleObj)
        End If
    End Function

    Public Function NullToSingle(ByVal pSingleObj As Object, Optional ByVal pReturnValueOnDBNullOrNothing As Single = 0) As Single
        If pSingleObj Is Nothing Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf TypeOf pSingleObj Is DBNull Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf IsNullableWithoutValue(pSingleObj) Then
            Return pReturnValueOnDBNullOrNothing
        Else
            Return CType(pSingleObj, Single)
        End If
    End Function
    ''' <summary>
    ''' Any non-null value goes through CType, so nonzero numbers give True and strings must read
    ''' "True" or "False".
    ''' </summary>
    Public Function NullToBool(ByVal pBooleanObj As Object, Optional ByVal pReturnValueOnDBNullOrNothing As Boolean = False) As Boolean
        If pBooleanObj Is Nothing Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf TypeOf pBooleanObj Is DBNull Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf IsNullableWithoutValue(pBooleanObj) Then
            Return pReturnValueOnDBNullOrNothing
        Else
            Return CType(pBooleanObj, Boolean)
        End If
    End Function
    Public Function NullToBool(ByVal pBooleanNullable As Boolean?, Optional ByVal pReturnValueOnDBNullOrNothing As Boolean = False) As Boolean
        If Not pBooleanNullable.HasValue Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf pBooleanNullable Is Nothing Then
            Return pReturnValueOnDBNullOrNothing
        Else
            Return pBooleanNullable.Value
        End If
    End Function
    ''' <summary>
    ''' Only DBNull is replaced; Nothing passes through as Nothing even when a replacement value is
    ''' given.
    ''' </summary>
    Public Function NullToNothing(ByVal pObj As Object, Optional ByVal pReturnValueOnDBNull As Object = Nothing) As Object
        If TypeOf pObj Is DBNull Then Return pReturnValueOnDBNull Else Return pObj
    End Function
    ' devo fare cosi per chiamare la funzione da VBA
    Public Function NullToZero(ByVal pObj As Object, <System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.DefaultParameterValue("")> ByVal pReturnValueOnDBNullOrNothing As Object) As Object
        If pObj Is Nothing Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf TypeOf pObj Is DBNull Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf IsNullableWithoutValue(pObj) Then
            Return pReturnValueOnDBNullOrNothing
        Else
            Return pObj
        End If
    End Function
    ''' <summary>
    ''' A string is returned exactly as given, untrimmed; other values use ToString, so numbers and
    ''' dates follow the current culture.
    ''' </summary>
    Public Function NullToString(ByVal pObj As Object, Optional ByVal pReturnValueOnDBNullOrNothing As String = "") As String
        If pObj Is Nothing Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf TypeOf pObj Is DBNull Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf IsNullableWithoutValue(pObj) Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf TypeOf pObj Is String Then
            Return CType(pObj, String)
        Else
            Return pObj.ToString()
        End If
    End Function
    ''' <summary>
    ''' Strings are returned before the IsDate test, so text that looks like a date is not
    ''' reformatted; only non-string values that IsDate accepts go through ToShortDateString.
    ''' </summary>
    Public Function NullToShortDateString(ByVal pObj As Object, Optional ByVal pReturnValueOnDBNullOrNothing As String = "") As String
        If pObj Is Nothing Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf TypeOf pObj Is DBNull Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf IsNullableWithoutValue(pObj) Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf TypeOf pObj Is String Then
            Return CType(pObj, String)
        ElseIf IsDate(pObj) Then
            Return CDate(pObj).ToShortDateString
        Else
            Return pObj.ToString()
        End If
    End Function
    ''' <summary>
    ''' The default of -1 keeps a stored 0 distinguishable from a missing value.
    ''' </summary>
    Public Function NullToInt(ByVal pIntegerObj As Object, Optional ByVal pReturnValueOnDBNullOrNothing As Integer = -1) As Integer
        If pIntegerObj Is Nothing Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf TypeOf pIntegerObj Is DBNull Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf IsNullableWithoutValue(pIntegerObj) Then
            Return pReturnValueOnDBNullOrNothing
        Else
            Return CInt(pIntegerObj)
        End If
    End Function

    Public Function NullToLong(ByVal pLongObj As Object, Optional ByVal pReturnValueOnDBNullOrNothing As Long = -1) As Long
        If pLongObj Is Nothing Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf TypeOf pLongObj Is DBNull Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf IsNullableWithoutValue(pLongObj) Then
            Return pReturnValueOnDBNullOrNothing
        Else
            Return CLng(pLongObj)
        End If
    End Function
    Public Function NullToDateString(ByVal pDateObj As Object, Optional ByVal pDateFormat As DateFormat = DateFormat.ShortDate, Optional ByVal pReturnValueOnDBNullOrNothing As String = "") As String
        If pDateObj Is Nothing Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf TypeOf pDateObj Is DBNull Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf IsNullableWithoutValue(pDateObj) Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf NullToString(pDateObj).Trim = "" Then
            Return pReturnValueOnDBNullOrNothing
        Else
            Return FormatDateTime(CDate(pDateObj), pDateFormat)
        End If
    End Function

    ''' <summary>
    ''' There is no built-in default, so the caller always decides what a missing date becomes.
    ''' </summary>
    Public Function NullToDate(ByVal pDateObj As Object, ByVal pReturnValueOnDBNullOrNothing As Date) As Date
        If pDateObj Is Nothing Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf TypeOf pDateObj Is DBNull Then
            Return pReturnValueOnDBNullOrNothing
        ElseIf IsNullableWithoutValue(pDateObj) Then
            Return pReturnValueOnDBNullOrNothing
        Else
            Return CDate(pDateObj)
        End If
    End Function
    Public Function IsNullOrEmpty(ByVal pCollection As ICollection) As Boolean
        Return pCollection Is Nothing OrElse pCollection.Count = 0
    End Function
    ''' <summary>
    ''' pObj must not be Nothing, because GetType would throw; every caller here tests for Nothing
    ''' first. It returns True only when the runtime type is generic with exactly one type argument
    ''' equal to the Nullable class and its HasValue property reads False; any other type gives
    ''' False.
    ''' </summary>
    Public Function IsNullableWithoutValue(ByVal pObj As Object) As Boolean
        If pObj.GetType().IsGenericType AndAlso pObj.GetType().GetGenericArguments().Length = 1 AndAlso pObj.GetType().GetGenericArguments()(0) Is GetType(Nullable) Then
            Return Not CBool(pObj.GetType().GetProperty("HasValue", GetType(Boolean)).GetValue(pObj, Nothing))
        Else
            Return False
        End If
    End Function
    Public Function IsNullableType(ByVal pObj As Object) As Boolean
        Return pObj.GetType().IsGenericType AndAlso pObj.GetType().GetGenericArguments().Length = 1 AndAlso pObj.GetType().GetGenericArguments()(0) Is GetType(Nullable)
    End Function

    Public Function IsNullOrNothing(ByVal pObj As Object) As Boolean
        Return pObj Is Nothing OrElse TypeOf pObj Is DBNull OrElse IsNullableWithoutValue(pObj)
    End Function
    ''' <summary>
    ''' With the flag set, strings made only of whitespace, such as "  ", also count as null;
    ''' without it, the result matches the one-argument overload.
    ''' </summary>
    Public Function IsNullOrNothing(ByVal pObj As Object, ByVal pEmptyStringAreLikeNull As Boolean) As Boolean
        If pEmptyStringAreLikeNull Then
            Return pObj Is Nothing _
                OrElse TypeOf pObj Is DBNull _
                OrElse IsNullableWithoutValue(pObj) OrElse _
                        (TypeOf pObj Is String AndAlso (CStr(pObj) = String.Empty OrElse CStr(pObj).Trim() = ""))
        Else
            Return pObj Is Nothing OrElse TypeOf pObj Is DBNull OrElse IsNullableWithoutValue(pObj)
        End If
    End Function
    ''' <summary>
    ''' This gives the same result as IsNullOrNothing(pObj, True).
    ''' </summary>
    Public Function IsNullOrNothingOrEmptyString(ByVal pObj As Object) As Boolean
        Return pObj Is Nothing _
            OrElse TypeOf pObj Is DBNull _
            OrElse IsNullableWithoutValue(pObj) OrElse _
                    (TypeOf pObj Is String AndAlso (CStr(pObj) = String.Empty OrElse CStr(pObj).Trim() = ""))
    End Function

    ''' <summary>
    ''' Call it before opening the connections it should govern, because the protocol setting
    ''' applies to connections created afterwards.
    ''' </summary>
    Public Sub ForceTls12()
        Try
            ' The assignment replaces the process-wide protocol set rather than adding to it. If
            ' the runtime rejects the value, the error is swallowed and the previous setting stays.
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closes a service client once its call is done; a faulted client, or one that fails to
    ''' close, is aborted instead.
    ''' </summary>
    Public Sub CloseClient(ByVal pClient As ICommunicationObject)
        If pClient Is Nothing Then Return
        Try
            ' Closing a faulted channel throws, so a faulted client goes straight to Abort.
            If pClient.State = CommunicationState.Faulted Then
                pClient.Abort()
            Else
                pClient.Close()
            End If
        Catch
            ' Abort releases the channel when Close fails, for example on a timeout. The exception
            ' is swallowed, so callers never see close failures.
            pClient.Abort()
        End Try
    End Sub

End Module

<System.Runtime.InteropServices.ComVisible(False)> _
Public Class LanrarenWs_Utils_CustomCredentials
    Inherits System.ServiceModel.Description.ClientCredentials
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' This copy constructor serves CloneCore, so a clone starts from the settings of the instance
    ''' it copies.
    ''' </summary>
    Protected Sub New(ByVal cc As LanrarenWs_Utils_CustomCredentials)
        MyBase.New(cc)
    End Sub

    ' Create the "factory object"
    Public Overrides Function CreateSecurityTokenManager() As System.IdentityModel.Selectors.SecurityTokenManager
        ' WCF asks the credentials for their token manager; returning the custom manager is what
        ' puts the custom serializer into use.
        Return New LanrarenWs_Utils_CustomSecurityTokenManager(Me)
    End Function

    ' Merely returns a new object of this class
    Protected Overrides Function CloneCore() As System.ServiceModel.Description.ClientCredentials
        ' WCF works on clones of client credentials. Returning the derived type keeps
        ' CreateSecurityTokenManager overridden in every copy, so the custom token manager is not
        ' lost.
        Return New LanrarenWs_Utils_CustomCredentials(Me)
    End Function
End Class
'*************************************************************
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class LanrarenWs_Utils_CustomSecurityTokenManager
    Inherits System.ServiceModel.ClientCredentialsSecurityTokenManager

    Public Sub New(ByVal cred As LanrarenWs_Utils_CustomCredentials)
        ' Just call the base class's constructor...
        MyBase.New(cred)
    End Sub

    ' Create the "factory object"
    Public Overrides Function CreateSecurityTokenSerializer(ByVal version As System.IdentityModel.Selectors.SecurityTokenVersion) As System.IdentityModel.Selectors.SecurityTokenSerializer
        ' The requested version argument is ignored, so tokens are always serialized as
        ' WS-Security 1.1, whatever the binding asks for.
        Return New LanrarenWs_Utils_CustomTokenSerializer(System.ServiceModel.Security.SecurityVersion.WSSecurity11)
    End Function
End Class

''' <summary>
''' Serializzatore dei token WS-Security nella versione indicata.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class LanrarenWs_Utils_CustomTokenSerializer
    Inherits WSSecurityTokenSerializer

    Public Sub New(ByVal sv As SecurityVersion)
        MyBase.New(sv)
    End Sub
End Class
'**************************************************************************

<System.Runtime.InteropServices.ComVisible(False)> _
Public Class WsXmBehaviorEditor
    Implements IEndpointBehavior

    ''' <summary>
    ''' The value is copied into the inspector when the behavior is applied, so it must be set
    ''' before the client's channel opens; later changes do not reach the inspector.
    ''' </summary>
    Property TagToRemove As String

    ''' <summary>
    ''' Validate, AddBindingParameters and ApplyDispatchBehavior are left empty because only the
    ''' client runtime is changed.
    ''' </summary>
    Public Sub Validate(ByVal endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
    End Sub
    Public Sub AddBindingParameters(ByVal endpoint As ServiceEndpoint, ByVal bindingParameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
    End Sub

    Public Sub ApplyDispatchBehavior(ByVal endpoint As ServiceEndpoint, ByVal endpointDispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
    End Sub
    Public Sub ApplyClientBehavior(ByVal endpoint As ServiceEndpoint, ByVal clientRuntime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
        ' Imposto il TagToRemove e inserisco l'Ispector nel runtime client
        Dim newinspector As New WsXmlClientEditor
        newinspector.TagToRemove = Me.TagToRemove

        clientRuntime.MessageInspectors.Add(newinspector)
    End Sub
End Class

''' <summary>
''' Con LogXML: aggiunge al runtime client il WsXmlClientInspector, che scrive nel log richiesta e risposta.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class WsXmBehaviorInspector
    Implements IEndpointBehavior

    Public Sub Validate(ByVal endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
    End Sub
    Public Sub AddBindingParameters(ByVal endpoint As ServiceEndpoint, ByVal bindingParameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
    End Sub
    Public Sub ApplyDispatchBehavior(ByVal endpoint As ServiceEndpoint, ByVal endpointDispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
    End Sub
    Public Sub ApplyClientBehavior(ByVal endpoint As ServiceEndpoint, ByVal clientRuntime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
        ' The inspector keeps its defaults, so both requests and replies are logged.
        clientRuntime.MessageInspectors.Add(New WsXmlClientInspector)
    End Sub
End Class

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class WsXmlClientEditor
    Implements IClientMessageInspector
#Region "Properties"
    Property TagToRemove As String
#End Region

#Region "IClientMessageInspector"
    Public Sub AfterReceiveReply(ByRef reply As System.ServiceModel.Channels.Message, ByVal correlationState As Object) Implements System.ServiceModel.Dispatcher.IClientMessageInspector.AfterReceiveReply

    End Sub

    ''' <summary>
    ''' request is replaced only if EditMessage completes. An error is logged and the send goes on
    ''' with the variable unchanged. Returning Nothing passes no correlation state to
    ''' AfterReceiveReply.
    ''' </summary>
    Public Function BeforeSendRequest(ByRef request As System.ServiceModel.Channels.Message, ByVal channel As System.ServiceModel.IClientChannel) As Object Implements System.ServiceModel.Dispatcher.IClientMessageInspector.BeforeSendRequest

        Try
            request = EditMessage(request)
        Catch ex As Exception
            Log(ex)
        End Try

        Return Nothing

    End Function
#End Region

#Region ""
    Private Function EditMessage(ByVal pOldMessage As Message) As Message
        ' A Message can be read only once, so the body is read from a buffered copy;
        ' Integer.MaxValue sets no practical limit on its size.
        Dim newbody As Message = pOldMessage.CreateBufferedCopy(Integer.MaxValue).CreateMessage()

        Dim doc As New Xml.XmlDocument
        Using bodyReader = newbody.GetReaderAtBodyContents
            doc.Load(bodyReader)
            bodyReader.Close()
        End Using

        Dim node As XmlNode
        ' local-name() ignores namespace prefixes, so with TagToRemove "X" both an element written
        ' X and one written ns:X match. SelectSingleNode takes only the first match in document
        ' order, so a second X stays in the body.
        node = doc.SelectSingleNode("//*[local-name()='" & TagToRemove & "']")
        If node IsNot Nothing Then
            ' RemoveChild also drops every descendant of the matched element.
            node.ParentNode.RemoveChild(node)
        End If

        Dim ms As New MemoryStream()
        Dim writer As XmlWriter = XmlWriter.Create(ms)
        doc.Save(writer)
        writer.Flush()
        ' Closing the writer flushes all the XML into the stream before it is read back.
        writer.Close()

        ' Without rewinding, the reader would start at the end of the stream and the new message
        ' would have no body.
        ms.Position = 0
        Dim reader As XmlReader = XmlReader.Create(ms)
        ' The action is passed as Nothing and headers are copied in the next line, so the original
        ' headers, including any Action header, are carried over. The envelope version is kept so
        ' the message still matches the binding. The stream and reader stay open because the new
        ' message reads its body from the reader when it is written.
        Dim newMessage As Message = Message.CreateMessage(pOldMessage.Version, Nothing, reader)
        newMessage.Headers.CopyHeadersFrom(pOldMessage)
        ' Copying the properties keeps transport settings attached to the original request.
        newMessage.Properties.CopyProperties(pOldMessage.Properties)

        Return newMessage
    End Function

#End Region
End Class
'**************************************************************************

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class WsXmlClientInspector
    Implements IClientMessageInspector

    ''' <summary>
    ''' Both flags default to True, and WsXmBehaviorInspector never changes them.
    ''' </summary>
    Property LogRequest As Boolean = True
    Property LogResponse As Boolean = True


    Public Sub AfterReceiveReply(ByRef reply As System.ServiceModel.Channels.Message, ByVal correlationState As Object) Implements System.ServiceModel.Dispatcher.IClientMessageInspector.AfterReceiveReply
        Try
            ' Errors from logging are swallowed so they can never break the service call. The True
            ' argument asks LogMessage2 to include the date and time.
            If LogResponse Then LogMessage2("Reply" & vbCrLf & reply.ToString & vbCrLf & vbCrLf, True)
        Catch ex As Exception
        End Try
    End Sub
    Public Function BeforeSendRequest(ByRef request As System.ServiceModel.Channels.Message, ByVal channel As System.ServiceModel.IClientChannel) As Object Implements System.ServiceModel.Dispatcher.IClientMessageInspector.BeforeSendRequest
        Try
            If LogRequest Then LogMessage2("Request" & vbCrLf & request.ToString & vbCrLf & vbCrLf, True)
        Catch ex As Exception
        End Try

        ' No correlation state is needed, because AfterReceiveReply logs the reply on its own.
        Return Nothing

    End Function
End Class
