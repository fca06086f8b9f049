' A WCF service contract for loading, validating, amending and removing payment positions on the
' remote service. Both CaricaPosizione and CaricaPosizioneConEsitoArricchito declare the same
' three typed SOAP faults, so callers can catch FaultException(Of T) for each detail type. The
' remaining operations declare none, and any fault they return reaches the client as a plain
' FaultException.
Option Strict Off
Option Explicit On

Imports System.ServiceModel

Namespace LorlaVioDigitBusFeed
    
    ''' <summary>
    ''' ConfigurationName must match the contract named in the client endpoint configuration for a
    ''' proxy to be built.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed", ConfigurationName:="LorlaVioDigitBusFeed.IPlugAndPayFeed")> _
    Public Interface IPlugAndPayFeed
        
        ''' <summary>
        ''' Each FaultContract binds a detail type to its own fault Action and Name. A fault from
        ''' the service is turned into FaultException(Of that type) only when these match what the
        ''' service sends.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizione", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizioneResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(SoapFaultOperazioneProibita), Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizioneSoapFaultOperazioneProibitaFa"& _ 
            "ult", Name:="SoapFaultOperazioneProibita"),  _
         System.ServiceModel.FaultContractAttribute(GetType(SoapFaultErroreInterno), Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizioneSoapFaultErroreInternoFault", Name:="SoapFaultErroreInterno"),  _
         System.ServiceModel.FaultContractAttribute(GetType(SoapFaultErroreEasyPA), Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizioneSoapFaultErroreEasyPAFault", Name:="SoapFaultErroreEasyPA")>  _
        Function CaricaPosizione(ByVal request As RichiestaCaricaPosizione) As RispostaCaricaPosizione
        
        ''' <summary>
        ''' This takes the same request type and the same three fault types as CaricaPosizione and
        ''' returns the enriched result type in its place.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizioneConEsitoA"& _ 
            "rricchito", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizioneConEsitoArricchitoResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(SoapFaultOperazioneProibita), Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizioneConEsitoArricchitoSoapFault"& _ 
            "OperazioneProibitaFault", Name:="SoapFaultOperazioneProibita"),  _
         System.ServiceModel.FaultContractAttribute(GetType(SoapFaultErroreInterno), Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizioneConEsitoArricchitoSoapFault"& _ 
            "ErroreInternoFault", Name:="SoapFaultErroreInterno"),  _
         System.ServiceModel.FaultContractAttribute(GetType(SoapFaultErroreEasyPA), Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizioneConEsitoArricchitoSoapFault"& _ 
            "ErroreEasyPAFault", Name:="SoapFaultErroreEasyPA")>  _
        Function CaricaPosizioneConEsitoArricchito(ByVal request As RichiestaCaricaPosizione) As RispostaCaricaPosizioneConEsitoArricchito
        
        ''' <summary>
        ''' The batch load takes its own request type and declares no fault contracts, unlike the
        ''' single-position loads above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizioni", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/CaricaPosizioniResponse")> _
        Function CaricaPosizioni(ByVal request As RichiestaCaricaPosizioni) As RispostaCaricaPosizioni
        
        ''' <summary>
        ''' ValidaPosizioni has its own request and response types and declares no fault contracts.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/ValidaPosizioni", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/ValidaPosizioniResponse")> _
        Function ValidaPosizioni(ByVal request As RichiestaValidaPosizioni) As RispostaValidaPosizioni
        
        ''' <summary>
        ''' The amend operation declares no fault contracts, so its errors arrive untyped.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/RettificaPosizione", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/RettificaPosizioneResponse")> _
        Function RettificaPosizione(ByVal request As RichiestaRettificaPosizione) As RispostaRettificaPosizione
        
        ''' <summary>
        ''' The remove operation declares no fault contracts either, so its errors also arrive
        ''' untyped.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/RimuoviPosizione", ReplyAction:="http://e-fil.eu/PnP/PlugAndPayFeed/IPlugAndPayFeed/RimuoviPosizioneResponse")> _
        Function RimuoviPosizione(ByVal request As RichiestaRimuoviPosizione) As RispostaRimuoviPosizione
    End Interface
End Namespace
