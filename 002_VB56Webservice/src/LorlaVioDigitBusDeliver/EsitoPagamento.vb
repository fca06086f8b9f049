' Payment outcome values exchanged with the remote service. The Name and Namespace in the
' attribute must match the service's contract for replies to bind to this enum.
Option Strict Off
Option Explicit On


Namespace LorlaVioDigitBusDeliver
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EsitoPagamento", [Namespace]:="http://schemas.datacontract.org/2004/07/PlugAndPay.D"& _ 
        "igitBusNodoPA.Erogazione.QueryStack.Model")>  _
    Public Enum EsitoPagamento
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PagamentoEseguito = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PagamentoRevocato = 3
        
        ''' <summary>
        ''' The serializer writes member names rather than numbers, so this spelling must stay
        ''' exactly as is.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PagamentoInAassenzaRPT = 9
    End Enum
End Namespace
