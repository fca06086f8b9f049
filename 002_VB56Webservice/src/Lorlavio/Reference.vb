' Defines the messages of a PDF generation SOAP service and the client proxy that calls it. Both
' request types inherit a required application Guid from a common base, and each response carries
' the produced PDF as a byte array. GeneratorPdfBytesClient hands each request to the channel that
' ClientBase builds from the chosen binding and address, and returns the deserialized response.
' Unknown incoming elements are kept in ExtensionData for round-tripping, and property setters
' raise PropertyChanged only when the stored value actually changes.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace Lorlavio
    
    ''' <summary>
    ''' The KnownType attributes let the serializer accept either request subclass where this base
    ''' type is expected. A new subclass needs its own attribute here, or it fails to serialize in
    ''' that position.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GeneratorPdfBytesAuthenticatedRequestBase", [Namespace]:="http://pdfgenerator.example/GeneratorPdf"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RichiestaCreaRTPdf)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RichiestaCreaAvvisoPdf))>  _
    Public Class GeneratorPdfBytesAuthenticatedRequestBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Not marked OptionalField, unlike the optional members in other classes, because the data
        ''' member below is required.
        ''' </summary>
        Private IdApplicazioneField As System.Guid
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization throw when the element is missing instead of leaving
        ''' the default Guid.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdApplicazione() As System.Guid
            Get
                Return Me.IdApplicazioneField
            End Get
            Set
                ' Guid is a value type, so the comparison is by value and reassigning an equal
                ' Guid raises nothing.
                If (Me.IdApplicazioneField.Equals(value) <> true) Then
                    Me.IdApplicazioneField = value
                    Me.RaisePropertyChanged("IdApplicazione")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Its contract namespace differs from the base class and from the other message types. The
    ''' data contract serializer writes the members declared here under this class's namespace, so
    ''' changing it changes what the service sees.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaCreaRTPdf", [Namespace]:="http://schemas.datacontract.org/2004/07/GeneratorPdfBytes.Service.Contracts"),  _
     System.SerializableAttribute()>  _
    Public Class RichiestaCreaRTPdf
        Inherits GeneratorPdfBytesAuthenticatedRequestBase
        
        ''' <summary>
        ''' OptionalField lets binary deserialization succeed on streams that lack this field; the
        ''' same holds for the next two fields.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private codiceEnteCreditoreField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private codiceServizioField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private identificativoPosizioneField As String
        
        ''' <summary>
        ''' Without IsRequired a missing element leaves the property Nothing. Base-class members are
        ''' serialized before the members declared in this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property codiceEnteCreditore() As String
            Get
                Return Me.codiceEnteCreditoreField
            End Get
            Set
                ' Reference comparison: an equal string held in another instance still raises the
                ' event. The other string setters in this file behave the same way.
                If (Object.ReferenceEquals(Me.codiceEnteCreditoreField, value) <> true) Then
                    Me.codiceEnteCreditoreField = value
                    Me.RaisePropertyChanged("codiceEnteCreditore")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property codiceServizio() As String
            Get
                Return Me.codiceServizioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.codiceServizioField, value) <> true) Then
                    Me.codiceServizioField = value
                    Me.RaisePropertyChanged("codiceServizio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property identificativoPosizione() As String
            Get
                Return Me.identificativoPosizioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.identificativoPosizioneField, value) <> true) Then
                    Me.identificativoPosizioneField = value
                    Me.RaisePropertyChanged("identificativoPosizione")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the same three members as RichiestaCreaRTPdf, but here all three are required and
    ''' share the namespace of the base class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaCreaAvvisoPdf", [Namespace]:="http://pdfgenerator.example/GeneratorPdf"),  _
     System.SerializableAttribute()>  _
    Public Class RichiestaCreaAvvisoPdf
        Inherits GeneratorPdfBytesAuthenticatedRequestBase
        
        Private codiceEnteCreditoreField As String
        
        Private codiceServizioField As String
        
        Private identificativoPosizioneField As String
        
        ''' <summary>
        ''' A missing element makes deserialization fail. On serialization a Nothing value is still
        ''' written, as a nil element, because EmitDefaultValue is left at its default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property codiceEnteCreditore() As String
            Get
                Return Me.codiceEnteCreditoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.codiceEnteCreditoreField, value) <> true) Then
                    Me.codiceEnteCreditoreField = value
                    Me.RaisePropertyChanged("codiceEnteCreditore")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property codiceServizio() As String
            Get
                Return Me.codiceServizioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.codiceServizioField, value) <> true) Then
                    Me.codiceServizioField = value
                    Me.RaisePropertyChanged("codiceServizio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property identificativoPosizione() As String
            Get
                Return Me.identificativoPosizioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.identificativoPosizioneField, value) <> true) Then
                    Me.identificativoPosizioneField = value
                    Me.RaisePropertyChanged("identificativoPosizione")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The data contract serializer carries the byte array as base64 text inside the element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaCreaAvvisoPdf", [Namespace]:="http://pdfgenerator.example/GeneratorPdf"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaCreaAvvisoPdf
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField keeps binary deserialization working on streams that lack the PDF bytes.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AvvisoPdfField() As Byte
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AvvisoPdf() As Byte()
            Get
                Return Me.AvvisoPdfField
            End Get
            Set
                ' Comparison is by reference, so a new array holding the same bytes still raises
                ' the event.
                If (Object.ReferenceEquals(Me.AvvisoPdfField, value) <> true) Then
                    Me.AvvisoPdfField = value
                    Me.RaisePropertyChanged("AvvisoPdf")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Declares no data members, so whatever the service puts in this fault detail ends up only in
    ''' ExtensionData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SoapFaultErroreInterno", [Namespace]:="http://pdfgenerator.example/GeneratorPdf"),  _
     System.SerializableAttribute()>  _
    Public Class SoapFaultErroreInterno
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Mirrors RispostaCreaAvvisoPdf, with the PDF in RTPdf.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaCreaRTPdf", [Namespace]:="http://pdfgenerator.example/GeneratorPdf"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaCreaRTPdf
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RTPdfField() As Byte
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RTPdf() As Byte()
            Get
                Return Me.RTPdfField
            End Get
            Set
                ' Comparison is by reference, so a different array with identical content raises
                ' the event. Writing into the current array does not.
                If (Object.ReferenceEquals(Me.RTPdfField, value) <> true) Then
                    Me.RTPdfField = value
                    Me.RaisePropertyChanged("RTPdf")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace


