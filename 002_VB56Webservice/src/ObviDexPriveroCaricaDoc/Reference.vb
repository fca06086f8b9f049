' Declares the client-side contract for a remote document-upload service. It covers a generic
' upload of a described document with its file bytes, an invoice upload that returns a protocol
' number, a record of a collected fee, and a fee-file upload. Each operation carries the user name
' and password as ordinary parameters, so the contract keeps no session and every call must supply
' them again. Errors come back through the ByRef errore string next to the return value, so
' callers must check both. Each Action string is what the service matches to route a call, so it
' must stay exactly as declared.
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace ObviDexPriveroCaricaDoc
    
    ''' <summary>
    ''' The data contract serializer sends these members by name, because EnumMemberAttribute has no
    ''' Value. So ISCRITTO goes over the wire as the text ISCRITTO, and the explicit 0, 1 and 2
    ''' matter only inside this program.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Entita", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFGestioneDocumenti")>  _
    Public Enum Entita
        
        '''<remarks/>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ISCRITTO = 0
        
        '''<remarks/>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ORDINE = 1
        
        '''<remarks/>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        FORNITORE = 2
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ObviDexPriveroCaricaDoc.ICaricaDocumenti")>  _
    Public Interface ICaricaDocumenti
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ICaricaDocumenti/Carica", ReplyAction:="http://tempuri.org/ICaricaDocumenti/CaricaResponse")>  _
        Function Carica(ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal documento As Documento, ByVal bufferFile() As Byte) As System.Nullable(Of Integer)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ICaricaDocumenti/CaricaFattura", ReplyAction:="http://tempuri.org/ICaricaDocumenti/CaricaFatturaResponse")>  _
        Function CaricaFattura(ByRef errore As String, ByRef numProtocollo As String, ByVal utente As String, ByVal password As String, ByVal bufferFile() As Byte, ByVal fileName As String) As Boolean
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ICaricaDocumenti/CaricaQuoteIscrittiRiscossiEregistrati", ReplyAction:="http://tempuri.org/ICaricaDocumenti/CaricaQuoteIscrittiRiscossiEregistratiResponse")>  _
        Function CaricaQuoteIscrittiRiscossiEregistrati(ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal CodiceFiscale As String, ByVal DataVersamento As System.Nullable(Of Date), ByVal Importo As System.Nullable(Of Decimal), ByVal Anno As System.Nullable(Of Integer)) As Boolean
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ICaricaDocumenti/CaricaFileQuote", ReplyAction:="http://tempuri.org/ICaricaDocumenti/CaricaFileQuoteResponse")>  _
        Function CaricaFileQuote(ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal codiceFiscale As String, ByVal nomeFile As String, ByVal bufferFile() As Byte) As Boolean
    End Interface
    
End Namespace
