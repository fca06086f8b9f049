' Serializable List of AllegatoInseritoOut whose collection contract writes every entry as an
' element named item, inheriting all list behaviour.
Imports System.Runtime.Serialization

Namespace PelbelixProtocollo
<CollectionDataContract(Name:="ArrayOfAllegatoInseritoOut", Namespace:="http://tempuri.org/", ItemName:="item")> _
<Serializable()> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class ArrayOfAllegatoInseritoOut
    Inherits List(Of AllegatoInseritoOut)
    
End Class
End Namespace
