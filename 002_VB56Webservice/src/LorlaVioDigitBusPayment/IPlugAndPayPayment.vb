' A WCF service contract for sending a cart of positions and for fetching receipt data, either in
' the form the service returns or as the original data. The calls are independent request and
' response exchanges, each matched by its own Action and ReplyAction pair, and none declares a
' typed fault.
Option Strict Off
Option Explicit On

Imports System.ServiceModel

Namespace LorlaVioDigitBusPayment
    
    ''' <summary>
    ''' The client endpoint in configuration must name LorlaVioDigitBusPayment.IPlugAndPayPayment as its
    ''' contract for a proxy on this interface to be built.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment", ConfigurationName:="LorlaVioDigitBusPayment.IPlugAndPayPayment")> _
    Public Interface IPlugAndPayPayment
        
        ''' <summary>
        ''' The Action is split with &amp; for wrapping only. The joined string must stay exactly as
        ''' the service expects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayPayment/IPlugAndPayPayment/InviaCarrelloPosizi"& _ 
            "oni", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayPayment/IPlugAndPayPayment/InviaCarrelloPosizioniResponse")> _
        Function InviaCarrelloPosizioni(ByVal request As RichiestaInviaCarrelloPosizioni) As RispostaInviaCarrelloPosizioni
        
        ''' <summary>
        ''' DownloadDatiRicevuta and the next operation each have their own request and response
        ''' types, so one cannot be swapped for the other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayPayment/IPlugAndPayPayment/DownloadDatiRicevuta", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayPayment/IPlugAndPayPayment/DownloadDatiRicevutaResponse")> _
        Function DownloadDatiRicevuta(ByVal request As RichiestaDownloadDatiRicevuta) As RispostaDownloadDatiRicevuta
        
        ''' <summary>
        ''' The joined Action must keep the exact text DownloadDatiOriginaliRicevuta, with no space
        ''' added at the line break.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayPayment/IPlugAndPayPayment/DownloadDatiOrigina"& _ 
            "liRicevuta", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayPayment/IPlugAndPayPayment/DownloadDatiOriginaliRicevutaResponse")> _
        Function DownloadDatiOriginaliRicevuta(ByVal request As RichiestaDownloadDatiOriginaliRicevuta) As RispostaDownloadDatiOriginaliRicevuta
    End Interface
End Namespace
