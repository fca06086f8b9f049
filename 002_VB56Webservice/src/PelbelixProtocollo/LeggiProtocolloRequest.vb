Option Strict Off
Option Explicit On


Namespace PelbelixProtocollo
    
    ''' <summary>
    ''' Request message for LeggiProtocollo. With IsWrapped false, the SOAP body holds the Body
    ''' member's element directly, with no extra wrapper element around it. Each Request and
    ''' Response class here has this shape: one Body field and two constructors, differing only in
    ''' element and body type names.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiProtocolloRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiProtocollo", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiProtocolloRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing so a caller can build the message first and assign Body
        ''' afterwards; the InserisciProtocolloEAnagraficheString helper on ProtocolloSoapClient
        ''' builds its own request this way.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given reference without copying or checking it, so later changes to that body
        ''' object show up in the message, and a Nothing argument leaves Body as Nothing.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiProtocolloRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Payload type for the LeggiProtocollo element. It declares no DataMember, so
    ''' DataContractSerializer writes it with no child elements. Because it does not implement
    ''' IExtensibleDataObject, child elements in incoming XML are skipped and not kept on the
    ''' object.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiProtocolloRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to LeggiProtocolloRequest: the channel reads the LeggiProtocolloResponse body element
    ''' into Body, and ProtocolloSoapClient's LeggiProtocollo forwarding method returns this object
    ''' to the caller unchanged.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiProtocolloResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiProtocolloResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiProtocolloResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Lets code that fakes or relays a reply wrap an existing body in one step; the reference
        ''' is stored as given.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiProtocolloResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for LeggiProtocollo; like the request body it declares no DataMember, so
    ''' content the service puts inside LeggiProtocolloResponse is skipped during reading and not
    ''' kept here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiProtocolloResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for LeggiDocumento; ProtocolloSoapClient passes it unchanged to the channel
    ''' through the ProtocolloSoap.LeggiDocumento implementation and gets a LeggiDocumentoResponse
    ''' back.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiDocumentoRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiDocumento", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Equivalent to calling the parameterless constructor and then assigning Body; the body
        ''' object is shared, not copied.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' No Name is given in DataContract, so the contract type name defaults to the class name
    ''' LeggiDocumentoRequestBody, while the element name on the wire comes from the referring Body
    ''' member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiDocumentoRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for LeggiDocumento; the channel fills Body from the LeggiDocumentoResponse
    ''' element of the reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiDocumentoResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiDocumentoResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Body type of the LeggiDocumento reply; with no DataMember declared it holds no values after
    ''' reading, whatever the reply element contains.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiDocumentoResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for InserisciProtocolloEAnagrafiche, forwarded unchanged to the channel by
    ''' the client's matching interface method.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciProtocolloEAnagraficheRequest
        
        ''' <summary>
        ''' The body element InserisciProtocolloEAnagrafiche is the name the service sees; it is
        ''' separate from the String variant's InserisciProtocolloEAnagraficheString element, so the
        ''' two operations stay distinct on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciProtocolloEAnagrafiche", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps a prepared body; the same body instance could be placed in several messages, since
        ''' only the reference is stored.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for InserisciProtocolloEAnagrafiche. Unlike
    ''' InserisciProtocolloEAnagraficheStringRequestBody, it has no data member, so the element it
    ''' produces has no child elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciProtocolloEAnagraficheRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for InserisciProtocolloEAnagrafiche; the client's forwarding method returns it
    ''' unchanged to the caller.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciProtocolloEAnagraficheResponse
        
        ''' <summary>
        ''' Reply element InserisciProtocolloEAnagraficheResponse, read by the channel into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciProtocolloEAnagraficheResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload with no DataMember, so the returned object carries no values from the reply
    ''' element; compare InserisciProtocolloEAnagraficheStringResponseBody, which reads one string
    ''' result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciProtocolloEAnagraficheResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for InserisciDocumentoEAnagrafiche; same unwrapped single-part shape as the
    ''' other requests here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciDocumentoEAnagraficheRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciDocumentoEAnagrafiche", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the body reference directly; passing Nothing gives a message whose Body is
        ''' Nothing.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciDocumentoEAnagraficheRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for InserisciDocumentoEAnagrafiche.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciDocumentoEAnagraficheResponse
        
        ''' <summary>
        ''' Reply element name InserisciDocumentoEAnagraficheResponse; it is paired with the request
        ''' element through the Response suffix.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciDocumentoEAnagraficheResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for InserisciDocumentoEAnagrafiche; with no DataMember, nothing from inside
    ''' the reply element is stored on it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciDocumentoEAnagraficheResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for AggiungiAllegati; AggiungiAllegati2, AggiungiAllegatiMultiDB and
    ''' AggiungiAllegatiString are separate operations with their own message classes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AggiungiAllegatiRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AggiungiAllegati", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference as given, without validation.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for AggiungiAllegati; declares no DataMember.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AggiungiAllegatiRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for AggiungiAllegati, returned as is by the client's forwarding method.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AggiungiAllegatiResponse
        
        ''' <summary>
        ''' Reply element AggiungiAllegatiResponse; the name must match what the service sends for
        ''' Body to be filled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AggiungiAllegatiResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for AggiungiAllegati; it keeps no values read from the reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AggiungiAllegatiResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for LeggiProtocolloMultiDB, the MultiDB counterpart of
    ''' LeggiProtocolloRequest with its own element and body type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiProtocolloMultiDBRequest
        
        ''' <summary>
        ''' The element name LeggiProtocolloMultiDB is what lets the service tell this operation
        ''' apart from plain LeggiProtocollo; the two share the namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiProtocolloMultiDB", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiProtocolloMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference; no copy is made.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiProtocolloMultiDBRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for LeggiProtocolloMultiDB. It is a different type from
    ''' LeggiProtocolloRequestBody even though both declare no data members, so one cannot be
    ''' assigned to the other's Body field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiProtocolloMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for LeggiProtocolloMultiDB.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiProtocolloMultiDBResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiProtocolloMultiDBResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiProtocolloMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiProtocolloMultiDBResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for LeggiProtocolloMultiDB with no DataMember; reply content is skipped on
    ''' reading.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiProtocolloMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for LeggiDocumentoMultiDB, the MultiDB counterpart of LeggiDocumentoRequest.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiDocumentoMultiDBRequest
        
        ''' <summary>
        ''' Body element LeggiDocumentoMultiDB; Order 0 on the sole member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiDocumentoMultiDB", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the given body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoMultiDBRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for LeggiDocumentoMultiDB, with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiDocumentoMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for LeggiDocumentoMultiDB, passed back unchanged by the client.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiDocumentoMultiDBResponse
        
        ''' <summary>
        ''' Reply element LeggiDocumentoMultiDBResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiDocumentoMultiDBResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoMultiDBResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for LeggiDocumentoMultiDB; it holds nothing read from the reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiDocumentoMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for InserisciProtocolloEAnagraficheMultiDB.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciProtocolloEAnagraficheMultiDBRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciProtocolloEAnagraficheMultiDB", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheMultiDBRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for InserisciProtocolloEAnagraficheMultiDB; declares no DataMember, so it
    ''' serializes as an element with no children.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciProtocolloEAnagraficheMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for InserisciProtocolloEAnagraficheMultiDB.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciProtocolloEAnagraficheMultiDBResponse
        
        ''' <summary>
        ''' Reply element InserisciProtocolloEAnagraficheMultiDBResponse, read into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciProtocolloEAnagraficheMultiDBResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheMultiDBResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciProtocolloEAnagraficheMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for InserisciDocumentoEAnagraficheMultiDB.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciDocumentoEAnagraficheMultiDBRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciDocumentoEAnagraficheMultiDB", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference without a copy.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheMultiDBRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for InserisciDocumentoEAnagraficheMultiDB with no DataMember.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciDocumentoEAnagraficheMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for InserisciDocumentoEAnagraficheMultiDB.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciDocumentoEAnagraficheMultiDBResponse
        
        ''' <summary>
        ''' Reply element InserisciDocumentoEAnagraficheMultiDBResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciDocumentoEAnagraficheMultiDBResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheMultiDBResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload; no values from the reply are kept.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciDocumentoEAnagraficheMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for AggiungiAllegatiMultiDB.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AggiungiAllegatiMultiDBRequest
        
        ''' <summary>
        ''' Element AggiungiAllegatiMultiDB, separate from AggiungiAllegati, AggiungiAllegati2 and
        ''' AggiungiAllegatiString.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AggiungiAllegatiMultiDB", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps an existing body object by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiMultiDBRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for AggiungiAllegatiMultiDB, with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AggiungiAllegatiMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for AggiungiAllegatiMultiDB.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AggiungiAllegatiMultiDBResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AggiungiAllegatiMultiDBResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiMultiDBResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for AggiungiAllegatiMultiDB; it declares no DataMember.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AggiungiAllegatiMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for Login; like every other operation it travels as one unwrapped body
    ''' element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LoginRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="Login", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LoginRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LoginRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for Login. It declares no DataMember, so the Login element it produces has
    ''' no child elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LoginRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for Login, returned unchanged by the client's Login forwarding method.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LoginResponse
        
        ''' <summary>
        ''' Reply element LoginResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LoginResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LoginResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LoginResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for Login; with no DataMember it keeps no values from the reply element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LoginResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for LoginMultiDB, the MultiDB counterpart of LoginRequest.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LoginMultiDBRequest
        
        ''' <summary>
        ''' Element LoginMultiDB, distinct from Login on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LoginMultiDB", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LoginMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LoginMultiDBRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for LoginMultiDB with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LoginMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for LoginMultiDB.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LoginMultiDBResponse
        
        ''' <summary>
        ''' Reply element LoginMultiDBResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LoginMultiDBResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LoginMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LoginMultiDBResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for LoginMultiDB; nothing from the reply is stored.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LoginMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for RicercaAmministrazione.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RicercaAmministrazioneRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RicercaAmministrazione", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.RicercaAmministrazioneRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.RicercaAmministrazioneRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for RicercaAmministrazione, declaring no DataMember.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RicercaAmministrazioneRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for RicercaAmministrazione.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RicercaAmministrazioneResponse
        
        ''' <summary>
        ''' Reply element RicercaAmministrazioneResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RicercaAmministrazioneResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.RicercaAmministrazioneResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.RicercaAmministrazioneResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for RicercaAmministrazione with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RicercaAmministrazioneResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for RicercaAmministrazioneMultiDB.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RicercaAmministrazioneMultiDBRequest
        
        ''' <summary>
        ''' Element RicercaAmministrazioneMultiDB; the MultiDB suffix separates it from
        ''' RicercaAmministrazione.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RicercaAmministrazioneMultiDB", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.RicercaAmministrazioneMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.RicercaAmministrazioneMultiDBRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for RicercaAmministrazioneMultiDB with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RicercaAmministrazioneMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for RicercaAmministrazioneMultiDB.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RicercaAmministrazioneMultiDBResponse
        
        ''' <summary>
        ''' Reply element RicercaAmministrazioneMultiDBResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RicercaAmministrazioneMultiDBResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.RicercaAmministrazioneMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.RicercaAmministrazioneMultiDBResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for RicercaAmministrazioneMultiDB; nothing read is kept.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RicercaAmministrazioneMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for AggiungiAllegati2, a separate operation from AggiungiAllegati with its
    ''' own element and body types.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AggiungiAllegati2Request
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AggiungiAllegati2", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegati2RequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference as given.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegati2RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for AggiungiAllegati2; declares no DataMember.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AggiungiAllegati2RequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for AggiungiAllegati2.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AggiungiAllegati2Response
        
        ''' <summary>
        ''' Reply element AggiungiAllegati2Response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AggiungiAllegati2Response", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegati2ResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegati2ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for AggiungiAllegati2 with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AggiungiAllegati2ResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for InserisciDocumentoDaDM.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciDocumentoDaDMRequest
        
        ''' <summary>
        ''' Element InserisciDocumentoDaDM; the name is used exactly as written.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciDocumentoDaDM", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoDaDMRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the given body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoDaDMRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for InserisciDocumentoDaDM with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciDocumentoDaDMRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for InserisciDocumentoDaDM.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciDocumentoDaDMResponse
        
        ''' <summary>
        ''' Reply element InserisciDocumentoDaDMResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciDocumentoDaDMResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoDaDMResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoDaDMResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for InserisciDocumentoDaDM; with no DataMember, reply content is skipped.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciDocumentoDaDMResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for ModificaDocumentoEAnagrafiche; the String variant further down uses
    ''' separate classes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ModificaDocumentoEAnagraficheRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ModificaDocumentoEAnagrafiche", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.ModificaDocumentoEAnagraficheRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.ModificaDocumentoEAnagraficheRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for ModificaDocumentoEAnagrafiche with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ModificaDocumentoEAnagraficheRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for ModificaDocumentoEAnagrafiche.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ModificaDocumentoEAnagraficheResponse
        
        ''' <summary>
        ''' Reply element ModificaDocumentoEAnagraficheResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ModificaDocumentoEAnagraficheResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.ModificaDocumentoEAnagraficheResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.ModificaDocumentoEAnagraficheResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload; no values from the reply are kept.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ModificaDocumentoEAnagraficheResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for CreaCopie; CreaCopieString and LeggiCopie are separate operations.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreaCopieRequest
        
        ''' <summary>
        ''' Element CreaCopie.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreaCopie", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.CreaCopieRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference without a copy.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.CreaCopieRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for CreaCopie with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CreaCopieRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for CreaCopie.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreaCopieResponse
        
        ''' <summary>
        ''' Reply element CreaCopieResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreaCopieResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.CreaCopieResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.CreaCopieResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for CreaCopie. ArrayOfCopiaCreata exists in this namespace, but this body
    ''' declares no member of that type, so no such list is read from the reply into it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CreaCopieResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for LeggiBarcode.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiBarcodeRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiBarcode", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiBarcodeRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiBarcodeRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for LeggiBarcode with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiBarcodeRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for LeggiBarcode.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiBarcodeResponse
        
        ''' <summary>
        ''' Reply element LeggiBarcodeResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiBarcodeResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiBarcodeResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiBarcodeResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for LeggiBarcode; it keeps nothing from the reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiBarcodeResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for LeggiDocumentoString, the String counterpart of LeggiDocumentoRequest.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiDocumentoStringRequest
        
        ''' <summary>
        ''' Element LeggiDocumentoString; the String suffix gives it a different element from
        ''' LeggiDocumento.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiDocumentoString", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoStringRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for LeggiDocumentoString. It declares no DataMember, so no string argument
    ''' is written, unlike InserisciProtocolloEAnagraficheStringRequestBody.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiDocumentoStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for LeggiDocumentoString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiDocumentoStringResponse
        
        ''' <summary>
        ''' Reply element LeggiDocumentoStringResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiDocumentoStringResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoStringResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for LeggiDocumentoString; with no DataMember, no result string is read from
    ''' the reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiDocumentoStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for LeggiProtocolloString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiProtocolloStringRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiProtocolloString", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiProtocolloStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiProtocolloStringRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for LeggiProtocolloString with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiProtocolloStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for LeggiProtocolloString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiProtocolloStringResponse
        
        ''' <summary>
        ''' Reply element LeggiProtocolloStringResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiProtocolloStringResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiProtocolloStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiProtocolloStringResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload; no result is read from the reply element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiProtocolloStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for LeggiBarcodeString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiBarcodeStringRequest
        
        ''' <summary>
        ''' Element LeggiBarcodeString, distinct from LeggiBarcode.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiBarcodeString", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiBarcodeStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiBarcodeStringRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for LeggiBarcodeString with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiBarcodeStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for LeggiBarcodeString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiBarcodeStringResponse
        
        ''' <summary>
        ''' Reply element LeggiBarcodeStringResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiBarcodeStringResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiBarcodeStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiBarcodeStringResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for LeggiBarcodeString; nothing from the reply is kept.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiBarcodeStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for InserisciDocumentoEAnagraficheString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciDocumentoEAnagraficheStringRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciDocumentoEAnagraficheString", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the given body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheStringRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for InserisciDocumentoEAnagraficheString. It declares no DataMember, so,
    ''' unlike the protocol String variant below, it writes no input string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciDocumentoEAnagraficheStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for InserisciDocumentoEAnagraficheString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciDocumentoEAnagraficheStringResponse
        
        ''' <summary>
        ''' Reply element InserisciDocumentoEAnagraficheStringResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciDocumentoEAnagraficheStringResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheStringResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload; with no DataMember, no result is kept.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciDocumentoEAnagraficheStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for InserisciProtocolloEAnagraficheString. It is the only operation here
    ''' whose body carries a value and the only one with a plain-string helper on
    ''' ProtocolloSoapClient.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciProtocolloEAnagraficheStringRequest
        
        ''' <summary>
        ''' Element InserisciProtocolloEAnagraficheString; its child ProtocolloInStr comes from the
        ''' body's data member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciProtocolloEAnagraficheString", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference; the client helper instead uses the parameterless constructor
        ''' and then assigns Body.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheStringRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload holding the single string argument, serialized as the child element
    ''' ProtocolloInStr inside InserisciProtocolloEAnagraficheString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciProtocolloEAnagraficheStringRequestBody
        
        ''' <summary>
        ''' EmitDefaultValue false means a Nothing value is left out of the XML entirely rather than
        ''' written as a nil element; Order 0 puts it first among data members. The helper copies
        ''' its argument straight into this field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public ProtocolloInStr As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Convenience constructor setting ProtocolloInStr in one step; the argument is stored as
        ''' given, including Nothing.
        ''' </summary>
        Public Sub New(ByVal ProtocolloInStr As String)
            MyBase.New
            Me.ProtocolloInStr = ProtocolloInStr
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for InserisciProtocolloEAnagraficheString; the helper reads its string result
    ''' through this message's Body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciProtocolloEAnagraficheStringResponse
        
        ''' <summary>
        ''' Reply element InserisciProtocolloEAnagraficheStringResponse, which wraps the result
        ''' element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciProtocolloEAnagraficheStringResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheStringResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload with one string result. It is read from the child element
    ''' InserisciProtocolloEAnagraficheStringResult.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciProtocolloEAnagraficheStringResponseBody
        
        ''' <summary>
        ''' With EmitDefaultValue false, the service may omit this element for a Nothing result; the
        ''' field then stays Nothing, and the helper returns Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public InserisciProtocolloEAnagraficheStringResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the result in one step, for code that builds a reply by hand.
        ''' </summary>
        Public Sub New(ByVal InserisciProtocolloEAnagraficheStringResult As String)
            MyBase.New
            Me.InserisciProtocolloEAnagraficheStringResult = InserisciProtocolloEAnagraficheStringResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for ModificaDocumentoEAnagraficheString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ModificaDocumentoEAnagraficheStringRequest
        
        ''' <summary>
        ''' Element ModificaDocumentoEAnagraficheString, distinct from
        ''' ModificaDocumentoEAnagrafiche.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ModificaDocumentoEAnagraficheString", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.ModificaDocumentoEAnagraficheStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.ModificaDocumentoEAnagraficheStringRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for ModificaDocumentoEAnagraficheString with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ModificaDocumentoEAnagraficheStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for ModificaDocumentoEAnagraficheString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ModificaDocumentoEAnagraficheStringResponse
        
        ''' <summary>
        ''' Reply element ModificaDocumentoEAnagraficheStringResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ModificaDocumentoEAnagraficheStringResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.ModificaDocumentoEAnagraficheStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.ModificaDocumentoEAnagraficheStringResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload; it keeps no values from the reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ModificaDocumentoEAnagraficheStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for RicercaPerCodiceFiscaleString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RicercaPerCodiceFiscaleStringRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RicercaPerCodiceFiscaleString", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleStringRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for RicercaPerCodiceFiscaleString with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RicercaPerCodiceFiscaleStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for RicercaPerCodiceFiscaleString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RicercaPerCodiceFiscaleStringResponse
        
        ''' <summary>
        ''' Reply element RicercaPerCodiceFiscaleStringResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RicercaPerCodiceFiscaleStringResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleStringResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload; nothing from the reply is stored.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RicercaPerCodiceFiscaleStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for AggiungiAllegatiString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AggiungiAllegatiStringRequest
        
        ''' <summary>
        ''' Element AggiungiAllegatiString.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AggiungiAllegatiString", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiStringRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for AggiungiAllegatiString with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AggiungiAllegatiStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for AggiungiAllegatiString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AggiungiAllegatiStringResponse
        
        ''' <summary>
        ''' Reply element AggiungiAllegatiStringResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AggiungiAllegatiStringResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiStringResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload; no reply values are kept.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AggiungiAllegatiStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for CreaCopieString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreaCopieStringRequest
        
        ''' <summary>
        ''' Element CreaCopieString, distinct from CreaCopie.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreaCopieString", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.CreaCopieStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.CreaCopieStringRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for CreaCopieString with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CreaCopieStringRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for CreaCopieString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreaCopieStringResponse
        
        ''' <summary>
        ''' Reply element CreaCopieStringResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreaCopieStringResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.CreaCopieStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.CreaCopieStringResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for CreaCopieString; with no DataMember, nothing is kept.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CreaCopieStringResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for PubblicazioneDocumento.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class PubblicazioneDocumentoRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="PubblicazioneDocumento", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.PubblicazioneDocumentoRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.PubblicazioneDocumentoRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for PubblicazioneDocumento with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PubblicazioneDocumentoRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for PubblicazioneDocumento.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class PubblicazioneDocumentoResponse
        
        ''' <summary>
        ''' Reply element PubblicazioneDocumentoResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="PubblicazioneDocumentoResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.PubblicazioneDocumentoResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.PubblicazioneDocumentoResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload; reply content is skipped.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PubblicazioneDocumentoResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for LeggiAnagrafica.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiAnagraficaRequest
        
        ''' <summary>
        ''' Element LeggiAnagrafica.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiAnagrafica", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiAnagraficaRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the given body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiAnagraficaRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for LeggiAnagrafica with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiAnagraficaRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for LeggiAnagrafica.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiAnagraficaResponse
        
        ''' <summary>
        ''' Reply element LeggiAnagraficaResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiAnagraficaResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiAnagraficaResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiAnagraficaResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for LeggiAnagrafica; it holds nothing read from the reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiAnagraficaResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for LeggiCopie, a separate operation from CreaCopie and CreaCopieString.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiCopieRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiCopie", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiCopieRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiCopieRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for LeggiCopie with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiCopieRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for LeggiCopie.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiCopieResponse
        
        ''' <summary>
        ''' Reply element LeggiCopieResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiCopieResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiCopieResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiCopieResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for LeggiCopie. It declares no member of type ArrayOfCopiaCreata, so no list
    ''' of copies is read into it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiCopieResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for EliminaAllegato.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class EliminaAllegatoRequest
        
        ''' <summary>
        ''' Element EliminaAllegato.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="EliminaAllegato", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.EliminaAllegatoRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.EliminaAllegatoRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for EliminaAllegato with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class EliminaAllegatoRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for EliminaAllegato.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class EliminaAllegatoResponse
        
        ''' <summary>
        ''' Reply element EliminaAllegatoResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="EliminaAllegatoResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.EliminaAllegatoResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.EliminaAllegatoResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload; nothing from the reply is kept.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class EliminaAllegatoResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for AnnullaDocumento.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AnnullaDocumentoRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AnnullaDocumento", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.AnnullaDocumentoRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.AnnullaDocumentoRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for AnnullaDocumento with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AnnullaDocumentoRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for AnnullaDocumento.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AnnullaDocumentoResponse
        
        ''' <summary>
        ''' Reply element AnnullaDocumentoResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AnnullaDocumentoResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.AnnullaDocumentoResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.AnnullaDocumentoResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for AnnullaDocumento with no DataMember.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AnnullaDocumentoResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for CollegaDocumento.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CollegaDocumentoRequest
        
        ''' <summary>
        ''' Element CollegaDocumento.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CollegaDocumento", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.CollegaDocumentoRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the given body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.CollegaDocumentoRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for CollegaDocumento with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CollegaDocumentoRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for CollegaDocumento.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CollegaDocumentoResponse
        
        ''' <summary>
        ''' Reply element CollegaDocumentoResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CollegaDocumentoResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.CollegaDocumentoResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.CollegaDocumentoResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload; no values from the reply are stored.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CollegaDocumentoResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for LeggiDocumentoPlus, an operation separate from LeggiDocumento and its
    ''' MultiDB and String variants.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiDocumentoPlusRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiDocumentoPlus", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoPlusRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoPlusRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for LeggiDocumentoPlus with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiDocumentoPlusRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for LeggiDocumentoPlus.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LeggiDocumentoPlusResponse
        
        ''' <summary>
        ''' Reply element LeggiDocumentoPlusResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LeggiDocumentoPlusResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoPlusResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.LeggiDocumentoPlusResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload; reply content is skipped.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LeggiDocumentoPlusResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for InserisciDatiUtente.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciDatiUtenteRequest
        
        ''' <summary>
        ''' Element InserisciDatiUtente.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciDatiUtente", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciDatiUtenteRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciDatiUtenteRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for InserisciDatiUtente with no data members. ArrayOfTabellaUtente exists in
    ''' this namespace, but no member here uses it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciDatiUtenteRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for InserisciDatiUtente.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InserisciDatiUtenteResponse
        
        ''' <summary>
        ''' Reply element InserisciDatiUtenteResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="InserisciDatiUtenteResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.InserisciDatiUtenteResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.InserisciDatiUtenteResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for InserisciDatiUtente; nothing is kept.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserisciDatiUtenteResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for RicercaPerCodiceFiscale; the String and MultiDB variants are separate
    ''' operations.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RicercaPerCodiceFiscaleRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RicercaPerCodiceFiscale", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request payload for RicercaPerCodiceFiscale with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RicercaPerCodiceFiscaleRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for RicercaPerCodiceFiscale.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RicercaPerCodiceFiscaleResponse
        
        ''' <summary>
        ''' Reply element RicercaPerCodiceFiscaleResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RicercaPerCodiceFiscaleResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload; no values from the reply are kept.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RicercaPerCodiceFiscaleResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for RicercaPerCodiceFiscaleMultiDB.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RicercaPerCodiceFiscaleMultiDBRequest
        
        ''' <summary>
        ''' Element RicercaPerCodiceFiscaleMultiDB, distinct from RicercaPerCodiceFiscale.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RicercaPerCodiceFiscaleMultiDB", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleMultiDBRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleMultiDBRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for RicercaPerCodiceFiscaleMultiDB, returned unchanged by the last forwarding
    ''' method on the client.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RicercaPerCodiceFiscaleMultiDBResponse
        
        ''' <summary>
        ''' Reply element RicercaPerCodiceFiscaleMultiDBResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RicercaPerCodiceFiscaleMultiDBResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleMultiDBResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for RicercaPerCodiceFiscaleMultiDB with no data members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RicercaPerCodiceFiscaleMultiDBResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' List of MittenteDestinatarioOut serialized as the collection contract
    ''' ArrayOfMittenteDestinatarioOut. Each entry is written as an item element and read back in
    ''' document order, with the usual List(Of T) behaviour: order is kept, and duplicates and
    ''' Nothing entries are allowed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfMittenteDestinatarioOut", [Namespace]:="http://tempuri.org/", ItemName:="item"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfMittenteDestinatarioOut
        Inherits System.Collections.Generic.List(Of MittenteDestinatarioOut)
    End Class
    
    ''' <summary>
    ''' Collection contract ArrayOfAllegatoOut. ItemName item means the entries are not named after
    ''' AllegatoOut, so element names depend on this attribute, not on the element type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfAllegatoOut", [Namespace]:="http://tempuri.org/", ItemName:="item"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfAllegatoOut
        Inherits System.Collections.Generic.List(Of AllegatoOut)
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfImpegnoOut", [Namespace]:="http://tempuri.org/", ItemName:="item"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfImpegnoOut
        Inherits System.Collections.Generic.List(Of ImpegnoOut)
    End Class
    
    ''' <summary>
    ''' Collection contract ArrayOfAccertamentoOut; same item naming as the other lists here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfAccertamentoOut", [Namespace]:="http://tempuri.org/", ItemName:="item"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfAccertamentoOut
        Inherits System.Collections.Generic.List(Of AccertamentoOut)
    End Class
    
    ''' <summary>
    ''' Collection contract ArrayOfCentriDiCostoOut; an empty list serializes as an element with no
    ''' item children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfCentriDiCostoOut", [Namespace]:="http://tempuri.org/", ItemName:="item"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfCentriDiCostoOut
        Inherits System.Collections.Generic.List(Of CentriDiCostoOut)
    End Class
    
    ''' <summary>
    ''' Collection contract ArrayOfRegistroAssegnatoOut, inheriting List(Of RegistroAssegnatoOut),
    ''' so Add, indexing and Count work directly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfRegistroAssegnatoOut", [Namespace]:="http://tempuri.org/", ItemName:="item"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfRegistroAssegnatoOut
        Inherits System.Collections.Generic.List(Of RegistroAssegnatoOut)
    End Class
    
    ''' <summary>
    ''' Collection contract ArrayOfProtocolloGeneratoOut; entries are kept in the order they appear
    ''' in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfProtocolloGeneratoOut", [Namespace]:="http://tempuri.org/", ItemName:="item"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfProtocolloGeneratoOut
        Inherits System.Collections.Generic.List(Of ProtocolloGeneratoOut)
    End Class
    
    ''' <summary>
    ''' Collection contract ArrayOfCorrispondenteOut with item entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfCorrispondenteOut", [Namespace]:="http://tempuri.org/", ItemName:="item"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfCorrispondenteOut
        Inherits System.Collections.Generic.List(Of CorrispondenteOut)
    End Class
    
    ''' <summary>
    ''' Collection contract ArrayOfTabellaUtente; SerializableAttribute also allows binary
    ''' serialization of the list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfTabellaUtente", [Namespace]:="http://tempuri.org/", ItemName:="item"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfTabellaUtente
        Inherits System.Collections.Generic.List(Of TabellaUtente)
    End Class
    
    ''' <summary>
    ''' Collection contract ArrayOfCopiaCreata holding CopiaCreata entries as item elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfCopiaCreata", [Namespace]:="http://tempuri.org/", ItemName:="item"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfCopiaCreata
        Inherits System.Collections.Generic.List(Of CopiaCreata)
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CopiaCreata", [Namespace]:="http://tempuri.org/")>  _
    Public Class CopiaCreata
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Holds the unknown XML kept by DataContractSerializer. NonSerialized leaves it out of
        ''' binary serialization, so that data is lost on a binary round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Browsable false hides the property from property grids; the serializer still reads and
        ''' writes it through IExtensibleDataObject.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Client proxy for the ProtocolloSoap contract. ClientBase owns the channel, and each
    ''' interface method below only passes its message object to MyBase.Channel and returns the
    ''' reply unchanged, so communication errors and SOAP faults reach the caller as thrown
    ''' exceptions. Close or abort an instance when done, because ClientBase holds the underlying
    ''' communication object.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ProtocolloSoapClient
        Inherits System.ServiceModel.ClientBase(Of VB56Webservice.PelbelixProtocollo.ProtocolloSoap)
        Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap
        
        ''' <summary>
        ''' Takes the endpoint for this contract from configuration; ClientBase throws if
        ''' configuration holds no endpoint for the contract, or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a named endpoint element from configuration, which is required when several
        ''' endpoints target this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named endpoint's binding and behaviours but sends to remoteAddress instead of
        ''' the configured address; the string must parse as an absolute URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but takes a ready EndpointAddress, which can also carry
        ''' identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Sets binding and address in code, with no endpoint read from configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Implements ProtocolloSoap.LeggiProtocollo under a prefixed name. Callers reach it
        ''' through the interface or by that name. The first access to MyBase.Channel creates the
        ''' channel, and the first call opens it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_LeggiProtocollo(ByVal request As VB56Webservice.PelbelixProtocollo.LeggiProtocolloRequest) As VB56Webservice.PelbelixProtocollo.LeggiProtocolloResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.LeggiProtocollo
            Return MyBase.Channel.LeggiProtocollo(request)
        End Function
        
        ''' <summary>
        ''' Forwards LeggiDocumento; the request is sent as given, so a message whose Body is
        ''' Nothing is not rejected here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_LeggiDocumento(ByVal request As VB56Webservice.PelbelixProtocollo.LeggiDocumentoRequest) As VB56Webservice.PelbelixProtocollo.LeggiDocumentoResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.LeggiDocumento
            Return MyBase.Channel.LeggiDocumento(request)
        End Function
        
        ''' <summary>
        ''' Forwards InserisciProtocolloEAnagrafiche without wrapping, retrying or catching
        ''' anything.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_InserisciProtocolloEAnagrafiche(ByVal request As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheRequest) As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.InserisciProtocolloEAnagrafiche
            Return MyBase.Channel.InserisciProtocolloEAnagrafiche(request)
        End Function
        
        ''' <summary>
        ''' Forwards InserisciDocumentoEAnagrafiche to the channel and returns its reply object.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_InserisciDocumentoEAnagrafiche(ByVal request As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheRequest) As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.InserisciDocumentoEAnagrafiche
            Return MyBase.Channel.InserisciDocumentoEAnagrafiche(request)
        End Function
        
        ''' <summary>
        ''' Forwards AggiungiAllegati unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_AggiungiAllegati(ByVal request As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiRequest) As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.AggiungiAllegati
            Return MyBase.Channel.AggiungiAllegati(request)
        End Function
        
        ''' <summary>
        ''' Forwards LeggiProtocolloMultiDB; only the message types and element names differ from
        ''' LeggiProtocollo.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_LeggiProtocolloMultiDB(ByVal request As VB56Webservice.PelbelixProtocollo.LeggiProtocolloMultiDBRequest) As VB56Webservice.PelbelixProtocollo.LeggiProtocolloMultiDBResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.LeggiProtocolloMultiDB
            Return MyBase.Channel.LeggiProtocolloMultiDB(request)
        End Function
        
        ''' <summary>
        ''' Forwards LeggiDocumentoMultiDB to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_LeggiDocumentoMultiDB(ByVal request As VB56Webservice.PelbelixProtocollo.LeggiDocumentoMultiDBRequest) As VB56Webservice.PelbelixProtocollo.LeggiDocumentoMultiDBResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.LeggiDocumentoMultiDB
            Return MyBase.Channel.LeggiDocumentoMultiDB(request)
        End Function
        
        ''' <summary>
        ''' Forwards InserisciProtocolloEAnagraficheMultiDB unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_InserisciProtocolloEAnagraficheMultiDB(ByVal request As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheMultiDBRequest) As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheMultiDBResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.InserisciProtocolloEAnagraficheMultiDB
            Return MyBase.Channel.InserisciProtocolloEAnagraficheMultiDB(request)
        End Function
        
        ''' <summary>
        ''' Forwards InserisciDocumentoEAnagraficheMultiDB to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_InserisciDocumentoEAnagraficheMultiDB(ByVal request As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheMultiDBRequest) As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheMultiDBResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.InserisciDocumentoEAnagraficheMultiDB
            Return MyBase.Channel.InserisciDocumentoEAnagraficheMultiDB(request)
        End Function
        
        ''' <summary>
        ''' Forwards AggiungiAllegatiMultiDB unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_AggiungiAllegatiMultiDB(ByVal request As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiMultiDBRequest) As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiMultiDBResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.AggiungiAllegatiMultiDB
            Return MyBase.Channel.AggiungiAllegatiMultiDB(request)
        End Function
        
        ''' <summary>
        ''' Forwards Login. Nothing in this client keeps a result from one call for use in later
        ''' calls; every method sends only the message it is given.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_Login(ByVal request As VB56Webservice.PelbelixProtocollo.LoginRequest) As VB56Webservice.PelbelixProtocollo.LoginResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.Login
            Return MyBase.Channel.Login(request)
        End Function
        
        ''' <summary>
        ''' Forwards LoginMultiDB to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_LoginMultiDB(ByVal request As VB56Webservice.PelbelixProtocollo.LoginMultiDBRequest) As VB56Webservice.PelbelixProtocollo.LoginMultiDBResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.LoginMultiDB
            Return MyBase.Channel.LoginMultiDB(request)
        End Function
        
        ''' <summary>
        ''' Forwards RicercaAmministrazione unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_RicercaAmministrazione(ByVal request As VB56Webservice.PelbelixProtocollo.RicercaAmministrazioneRequest) As VB56Webservice.PelbelixProtocollo.RicercaAmministrazioneResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.RicercaAmministrazione
            Return MyBase.Channel.RicercaAmministrazione(request)
        End Function
        
        ''' <summary>
        ''' Forwards RicercaAmministrazioneMultiDB to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_RicercaAmministrazioneMultiDB(ByVal request As VB56Webservice.PelbelixProtocollo.RicercaAmministrazioneMultiDBRequest) As VB56Webservice.PelbelixProtocollo.RicercaAmministrazioneMultiDBResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.RicercaAmministrazioneMultiDB
            Return MyBase.Channel.RicercaAmministrazioneMultiDB(request)
        End Function
        
        ''' <summary>
        ''' Forwards AggiungiAllegati2 unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_AggiungiAllegati2(ByVal request As VB56Webservice.PelbelixProtocollo.AggiungiAllegati2Request) As VB56Webservice.PelbelixProtocollo.AggiungiAllegati2Response Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.AggiungiAllegati2
            Return MyBase.Channel.AggiungiAllegati2(request)
        End Function
        
        ''' <summary>
        ''' Forwards InserisciDocumentoDaDM to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_InserisciDocumentoDaDM(ByVal request As VB56Webservice.PelbelixProtocollo.InserisciDocumentoDaDMRequest) As VB56Webservice.PelbelixProtocollo.InserisciDocumentoDaDMResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.InserisciDocumentoDaDM
            Return MyBase.Channel.InserisciDocumentoDaDM(request)
        End Function
        
        ''' <summary>
        ''' Forwards ModificaDocumentoEAnagrafiche unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_ModificaDocumentoEAnagrafiche(ByVal request As VB56Webservice.PelbelixProtocollo.ModificaDocumentoEAnagraficheRequest) As VB56Webservice.PelbelixProtocollo.ModificaDocumentoEAnagraficheResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.ModificaDocumentoEAnagrafiche
            Return MyBase.Channel.ModificaDocumentoEAnagrafiche(request)
        End Function
        
        ''' <summary>
        ''' Forwards CreaCopie to the channel and returns the CreaCopieResponse as received.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_CreaCopie(ByVal request As VB56Webservice.PelbelixProtocollo.CreaCopieRequest) As VB56Webservice.PelbelixProtocollo.CreaCopieResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.CreaCopie
            Return MyBase.Channel.CreaCopie(request)
        End Function
        
        ''' <summary>
        ''' Forwards LeggiBarcode unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_LeggiBarcode(ByVal request As VB56Webservice.PelbelixProtocollo.LeggiBarcodeRequest) As VB56Webservice.PelbelixProtocollo.LeggiBarcodeResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.LeggiBarcode
            Return MyBase.Channel.LeggiBarcode(request)
        End Function
        
        ''' <summary>
        ''' Forwards LeggiDocumentoString to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_LeggiDocumentoString(ByVal request As VB56Webservice.PelbelixProtocollo.LeggiDocumentoStringRequest) As VB56Webservice.PelbelixProtocollo.LeggiDocumentoStringResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.LeggiDocumentoString
            Return MyBase.Channel.LeggiDocumentoString(request)
        End Function
        
        ''' <summary>
        ''' Forwards LeggiProtocolloString unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_LeggiProtocolloString(ByVal request As VB56Webservice.PelbelixProtocollo.LeggiProtocolloStringRequest) As VB56Webservice.PelbelixProtocollo.LeggiProtocolloStringResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.LeggiProtocolloString
            Return MyBase.Channel.LeggiProtocolloString(request)
        End Function
        
        ''' <summary>
        ''' Forwards LeggiBarcodeString to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_LeggiBarcodeString(ByVal request As VB56Webservice.PelbelixProtocollo.LeggiBarcodeStringRequest) As VB56Webservice.PelbelixProtocollo.LeggiBarcodeStringResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.LeggiBarcodeString
            Return MyBase.Channel.LeggiBarcodeString(request)
        End Function
        
        ''' <summary>
        ''' Forwards InserisciDocumentoEAnagraficheString unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_InserisciDocumentoEAnagraficheString(ByVal request As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheStringRequest) As VB56Webservice.PelbelixProtocollo.InserisciDocumentoEAnagraficheStringResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.InserisciDocumentoEAnagraficheString
            Return MyBase.Channel.InserisciDocumentoEAnagraficheString(request)
        End Function
        
        ''' <summary>
        ''' Forwards InserisciProtocolloEAnagraficheString. The string helper below reaches the
        ''' channel through this method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_InserisciProtocolloEAnagraficheString(ByVal request As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheStringRequest) As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheStringResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.InserisciProtocolloEAnagraficheString
            Return MyBase.Channel.InserisciProtocolloEAnagraficheString(request)
        End Function
        
        ''' <summary>
        ''' Lets callers skip the message classes: it wraps the argument in a new request and body,
        ''' calls the operation through the ProtocolloSoap interface, and unwraps the result string.
        ''' For example, passing Nothing leaves ProtocolloInStr out of the XML because of
        ''' EmitDefaultValue false.
        ''' </summary>
        Public Function InserisciProtocolloEAnagraficheString(ByVal ProtocolloInStr As String) As String
            Dim inValue As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheStringRequest = New VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheStringRequest()
            inValue.Body = New VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheStringRequestBody()
            inValue.Body.ProtocolloInStr = ProtocolloInStr
            ' The CType to ProtocolloSoap dispatches to the prefixed implementation above, because
            ' the interface member is not exposed under its own name on this class.
            Dim retVal As VB56Webservice.PelbelixProtocollo.InserisciProtocolloEAnagraficheStringResponse = CType(Me,VB56Webservice.PelbelixProtocollo.ProtocolloSoap).InserisciProtocolloEAnagraficheString(inValue)
            ' Returns Nothing when the reply omits the result element. Body is read without a
            ' check, so a reply with no Body raises NullReferenceException here.
            Return retVal.Body.InserisciProtocolloEAnagraficheStringResult
        End Function
        
        ''' <summary>
        ''' Forwards ModificaDocumentoEAnagraficheString to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_ModificaDocumentoEAnagraficheString(ByVal request As VB56Webservice.PelbelixProtocollo.ModificaDocumentoEAnagraficheStringRequest) As VB56Webservice.PelbelixProtocollo.ModificaDocumentoEAnagraficheStringResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.ModificaDocumentoEAnagraficheString
            Return MyBase.Channel.ModificaDocumentoEAnagraficheString(request)
        End Function
        
        ''' <summary>
        ''' Forwards RicercaPerCodiceFiscaleString unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_RicercaPerCodiceFiscaleString(ByVal request As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleStringRequest) As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleStringResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.RicercaPerCodiceFiscaleString
            Return MyBase.Channel.RicercaPerCodiceFiscaleString(request)
        End Function
        
        ''' <summary>
        ''' Forwards AggiungiAllegatiString to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_AggiungiAllegatiString(ByVal request As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiStringRequest) As VB56Webservice.PelbelixProtocollo.AggiungiAllegatiStringResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.AggiungiAllegatiString
            Return MyBase.Channel.AggiungiAllegatiString(request)
        End Function
        
        ''' <summary>
        ''' Forwards CreaCopieString unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_CreaCopieString(ByVal request As VB56Webservice.PelbelixProtocollo.CreaCopieStringRequest) As VB56Webservice.PelbelixProtocollo.CreaCopieStringResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.CreaCopieString
            Return MyBase.Channel.CreaCopieString(request)
        End Function
        
        ''' <summary>
        ''' Forwards PubblicazioneDocumento to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_PubblicazioneDocumento(ByVal request As VB56Webservice.PelbelixProtocollo.PubblicazioneDocumentoRequest) As VB56Webservice.PelbelixProtocollo.PubblicazioneDocumentoResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.PubblicazioneDocumento
            Return MyBase.Channel.PubblicazioneDocumento(request)
        End Function
        
        ''' <summary>
        ''' Forwards LeggiAnagrafica unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_LeggiAnagrafica(ByVal request As VB56Webservice.PelbelixProtocollo.LeggiAnagraficaRequest) As VB56Webservice.PelbelixProtocollo.LeggiAnagraficaResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.LeggiAnagrafica
            Return MyBase.Channel.LeggiAnagrafica(request)
        End Function
        
        ''' <summary>
        ''' Forwards LeggiCopie to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_LeggiCopie(ByVal request As VB56Webservice.PelbelixProtocollo.LeggiCopieRequest) As VB56Webservice.PelbelixProtocollo.LeggiCopieResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.LeggiCopie
            Return MyBase.Channel.LeggiCopie(request)
        End Function
        
        ''' <summary>
        ''' Forwards EliminaAllegato unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_EliminaAllegato(ByVal request As VB56Webservice.PelbelixProtocollo.EliminaAllegatoRequest) As VB56Webservice.PelbelixProtocollo.EliminaAllegatoResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.EliminaAllegato
            Return MyBase.Channel.EliminaAllegato(request)
        End Function
        
        ''' <summary>
        ''' Forwards AnnullaDocumento to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_AnnullaDocumento(ByVal request As VB56Webservice.PelbelixProtocollo.AnnullaDocumentoRequest) As VB56Webservice.PelbelixProtocollo.AnnullaDocumentoResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.AnnullaDocumento
            Return MyBase.Channel.AnnullaDocumento(request)
        End Function
        
        ''' <summary>
        ''' Forwards CollegaDocumento unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_CollegaDocumento(ByVal request As VB56Webservice.PelbelixProtocollo.CollegaDocumentoRequest) As VB56Webservice.PelbelixProtocollo.CollegaDocumentoResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.CollegaDocumento
            Return MyBase.Channel.CollegaDocumento(request)
        End Function
        
        ''' <summary>
        ''' Forwards LeggiDocumentoPlus to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_LeggiDocumentoPlus(ByVal request As VB56Webservice.PelbelixProtocollo.LeggiDocumentoPlusRequest) As VB56Webservice.PelbelixProtocollo.LeggiDocumentoPlusResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.LeggiDocumentoPlus
            Return MyBase.Channel.LeggiDocumentoPlus(request)
        End Function
        
        ''' <summary>
        ''' Forwards InserisciDatiUtente unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_InserisciDatiUtente(ByVal request As VB56Webservice.PelbelixProtocollo.InserisciDatiUtenteRequest) As VB56Webservice.PelbelixProtocollo.InserisciDatiUtenteResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.InserisciDatiUtente
            Return MyBase.Channel.InserisciDatiUtente(request)
        End Function
        
        ''' <summary>
        ''' Forwards RicercaPerCodiceFiscale to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_RicercaPerCodiceFiscale(ByVal request As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleRequest) As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.RicercaPerCodiceFiscale
            Return MyBase.Channel.RicercaPerCodiceFiscale(request)
        End Function
        
        ''' <summary>
        ''' Forwards RicercaPerCodiceFiscaleMultiDB unchanged and returns the channel's reply
        ''' object.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PelbelixProtocollo_ProtocolloSoap_RicercaPerCodiceFiscaleMultiDB(ByVal request As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleMultiDBRequest) As VB56Webservice.PelbelixProtocollo.RicercaPerCodiceFiscaleMultiDBResponse Implements VB56Webservice.PelbelixProtocollo.ProtocolloSoap.RicercaPerCodiceFiscaleMultiDB
            Return MyBase.Channel.RicercaPerCodiceFiscaleMultiDB(request)
        End Function
    End Class
End Namespace
