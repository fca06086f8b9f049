' A WCF service contract that asks a remote service to build PDF documents, one call for a notice
' and one for an RT. Only CreatePdfAvviso declares a typed fault, SoapFaultErroreInterno, so only
' its errors can be caught as FaultException(Of SoapFaultErroreInterno).
Option Strict Off
Option Explicit On

Imports System.ServiceModel

Namespace Lorlavio
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://e-fil.eu/GeneratorPdf", ConfigurationName:="Lorlavio.IGeneratorPdfBytes")> _
    Public Interface IGeneratorPdfBytes
        
        ''' <summary>
        ''' The fault's Action and Name must match what the service sends, or the client sees an
        ''' untyped FaultException instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/GeneratorPdf/IGeneratorPdfBytes/CreatePdfAvviso", ReplyAction:="http://e-fil.eu/GeneratorPdf/IGeneratorPdfBytes/CreatePdfAvvisoResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(SoapFaultErroreInterno), Action:="http://e-fil.eu/GeneratorPdf/IGeneratorPdfBytes/CreatePdfAvvisoSoapFaultErroreInternoFault", Name:="SoapFaultErroreInterno")>  _
        Function CreatePdfAvviso(ByVal request As RichiestaCreaAvvisoPdf) As RispostaCreaAvvisoPdf
        
        ''' <summary>
        ''' CreatePdfRT declares no fault contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://e-fil.eu/GeneratorPdf/IGeneratorPdfBytes/CreatePdfRT", ReplyAction:="http://e-fil.eu/GeneratorPdf/IGeneratorPdfBytes/CreatePdfRTResponse")> _
        Function CreatePdfRT(ByVal request As RichiestaCreaRTPdf) As RispostaCreaRTPdf
    End Interface
End Namespace
