' Carries six string values as a data contract message body that the serializer writes in a fixed
' element order. Callers either set the public fields after the parameterless constructor or pass
' all six values to the full constructor.
Imports System.Runtime.Serialization

Namespace PelbelixProtocollo
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class RicercaPerCodiceFiscaleMultiDBRequestBody
        
        ''' <summary>
        ''' EmitDefaultValue false drops any field left Nothing from the serialized body instead of
        ''' writing it as a nil element. Order fixes the element sequence from 0 to 5, so changing
        ''' an Order value changes the message layout.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CodiceFiscale As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public SoloProtocollo As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Utente As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Ruolo As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public CodiceAmministrazione As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public CodiceAOO As String
        
        ''' <summary>
        ''' Every field starts as Nothing, so each field is omitted from the message unless it is
        ''' set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New( _
                    ByVal CodiceFiscale As String,  _
                    ByVal SoloProtocollo As String,  _
                    ByVal Utente As String,  _
                    ByVal Ruolo As String,  _
                    ByVal CodiceAmministrazione As String,  _
                    ByVal CodiceAOO As String)
            MyBase.New
            ' Me. is needed here because each parameter shadows the field with the same name.
            Me.CodiceFiscale = CodiceFiscale
            Me.SoloProtocollo = SoloProtocollo
            Me.Utente = Utente
            Me.Ruolo = Ruolo
            Me.CodiceAmministrazione = CodiceAmministrazione
            Me.CodiceAOO = CodiceAOO
        End Sub
    End Class
    
End Namespace
