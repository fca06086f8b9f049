Option Strict Off
Option Explicit On

Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace PelbelixProtocollo
    
    ''' <summary>
    ''' Declares the synchronous client contract for a SOAP service with many related operations.
    ''' Each operation takes one request object and returns one response object, and the service
    ''' tells operations apart by the Action header. The Action strings, not the method names, must
    ''' therefore stay stable and distinct, and every Action here differs from the others.
    ''' ConfigurationName is set explicitly, so endpoint configuration keeps referring to this
    ''' contract by that fixed name even if the interface or namespace is renamed. Operations come
    ''' in families: a base form plus MultiDB, String, Plus or numbered variants. The contract
    ''' itself declares no required order of calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="PelbelixProtocollo.ProtocolloSoap")>  _
    Public Interface ProtocolloSoap
        
        ''' <summary>
        ''' ReplyAction "*" makes the client accept a reply whatever its Action header, so replies
        ''' are not checked against a fixed action. Each operation has its own request and response
        ''' types, named after it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LeggiProtocollo", ReplyAction:="*")>  _
        Function LeggiProtocollo(ByVal request As LeggiProtocolloRequest) As LeggiProtocolloResponse
        
        ''' <summary>
        ''' LeggiDocumento has MultiDB, String and Plus counterparts, four read forms in all. Each
        ''' has its own response type, so a handler written for LeggiDocumentoResponse cannot take
        ''' the reply of another form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LeggiDocumento", ReplyAction:="*")>  _
        Function LeggiDocumento(ByVal request As LeggiDocumentoRequest) As LeggiDocumentoResponse
        
        ''' <summary>
        ''' InserisciProtocolloEAnagrafiche and InserisciDocumentoEAnagrafiche are separate
        ''' operations. Choosing one sends a different Action and needs a different request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InserisciProtocolloEAnagrafiche", ReplyAction:="*")>  _
        Function InserisciProtocolloEAnagrafiche(ByVal request As InserisciProtocolloEAnagraficheRequest) As InserisciProtocolloEAnagraficheResponse
        
        ''' <summary>
        ''' Because the Action is given explicitly, renaming this method in code does not change the
        ''' operation the service receives. Editing the Action string would send the request to a
        ''' different or unknown operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InserisciDocumentoEAnagrafiche", ReplyAction:="*")>  _
        Function InserisciDocumentoEAnagrafiche(ByVal request As InserisciDocumentoEAnagraficheRequest) As InserisciDocumentoEAnagraficheResponse
        
        ''' <summary>
        ''' The attachment-adding operations are this one, AggiungiAllegatiMultiDB,
        ''' AggiungiAllegati2 and AggiungiAllegatiString, each its own call. Removal goes through
        ''' the separate EliminaAllegato operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AggiungiAllegati", ReplyAction:="*")>  _
        Function AggiungiAllegati(ByVal request As AggiungiAllegatiRequest) As AggiungiAllegatiResponse
        
        ''' <summary>
        ''' Each MultiDB operation pairs with the same-named operation above but has its own request
        ''' and response types. A caller switching between the two forms must build the matching
        ''' request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LeggiProtocolloMultiDB", ReplyAction:="*")>  _
        Function LeggiProtocolloMultiDB(ByVal request As LeggiProtocolloMultiDBRequest) As LeggiProtocolloMultiDBResponse
        
        ''' <summary>
        ''' Moving a read from LeggiDocumento to this form changes both the Action sent and the type
        ''' the reply is read into. Calling code must therefore handle LeggiDocumentoMultiDBResponse
        ''' on its own.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LeggiDocumentoMultiDB", ReplyAction:="*")>  _
        Function LeggiDocumentoMultiDB(ByVal request As LeggiDocumentoMultiDBRequest) As LeggiDocumentoMultiDBResponse
        
        ''' <summary>
        ''' The insert operations have a plain, a MultiDB and a String form for protocol entries and
        ''' for documents, six in all, each under a different Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InserisciProtocolloEAnagraficheMultiDB", ReplyAction:="*")>  _
        Function InserisciProtocolloEAnagraficheMultiDB(ByVal request As InserisciProtocolloEAnagraficheMultiDBRequest) As InserisciProtocolloEAnagraficheMultiDBResponse
        
        ''' <summary>
        ''' This operation is also separate from InserisciDocumentoDaDM, another document-insert
        ''' operation by name, which has its own Action and request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InserisciDocumentoEAnagraficheMultiDB", ReplyAction:="*")>  _
        Function InserisciDocumentoEAnagraficheMultiDB(ByVal request As InserisciDocumentoEAnagraficheMultiDBRequest) As InserisciDocumentoEAnagraficheMultiDBResponse
        
        ''' <summary>
        ''' With this operation, each of the five operations declared first has a MultiDB
        ''' counterpart. Login, RicercaAmministrazione and RicercaPerCodiceFiscale get their MultiDB
        ''' forms further down.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AggiungiAllegatiMultiDB", ReplyAction:="*")>  _
        Function AggiungiAllegatiMultiDB(ByVal request As AggiungiAllegatiMultiDBRequest) As AggiungiAllegatiMultiDBResponse
        
        ''' <summary>
        ''' Login is declared like every other operation. Nothing in the contract marks a session or
        ''' a call order, so this interface does not enforce calling it before other operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/Login", ReplyAction:="*")>  _
        Function Login(ByVal request As LoginRequest) As LoginResponse
        
        ''' <summary>
        ''' LoginMultiDB is distinct from Login, with its own Action and message types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LoginMultiDB", ReplyAction:="*")>  _
        Function LoginMultiDB(ByVal request As LoginMultiDBRequest) As LoginMultiDBResponse
        
        ''' <summary>
        ''' RicercaAmministrazione and RicercaAmministrazioneMultiDB return different response
        ''' types, so code that reads one result does not compile against the other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RicercaAmministrazione", ReplyAction:="*")>  _
        Function RicercaAmministrazione(ByVal request As RicercaAmministrazioneRequest) As RicercaAmministrazioneResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RicercaAmministrazioneMultiDB", ReplyAction:="*")>  _
        Function RicercaAmministrazioneMultiDB(ByVal request As RicercaAmministrazioneMultiDBRequest) As RicercaAmministrazioneMultiDBResponse
        
        ''' <summary>
        ''' AggiungiAllegati2 is a separate operation from AggiungiAllegati, dispatched on its own
        ''' Action rather than being an overload.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AggiungiAllegati2", ReplyAction:="*")>  _
        Function AggiungiAllegati2(ByVal request As AggiungiAllegati2Request) As AggiungiAllegati2Response
        
        ''' <summary>
        ''' InserisciDocumentoDaDM has no MultiDB or String form in this contract, so it can only be
        ''' called with InserisciDocumentoDaDMRequest.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InserisciDocumentoDaDM", ReplyAction:="*")>  _
        Function InserisciDocumentoDaDM(ByVal request As InserisciDocumentoDaDMRequest) As InserisciDocumentoDaDMResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ModificaDocumentoEAnagrafiche", ReplyAction:="*")>  _
        Function ModificaDocumentoEAnagrafiche(ByVal request As ModificaDocumentoEAnagraficheRequest) As ModificaDocumentoEAnagraficheResponse
        
        ''' <summary>
        ''' CreaCopie and LeggiBarcode, like InserisciDocumentoDaDM, have no MultiDB form here. Only
        ''' String variants pair with them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CreaCopie", ReplyAction:="*")>  _
        Function CreaCopie(ByVal request As CreaCopieRequest) As CreaCopieResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LeggiBarcode", ReplyAction:="*")>  _
        Function LeggiBarcode(ByVal request As LeggiBarcodeRequest) As LeggiBarcodeResponse
        
        ''' <summary>
        ''' The String variants from here on are distinct operations with their own Actions and
        ''' message types. They share no request objects with the non-String forms.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LeggiDocumentoString", ReplyAction:="*")>  _
        Function LeggiDocumentoString(ByVal request As LeggiDocumentoStringRequest) As LeggiDocumentoStringResponse
        
        ''' <summary>
        ''' LeggiProtocolloString joins LeggiProtocollo and LeggiProtocolloMultiDB, giving three
        ''' protocol-read operations. Callers pick among them by the request type they build.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LeggiProtocolloString", ReplyAction:="*")>  _
        Function LeggiProtocolloString(ByVal request As LeggiProtocolloStringRequest) As LeggiProtocolloStringResponse
        
        ''' <summary>
        ''' LeggiBarcodeString and LeggiBarcode are the only two barcode operations in the contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LeggiBarcodeString", ReplyAction:="*")>  _
        Function LeggiBarcodeString(ByVal request As LeggiBarcodeStringRequest) As LeggiBarcodeStringResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InserisciDocumentoEAnagraficheString", ReplyAction:="*")>  _
        Function InserisciDocumentoEAnagraficheString(ByVal request As InserisciDocumentoEAnagraficheStringRequest) As InserisciDocumentoEAnagraficheStringResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InserisciProtocolloEAnagraficheString", ReplyAction:="*")>  _
        Function InserisciProtocolloEAnagraficheString(ByVal request As InserisciProtocolloEAnagraficheStringRequest) As InserisciProtocolloEAnagraficheStringResponse
        
        ''' <summary>
        ''' ModificaDocumentoEAnagraficheString and ModificaDocumentoEAnagrafiche are the only
        ''' modify operations, since no MultiDB modify form is declared.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ModificaDocumentoEAnagraficheString", ReplyAction:="*")>  _
        Function ModificaDocumentoEAnagraficheString(ByVal request As ModificaDocumentoEAnagraficheStringRequest) As ModificaDocumentoEAnagraficheStringResponse
        
        ''' <summary>
        ''' This String form is declared here, apart from the plain and MultiDB forms at the end of
        ''' the interface. The order of members in the interface has no effect on which operation
        ''' the service receives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RicercaPerCodiceFiscaleString", ReplyAction:="*")>  _
        Function RicercaPerCodiceFiscaleString(ByVal request As RicercaPerCodiceFiscaleStringRequest) As RicercaPerCodiceFiscaleStringResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AggiungiAllegatiString", ReplyAction:="*")>  _
        Function AggiungiAllegatiString(ByVal request As AggiungiAllegatiStringRequest) As AggiungiAllegatiStringResponse
        
        ''' <summary>
        ''' CreaCopieString pairs with CreaCopie, and LeggiCopie is yet another operation. Each is
        ''' told apart by its Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CreaCopieString", ReplyAction:="*")>  _
        Function CreaCopieString(ByVal request As CreaCopieStringRequest) As CreaCopieStringResponse
        
        ''' <summary>
        ''' PubblicazioneDocumento and the operations after it up to InserisciDatiUtente each have a
        ''' single form, with no MultiDB or String counterpart.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/PubblicazioneDocumento", ReplyAction:="*")>  _
        Function PubblicazioneDocumento(ByVal request As PubblicazioneDocumentoRequest) As PubblicazioneDocumentoResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LeggiAnagrafica", ReplyAction:="*")>  _
        Function LeggiAnagrafica(ByVal request As LeggiAnagraficaRequest) As LeggiAnagraficaResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LeggiCopie", ReplyAction:="*")>  _
        Function LeggiCopie(ByVal request As LeggiCopieRequest) As LeggiCopieResponse
        
        ''' <summary>
        ''' EliminaAllegato is the only removal operation for attachments. None of the four adding
        ''' forms has a matching removal variant.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/EliminaAllegato", ReplyAction:="*")>  _
        Function EliminaAllegato(ByVal request As EliminaAllegatoRequest) As EliminaAllegatoResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AnnullaDocumento", ReplyAction:="*")>  _
        Function AnnullaDocumento(ByVal request As AnnullaDocumentoRequest) As AnnullaDocumentoResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CollegaDocumento", ReplyAction:="*")>  _
        Function CollegaDocumento(ByVal request As CollegaDocumentoRequest) As CollegaDocumentoResponse
        
        ''' <summary>
        ''' LeggiDocumentoPlus returns LeggiDocumentoPlusResponse. Switching a caller to it from
        ''' another document-read form means rewriting how the reply is read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LeggiDocumentoPlus", ReplyAction:="*")>  _
        Function LeggiDocumentoPlus(ByVal request As LeggiDocumentoPlusRequest) As LeggiDocumentoPlusResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InserisciDatiUtente", ReplyAction:="*")>  _
        Function InserisciDatiUtente(ByVal request As InserisciDatiUtenteRequest) As InserisciDatiUtenteResponse
        
        ''' <summary>
        ''' RicercaPerCodiceFiscale exists in three forms, plain, MultiDB and String, and each sends
        ''' its own Action and request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RicercaPerCodiceFiscale", ReplyAction:="*")>  _
        Function RicercaPerCodiceFiscale(ByVal request As RicercaPerCodiceFiscaleRequest) As RicercaPerCodiceFiscaleResponse
        
        ''' <summary>
        ''' A new operation needs an Action string distinct from every one above and its own request
        ''' and response types, matching what the service expects for that Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RicercaPerCodiceFiscaleMultiDB", ReplyAction:="*")>  _
        Function RicercaPerCodiceFiscaleMultiDB(ByVal request As RicercaPerCodiceFiscaleMultiDBRequest) As RicercaPerCodiceFiscaleMultiDBResponse
    End Interface
End Namespace
