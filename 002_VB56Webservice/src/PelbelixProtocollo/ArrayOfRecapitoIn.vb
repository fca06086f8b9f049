' List of RecapitoIn serialized as a collection contract, with each entry written and read as an
' element named item.
Imports System.Runtime.Serialization

Namespace PelbelixProtocollo
<CollectionDataContract(Name:="ArrayOfRecapitoIn", Namespace:="http://tempuri.org/", ItemName:="item")> _
<Serializable()> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class ArrayOfRecapitoIn
    Inherits List(Of RecapitoIn)
    
End Class
End Namespace
