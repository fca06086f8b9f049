' Declares the client-side contract for a remote document-download service. One call lists
' documents between two dates, another lists the files belonging to a given integer id, and a
' third returns fee records as a DataTable. As with upload, the user name and password are sent on
' every call, and errors come back through the ByRef errore string.
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace ObviDexPriveroScaricaDoc
    
    ''' <summary>
    ''' Uses the same contract name and namespace as the upload service's Entita, so both match the
    ''' same wire type. They are still separate .NET types, so a value from one must be converted to
    ''' be used with the other.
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
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ObviDexPriveroScaricaDoc.IScaricaDocumenti")>  _
    Public Interface IScaricaDocumenti
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IScaricaDocumenti/ListaDocumenti", ReplyAction:="http://tempuri.org/IScaricaDocumenti/ListaDocumentiResponse")>  _
        Function ListaDocumenti(ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal dataDal As Date, ByVal dataAl As Date) As Documento()
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IScaricaDocumenti/ListaFiles", ReplyAction:="http://tempuri.org/IScaricaDocumenti/ListaFilesResponse")>  _
        Function ListaFiles(ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal idDocumentaleFile As Integer) As DocumentoFile()
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IScaricaDocumenti/ListaQuoteIscritti", ReplyAction:="http://tempuri.org/IScaricaDocumenti/ListaQuoteIscrittiResponse")>  _
        Function ListaQuoteIscritti(ByRef errore As String, ByVal utente As String, ByVal password As String) As System.Data.DataTable
    End Interface
    
End Namespace
