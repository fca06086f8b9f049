Option Strict On
Option Explicit On


Namespace Lanraren
    
    ''' <summary>
    ''' Declares the service contract that a WCF client channel or proxy is built on.
    ''' ConfigurationName is the key that an endpoint's contract setting in configuration must
    ''' match, so changing that string breaks the link to configuration even if the interface name
    ''' stays. Every operation is request/reply and takes exactly one wrapper class and returns one.
    ''' The namespace here must match the one on the body members and payload types below for
    ''' messages to bind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", ConfigurationName:="Lanraren.InstancePort3")>  _
    Public Interface InstancePort3
        
        ''' <summary>
        ''' The empty Action sends requests with an empty SOAP action, so the service has to
        ''' dispatch on the body element rather than on the action header, and ReplyAction "*" keeps
        ''' the reply from being matched against one fixed action. XmlSerializerFormat switches the
        ''' operation from the data contract serializer to XmlSerializer, which is what makes the
        ''' Xml attributes on the payload classes take effect. SupportFaults routes fault details
        ''' through XmlSerializer too. TaskSearchRequest, the payload this call carries, declares no
        ''' members.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function TaskSearch(ByVal request As VB56Webservice.Lanraren.TaskSearchRequest1) As VB56Webservice.Lanraren.TaskSearchResponse1
        
        ''' <summary>
        ''' Uses the same Action, ReplyAction and serializer settings as TaskSearch; these
        ''' attributes are set per operation, so any change to message style has to be repeated on
        ''' every method of the interface. Both the request and response payload classes for this
        ''' call declare no members.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InstanceMessageServiceCreate(ByVal request As VB56Webservice.Lanraren.InstanceMessageServiceCreateRequest1) As VB56Webservice.Lanraren.InstanceMessageServiceCreateResponse1
        
        ''' <summary>
        ''' Request and response payloads declare no members, so a call sends an empty
        ''' InstanceActivityCreateRequest element and any data in the reply's
        ''' InstanceActivityCreateResponse element is dropped when the reply is read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InstanceActivityCreate(ByVal request As VB56Webservice.Lanraren.InstanceActivityCreateRequest1) As VB56Webservice.Lanraren.InstanceActivityCreateResponse1
        
        ''' <summary>
        ''' Round-trips two memberless payload classes; the only thing the service receives is the
        ''' presence of the InstanceActivityUpdateRequest body element.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InstanceActivityUpdate(ByVal request As VB56Webservice.Lanraren.InstanceActivityUpdateRequest1) As VB56Webservice.Lanraren.InstanceActivityUpdateResponse1
        
        ''' <summary>
        ''' Payload types on both sides are empty here, so adding fields to InstanceOperationRequest
        ''' is the only way to send operation data through this method.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InstanceOperation(ByVal request As VB56Webservice.Lanraren.InstanceOperationRequest1) As VB56Webservice.Lanraren.InstanceOperationResponse1
        
        ''' <summary>
        ''' Like its neighbours, this exchanges empty payload classes; a reply's content is ignored
        ''' on read because InstancePreviewResponse has no members to receive it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InstancePreview(ByVal request As VB56Webservice.Lanraren.InstancePreviewRequest1) As VB56Webservice.Lanraren.InstancePreviewResponse1
        
        ''' <summary>
        ''' The one operation whose payloads carry data: the request holds an item id choice, an
        ''' instance type choice, several strings, an optional flag, and arrays of contacts,
        ''' headers, variables and attachments. The reply returns an id, an identifier, an optional
        ''' date and a view address. All of these are read and written by XmlSerializer according to
        ''' the attributes on InstanceMessageCreateRequest and InstanceMessageCreateResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InstanceMessageCreate(ByVal request As VB56Webservice.Lanraren.InstanceMessageCreateRequest1) As VB56Webservice.Lanraren.InstanceMessageCreateResponse1
        
        ''' <summary>
        ''' Both payload classes are memberless, so the update request is an empty element; it
        ''' shares no types with InstanceMessageCreate despite the similar name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InstanceMessageUpdate(ByVal request As VB56Webservice.Lanraren.InstanceMessageUpdateRequest1) As VB56Webservice.Lanraren.InstanceMessageUpdateResponse1
        
        ''' <summary>
        ''' Sends an empty InstanceDetailRequest; nothing in the reply's body element is mapped,
        ''' because InstanceDetailResponse has no properties.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InstanceDetail(ByVal request As VB56Webservice.Lanraren.InstanceDetailRequest1) As VB56Webservice.Lanraren.InstanceDetailResponse1
        
        ''' <summary>
        ''' Exchanges empty payload elements; the call's effect on the service rests on the
        ''' operation being invoked, not on any request data.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InstanceSignal(ByVal request As VB56Webservice.Lanraren.InstanceSignalRequest1) As VB56Webservice.Lanraren.InstanceSignalResponse1
        
        ''' <summary>
        ''' Empty request and response payloads, as for TaskSearch; search criteria cannot be sent
        ''' until InstanceSearchRequest gains members.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InstanceSearch(ByVal request As VB56Webservice.Lanraren.InstanceSearchRequest1) As VB56Webservice.Lanraren.InstanceSearchResponse1
        
        ''' <summary>
        ''' Last operation of the contract; its request and reply payloads are memberless like most
        ''' of the others.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function TaskComplete(ByVal request As VB56Webservice.Lanraren.TaskCompleteRequest1) As VB56Webservice.Lanraren.TaskCompleteResponse1
    End Interface
    
    ''' <summary>
    ''' Message contract wrapper. IsWrapped false means WCF writes no extra operation-named element
    ''' around the body, so the single body member below becomes the body's root element. That
    ''' element is named after the field, TaskSearchRequest, in the contract namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class TaskSearchRequest1
        
        ''' <summary>
        ''' MessageBodyMember gives no Name, so the field name is the element name on the wire;
        ''' renaming the field changes the XML the service receives. Order 0 is its position, and it
        ''' is the only body member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public TaskSearchRequest As VB56Webservice.Lanraren.TaskSearchRequest
        
        ''' <summary>
        ''' The parameterless constructor lets WCF create the wrapper when reading a message; it
        ''' leaves the body member Nothing until deserialization fills it.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given payload reference as is, without copying, so changes made to that
        ''' object before the call is sent show up in the outgoing message.
        ''' </summary>
        Public Sub New(ByVal TaskSearchRequest As VB56Webservice.Lanraren.TaskSearchRequest)
            MyBase.New
            Me.TaskSearchRequest = TaskSearchRequest
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for TaskSearch. With IsWrapped false, the reply body's root element is
    ''' expected to be TaskSearchResponse in the contract namespace, and that element is mapped into
    ''' the field below.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class TaskSearchResponse1
        
        ''' <summary>
        ''' Filled from the reply body; it stays Nothing if the reply carries no element with this
        ''' name and namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public TaskSearchResponse As VB56Webservice.Lanraren.TaskSearchResponse
        
        ''' <summary>
        ''' Used by WCF when it materialises the reply; the field is assigned afterwards by the
        ''' serializer.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Lets code build a reply object directly, for example in tests, by handing in a ready
        ''' payload.
        ''' </summary>
        Public Sub New(ByVal TaskSearchResponse As VB56Webservice.Lanraren.TaskSearchResponse)
            MyBase.New
            Me.TaskSearchResponse = TaskSearchResponse
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for InstanceMessageServiceCreate, laid out like the other wrappers: no
    ''' wrapper element, and one body member whose field name sets the root element name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceMessageServiceCreateRequest1
        
        ''' <summary>
        ''' The body element name is the field name, InstanceMessageServiceCreateRequest, so the
        ''' service must expect exactly that element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceMessageServiceCreateRequest As VB56Webservice.Lanraren.InstanceMessageServiceCreateRequest
        
        ''' <summary>
        ''' Required for deserialization; the payload stays Nothing until it is set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the payload reference; a caller typically builds the payload first and passes it
        ''' here before invoking the interface method.
        ''' </summary>
        Public Sub New(ByVal InstanceMessageServiceCreateRequest As VB56Webservice.Lanraren.InstanceMessageServiceCreateRequest)
            MyBase.New
            Me.InstanceMessageServiceCreateRequest = InstanceMessageServiceCreateRequest
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper; the unwrapped body's root element is bound to the field by name and
    ''' namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceMessageServiceCreateResponse1
        
        ''' <summary>
        ''' Holds the reply payload; an absent or differently named root element leaves it Nothing
        ''' instead of raising an error at this level.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceMessageServiceCreateResponse As VB56Webservice.Lanraren.InstanceMessageServiceCreateResponse
        
        ''' <summary>
        ''' Needed so WCF can instantiate the reply before filling the field.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InstanceMessageServiceCreateResponse As VB56Webservice.Lanraren.InstanceMessageServiceCreateResponse)
            MyBase.New
            Me.InstanceMessageServiceCreateResponse = InstanceMessageServiceCreateResponse
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for InstanceActivityCreate; IsWrapped false keeps the payload element as the
    ''' direct child of the SOAP body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceActivityCreateRequest1
        
        ''' <summary>
        ''' Single body member at Order 0; adding a second body member would place another element
        ''' beside this one in the body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceActivityCreateRequest As VB56Webservice.Lanraren.InstanceActivityCreateRequest
        
        ''' <summary>
        ''' WCF constructs the wrapper through this constructor when reading; nothing is initialised
        ''' here.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps an existing payload; the reference is shared, not cloned.
        ''' </summary>
        Public Sub New(ByVal InstanceActivityCreateRequest As VB56Webservice.Lanraren.InstanceActivityCreateRequest)
            MyBase.New
            Me.InstanceActivityCreateRequest = InstanceActivityCreateRequest
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for InstanceActivityCreate, bound by element name
    ''' InstanceActivityCreateResponse in the contract namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceActivityCreateResponse1
        
        ''' <summary>
        ''' Receives the reply body; because the payload class is empty, a non-Nothing value here
        ''' only signals that the element was present.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceActivityCreateResponse As VB56Webservice.Lanraren.InstanceActivityCreateResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InstanceActivityCreateResponse As VB56Webservice.Lanraren.InstanceActivityCreateResponse)
            MyBase.New
            Me.InstanceActivityCreateResponse = InstanceActivityCreateResponse
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for InstanceActivityUpdate; same unwrapped layout, so the field name is the
    ''' body's root element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceActivityUpdateRequest1
        
        ''' <summary>
        ''' Renaming this field would change the request element name and break matching on the
        ''' service side.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceActivityUpdateRequest As VB56Webservice.Lanraren.InstanceActivityUpdateRequest
        
        ''' <summary>
        ''' Parameterless form used during deserialization.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies only the reference; the caller still owns and may change the payload.
        ''' </summary>
        Public Sub New(ByVal InstanceActivityUpdateRequest As VB56Webservice.Lanraren.InstanceActivityUpdateRequest)
            MyBase.New
            Me.InstanceActivityUpdateRequest = InstanceActivityUpdateRequest
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for InstanceActivityUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceActivityUpdateResponse1
        
        ''' <summary>
        ''' The reply's root element is matched to this field by its name and namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceActivityUpdateResponse As VB56Webservice.Lanraren.InstanceActivityUpdateResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InstanceActivityUpdateResponse As VB56Webservice.Lanraren.InstanceActivityUpdateResponse)
            MyBase.New
            Me.InstanceActivityUpdateResponse = InstanceActivityUpdateResponse
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for InstanceOperation, using an unwrapped body with one member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceOperationRequest1
        
        ''' <summary>
        ''' Element name on the wire is InstanceOperationRequest, taken from this field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceOperationRequest As VB56Webservice.Lanraren.InstanceOperationRequest
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds the request from a prepared payload; passing Nothing leaves the body member
        ''' unset.
        ''' </summary>
        Public Sub New(ByVal InstanceOperationRequest As VB56Webservice.Lanraren.InstanceOperationRequest)
            MyBase.New
            Me.InstanceOperationRequest = InstanceOperationRequest
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for InstanceOperation.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceOperationResponse1
        
        ''' <summary>
        ''' Set by the serializer from the reply body's root element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceOperationResponse As VB56Webservice.Lanraren.InstanceOperationResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InstanceOperationResponse As VB56Webservice.Lanraren.InstanceOperationResponse)
            MyBase.New
            Me.InstanceOperationResponse = InstanceOperationResponse
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for InstancePreview; like all wrappers here it is a message contract rather
    ''' than a serializable data type, so its attributes shape the SOAP body directly.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstancePreviewRequest1
        
        ''' <summary>
        ''' The single body member; its field name becomes the element name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstancePreviewRequest As VB56Webservice.Lanraren.InstancePreviewRequest
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the payload reference for sending.
        ''' </summary>
        Public Sub New(ByVal InstancePreviewRequest As VB56Webservice.Lanraren.InstancePreviewRequest)
            MyBase.New
            Me.InstancePreviewRequest = InstancePreviewRequest
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for InstancePreview.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstancePreviewResponse1
        
        ''' <summary>
        ''' Filled when a reply element named InstancePreviewResponse arrives in the contract
        ''' namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstancePreviewResponse As VB56Webservice.Lanraren.InstancePreviewResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InstancePreviewResponse As VB56Webservice.Lanraren.InstancePreviewResponse)
            MyBase.New
            Me.InstancePreviewResponse = InstancePreviewResponse
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for InstanceMessageCreate; its payload is the one request type in this
    ''' namespace with real content, so the body element holds the full ordered sequence described
    ''' on InstanceMessageCreateRequest.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceMessageCreateRequest1
        
        ''' <summary>
        ''' This field's name becomes the body's root element; the child elements of that root come
        ''' from the properties of InstanceMessageCreateRequest.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceMessageCreateRequest As VB56Webservice.Lanraren.InstanceMessageCreateRequest
        
        ''' <summary>
        ''' Used by WCF to create the wrapper on read; the payload is left Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Usual entry point for callers: fill an InstanceMessageCreateRequest, wrap it here, then
        ''' pass the wrapper to InstanceMessageCreate.
        ''' </summary>
        Public Sub New(ByVal InstanceMessageCreateRequest As VB56Webservice.Lanraren.InstanceMessageCreateRequest)
            MyBase.New
            Me.InstanceMessageCreateRequest = InstanceMessageCreateRequest
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for InstanceMessageCreate, whose payload carries the id, identifier, date and
    ''' view address.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceMessageCreateResponse1
        
        ''' <summary>
        ''' Read from the reply body; callers should check for Nothing before reading id or
        ''' identifier from it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceMessageCreateResponse As VB56Webservice.Lanraren.InstanceMessageCreateResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps a ready reply payload, mainly useful when constructing replies by hand.
        ''' </summary>
        Public Sub New(ByVal InstanceMessageCreateResponse As VB56Webservice.Lanraren.InstanceMessageCreateResponse)
            MyBase.New
            Me.InstanceMessageCreateResponse = InstanceMessageCreateResponse
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for InstanceMessageUpdate; its payload is a separate, empty class and does
    ''' not reuse the create request's fields.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceMessageUpdateRequest1
        
        ''' <summary>
        ''' Body element named after this field, InstanceMessageUpdateRequest.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceMessageUpdateRequest As VB56Webservice.Lanraren.InstanceMessageUpdateRequest
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given reference; the payload is not validated here.
        ''' </summary>
        Public Sub New(ByVal InstanceMessageUpdateRequest As VB56Webservice.Lanraren.InstanceMessageUpdateRequest)
            MyBase.New
            Me.InstanceMessageUpdateRequest = InstanceMessageUpdateRequest
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for InstanceMessageUpdate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceMessageUpdateResponse1
        
        ''' <summary>
        ''' Populated from the reply's root body element by name and namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceMessageUpdateResponse As VB56Webservice.Lanraren.InstanceMessageUpdateResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InstanceMessageUpdateResponse As VB56Webservice.Lanraren.InstanceMessageUpdateResponse)
            MyBase.New
            Me.InstanceMessageUpdateResponse = InstanceMessageUpdateResponse
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for InstanceDetail, unwrapped with one body member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceDetailRequest1
        
        ''' <summary>
        ''' The request element name comes from this field name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceDetailRequest As VB56Webservice.Lanraren.InstanceDetailRequest
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the payload reference without copying.
        ''' </summary>
        Public Sub New(ByVal InstanceDetailRequest As VB56Webservice.Lanraren.InstanceDetailRequest)
            MyBase.New
            Me.InstanceDetailRequest = InstanceDetailRequest
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for InstanceDetail.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceDetailResponse1
        
        ''' <summary>
        ''' Holds the deserialized reply element; it stays Nothing if that element is missing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceDetailResponse As VB56Webservice.Lanraren.InstanceDetailResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InstanceDetailResponse As VB56Webservice.Lanraren.InstanceDetailResponse)
            MyBase.New
            Me.InstanceDetailResponse = InstanceDetailResponse
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for InstanceSignal.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceSignalRequest1
        
        ''' <summary>
        ''' Single body member at Order 0, named by the field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceSignalRequest As VB56Webservice.Lanraren.InstanceSignalRequest
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the provided payload for sending.
        ''' </summary>
        Public Sub New(ByVal InstanceSignalRequest As VB56Webservice.Lanraren.InstanceSignalRequest)
            MyBase.New
            Me.InstanceSignalRequest = InstanceSignalRequest
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for InstanceSignal.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceSignalResponse1
        
        ''' <summary>
        ''' Receives the reply's root body element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceSignalResponse As VB56Webservice.Lanraren.InstanceSignalResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InstanceSignalResponse As VB56Webservice.Lanraren.InstanceSignalResponse)
            MyBase.New
            Me.InstanceSignalResponse = InstanceSignalResponse
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for InstanceSearch.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceSearchRequest1
        
        ''' <summary>
        ''' The field name sets the request element name; keep it in step with what the service
        ''' expects.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceSearchRequest As VB56Webservice.Lanraren.InstanceSearchRequest
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps the payload reference as passed.
        ''' </summary>
        Public Sub New(ByVal InstanceSearchRequest As VB56Webservice.Lanraren.InstanceSearchRequest)
            MyBase.New
            Me.InstanceSearchRequest = InstanceSearchRequest
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for InstanceSearch.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class InstanceSearchResponse1
        
        ''' <summary>
        ''' Set from the reply body when the element name and namespace match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public InstanceSearchResponse As VB56Webservice.Lanraren.InstanceSearchResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InstanceSearchResponse As VB56Webservice.Lanraren.InstanceSearchResponse)
            MyBase.New
            Me.InstanceSearchResponse = InstanceSearchResponse
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for TaskComplete, laid out like the TaskSearch wrapper.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class TaskCompleteRequest1
        
        ''' <summary>
        ''' The body element is named TaskCompleteRequest, after this field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public TaskCompleteRequest As VB56Webservice.Lanraren.TaskCompleteRequest
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given reference; no copy is made.
        ''' </summary>
        Public Sub New(ByVal TaskCompleteRequest As VB56Webservice.Lanraren.TaskCompleteRequest)
            MyBase.New
            Me.TaskCompleteRequest = TaskCompleteRequest
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for TaskComplete and the last message contract in the file.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class TaskCompleteResponse1
        
        ''' <summary>
        ''' Filled from the reply's root body element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", Order:=0)>  _
        Public TaskCompleteResponse As VB56Webservice.Lanraren.TaskCompleteResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps a prepared reply payload.
        ''' </summary>
        Public Sub New(ByVal TaskCompleteResponse As VB56Webservice.Lanraren.TaskCompleteResponse)
            MyBase.New
            Me.TaskCompleteResponse = TaskCompleteResponse
        End Sub
    End Class
    
    ''' <summary>
    ''' Payload for TaskSearch. It declares no members, so XmlSerializer writes it as an empty
    ''' element and skips any child elements it meets on read. Serializable and DesignerCategory
    ''' "code" do not affect the XML. AnonymousType true means the element name comes from the
    ''' member that holds this object rather than from this class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class TaskSearchRequest
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty reply payload; whatever the service returns inside this element is discarded, because
    ''' there is no property to bind it to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class TaskSearchResponse
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Memberless request payload; the service receives only the element itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceMessageServiceCreateRequest
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Memberless reply payload for the service-create call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceMessageServiceCreateResponse
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty payload; adding properties here, with matching Xml attributes and Order values, is how
    ''' request data would be sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceActivityCreateRequest
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Reply payload with no members; a successful call yields an instance whose content cannot be
    ''' inspected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceActivityCreateResponse
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty request payload for the activity update.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceActivityUpdateRequest
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty reply payload for the activity update.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceActivityUpdateResponse
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Request payload without members; the InstanceOperation call sends only this empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceOperationRequest
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Reply payload without members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceOperationResponse
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty request payload for InstancePreview.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstancePreviewRequest
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty reply payload for InstancePreview; any preview content in the reply is dropped on
    ''' read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstancePreviewResponse
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Memberless request payload for the message update call; it shares no fields with
    ''' InstanceMessageCreateRequest.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceMessageUpdateRequest
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Memberless reply payload for the message update call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceMessageUpdateResponse
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty request payload for InstanceDetail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceDetailRequest
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty reply payload for InstanceDetail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceDetailResponse
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty request payload for InstanceSignal.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceSignalRequest
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty reply payload for InstanceSignal.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceSignalResponse
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty request payload for InstanceSearch.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceSearchRequest
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty reply payload for InstanceSearch.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceSearchResponse
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty request payload for TaskComplete.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class TaskCompleteRequest
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Empty reply payload for TaskComplete.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class TaskCompleteResponse
        Inherits Object
    End Class
    
    ''' <summary>
    ''' Request payload for InstanceMessageCreate. XmlSerializer writes its properties as an ordered
    ''' sequence of unqualified child elements, following the Order values 0 to 13 on the serialized
    ''' members. Elements with a Nothing string or array are left out, so only filled properties
    ''' reach the service. The two choice pairs, Item with ItemElementName and Item1 with
    ''' Item1ElementName, let one property stand for whichever element name the enum value selects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceMessageCreateRequest
        Inherits Object
        
        ''' <summary>
        ''' Backing value for the first choice element; its element name on the wire depends on
        ''' ItemElementNameField, not on this field.
        ''' </summary>
        Private ItemField As String
        
        ''' <summary>
        ''' Selects the element name written for ItemField; its default is the enum's first member.
        ''' </summary>
        Private ItemElementNameField As VB56Webservice.Lanraren.ItemChoiceType10
        
        ''' <summary>
        ''' Backing value for the second choice element, whose name comes from
        ''' Item1ElementNameField.
        ''' </summary>
        Private Item1Field As String
        
        ''' <summary>
        ''' Element-name selector for Item1Field.
        ''' </summary>
        Private Item1ElementNameField As VB56Webservice.Lanraren.Item1ChoiceType2
        
        Private storyboardCodeField As String
        
        Private directionField As String
        
        Private subjectField As String
        
        ''' <summary>
        ''' Only written when startWorkflowSpecifiedField is True, following XmlSerializer's
        ''' Specified convention.
        ''' </summary>
        Private startWorkflowField As Boolean
        
        ''' <summary>
        ''' Tracks whether startWorkflow is sent; on read, XmlSerializer sets it True when the
        ''' element is present.
        ''' </summary>
        Private startWorkflowSpecifiedField As Boolean
        
        Private instanceOperationField As String
        
        Private postCreationScriptField As String
        
        ''' <summary>
        ''' Arrays stay Nothing until assigned; a Nothing array produces no wrapper element.
        ''' </summary>
        Private contactsField() As VB56Webservice.Lanraren.InstanceMessageCreateRequestContact
        
        Private headersField() As VB56Webservice.Lanraren.InstanceMessageCreateRequestHeader
        
        Private variablesField() As VB56Webservice.Lanraren.InstanceMessageCreateRequestVariable
        
        Private attachmentsField() As VB56Webservice.Lanraren.InstanceMessageCreateRequestAttachment
        
        ''' <summary>
        ''' XmlChoiceIdentifier ties this property to ItemElementName: when writing, the serializer
        ''' uses the element name that matches that enum value, and when reading it stores the name
        ''' it found. Only the itemId name and the String type are listed, so the enum value must
        ''' correspond to itemId for serialization to succeed.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("itemId", GetType(String), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As String
            Get
                Return Me.ItemField
            End Get
            Set
                Me.ItemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the selector off the wire, so its Order value has no effect on output.
        ''' It must be set before sending, because the serializer reads it to choose Item's element
        ''' name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As VB56Webservice.Lanraren.ItemChoiceType10
            Get
                Return Me.ItemElementNameField
            End Get
            Set
                Me.ItemElementNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The second choice element, at Order 2, lists only the instanceTypeId name, and
        ''' Item1ElementName decides which name is written. For example, leaving Item1 Nothing omits
        ''' the element whatever the selector holds.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("instanceTypeId", GetType(String), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("Item1ElementName")>  _
        Public Property Item1() As String
            Get
                Return Me.Item1Field
            End Get
            Set
                Me.Item1Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Selector for Item1, ignored by the serializer as an element of its own but read when
        ''' Item1 is written and set when it is read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Item1ElementName() As VB56Webservice.Lanraren.Item1ChoiceType2
            Get
                Return Me.Item1ElementNameField
            End Get
            Set
                Me.Item1ElementNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain string element at Order 4; Nothing omits it, while an empty string writes an empty
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property storyboardCode() As String
            Get
                Return Me.storyboardCodeField
            End Get
            Set
                Me.storyboardCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written at Order 5, after storyboardCode, and unqualified like every child here, so it
        ''' carries no namespace prefix.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property direction() As String
            Get
                Return Me.directionField
            End Get
            Set
                Me.directionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' String element at Order 6; the serializer does not check its length or content.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because this is a non-nullable Boolean, False is indistinguishable from not set. That is
        ''' why startWorkflowSpecified decides whether the element appears: with startWorkflow True
        ''' and startWorkflowSpecified False, nothing is sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property startWorkflow() As Boolean
            Get
                Return Me.startWorkflowField
            End Get
            Set
                Me.startWorkflowField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore hides this flag from the XML itself, but XmlSerializer recognises the
        ''' startWorkflow plus Specified name pair. The flag must be set to True alongside
        ''' startWorkflow for the value to be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property startWorkflowSpecified() As Boolean
            Get
                Return Me.startWorkflowSpecifiedField
            End Get
            Set
                Me.startWorkflowSpecifiedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' String element at Order 8, written after the optional startWorkflow.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property instanceOperation() As String
            Get
                Return Me.instanceOperationField
            End Get
            Set
                Me.instanceOperationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' String element at Order 9; it is carried as text and is not interpreted by this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property postCreationScript() As String
            Get
                Return Me.postCreationScriptField
            End Get
            Set
                Me.postCreationScriptField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a contacts wrapper element holding one contact element per array entry. A
        ''' Nothing array omits the wrapper, and on read an absent wrapper leaves the property
        ''' Nothing, so callers should check before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10),  _
         System.Xml.Serialization.XmlArrayItemAttribute("contact", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property contacts() As VB56Webservice.Lanraren.InstanceMessageCreateRequestContact()
            Get
                Return Me.contactsField
            End Get
            Set
                Me.contactsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a headers element with a header child per entry, at Order 11 in the sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11),  _
         System.Xml.Serialization.XmlArrayItemAttribute("header", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property headers() As VB56Webservice.Lanraren.InstanceMessageCreateRequestHeader()
            Get
                Return Me.headersField
            End Get
            Set
                Me.headersField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a variables element with one variable child per entry; each entry's Item must
        ''' hold a String, the only type mapped for it.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12),  _
         System.Xml.Serialization.XmlArrayItemAttribute("variable", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property variables() As VB56Webservice.Lanraren.InstanceMessageCreateRequestVariable()
            Get
                Return Me.variablesField
            End Get
            Set
                Me.variablesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an attachments element with one attachment child per entry, each carrying its
        ''' bytes as base64 text. Large files therefore grow by roughly a third in the message.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13),  _
         System.Xml.Serialization.XmlArrayItemAttribute("attachment", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property attachments() As VB56Webservice.Lanraren.InstanceMessageCreateRequestAttachment()
            Get
                Return Me.attachmentsField
            End Get
            Set
                Me.attachmentsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One contact entry inside the contacts array. Its ten optional string elements are written in
    ''' Order 0 to 9, and any property left Nothing is omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceMessageCreateRequestContact
        Inherits Object
        
        ''' <summary>
        ''' Backing field for the type element; no values are enforced here.
        ''' </summary>
        Private typeField As String
        
        Private referenceTypeField As String
        
        Private searchTypeField As String
        
        Private searchModeField As String
        
        ''' <summary>
        ''' Backing field for searchValue, sent as plain text alongside searchType and searchMode.
        ''' </summary>
        Private searchValueField As String
        
        Private descriptionField As String
        
        Private emailField As String
        
        Private info1Field As String
        
        Private info2Field As String
        
        Private info3Field As String
        
        ''' <summary>
        ''' First element of a contact, at Order 0; because it is unqualified, it is written without
        ''' the contract namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 element, written right after type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property referenceType() As String
            Get
                Return Me.referenceTypeField
            End Get
            Set
                Me.referenceTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 element; it is sent next to searchMode and searchValue and stays independent of
        ''' them in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property searchType() As String
            Get
                Return Me.searchTypeField
            End Get
            Set
                Me.searchTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 element; the accepted values are not constrained on this side.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property searchMode() As String
            Get
                Return Me.searchModeField
            End Get
            Set
                Me.searchModeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Order 4 element, carried as plain text.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property searchValue() As String
            Get
                Return Me.searchValueField
            End Get
            Set
                Me.searchValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Order 5 element; Nothing omits it entirely rather than writing an empty tag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Order 6 element; the address format is not validated here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' First of three free-form string elements, at Order 7.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property info1() As String
            Get
                Return Me.info1Field
            End Get
            Set
                Me.info1Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Second free-form element, at Order 8.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property info2() As String
            Get
                Return Me.info2Field
            End Get
            Set
                Me.info2Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last contact element, at Order 9; adding a new property after it needs Order 10 so the
        ''' sequence stays consistent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property info3() As String
            Get
                Return Me.info3Field
            End Get
            Set
                Me.info3Field = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One header entry inside the headers array, made of three optional string elements in the
    ''' order type, name, value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceMessageCreateRequestHeader
        Inherits Object
        
        ''' <summary>
        ''' Backing field for the header's type element.
        ''' </summary>
        Private typeField As String
        
        Private nameField As String
        
        ''' <summary>
        ''' Backing field for the header's value element.
        ''' </summary>
        Private valueField As String
        
        ''' <summary>
        ''' Order 0 element of a header.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 element; duplicate names across entries are not prevented here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property is named value, but inside its Set block the bare word value refers to the
        ''' setter's implicit parameter. The assignment therefore stores the incoming value and does
        ''' not call the property again.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One variable entry: a key, a type, and a choice element whose name is picked by
    ''' ItemElementName. The class does not check that type agrees with the kind of value placed in
    ''' Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceMessageCreateRequestVariable
        Inherits Object
        
        Private keyField As String
        
        Private typeField As String
        
        ''' <summary>
        ''' Declared as Object, but only String is mapped for the choice, so storing any other type
        ''' makes serialization throw.
        ''' </summary>
        Private ItemField As Object
        
        ''' <summary>
        ''' Selector that decides the element name used for ItemField.
        ''' </summary>
        Private ItemElementNameField As VB56Webservice.Lanraren.ItemChoiceType11
        
        ''' <summary>
        ''' Order 0 element identifying the variable; duplicate keys across entries are not rejected
        ''' here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 element, sent as text; nothing converts Item based on it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Choice element listing only stringValue with type String. ItemElementName must match
        ''' stringValue when writing, and on read it records the name that arrived. Leaving Item
        ''' Nothing omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("stringValue", GetType(String), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As Object
            Get
                Return Me.ItemField
            End Get
            Set
                Me.ItemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the selector out of the XML, while the serializer still reads it to name
        ''' Item's element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As VB56Webservice.Lanraren.ItemChoiceType11
            Get
                Return Me.ItemElementNameField
            End Get
            Set
                Me.ItemElementNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One attachment entry: a fileset, a file name, a content type and the raw bytes, in that
    ''' order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceMessageCreateRequestAttachment
        Inherits Object
        
        ''' <summary>
        ''' Backing field for the fileset element.
        ''' </summary>
        Private filesetField As String
        
        Private filenameField As String
        
        Private contentTypeField As String
        
        ''' <summary>
        ''' Raw file bytes; the array reference is held as is, not copied.
        ''' </summary>
        Private dataField() As Byte
        
        ''' <summary>
        ''' Order 0 element of an attachment.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property fileset() As String
            Get
                Return Me.filesetField
            End Get
            Set
                Me.filesetField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 element; the name is sent as text and is not checked against the bytes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property filename() As String
            Get
                Return Me.filenameField
            End Get
            Set
                Me.filenameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 element; the content type is not derived from the data.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property contentType() As String
            Get
                Return Me.contentTypeField
            End Get
            Set
                Me.contentTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType base64Binary makes XmlSerializer write the bytes as base64 text and decode them
        ''' on read. For example, 3 bytes become 4 characters, so the payload grows by about a
        ''' third.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property data() As Byte()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply payload for InstanceMessageCreate. It returns the new item's id and identifier as
    ''' strings, an optional nullable date, and a view address. Any element missing from the reply
    ''' leaves its property Nothing, or in the date's case leaves identifierDateSpecified False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.isharedoc.it/schemas/instance")>  _
    Public Class InstanceMessageCreateResponse
        Inherits Object
        
        ''' <summary>
        ''' Backing field for id; Nothing when the reply omits it.
        ''' </summary>
        Private idField As String
        
        Private identifierField As String
        
        ''' <summary>
        ''' Nullable, so a nil date element in the reply can be represented as Nothing, distinct
        ''' from a real date.
        ''' </summary>
        Private identifierDateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Set to True by XmlSerializer when the identifierDate element is present in the reply.
        ''' </summary>
        Private identifierDateSpecifiedField As Boolean
        
        Private viewUrlField As String
        
        ''' <summary>
        ''' Order 0 element of the reply.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 element, kept separately from id.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property identifier() As String
            Get
                Return Me.identifierField
            End Get
            Set
                Me.identifierField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable true lets the element arrive as xsi:nil and come back as Nothing. Check
        ''' identifierDateSpecified first to tell an absent element from a nil one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=2)>  _
        Public Property identifierDate() As System.Nullable(Of Date)
            Get
                Return Me.identifierDateField
            End Get
            Set
                Me.identifierDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. It follows the identifierDate plus Specified
        ''' naming, so it controls whether identifierDate is written and shows whether it was read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property identifierDateSpecified() As Boolean
            Get
                Return Me.identifierDateSpecifiedField
            End Get
            Set
                Me.identifierDateSpecifiedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last reply element, at Order 3; it is returned as a plain string and is not validated.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property viewUrl() As String
            Get
                Return Me.viewUrlField
            End Get
            Set
                Me.viewUrlField = value
            End Set
        End Property
    End Class
End Namespace
