' List of RegistroOut serialized as a collection contract; each entry appears as an element named
' item, and list operations are inherited.
Imports System.Runtime.Serialization

Namespace PelbelixProtocollo
<CollectionDataContract(Name:="ArrayOfRegistroOut", Namespace:="http://tempuri.org/", ItemName:="item")> _
<Serializable()> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class ArrayOfRegistroOut
    Inherits List(Of RegistroOut)
    
End Class
End Namespace
