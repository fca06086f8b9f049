' Stand-in (not the real service) for the DOCAREAproto protocol register that ZaldenoWS calls:
' Login issues a token (strDST) for entity, user and password; InserimentoBase64 stores the file
' under a new document id; ProtocollazioneBase64 checks the Segnatura XML and gives the next
' number of the year. All in memory. Errors come back in lngErrNumber/strErrString, never as faults.
Imports System.Xml
Imports VB56Webservice.Zaldeno

''' <summary>The operations of DOCAREAprotoSoap that ZaldenoWS calls, as the service holds them.</summary>
<ServiceContract(Name:="DOCAREAprotoSoap", [Namespace]:="http://tempuri.org/")>
Public Interface IDocAreaProtoStandIn
    <OperationContract(Action:="http://tempuri.org/Login"), XmlSerializerFormat(SupportFaults:=True)>
    Function Login(ByVal strCodEnte As String, ByVal strUserName As String, ByVal strPassword As String) As LoginRet

    <OperationContract(Action:="http://tempuri.org/InserimentoBase64"), XmlSerializerFormat(SupportFaults:=True)>
    Function InserimentoBase64(ByVal strUserName As String, ByVal strDST As String, ByVal AttachmentBase64 As String) As InserimentoRet

    <OperationContract(Action:="http://tempuri.org/ProtocollazioneBase64"), XmlSerializerFormat(SupportFaults:=True)>
    Function ProtocollazioneBase64(ByVal strUserName As String, ByVal strDST As String, ByVal segnaturaXMLbase64 As String) As ProtocollazioneRet
End Interface

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single)>
Public Class ZaldenoStandIn
    Implements IDocAreaProtoStandIn

    Public Const CodEnte As String = "AOO-DG"
    Public Const Utente As String = "DOCAREA_USERNAME"
    Public Const Password As String = "DOCAREA_PASSWORD"

    Public Const ErrCredenziali As Long = 1
    Public Const ErrToken As Long = 2
    Public Const ErrDati As Long = 3

    ''' <summary>Token to user.</summary>
    Private ReadOnly mToken As New Dictionary(Of String, String)
    Public ReadOnly Documenti As New Dictionary(Of Long, Byte())
    ''' <summary>Registrations: (year, number) to the Segnatura XML.</summary>
    Public ReadOnly Protocolli As New Dictionary(Of String, String)
    Private ReadOnly mNumeroAnno As New Dictionary(Of Integer, Long)
    Private mUltimoDocId As Long = 0

    Public Function Login(strCodEnte As String, strUserName As String, strPassword As String) As LoginRet Implements IDocAreaProtoStandIn.Login
        If strCodEnte <> CodEnte OrElse strUserName <> Utente OrElse strPassword <> Password Then
            Return New LoginRet With {.strDST = "", .lngErrNumber = ErrCredenziali, .strErrString = "Ente, utente o password non validi"}
        End If
        Dim lToken As String = Guid.NewGuid().ToString("N")
        mToken(lToken) = strUserName
        Return New LoginRet With {.strDST = lToken, .lngErrNumber = 0, .strErrString = ""}
    End Function

    Private Function TokenValido(strUserName As String, strDST As String) As Boolean
        Dim lUtente As String = Nothing
        Return strDST IsNot Nothing AndAlso mToken.TryGetValue(strDST, lUtente) AndAlso lUtente = strUserName
    End Function

    Public Function InserimentoBase64(strUserName As String, strDST As String, AttachmentBase64 As String) As InserimentoRet Implements IDocAreaProtoStandIn.InserimentoBase64
        If Not TokenValido(strUserName, strDST) Then
            Return New InserimentoRet With {.lngErrNumber = ErrToken, .strErrString = "Token non valido"}
        End If
        Dim lDati() As Byte
        Try
            lDati = Convert.FromBase64String(AttachmentBase64)
        Catch ex As FormatException
            Return New InserimentoRet With {.lngErrNumber = ErrDati, .strErrString = "Allegato non in base64"}
        End Try
        mUltimoDocId += 1
        Documenti(mUltimoDocId) = lDati
        Return New InserimentoRet With {.lngDocID = mUltimoDocId, .lngErrNumber = 0, .strErrString = ""}
    End Function

    Public Function ProtocollazioneBase64(strUserName As String, strDST As String, segnaturaXMLbase64 As String) As ProtocollazioneRet Implements IDocAreaProtoStandIn.ProtocollazioneBase64
        If Not TokenValido(strUserName, strDST) Then
            Return New ProtocollazioneRet With {.lngErrNumber = ErrToken, .strErrString = "Token non valido"}
        End If
        Dim lXml As String
        Try
            Dim lDoc As New XmlDocument()
            Using ms As New IO.MemoryStream(Convert.FromBase64String(segnaturaXMLbase64))
                lDoc.Load(ms)
            End Using
            If lDoc.DocumentElement.LocalName <> "Segnatura" Then Throw New XmlException("L'elemento radice non è Segnatura")
            lXml = lDoc.OuterXml
        Catch ex As Exception When TypeOf ex Is XmlException OrElse TypeOf ex Is FormatException
            Return New ProtocollazioneRet With {.lngErrNumber = ErrDati, .strErrString = "Segnatura non valida: " & ex.Message}
        End Try
        Dim lAnno As Integer = Today.Year
        Dim lNumero As Long = 0
        mNumeroAnno.TryGetValue(lAnno, lNumero)
        lNumero += 1
        mNumeroAnno(lAnno) = lNumero
        Protocolli(lAnno & "/" & lNumero) = lXml
        Return New ProtocollazioneRet With {.lngNumPG = lNumero, .lngAnnoPG = lAnno, .strDataPG = Today.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture),
                                            .lngErrNumber = 0, .strErrString = ""}
    End Function
End Class
