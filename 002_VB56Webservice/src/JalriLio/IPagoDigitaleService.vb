Option Strict Off
Option Explicit On

Imports System.ServiceModel

Namespace JalriLio
    
    ''' <summary>
    ''' Declares the client contract for a SOAP service with three operations: one reads data for a
    ''' year, and two each submit a single object. Every call sends the same three credential
    ''' strings ahead of its payload and returns its own result type. ConfigurationName fixes the
    ''' name that endpoint configuration uses for this contract. Each operation names one Action and
    ''' one specific ReplyAction.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="JalriLio.IPagoDigitaleService")> _
    Public Interface IPagoDigitaleService
        
        ''' <summary>
        ''' Credentials travel as plain parameters in the body of every call, so any protection
        ''' comes from the binding. Anno is a String, so the year is sent as text.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IPagoDigitaleService/GetAllPosizioniDebitorie", ReplyAction:="http://tempuri.org/IPagoDigitaleService/GetAllPosizioniDebitorieResponse")> _
        Function GetAllPosizioniDebitorie(ByVal SerialKey As String, ByVal UserName As String, ByVal Password As String, ByVal Anno As String) As EsitoPosizioniDebitorie
        
        ''' <summary>
        ''' SetAvvisiDiPagamento sends one AvvisoPagamento per call, so several notices need several
        ''' calls.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IPagoDigitaleService/SetAvvisiDiPagamento", ReplyAction:="http://tempuri.org/IPagoDigitaleService/SetAvvisiDiPagamentoResponse")> _
        Function SetAvvisiDiPagamento(ByVal SerialKey As String, ByVal UserName As String, ByVal Password As String, ByVal AvvisoDiPagamento As AvvisoPagamento) As EsitoAvvisiPagamento
        
        ''' <summary>
        ''' The Action strings are set explicitly, so renaming a method here leaves the operation
        ''' sent on the wire unchanged.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IPagoDigitaleService/SetPosizioniDebitorie", ReplyAction:="http://tempuri.org/IPagoDigitaleService/SetPosizioniDebitorieResponse")> _
        Function SetPosizioniDebitorie(ByVal SerialKey As String, ByVal UserName As String, ByVal Password As String, ByVal InfoSituazioneContributiva As SituazioneContributiva) As EsitoSituazioneContributiva
    End Interface
End Namespace
