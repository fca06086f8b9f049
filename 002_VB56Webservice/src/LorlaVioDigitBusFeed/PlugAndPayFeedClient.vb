Option Strict On
Option Explicit On


Namespace LorlaVioDigitBusFeed
    
    ''' <summary>
    ''' This is a separate type from the deliver-side TipoPagatore. Both are Integer enums with
    ''' PersonaFisica = 0 and PersonaGiuridica = 1, so a value can be moved between them with an
    ''' integer conversion without changing meaning.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TipoPagatore", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed")>  _
    Public Enum TipoPagatore As Integer
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PersonaFisica = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PersonaGiuridica = 1
    End Enum
    
    ''' <summary>
    ''' Corretto is 0, the default of every Esito field. A response whose Esito was never set, or
    ''' whose Esito element was absent on deserialization (no data member here is marked
    ''' IsRequired), therefore reads as Corretto.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Esito", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed")>  _
    Public Enum Esito As Integer
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Corretto = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Errore = 1
    End Enum
    
    ''' <summary>
    ''' EsitoDiCaricamentoArricchito pairs a load outcome with the per-position validation errors.
    ''' Elements in the reply that this class does not declare are kept in ExtensionData rather than
    ''' dropped, so they survive a round trip. Setters raise PropertyChanged only when the stored
    ''' value actually changes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EsitoDiCaricamentoArricchito", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class EsitoDiCaricamentoArricchito
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ExtensionData is marked NonSerialized, so it is excluded from binary formatting through
        ''' SerializableAttribute. Unknown elements are preserved only through data-contract
        ''' serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' ErroriDiValidazioneField is Nothing until assigned or deserialized, so callers must
        ''' handle a missing array as well as an empty one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErroriDiValidazioneField() As VB56Webservice.LorlaVioDigitBusFeed.ErroreDiValidazionePosizione
        
        ''' <summary>
        ''' EsitoField defaults to Corretto (0) until assigned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EsitoField As VB56Webservice.LorlaVioDigitBusFeed.Esito
        
        ''' <summary>
        ''' The Browsable(false) attribute hides ExtensionData from designer property grids. It has
        ''' no effect on serialization.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErroriDiValidazione() As VB56Webservice.LorlaVioDigitBusFeed.ErroreDiValidazionePosizione()
            Get
                Return Me.ErroriDiValidazioneField
            End Get
            Set
                ' The comparison is by reference, so assigning the same array instance is a no-op.
                ' A different array with identical contents still raises the event. Changing
                ' elements inside the current array raises nothing.
                If (Object.ReferenceEquals(Me.ErroriDiValidazioneField, value) <> true) Then
                    Me.ErroriDiValidazioneField = value
                    Me.RaisePropertyChanged("ErroriDiValidazione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Esito() As VB56Webservice.LorlaVioDigitBusFeed.Esito
            Get
                Return Me.EsitoField
            End Get
            Set
                ' Enum Equals compares values, so re-assigning the current outcome raises no
                ' event.
                If (Me.EsitoField.Equals(value) <> true) Then
                    Me.EsitoField = value
                    Me.RaisePropertyChanged("Esito")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so this is harmless without
        ''' subscribers. It is Protected so derived classes can signal changes to their own
        ''' properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' RispostaCaricaPosizioni declares no data members of its own. Whatever the reply contains is
    ''' therefore reachable only through ExtensionData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaCaricaPosizioni", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaCaricaPosizioni
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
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
    ''' RispostaValidaPosizioni declares no data members either, so reply content is kept only in
    ''' ExtensionData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaValidaPosizioni", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaValidaPosizioni
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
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
    ''' RispostaRettificaPosizione exposes only Esito. Any other reply elements are preserved in
    ''' ExtensionData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaRettificaPosizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaRettificaPosizione
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EsitoField As VB56Webservice.LorlaVioDigitBusFeed.Esito
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Esito() As VB56Webservice.LorlaVioDigitBusFeed.Esito
            Get
                Return Me.EsitoField
            End Get
            Set
                ' Because Esito defaults to Corretto, setting Corretto on a fresh instance raises
                ' no PropertyChanged.
                If (Me.EsitoField.Equals(value) <> true) Then
                    Me.EsitoField = value
                    Me.RaisePropertyChanged("Esito")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' RispostaRimuoviPosizione exposes only Esito, which reads Corretto when the reply omitted it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaRimuoviPosizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaRimuoviPosizione
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EsitoField As VB56Webservice.LorlaVioDigitBusFeed.Esito
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Esito() As VB56Webservice.LorlaVioDigitBusFeed.Esito
            Get
                Return Me.EsitoField
            End Get
            Set
                ' Only an actual change of outcome raises PropertyChanged.
                If (Me.EsitoField.Equals(value) <> true) Then
                    Me.EsitoField = value
                    Me.RaisePropertyChanged("Esito")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' PlugAndPayFeedClient is a ClientBase proxy. Every operation forwards its request unchanged
    ''' to Channel, which ClientBase creates and opens on first use. Transport errors and service
    ''' faults surface as exceptions from these calls. A channel left faulted by one of these errors
    ''' cannot be reused, so the client is then aborted and replaced rather than closed.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class PlugAndPayFeedClient
        Inherits System.ServiceModel.ClientBase(Of VB56Webservice.LorlaVioDigitBusFeed.IPlugAndPayFeed)
        Implements VB56Webservice.LorlaVioDigitBusFeed.IPlugAndPayFeed
        
        ''' <summary>
        ''' The parameterless constructor takes the endpoint for IPlugAndPayFeed from configuration.
        ''' It fails if configuration does not resolve to a single such endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' endpointConfigurationName selects a named endpoint entry, which is needed when
        ''' configuration holds several endpoints for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The string remoteAddress replaces the address from the named configuration entry, while
        ''' binding and behaviors still come from that entry.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' This overload works like the string overload but accepts an EndpointAddress, which can
        ''' also carry identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Binding and address are supplied in code, so no endpoint configuration entry is read.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' CaricaPosizione sends one RichiestaCaricaPosizione and returns the plain
        ''' RispostaCaricaPosizione.
        ''' </summary>
        Public Function CaricaPosizione(ByVal request As VB56Webservice.LorlaVioDigitBusFeed.RichiestaCaricaPosizione) As VB56Webservice.LorlaVioDigitBusFeed.RispostaCaricaPosizione Implements VB56Webservice.LorlaVioDigitBusFeed.IPlugAndPayFeed.CaricaPosizione
            Return MyBase.Channel.CaricaPosizione(request)
        End Function
        
        ''' <summary>
        ''' CaricaPosizioneConEsitoArricchito takes the same request type as CaricaPosizione but
        ''' returns a different response type. A caller switches between the two variants by
        ''' changing only the method called.
        ''' </summary>
        Public Function CaricaPosizioneConEsitoArricchito(ByVal request As VB56Webservice.LorlaVioDigitBusFeed.RichiestaCaricaPosizione) As VB56Webservice.LorlaVioDigitBusFeed.RispostaCaricaPosizioneConEsitoArricchito Implements VB56Webservice.LorlaVioDigitBusFeed.IPlugAndPayFeed.CaricaPosizioneConEsitoArricchito
            Return MyBase.Channel.CaricaPosizioneConEsitoArricchito(request)
        End Function
        
        ''' <summary>
        ''' CaricaPosizioni returns a RispostaCaricaPosizioni, whose reply content is readable only
        ''' through its ExtensionData.
        ''' </summary>
        Public Function CaricaPosizioni(ByVal request As VB56Webservice.LorlaVioDigitBusFeed.RichiestaCaricaPosizioni) As VB56Webservice.LorlaVioDigitBusFeed.RispostaCaricaPosizioni Implements VB56Webservice.LorlaVioDigitBusFeed.IPlugAndPayFeed.CaricaPosizioni
            Return MyBase.Channel.CaricaPosizioni(request)
        End Function
        
        ''' <summary>
        ''' ValidaPosizioni has the same limitation: RispostaValidaPosizioni exposes its content
        ''' only via ExtensionData.
        ''' </summary>
        Public Function ValidaPosizioni(ByVal request As VB56Webservice.LorlaVioDigitBusFeed.RichiestaValidaPosizioni) As VB56Webservice.LorlaVioDigitBusFeed.RispostaValidaPosizioni Implements VB56Webservice.LorlaVioDigitBusFeed.IPlugAndPayFeed.ValidaPosizioni
            Return MyBase.Channel.ValidaPosizioni(request)
        End Function
        
        ''' <summary>
        ''' For RettificaPosizione, check Esito on the returned response. An Errore outcome arrives
        ''' as a normal return value, not as an exception.
        ''' </summary>
        Public Function RettificaPosizione(ByVal request As VB56Webservice.LorlaVioDigitBusFeed.RichiestaRettificaPosizione) As VB56Webservice.LorlaVioDigitBusFeed.RispostaRettificaPosizione Implements VB56Webservice.LorlaVioDigitBusFeed.IPlugAndPayFeed.RettificaPosizione
            Return MyBase.Channel.RettificaPosizione(request)
        End Function
        
        ''' <summary>
        ''' RimuoviPosizione likewise reports Errore through Esito rather than by throwing. A
        ''' missing Esito element reads as Corretto.
        ''' </summary>
        Public Function RimuoviPosizione(ByVal request As VB56Webservice.LorlaVioDigitBusFeed.RichiestaRimuoviPosizione) As VB56Webservice.LorlaVioDigitBusFeed.RispostaRimuoviPosizione Implements VB56Webservice.LorlaVioDigitBusFeed.IPlugAndPayFeed.RimuoviPosizione
            Return MyBase.Channel.RimuoviPosizione(request)
        End Function
    End Class
End Namespace
