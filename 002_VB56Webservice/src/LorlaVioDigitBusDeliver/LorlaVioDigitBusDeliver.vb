' A WCF service contract for querying: positions by tax code or VAT number or by identifier, daily
' payments, payments by date, and transfer details by identifier. A client builds a proxy on
' IPlugAndPayDeliver and each call becomes a SOAP request tagged with its Action URI. The reply
' must carry the matching ReplyAction. StatoPosizioneFilter is a data-contract enum whose member
' names travel in the messages.
Option Strict Off
Option Explicit On

Imports System.ServiceModel

Namespace LorlaVioDigitBusDeliver
    
    ''' <summary>
    ''' ConfigurationName is the contract name a client endpoint in configuration must give, and
    ''' Namespace fixes the XML namespace of the service's messages, so neither can change without a
    ''' matching change on the other side.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver", ConfigurationName:="LorlaVioDigitBusDeliver.IPlugAndPayDeliver")> _
    Public Interface IPlugAndPayDeliver
        
        ''' <summary>
        ''' The Action text is split with &amp; only to wrap the line, and VB joins it at compile
        ''' time. The joined string must equal the service's value exactly, so an edit must not add
        ''' a space at the break.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPosizioniPe"& _ 
            "rCodiceFiscalePartitaIva", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPosizioniPerCodice"& _ 
            "FiscalePartitaIvaResponse")> _
        Function RicercaPosizioniPerCodiceFiscalePartitaIva(ByVal request As RichiestaRicercaPosizioniPerCodiceFiscalePartitaIva) As RispostaRicercaPosizioniPerCodiceFiscalePartitaIva
        
        ''' <summary>
        ''' Keep the spelling Identificavo in the method name and the Action as it stands, because
        ''' the service dispatches on the exact Action string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPosizionePer"& _ 
            "Identificavo", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPosizionePerIdentificavoRespo"& _ 
            "nse")> _
        Function RicercaPosizionePerIdentificavo(ByVal request As RichiestaRicercaPosizionePerIdentificavo) As RispostaRicercaPosizionePerIdentificavo
        
        ''' <summary>
        ''' This takes the same request type as the call above and differs only in its Action and
        ''' its richer response type, since WCF picks the operation by Action and not by parameter
        ''' type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaArricchitaPo"& _ 
            "sizionePerIdentificavo", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaArricchitaPosizione"& _ 
            "PerIdentificavoResponse")> _
        Function RicercaArricchitaPosizionePerIdentificavo(ByVal request As RichiestaRicercaPosizionePerIdentificavo) As RispostaRicercaArricchitaPosizionePerIdentificavo
        
        ''' <summary>
        ''' The daily-payments query comes in two forms that share one request type. This one
        ''' returns the plain response.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPagamentiGio"& _ 
            "rnalieri", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPagamentiGiornalieriResponse")> _
        Function RicercaPagamentiGiornalieri(ByVal request As RichiestaRicercaPagamentiGiornalieri) As RispostaRicercaPagamentiGiornalieri
        
        ''' <summary>
        ''' Same request as RicercaPagamentiGiornalieri, with a distinct Action, answered by the
        ''' enriched response type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPagamentiGio"& _ 
            "rnalieriArricchiti", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPagamentiGiornalieriArr"& _ 
            "icchitiResponse")> _
        Function RicercaPagamentiGiornalieriArricchiti(ByVal request As RichiestaRicercaPagamentiGiornalieri) As RispostaRicercaPagamentiGiornalieriArricchiti
        
        ''' <summary>
        ''' The date-based payment search has its own request type, separate from the daily one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPagamentiPerD"& _ 
            "ate", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RicercaPagamentiPerDateResponse")> _
        Function RicercaPagamentiPerDate(ByVal request As RichiestaRicercaPagamentiPerDate) As RispostaRicercaPagamentiPerDate
        
        ''' <summary>
        ''' The operation is named Recupero while its request and response types use Ricerca. The
        ''' Action follows the operation name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RecuperoDettagliR"& _ 
            "iversamentoPerIdentificativo", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayDeliver/IPlugAndPayDeliver/RecuperoDettagliRive"& _ 
            "rsamentoPerIdentificativoResponse")> _
        Function RecuperoDettagliRiversamentoPerIdentificativo(ByVal request As RichiestaRicercaDettagliRiversamentoPerIdentificativo) As RispostaRicercaDettagliRiversamentoPerIdentificativo
    End Interface
    
    ''' <summary>
    ''' The DataContract Name and Namespace set the wire names no matter what the CLR enum is
    ''' called. DataContractSerializer writes enum values as member names, not numbers, so renaming
    ''' a member changes what is sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="StatoPosizioneFilter", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver")>  _
    Public Enum StatoPosizioneFilter
        
        ''' <summary>
        ''' Only members marked EnumMember can be serialized, so a new value added without the
        ''' attribute would fail when it is sent or received.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        NonPagata = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Pagata = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PagataParzialmente = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Tutti = 3
    End Enum
End Namespace