Namespace Lorlavio

    ''' <summary>
    ''' Each instance owns one WCF channel created by ClientBase, which opens it on the first call
    ''' if it is not already open. The caller must close the client when done, or abort it once it
    ''' is faulted, since Close on a faulted channel throws.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GeneratorPdfBytesClient
        Inherits System.ServiceModel.ClientBase(Of IGeneratorPdfBytes)
        Implements IGeneratorPdfBytes
        
        ''' <summary>
        ''' Uses the single client endpoint configured for IGeneratorPdfBytes. ClientBase throws if
        ''' the configuration has no such endpoint or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects the configured endpoint by its name, so the same contract can be reached through
        ''' several configured endpoints.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and settings from the named endpoint but replaces its address with
        ''' this string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file: binding and address are both given in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Blocks until the service replies. Service faults and transport errors reach the caller
        ''' as exceptions thrown from this call, not as a returned value.
        ''' </summary>
        Public Function CreatePdfAvviso(ByVal request As RichiestaCreaAvvisoPdf) As RispostaCreaAvvisoPdf Implements IGeneratorPdfBytes.CreatePdfAvviso
            Return MyBase.Channel.CreatePdfAvviso(request)
        End Function
        
        ''' <summary>
        ''' Works like CreatePdfAvviso over the same channel, so calls made on one client instance
        ''' share that channel's state.
        ''' </summary>
        Public Function CreatePdfRT(ByVal request As RichiestaCreaRTPdf) As RispostaCreaRTPdf Implements IGeneratorPdfBytes.CreatePdfRT
            Return MyBase.Channel.CreatePdfRT(request)
        End Function
    End Class
    
End Namespace
