' Calls a remote service through a WCF client channel, exposing twelve operations that each appear
' twice. One form implements the contract interface and sends a wrapper message object straight
' over the channel that ClientBase supplies. The other is a public method that takes the bare
' request payload, places it in the matching wrapper, calls the first form through the interface,
' and returns the payload taken from the response wrapper. Every call shares the one channel that
' ClientBase builds from the endpoint chosen in the constructor, so a constructor runs first and
' the client should be closed or aborted when finished.
Option Strict On
Option Explicit On


Namespace Lanraren
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them, so a
    ''' breakpoint set inside this class is needed to stop here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class InstancePort3Client
        Inherits System.ServiceModel.ClientBase(Of VB56Webservice.Lanraren.InstancePort3)
        Implements VB56Webservice.Lanraren.InstancePort3
        
        ''' <summary>
        ''' ClientBase reads the application configuration and uses the only client endpoint whose
        ''' contract is InstancePort3; it throws if no endpoint or more than one endpoint matches.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configuration endpoint by its name attribute, which is required when several
        ''' endpoints share this contract; binding, behaviors and address all come from that entry.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Binding and behaviors still come from the named configuration entry, but the string URI
        ''' replaces the address it declares, for example when the same service runs on another
        ''' host.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, except that an EndpointAddress can carry identity and
        ''' headers as well as the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file at all: the binding and address built in code fully define
        ''' the endpoint.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Advanced browsability hides this member from IntelliSense under default settings. The
        ''' implementation has a prefixed name so that the public TaskSearch can keep the short name
        ''' while taking the bare request type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Lanraren_InstancePort3_TaskSearch(ByVal request As VB56Webservice.Lanraren.TaskSearchRequest1) As VB56Webservice.Lanraren.TaskSearchResponse1 Implements VB56Webservice.Lanraren.InstancePort3.TaskSearch
            ' ClientBase creates and opens the channel on first use. Faults and communication
            ' errors are not caught here, so they reach the caller unchanged, and a faulted
            ' channel makes later calls on this client fail.
            Return MyBase.Channel.TaskSearch(request)
        End Function
        
        ''' <summary>
        ''' For example, a TaskSearchRequest passed in becomes the single member of a new
        ''' TaskSearchRequest1, travels through the interface method, and comes back as the
        ''' TaskSearchResponse held in the TaskSearchResponse1 the channel returned.
        ''' </summary>
        Public Function TaskSearch(ByVal TaskSearchRequest As VB56Webservice.Lanraren.TaskSearchRequest) As VB56Webservice.Lanraren.TaskSearchResponse
            Dim inValue As VB56Webservice.Lanraren.TaskSearchRequest1 = New VB56Webservice.Lanraren.TaskSearchRequest1()
            inValue.TaskSearchRequest = TaskSearchRequest
            ' The cast is required because the implementing function has a different name. Calling
            ' through the interface dispatches to Lanraren_InstancePort3_TaskSearch, so every call
            ' reaches the channel along one path.
            Dim retVal As VB56Webservice.Lanraren.TaskSearchResponse1 = CType(Me,VB56Webservice.Lanraren.InstancePort3).TaskSearch(inValue)
            ' The response wrapper is dereferenced without a check, and a Nothing payload inside
            ' it is returned as Nothing.
            Return retVal.TaskSearchResponse
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Lanraren_InstancePort3_InstanceMessageServiceCreate(ByVal request As VB56Webservice.Lanraren.InstanceMessageServiceCreateRequest1) As VB56Webservice.Lanraren.InstanceMessageServiceCreateResponse1 Implements VB56Webservice.Lanraren.InstancePort3.InstanceMessageServiceCreate
            Return MyBase.Channel.InstanceMessageServiceCreate(request)
        End Function
        
        ''' <summary>
        ''' Follows the same wrap, call and unwrap sequence as TaskSearch, using the
        ''' InstanceMessageServiceCreate wrapper types.
        ''' </summary>
        Public Function InstanceMessageServiceCreate(ByVal InstanceMessageServiceCreateRequest As VB56Webservice.Lanraren.InstanceMessageServiceCreateRequest) As VB56Webservice.Lanraren.InstanceMessageServiceCreateResponse
            Dim inValue As VB56Webservice.Lanraren.InstanceMessageServiceCreateRequest1 = New VB56Webservice.Lanraren.InstanceMessageServiceCreateRequest1()
            inValue.InstanceMessageServiceCreateRequest = InstanceMessageServiceCreateRequest
            ' Routing through the interface rather than the channel directly keeps the prefixed
            ' implementation as the only place that touches MyBase.Channel for this operation.
            Dim retVal As VB56Webservice.Lanraren.InstanceMessageServiceCreateResponse1 = CType(Me,VB56Webservice.Lanraren.InstancePort3).InstanceMessageServiceCreate(inValue)
            Return retVal.InstanceMessageServiceCreateResponse
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Lanraren_InstancePort3_InstanceActivityCreate(ByVal request As VB56Webservice.Lanraren.InstanceActivityCreateRequest1) As VB56Webservice.Lanraren.InstanceActivityCreateResponse1 Implements VB56Webservice.Lanraren.InstancePort3.InstanceActivityCreate
            Return MyBase.Channel.InstanceActivityCreate(request)
        End Function
        
        ''' <summary>
        ''' The payload object is stored in the new wrapper as given rather than copied, so changing
        ''' it before this call returns would change what is sent.
        ''' </summary>
        Public Function InstanceActivityCreate(ByVal InstanceActivityCreateRequest As VB56Webservice.Lanraren.InstanceActivityCreateRequest) As VB56Webservice.Lanraren.InstanceActivityCreateResponse
            Dim inValue As VB56Webservice.Lanraren.InstanceActivityCreateRequest1 = New VB56Webservice.Lanraren.InstanceActivityCreateRequest1()
            inValue.InstanceActivityCreateRequest = InstanceActivityCreateRequest
            ' This call blocks until the service replies or the binding's send timeout expires.
            Dim retVal As VB56Webservice.Lanraren.InstanceActivityCreateResponse1 = CType(Me,VB56Webservice.Lanraren.InstancePort3).InstanceActivityCreate(inValue)
            Return retVal.InstanceActivityCreateResponse
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Lanraren_InstancePort3_InstanceActivityUpdate(ByVal request As VB56Webservice.Lanraren.InstanceActivityUpdateRequest1) As VB56Webservice.Lanraren.InstanceActivityUpdateResponse1 Implements VB56Webservice.Lanraren.InstancePort3.InstanceActivityUpdate
            Return MyBase.Channel.InstanceActivityUpdate(request)
        End Function
        
        ''' <summary>
        ''' Update requests use the same pattern; nothing here checks the payload, so any validation
        ''' happens on the service side or in the serializer.
        ''' </summary>
        Public Function InstanceActivityUpdate(ByVal InstanceActivityUpdateRequest As VB56Webservice.Lanraren.InstanceActivityUpdateRequest) As VB56Webservice.Lanraren.InstanceActivityUpdateResponse
            Dim inValue As VB56Webservice.Lanraren.InstanceActivityUpdateRequest1 = New VB56Webservice.Lanraren.InstanceActivityUpdateRequest1()
            inValue.InstanceActivityUpdateRequest = InstanceActivityUpdateRequest
            Dim retVal As VB56Webservice.Lanraren.InstanceActivityUpdateResponse1 = CType(Me,VB56Webservice.Lanraren.InstancePort3).InstanceActivityUpdate(inValue)
            Return retVal.InstanceActivityUpdateResponse
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Lanraren_InstancePort3_InstanceOperation(ByVal request As VB56Webservice.Lanraren.InstanceOperationRequest1) As VB56Webservice.Lanraren.InstanceOperationResponse1 Implements VB56Webservice.Lanraren.InstancePort3.InstanceOperation
            Return MyBase.Channel.InstanceOperation(request)
        End Function
        
        ''' <summary>
        ''' A Nothing argument still produces a wrapper, and what is sent for the empty member
        ''' depends on how the wrapper's message contract serializes it.
        ''' </summary>
        Public Function InstanceOperation(ByVal InstanceOperationRequest As VB56Webservice.Lanraren.InstanceOperationRequest) As VB56Webservice.Lanraren.InstanceOperationResponse
            Dim inValue As VB56Webservice.Lanraren.InstanceOperationRequest1 = New VB56Webservice.Lanraren.InstanceOperationRequest1()
            inValue.InstanceOperationRequest = InstanceOperationRequest
            Dim retVal As VB56Webservice.Lanraren.InstanceOperationResponse1 = CType(Me,VB56Webservice.Lanraren.InstancePort3).InstanceOperation(inValue)
            Return retVal.InstanceOperationResponse
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Lanraren_InstancePort3_InstancePreview(ByVal request As VB56Webservice.Lanraren.InstancePreviewRequest1) As VB56Webservice.Lanraren.InstancePreviewResponse1 Implements VB56Webservice.Lanraren.InstancePort3.InstancePreview
            Return MyBase.Channel.InstancePreview(request)
        End Function
        
        ''' <summary>
        ''' Returns only the inner InstancePreviewResponse, so anything the response wrapper carries
        ''' besides that member is dropped here; callers that need it use the interface method
        ''' instead.
        ''' </summary>
        Public Function InstancePreview(ByVal InstancePreviewRequest As VB56Webservice.Lanraren.InstancePreviewRequest) As VB56Webservice.Lanraren.InstancePreviewResponse
            Dim inValue As VB56Webservice.Lanraren.InstancePreviewRequest1 = New VB56Webservice.Lanraren.InstancePreviewRequest1()
            inValue.InstancePreviewRequest = InstancePreviewRequest
            Dim retVal As VB56Webservice.Lanraren.InstancePreviewResponse1 = CType(Me,VB56Webservice.Lanraren.InstancePort3).InstancePreview(inValue)
            Return retVal.InstancePreviewResponse
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Lanraren_InstancePort3_InstanceMessageCreate(ByVal request As VB56Webservice.Lanraren.InstanceMessageCreateRequest1) As VB56Webservice.Lanraren.InstanceMessageCreateResponse1 Implements VB56Webservice.Lanraren.InstancePort3.InstanceMessageCreate
            Return MyBase.Channel.InstanceMessageCreate(request)
        End Function
        
        ''' <summary>
        ''' Each call builds a fresh request wrapper, so no request state is shared between calls;
        ''' only the channel is shared.
        ''' </summary>
        Public Function InstanceMessageCreate(ByVal InstanceMessageCreateRequest As VB56Webservice.Lanraren.InstanceMessageCreateRequest) As VB56Webservice.Lanraren.InstanceMessageCreateResponse
            Dim inValue As VB56Webservice.Lanraren.InstanceMessageCreateRequest1 = New VB56Webservice.Lanraren.InstanceMessageCreateRequest1()
            inValue.InstanceMessageCreateRequest = InstanceMessageCreateRequest
            Dim retVal As VB56Webservice.Lanraren.InstanceMessageCreateResponse1 = CType(Me,VB56Webservice.Lanraren.InstancePort3).InstanceMessageCreate(inValue)
            Return retVal.InstanceMessageCreateResponse
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Lanraren_InstancePort3_InstanceMessageUpdate(ByVal request As VB56Webservice.Lanraren.InstanceMessageUpdateRequest1) As VB56Webservice.Lanraren.InstanceMessageUpdateResponse1 Implements VB56Webservice.Lanraren.InstancePort3.InstanceMessageUpdate
            Return MyBase.Channel.InstanceMessageUpdate(request)
        End Function
        
        ''' <summary>
        ''' Behaves like InstanceMessageCreate, apart from the operation invoked on the channel.
        ''' </summary>
        Public Function InstanceMessageUpdate(ByVal InstanceMessageUpdateRequest As VB56Webservice.Lanraren.InstanceMessageUpdateRequest) As VB56Webservice.Lanraren.InstanceMessageUpdateResponse
            Dim inValue As VB56Webservice.Lanraren.InstanceMessageUpdateRequest1 = New VB56Webservice.Lanraren.InstanceMessageUpdateRequest1()
            inValue.InstanceMessageUpdateRequest = InstanceMessageUpdateRequest
            Dim retVal As VB56Webservice.Lanraren.InstanceMessageUpdateResponse1 = CType(Me,VB56Webservice.Lanraren.InstancePort3).InstanceMessageUpdate(inValue)
            Return retVal.InstanceMessageUpdateResponse
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Lanraren_InstancePort3_InstanceDetail(ByVal request As VB56Webservice.Lanraren.InstanceDetailRequest1) As VB56Webservice.Lanraren.InstanceDetailResponse1 Implements VB56Webservice.Lanraren.InstancePort3.InstanceDetail
            Return MyBase.Channel.InstanceDetail(request)
        End Function
        
        ''' <summary>
        ''' Exceptions from the channel propagate before the unwrap line runs, so a failed call
        ''' never returns a partial result.
        ''' </summary>
        Public Function InstanceDetail(ByVal InstanceDetailRequest As VB56Webservice.Lanraren.InstanceDetailRequest) As VB56Webservice.Lanraren.InstanceDetailResponse
            Dim inValue As VB56Webservice.Lanraren.InstanceDetailRequest1 = New VB56Webservice.Lanraren.InstanceDetailRequest1()
            inValue.InstanceDetailRequest = InstanceDetailRequest
            Dim retVal As VB56Webservice.Lanraren.InstanceDetailResponse1 = CType(Me,VB56Webservice.Lanraren.InstancePort3).InstanceDetail(inValue)
            Return retVal.InstanceDetailResponse
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Lanraren_InstancePort3_InstanceSignal(ByVal request As VB56Webservice.Lanraren.InstanceSignalRequest1) As VB56Webservice.Lanraren.InstanceSignalResponse1 Implements VB56Webservice.Lanraren.InstancePort3.InstanceSignal
            Return MyBase.Channel.InstanceSignal(request)
        End Function
        
        ''' <summary>
        ''' Follows the same single round trip over the shared channel as the other operations, with
        ''' no retry.
        ''' </summary>
        Public Function InstanceSignal(ByVal InstanceSignalRequest As VB56Webservice.Lanraren.InstanceSignalRequest) As VB56Webservice.Lanraren.InstanceSignalResponse
            Dim inValue As VB56Webservice.Lanraren.InstanceSignalRequest1 = New VB56Webservice.Lanraren.InstanceSignalRequest1()
            inValue.InstanceSignalRequest = InstanceSignalRequest
            Dim retVal As VB56Webservice.Lanraren.InstanceSignalResponse1 = CType(Me,VB56Webservice.Lanraren.InstancePort3).InstanceSignal(inValue)
            Return retVal.InstanceSignalResponse
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Lanraren_InstancePort3_InstanceSearch(ByVal request As VB56Webservice.Lanraren.InstanceSearchRequest1) As VB56Webservice.Lanraren.InstanceSearchResponse1 Implements VB56Webservice.Lanraren.InstancePort3.InstanceSearch
            Return MyBase.Channel.InstanceSearch(request)
        End Function
        
        ''' <summary>
        ''' The wrapper type here is distinct from the one used by TaskSearch, even though both
        ''' methods have the same shape.
        ''' </summary>
        Public Function InstanceSearch(ByVal InstanceSearchRequest As VB56Webservice.Lanraren.InstanceSearchRequest) As VB56Webservice.Lanraren.InstanceSearchResponse
            Dim inValue As VB56Webservice.Lanraren.InstanceSearchRequest1 = New VB56Webservice.Lanraren.InstanceSearchRequest1()
            inValue.InstanceSearchRequest = InstanceSearchRequest
            Dim retVal As VB56Webservice.Lanraren.InstanceSearchResponse1 = CType(Me,VB56Webservice.Lanraren.InstancePort3).InstanceSearch(inValue)
            Return retVal.InstanceSearchResponse
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Lanraren_InstancePort3_TaskComplete(ByVal request As VB56Webservice.Lanraren.TaskCompleteRequest1) As VB56Webservice.Lanraren.TaskCompleteResponse1 Implements VB56Webservice.Lanraren.InstancePort3.TaskComplete
            Return MyBase.Channel.TaskComplete(request)
        End Function
        
        ''' <summary>
        ''' TaskComplete repeats the wrap and unwrap pattern; when adding an operation to the
        ''' contract, both the prefixed implementation and a public method like this one are needed
        ''' for callers that pass bare payloads.
        ''' </summary>
        Public Function TaskComplete(ByVal TaskCompleteRequest As VB56Webservice.Lanraren.TaskCompleteRequest) As VB56Webservice.Lanraren.TaskCompleteResponse
            Dim inValue As VB56Webservice.Lanraren.TaskCompleteRequest1 = New VB56Webservice.Lanraren.TaskCompleteRequest1()
            inValue.TaskCompleteRequest = TaskCompleteRequest
            Dim retVal As VB56Webservice.Lanraren.TaskCompleteResponse1 = CType(Me,VB56Webservice.Lanraren.InstancePort3).TaskComplete(inValue)
            ' The payload property name matches the bare request and response type names, which is
            ' how each public method finds its inner value.
            Return retVal.TaskCompleteResponse
        End Function
    End Class
End Namespace
