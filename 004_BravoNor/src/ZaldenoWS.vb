' Exposes to COM a client for a SOAP document-protocol service. The caller sets the connection
' properties and calls Login to get a DST token. It then passes that token, along with Username,
' to Inserimento, which uploads a file, or to Protocollazione, which sends a segnatura XML file
' and gets back a year, a number and a date. Each call builds a new client through GetWS from the
' current properties and closes it in Finally, so a property change takes effect on the next call.
' Results return through ByRef parameters, and every exception passes through ManageError, which
' fills LastErrorMessage and LastErrorDump, logs, and rethrows. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports VB = Microsoft.VisualBasic
Imports System.ServiceModel
Imports System.Runtime.InteropServices

Imports VB56Webservice.Zaldeno

''' <summary>
''' The three GUIDs fix the COM class, interface and events identities, so clients that are already
''' registered keep binding after a rebuild.
''' </summary>
<Microsoft.VisualBasic.ComClass("9FD64DB1-C61F-4E69-AEB9-B59B7DF33E95", "1F5CE979-7631-41B5-AC0E-73E0957C29F0", "DA835093-FFA3-4296-803F-C3B47CC1F452")>
Public Class ZaldenoWS

    ''' <summary>
    ''' Keep these constants equal to the GUIDs in the ComClass attribute above; changing an
    ''' identifier breaks COM clients compiled against the old one.
    ''' </summary>
    Public Const ClassId As String = "9FD64DB1-C61F-4E69-AEB9-B59B7DF33E95"
    Public Const InterfaceId As String = "1F5CE979-7631-41B5-AC0E-73E0957C29F0"
    Public Const EventsId As String = "DA835093-FFA3-4296-803F-C3B47CC1F452"

    ''' <summary>
    ''' Written only by ManageError, so after a failed call a COM client can read the message it was
    ''' also given in the thrown exception.
    ''' </summary>
    Private mLastErrorMessage As String = ""
    Private mLastErrorDump As String = ""
    ''' <summary>
    ''' When True, GetWS attaches WsXmBehaviorInspector to each new client's endpoint.
    ''' </summary>
    Private mLogXML As Boolean = False
    ''' <summary>
    ''' When True, each public call logs its parameters before contacting the service, with the
    ''' token shown only as "***".
    ''' </summary>
    Private mLogParams As Boolean = False
    ''' <summary>
    ''' Seconds used for both the send and the receive timeouts of the binding; the default of 600
    ''' gives ten minutes.
    ''' </summary>
    Private mTimeout As Integer = 600

    ''' <summary>
    ''' CodEnte, Username and Password are sent only by Login, while Username is also sent with
    ''' every Inserimento and Protocollazione call.
    ''' </summary>
    Private mCodEnte As String = ""
    Private mUsername As String = ""
    Private mPassword As String = ""
    Private mUsaServerDiTest As Boolean = False

    ''' <summary>
    ''' The production URL starts empty, so it must be set before any call when UsaServerDiTest is
    ''' False, because GetWS builds the endpoint address from it.
    ''' </summary>
    Private mUrlWsProduzione As String = ""
    Private mUrlWsTest As String = "http://203.0.113.10:8080/WSDocArea/DOCAREAproto.asmx"

    ''' <summary>
    ''' COM creation needs a public parameterless constructor, and all configuration is done
    ''' afterwards through the properties.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Callers may also write this property, for example to clear it between calls, because
    ''' ManageError only overwrites it when an error occurs.
    ''' </summary>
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

    Public Property LogXML As Boolean
        Get
            Return mLogXML
        End Get
        Set(ByVal value As Boolean)
            mLogXML = value
        End Set
    End Property

    Public Property LogParams As Boolean
        Get
            Return mLogParams
        End Get
        Set(ByVal value As Boolean)
            mLogParams = value
        End Set
    End Property

    ''' <summary>
    ''' GetWS reads the value when each client is built, so a change applies from the next service
    ''' call.
    ''' </summary>
    Public Property Timeout As Integer
        Get
            Return mTimeout
        End Get
        Set(ByVal value As Integer)
            mTimeout = value
        End Set
    End Property

    Public Property CodEnte As String
        Get
            Return mCodEnte
        End Get
        Set(ByVal value As String)
            mCodEnte = value
        End Set
    End Property

    Public Property Username As String
        Get
            Return mUsername
        End Get
        Set(ByVal value As String)
            mUsername = value
        End Set
    End Property

    Public Property Password As String
        Get
            Return mPassword
        End Get
        Set(ByVal value As String)
            mPassword = value
        End Set
    End Property

    ''' <summary>
    ''' Chooses between UrlWsTest and UrlWsProduzione inside GetUrlWS each time a client is built.
    ''' </summary>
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
    ''' Returns the test URL when UsaServerDiTest is True and the production URL otherwise, with no
    ''' check on its form.
    ''' </summary>
    Private Function GetUrlWS() As String
        Dim mUrlWS As String = ""

        If mUsaServerDiTest Then
            mUrlWS = mUrlWsTest
        Else
            mUrlWS = mUrlWsProduzione
        End If

        Return mUrlWS
    End Function

    ''' <summary>
    ''' Builds a new, unopened SOAP client for every call, so each public method must close the
    ''' client it receives, which their Finally blocks do.
    ''' </summary>
    Private Function GetWS() As DOCAREAprotoSoapClient

        ' Forzo tra i parametri di Sicurezza l'utilizzo solo di TSL 1.2 (altrimenti qualche collega su Windows Server non riesce a chiamare il WS
        ' Rif. VCC-28
        VeryCommonCommands.ForceTls12()

        ' Progressi fatti facendo riferimento a
        ' #qui /VBA/PBX/Comuni/ImportIntegraSystem/clsWsEseguiImportEscloud.vb
        '
        ' Con il WSDL del servizio
        ' ho generato la classe da usare (e lavorato per farla funzionare correttamente)

        Dim basicBinding As New BasicHttpBinding(BasicHttpSecurityMode.None)

        ' Ho  modificato il nome di BasicHttpBinding in BasicHttpBinding_ZaldenoDOCAREAprotoSoapClient
        ' e ho modificato le configurazioni per avere => SecurityMode="None"
        basicBinding.Name = "BasicHttpBinding_ZaldenoDOCAREAprotoSoapClient"

        If Me.GetUrlWS.ToLower.StartsWith("https://") Then
            basicBinding.Security.Mode = BasicHttpSecurityMode.Transport
            basicBinding.Security.Transport.ClientCredentialType = HttpClientCredentialType.None
        End If

        ' Sistemo i parametri di basicBinding
        '  -- MaxBufferSize="6553600" 
        '  -- MaxReceivedMessageSize="6553600"
        '  -- MaxBufferPoolSize="67108864"

        basicBinding.MaxBufferSize = 100000000     ' MaxBufferSize="6553600" 
        ' In buffered transfer mode WCF requires MaxBufferSize to equal MaxReceivedMessageSize, so
        ' when one of these limits is changed the other must be changed with it.
        basicBinding.MaxReceivedMessageSize = 100000000   ' MaxReceivedMessageSize="6553600"
        basicBinding.MaxBufferPoolSize = 100000000

        ' Aggiorno anche
        ' <readerQuotas maxDepth="32" maxStringContentLength="8192" maxArrayLength="16384" 
        basicBinding.ReaderQuotas.MaxArrayLength = 100000000

        ' TimeSpan(hours, minutes, seconds) normalises seconds above 59, so 600 becomes 00:10:00.
        basicBinding.SendTimeout = New TimeSpan(0, 0, mTimeout)
        basicBinding.ReceiveTimeout = New TimeSpan(0, 0, mTimeout)

        ' GetUrlWS is evaluated again here and gives the same URL as the https check above,
        ' because nothing in between changes the flag or the URLs.
        Dim remoteAddress As New EndpointAddress(GetUrlWS)
        Dim DfdClient As New DOCAREAprotoSoapClient(basicBinding, remoteAddress)

        ' The inspector is added only at build time, so LogXML must be set before the call whose
        ' messages should be inspected.
        If mLogXML Then
            DfdClient.Endpoint.Behaviors.Add(New WsXmBehaviorInspector())
        End If

        Return DfdClient

    End Function


    ''' <summary>
    ''' Gets a DST token for CodEnte, Username and Password. Service-side failures come back in
    ''' pRetErrNumber and pRetErrString without raising, while transport or fault errors raise
    ''' through ManageError. MarshalAs Currency presents each Decimal to COM callers as a Currency
    ''' value.
    ''' </summary>
    Public Sub Login(ByRef pRetTokenDST As String, <MarshalAs(UnmanagedType.Currency)> ByRef pRetErrNumber As Decimal, ByRef pRetErrString As String)

        Dim LoginClient As DOCAREAprotoSoapClient = Nothing
        Try

            ' Metto i controlli del caso
            If Me.LogParams Then
                ' This runs before the service call, so the ByRef outputs are logged with the
                ' values the caller passed in.
                Dim msg As String = " - pRetTokenDST  = " & If(String.IsNullOrEmpty(pRetTokenDST), "", "***") & vbCrLf &
                                    " - pRetErrNumber  = " & VeryCommonCommands.NullToLong(pRetErrNumber, -1) & vbCrLf &
                                    " - pRetErrString  = " & VeryCommonCommands.NullToString(pRetErrString, "") & vbCrLf


                VeryCommonCommands.LogMessage2("Parametri Login: " & vbCrLf & msg & vbCrLf & vbCrLf, True)
            End If

            LoginClient = GetWS()
            ' The credentials come from the properties, so they must be set before Login is
            ' called.
            Dim LoginRet As LoginRet = LoginClient.Login(Me.CodEnte, Me.Username, Me.Password)

            pRetTokenDST = LoginRet.strDST
            pRetErrNumber = LoginRet.lngErrNumber
            pRetErrString = VeryCommonCommands.NullToString(LoginRet.strErrString, "")
        Catch ex As Exception

            ' The parameter summary is rebuilt here so that the error message carries it even when
            ' LogParams is False.
            Dim msg As String = " - pRetTokenDST  = " & If(String.IsNullOrEmpty(pRetTokenDST), "", "***") & vbCrLf &
                                " - pRetErrNumber  = " & VeryCommonCommands.NullToLong(pRetErrNumber, -1) & vbCrLf &
                                " - pRetErrString  = " & VeryCommonCommands.NullToString(pRetErrString, "") & vbCrLf

            ' ManageError records and logs the failure first, and the new exception then carries
            ' its text, with the original kept as the inner exception.
            Throw New Exception(ManageError(ex, msg), ex)

        Finally
            ' Runs on success and on failure, so the client created for this call is released
            ' either way.
            VeryCommonCommands.CloseClient(LoginClient)
        End Try

    End Sub

    ''' <summary>
    ''' Uploads the file using a token from Login and returns the service's document id through
    ''' pRetDocID. A missing or unreadable file raises before anything is sent.
    ''' </summary>
    Public Sub Inserimento(ByVal pTokenDST As String, ByVal pFileName As String, <MarshalAs(UnmanagedType.Currency)> ByRef pRetDocID As Decimal, <MarshalAs(UnmanagedType.Currency)> ByRef pRetErrNumber As Decimal, ByRef pRetErrString As String)

        Dim DfdClient As DOCAREAprotoSoapClient = Nothing
        Try

            ' Metto i controlli del caso
            If Me.LogParams Then
                Dim msg As String = " - pTokenDST  = " & If(String.IsNullOrEmpty(pTokenDST), "", "***") & vbCrLf &
                                    " - pFileName  = " & VeryCommonCommands.NullToString(pFileName, "") & vbCrLf &
                                    " - pRetDocID  = " & VeryCommonCommands.NullToLong(pRetDocID, -1) & vbCrLf &
                                    " - pRetErrNumber  = " & VeryCommonCommands.NullToLong(pRetErrNumber, -1) & vbCrLf &
                                    " - pRetErrString  = " & VeryCommonCommands.NullToString(pRetErrString, "") & vbCrLf


                VeryCommonCommands.LogMessage2("Parametri Login: " & vbCrLf & msg & vbCrLf & vbCrLf, True)
            End If

            DfdClient = GetWS()

            ' The whole file is loaded into memory and Base64-encoded, which grows it by 4/3, so a
            ' 3,000,000-byte file becomes a 4,000,000-character string in the request.
            Dim tmpString As String = Convert.ToBase64String(IO.File.ReadAllBytes(pFileName))
            Dim ret As InserimentoRet = DfdClient.InserimentoBase64(Me.Username, pTokenDST, tmpString)

            ' The service's document id is widened into a Decimal so that it crosses COM as a
            ' Currency value.
            pRetDocID = ret.lngDocID
            pRetErrNumber = ret.lngErrNumber
            pRetErrString = VeryCommonCommands.NullToString(ret.strErrString, "")
        Catch ex As Exception

            Dim msg As String = " - pTokenDST  = " & If(String.IsNullOrEmpty(pTokenDST), "", "***") & vbCrLf &
                                " - pFileName  = " & VeryCommonCommands.NullToString(pFileName, "") & vbCrLf &
                                " - pRetDocID  = " & VeryCommonCommands.NullToLong(pRetDocID, -1) & vbCrLf &
                                " - pRetErrNumber  = " & VeryCommonCommands.NullToLong(pRetErrNumber, -1) & vbCrLf &
                                " - pRetErrString  = " & VeryCommonCommands.NullToString(pRetErrString, "") & vbCrLf

            Throw New Exception(ManageError(ex, msg), ex)

        Finally
            VeryCommonCommands.CloseClient(DfdClient)
        End Try

    End Sub

    ''' <summary>
    ''' Sends a segnatura XML file using a token from Login. It returns pRetAnnoPG, pRetNumPG and
    ''' pRetDataPG, with the service's error fields handled the same way as in Inserimento.
    ''' </summary>
    Public Sub Protocollazione(ByVal pTokenDST As String, ByVal pSegnaturaXMLfileName As String,
                               <MarshalAs(UnmanagedType.Currency)> ByRef pRetAnnoPG As Decimal, <MarshalAs(UnmanagedType.Currency)> ByRef pRetNumPG As Decimal, ByRef pRetDataPG As String,
                               <MarshalAs(UnmanagedType.Currency)> ByRef pRetErrNumber As Decimal, ByRef pRetErrString As String)

        Dim DfdClient As DOCAREAprotoSoapClient = Nothing
        Try

            ' Metto i controlli del caso
            If Me.LogParams Then
                Dim msg As String = " - pTokenDST  = " & If(String.IsNullOrEmpty(pTokenDST), "", "***") & vbCrLf &
                                    " - pSegnaturaXMLfileName  = " & VeryCommonCommands.NullToString(pSegnaturaXMLfileName, "") & vbCrLf &
                                    " - pRetAnnoPG  = " & VeryCommonCommands.NullToLong(pRetAnnoPG, -1) & vbCrLf &
                                    " - pRetNumPG  = " & VeryCommonCommands.NullToLong(pRetNumPG, -1) & vbCrLf &
                                    " - pRetDataPG  = " & VeryCommonCommands.NullToString(pRetDataPG, "") & vbCrLf &
                                    " - pRetErrNumber  = " & VeryCommonCommands.NullToLong(pRetErrNumber, -1) & vbCrLf &
                                    " - pRetErrString  = " & VeryCommonCommands.NullToString(pRetErrString, "") & vbCrLf


                VeryCommonCommands.LogMessage2("Parametri Login: " & vbCrLf & msg & vbCrLf & vbCrLf, True)
            End If

            DfdClient = GetWS()

            ' Reads the file as raw bytes, so its text encoding is sent unchanged inside the
            ' Base64 string.
            Dim tmpString As String = Convert.ToBase64String(IO.File.ReadAllBytes(pSegnaturaXMLfileName))
            Dim ret As ProtocollazioneRet = DfdClient.ProtocollazioneBase64(Me.Username, pTokenDST, tmpString)

            pRetAnnoPG = ret.lngAnnoPG
            pRetNumPG = ret.lngNumPG
            ' The date arrives as a string, and a missing value is turned into an empty string for
            ' the COM caller.
            pRetDataPG = VeryCommonCommands.NullToString(ret.strDataPG, "")
            pRetErrNumber = ret.lngErrNumber
            pRetErrString = VeryCommonCommands.NullToString(ret.strErrString, "")
        Catch ex As Exception

            Dim msg As String = " - pTokenDST  = " & If(String.IsNullOrEmpty(pTokenDST), "", "***") & vbCrLf &
                                " - pSegnaturaXMLfileName  = " & VeryCommonCommands.NullToString(pSegnaturaXMLfileName, "") & vbCrLf &
                                " - pRetAnnoPG  = " & VeryCommonCommands.NullToLong(pRetAnnoPG, -1) & vbCrLf &
                                " - pRetNumPG  = " & VeryCommonCommands.NullToLong(pRetNumPG, -1) & vbCrLf &
                                " - pRetDataPG  = " & VeryCommonCommands.NullToString(pRetDataPG, "") & vbCrLf &
                                " - pRetErrNumber  = " & VeryCommonCommands.NullToLong(pRetErrNumber, -1) & vbCrLf &
                                " - pRetErrString  = " & VeryCommonCommands.NullToString(pRetErrString, "") & vbCrLf

            Throw New Exception(ManageError(ex, msg), ex)

        Finally
            VeryCommonCommands.CloseClient(DfdClient)
        End Try

    End Sub


    ''' <summary>
    ''' Builds the error text from pExtraInfo, a method name from ErrorLog.GetMethodName and the
    ''' exception message. It stores that text and a full dump in the Last* fields, logs it and
    ''' returns it to the caller, which throws it.
    ''' </summary>
    Private Function ManageError(ex As Exception, Optional pExtraInfo As String = "") As String

        Try
            Dim msg As String = ""

            ' Under VB string comparison, Nothing equals "", so both a missing and an empty
            ' pExtraInfo skip this line.
            If pExtraInfo <> "" Then
                msg = msg & pExtraInfo & vbCrLf
            End If
            msg = msg & ErrorLog.GetMethodName(2) & " - ex.Message = " & ex.Message

            mLastErrorMessage = msg
            mLastErrorDump = ErrorLog.GetFullExceptionErrorDump(ex)

            VeryCommonCommands.Log(ex, msg, True)

            ' Assigning to the function name sets the return value, which the callers use as the
            ' message of the exception they throw.
            ManageError = msg
        Catch ex2 As Exception
            mLastErrorMessage = "Errore nella gestione del messaggio di errore"
            mLastErrorDump = ex2.ToString

            ManageError = ex2.ToString
        End Try

    End Function


End Class
