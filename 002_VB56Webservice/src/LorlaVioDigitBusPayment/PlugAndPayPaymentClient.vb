' Describes a key/value parameter, a country, the results of sending a cart of items and of
' fetching receipt data, and a client that sends three remote calls and returns those results. The
' caller builds a request object and calls a client method, which forwards it over the channel
' managed by ClientBase. The reply comes back as one of the reply classes below. Each data class
' keeps its values in private backing fields, raises PropertyChanged only when a setter sees a
' different value, and keeps unknown XML elements in ExtensionData so they survive a later
' re-send. Option Strict and Option Explicit make implicit narrowing conversions and undeclared
' variables compile errors across the file.
Option Strict On
Option Explicit On


Namespace LorlaVioDigitBusPayment
    
    ''' <summary>
    ''' One key/value pair in the data contract. Unlike the other classes here, both members are
    ''' required. Deserializing XML that lacks either element throws a SerializationException.
    ''' Because EmitDefaultValue is false as well, serializing an instance whose Chiave or Valore is
    ''' Nothing also throws, instead of silently leaving the element out.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ParametroPosizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute()>  _
    Public Class ParametroPosizione
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized only keeps this field out of formatter-based (SerializableAttribute)
        ''' serialization. The data contract serializer reaches it through the ExtensionData
        ''' property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backing field for Chiave. It starts as Nothing, which cannot be serialized under the
        ''' contract, so callers must set it before sending.
        ''' </summary>
        Private ChiaveField As String
        
        Private ValoreField As String
        
        ''' <summary>
        ''' The data contract serializer stores any XML elements it does not recognize in this
        ''' property and writes them back out when the object is serialized again. An instance that
        ''' is received, changed and re-sent therefore keeps members added to the contract later.
        ''' Browsable(false) hides it from property grids.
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
        
        ''' <summary>
        ''' Required on the wire. Assigning Nothing is accepted here but makes serialization fail
        ''' later.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property Chiave() As String
            Get
                Return Me.ChiaveField
            End Get
            Set
                ' The check is by reference, not by text. Assigning the very same string instance
                ' does nothing. A different instance holding equal text, such as one built with
                ' New String("ab".ToCharArray()), still counts as a change, stores the new
                ' instance and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.ChiaveField, value) <> true) Then
                    Me.ChiaveField = value
                    Me.RaisePropertyChanged("Chiave")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required on the wire like Chiave, and changed under the same reference rule. A Nothing
        ''' value only fails once the object is serialized.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property Valore() As String
            Get
                Return Me.ValoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ValoreField, value) <> true) Then
                    Me.ValoreField = value
                    Me.RaisePropertyChanged("Valore")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised after the backing field is updated, so handlers already read the new value
        ''' through the property.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed must match the property name exactly, because binding code matches it
        ''' against property names. Renaming a property without changing its literal breaks change
        ''' notification silently. The method is Protected, so only this class or a subclass can
        ''' raise the event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Country data with two optional members. A missing element leaves its property Nothing
    ''' instead of failing deserialization.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Nazione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute()>  _
    Public Class Nazione
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept a stream without this field.
        ''' The DataMember on the property handles the same tolerance for XML.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceIsoNazioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NomeNazioneField As String
        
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
        Public Property CodiceIsoNazione() As String
            Get
                Return Me.CodiceIsoNazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceIsoNazioneField, value) <> true) Then
                    Me.CodiceIsoNazioneField = value
                    Me.RaisePropertyChanged("CodiceIsoNazione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NomeNazione() As String
            Get
                Return Me.NomeNazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NomeNazioneField, value) <> true) Then
                    Me.NomeNazioneField = value
                    Me.RaisePropertyChanged("NomeNazione")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to InviaCarrelloPosizioni. It bundles the enriched cart, one outcome per submitted
    ''' item, a transaction identifier and a redirect string. Every member is optional, so a caller
    ''' must check each array and string for Nothing before using it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaInviaCarrelloPosizioni", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaInviaCarrelloPosizioni
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The array is stored and returned as the same reference with no copy made. Changing its
        ''' elements in place raises no PropertyChanged, because the setter only compares array
        ''' references.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CarrelloArricchitoField() As Posizione
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EsitiInvioCarrelloPosizioniField() As EsitoInvioCarrelloPosizioni
        
        ''' <summary>
        ''' Guid is a value type. When the element is missing from the reply, this stays Guid.Empty
        ''' rather than Nothing, so "no transaction" can only be detected by comparing with
        ''' Guid.Empty.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdTransazioneField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UrlRedirectField As String
        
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
        Public Property CarrelloArricchito() As Posizione()
            Get
                Return Me.CarrelloArricchitoField
            End Get
            Set
                ' Replacing the array with another array object raises the event even if both hold
                ' the same items. Assigning the current array again does nothing.
                If (Object.ReferenceEquals(Me.CarrelloArricchitoField, value) <> true) Then
                    Me.CarrelloArricchitoField = value
                    Me.RaisePropertyChanged("CarrelloArricchito")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EsitiInvioCarrelloPosizioni() As EsitoInvioCarrelloPosizioni()
            Get
                Return Me.EsitiInvioCarrelloPosizioniField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EsitiInvioCarrelloPosizioniField, value) <> true) Then
                    Me.EsitiInvioCarrelloPosizioniField = value
                    Me.RaisePropertyChanged("EsitiInvioCarrelloPosizioni")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdTransazione() As System.Guid
            Get
                Return Me.IdTransazioneField
            End Get
            Set
                ' Value comparison rather than reference comparison, since Guid is a structure.
                ' Setting the Guid the field already holds raises no event.
                If (Me.IdTransazioneField.Equals(value) <> true) Then
                    Me.IdTransazioneField = value
                    Me.RaisePropertyChanged("IdTransazione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UrlRedirect() As String
            Get
                Return Me.UrlRedirectField
            End Get
            Set
                ' Kept as a plain string. No URI parsing or validation happens here, so a
                ' malformed value passes through unchanged.
                If (Object.ReferenceEquals(Me.UrlRedirectField, value) <> true) Then
                    Me.UrlRedirectField = value
                    Me.RaisePropertyChanged("UrlRedirect")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Outcome for one submitted cart item. It carries the creditor reference pair, the item
    ''' identifier, an Esito value and the validation errors, if any, for that item. The outer reply
    ''' holds an array of these.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EsitoInvioCarrelloPosizioni", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute()>  _
    Public Class EsitoInvioCarrelloPosizioni
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceRiferimentoCreditoreField As String
        
        ''' <summary>
        ''' Nothing or an empty array can both arrive from the service, so callers testing for "no
        ''' errors" must handle both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErroriDiValidazioneField() As ErroreDiValidazionePosizione
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EsitoField As Esito
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoPosizioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoRiferimentoCreditoreField As String
        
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
        Public Property CodiceRiferimentoCreditore() As String
            Get
                Return Me.CodiceRiferimentoCreditoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceRiferimentoCreditoreField, value) <> true) Then
                    Me.CodiceRiferimentoCreditoreField = value
                    Me.RaisePropertyChanged("CodiceRiferimentoCreditore")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErroriDiValidazione() As ErroreDiValidazionePosizione()
            Get
                Return Me.ErroriDiValidazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErroriDiValidazioneField, value) <> true) Then
                    Me.ErroriDiValidazioneField = value
                    Me.RaisePropertyChanged("ErroriDiValidazione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Esito() As Esito
            Get
                Return Me.EsitoField
            End Get
            Set
                ' Compared with Equals instead of ReferenceEquals, the same way the Guid property
                ' is handled. An equal Esito value assigned again raises no event.
                If (Me.EsitoField.Equals(value) <> true) Then
                    Me.EsitoField = value
                    Me.RaisePropertyChanged("Esito")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdentificativoPosizione() As String
            Get
                Return Me.IdentificativoPosizioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdentificativoPosizioneField, value) <> true) Then
                    Me.IdentificativoPosizioneField = value
                    Me.RaisePropertyChanged("IdentificativoPosizione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoRiferimentoCreditore() As String
            Get
                Return Me.TipoRiferimentoCreditoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoRiferimentoCreditoreField, value) <> true) Then
                    Me.TipoRiferimentoCreditoreField = value
                    Me.RaisePropertyChanged("TipoRiferimentoCreditore")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One validation error for an item, made of a code and a description. Both are optional and
    ''' may be Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ErroreDiValidazionePosizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute()>  _
    Public Class ErroreDiValidazionePosizione
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescrizioneField As String
        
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
        Public Property Codice() As String
            Get
                Return Me.CodiceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceField, value) <> true) Then
                    Me.CodiceField = value
                    Me.RaisePropertyChanged("Codice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Descrizione() As String
            Get
                Return Me.DescrizioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescrizioneField, value) <> true) Then
                    Me.DescrizioneField = value
                    Me.RaisePropertyChanged("Descrizione")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to DownloadDatiRicevuta, holding an Esito value and the receipt as a single string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaDownloadDatiRicevuta", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaDownloadDatiRicevuta
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EsitoField As Esito
        
        ''' <summary>
        ''' The receipt arrives as one string. This class does no parsing or decoding, so any
        ''' structure inside it is left to the caller.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RicevutaField As String
        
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
        Public Property Esito() As Esito
            Get
                Return Me.EsitoField
            End Get
            Set
                ' Equality-based check, so repeating the same Esito value raises no event.
                If (Me.EsitoField.Equals(value) <> true) Then
                    Me.EsitoField = value
                    Me.RaisePropertyChanged("Esito")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Ricevuta() As String
            Get
                Return Me.RicevutaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RicevutaField, value) <> true) Then
                    Me.RicevutaField = value
                    Me.RaisePropertyChanged("Ricevuta")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same members as RispostaDownloadDatiRicevuta but under its own contract name. The serializer
    ''' maps each class to its own XML type, so one class cannot stand in for the other when reading
    ''' a reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaDownloadDatiOriginaliRicevuta", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaDownloadDatiOriginaliRicevuta
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EsitoField As Esito
        
        ''' <summary>
        ''' Receipt string from DownloadDatiOriginaliRicevuta. It is returned as received, like the
        ''' one in RispostaDownloadDatiRicevuta.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RicevutaField As String
        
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
        Public Property Esito() As Esito
            Get
                Return Me.EsitoField
            End Get
            Set
                ' Same equality rule as the other Esito setters.
                If (Me.EsitoField.Equals(value) <> true) Then
                    Me.EsitoField = value
                    Me.RaisePropertyChanged("Esito")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Ricevuta() As String
            Get
                Return Me.RicevutaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RicevutaField, value) <> true) Then
                    Me.RicevutaField = value
                    Me.RaisePropertyChanged("Ricevuta")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Proxy for IPlugAndPayPayment. ClientBase creates and owns the channel and this class adds
    ''' only forwarding methods. Because it also implements the interface, it can be passed wherever
    ''' that interface is expected. A ClientBase instance that has faulted cannot be used again: the
    ''' caller must Abort it and create a new client.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class PlugAndPayPaymentClient
        Inherits System.ServiceModel.ClientBase(Of VB56Webservice.LorlaVioDigitBusPayment.IPlugAndPayPayment)
        Implements VB56Webservice.LorlaVioDigitBusPayment.IPlugAndPayPayment
        
        ''' <summary>
        ''' Takes the endpoint for this contract from the application configuration. ClientBase
        ''' throws if the configuration has no endpoint for the contract, or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Chooses a configured endpoint by its name, which is needed when several endpoints share
        ''' the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named endpoint's configured binding but replaces its address with the given
        ''' string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the address is given as an EndpointAddress object.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration at all. Binding and address come entirely from the caller.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Sends the cart request and blocks until the reply or a failure arrives. No exception
        ''' handling happens here, so timeouts, FaultException and CommunicationException reach the
        ''' caller, and the channel may be left faulted.
        ''' </summary>
        Public Function InviaCarrelloPosizioni(ByVal request As VB56Webservice.LorlaVioDigitBusPayment.RichiestaInviaCarrelloPosizioni) As VB56Webservice.LorlaVioDigitBusPayment.RispostaInviaCarrelloPosizioni Implements VB56Webservice.LorlaVioDigitBusPayment.IPlugAndPayPayment.InviaCarrelloPosizioni
            ' The first access to Channel opens it. Later calls reuse the same channel until the
            ' client is closed or aborted.
            Return MyBase.Channel.InviaCarrelloPosizioni(request)
        End Function
        
        ''' <summary>
        ''' Synchronous forwarding of the receipt request. Errors propagate exactly as they do for
        ''' InviaCarrelloPosizioni.
        ''' </summary>
        Public Function DownloadDatiRicevuta(ByVal request As VB56Webservice.LorlaVioDigitBusPayment.RichiestaDownloadDatiRicevuta) As VB56Webservice.LorlaVioDigitBusPayment.RispostaDownloadDatiRicevuta Implements VB56Webservice.LorlaVioDigitBusPayment.IPlugAndPayPayment.DownloadDatiRicevuta
            Return MyBase.Channel.DownloadDatiRicevuta(request)
        End Function
        
        ''' <summary>
        ''' Forwards the request for the original receipt data over the same shared channel. It
        ''' returns the reply object unchanged and does not look at its Esito.
        ''' </summary>
        Public Function DownloadDatiOriginaliRicevuta(ByVal request As VB56Webservice.LorlaVioDigitBusPayment.RichiestaDownloadDatiOriginaliRicevuta) As VB56Webservice.LorlaVioDigitBusPayment.RispostaDownloadDatiOriginaliRicevuta Implements VB56Webservice.LorlaVioDigitBusPayment.IPlugAndPayPayment.DownloadDatiOriginaliRicevuta
            Return MyBase.Channel.DownloadDatiOriginaliRicevuta(request)
        End Function
    End Class
End Namespace
