Option Strict On
Option Explicit On


Namespace LorlaVioDigitBusDeliver
    
    ''' <summary>
    ''' StatoPosizione is exchanged through data-contract serialization. Members marked EnumMember
    ''' are written by their names, not their integer values. Renaming a member therefore changes
    ''' the text sent or expected on the wire, while renumbering leaves it unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="StatoPosizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver")>  _
    Public Enum StatoPosizione As Integer
        
        ''' <summary>
        ''' Zero is the default of any unassigned StatoPosizione field, so an untouched position
        ''' reads as NonPagata.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        NonPagata = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Pagata = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PagataParzialmente = 2
    End Enum
    
    ''' <summary>
    ''' This TipoPagatore carries its own contract namespace and is a separate type from the
    ''' feed-side TipoPagatore, even though both have the same members and values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TipoPagatore", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver")>  _
    Public Enum TipoPagatore As Integer
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PersonaFisica = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PersonaGiuridica = 1
    End Enum
End Namespace
