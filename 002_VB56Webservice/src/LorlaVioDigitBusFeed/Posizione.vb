' Data-contract classes that DataContractSerializer maps to and from XML. Posizione is the root
' and holds one Creditore, one Debitore and one Servizio, plus optional arrays of Accertamento and
' ParametroPosizione. Each class keeps its values in private backing fields and exposes them
' through properties that raise PropertyChanged only when the stored value is judged different.
' Each class also carries an ExtensionData slot that keeps unknown XML elements, so a read
' followed by a write preserves them. The DataMember flags decide which elements must be present
' when reading, and which throw, are omitted or are written as nil when left at their default. No
' setter depends on another, so properties may be filled in any order before serializing.
Option Strict On
Option Explicit On


Imports VB56Webservice
Namespace LorlaVioDigitBusFeed
    
    ''' <summary>
    ''' Root record of the contract. No DataMember sets an Order, so the serializer writes members
    ''' in ordinal alphabetical order of their names. That order matches the declaration order of
    ''' the backing fields below, so a newly added member is placed by its name, not by where it is
    ''' declared.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Posizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed")>  _
    Public Class Posizione
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this out of [Serializable]-style binary serialization.
        ''' DataContractSerializer fills it only through the ExtensionData property, never as a data
        ''' member.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField only affects [Serializable]-style deserialization: an older stream lacking
        ''' this field still loads and leaves it Nothing. It does not change the DataMember rules on
        ''' the property.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AccertamentiField() As Accertamento
        
        Private CausaleField As String
        
        Private CodiceRiferimentoCreditoreField As String
        
        Private CreditoreField As Creditore
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataScadenzaField As System.Nullable(Of Date)
        
        Private DebitoreField As Debitore
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoPosizioneField As String
        
        ''' <summary>
        ''' Being a Long, this starts at 0, not Nothing. That zero is exactly the default value that
        ''' the EmitDefaultValue rule on its property checks.
        ''' </summary>
        Private ImportoInCentesimiField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ParametriPosizioneField() As ParametroPosizione
        
        Private ServizioField As Servizio
        
        Private TipoRiferimentoCreditoreField As String
        
        ''' <summary>
        ''' On read, DataContractSerializer stores here any elements that match no member. On write,
        ''' it emits them again. Unlike the data properties, assigning this raises no
        ''' PropertyChanged.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With EmitDefaultValue false and no IsRequired, a Nothing array is left out of the XML
        ''' entirely, and a missing element on read leaves it Nothing. An empty array is not the
        ''' default, so it is still written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Accertamenti() As Accertamento()
            Get
                Return Me.AccertamentiField
            End Get
            Set
                ' Arrays are compared by reference. Replacing an element inside the current array
                ' raises nothing; only assigning a different array instance stores it and
                ' notifies.
                If (Object.ReferenceEquals(Me.AccertamentiField, value) <> true) Then
                    Me.AccertamentiField = value
                    Me.RaisePropertyChanged("Accertamenti")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired together with EmitDefaultValue false means two things. Reading XML without
        ''' this element throws. Writing while the value is Nothing throws a SerializationException
        ''' instead of skipping it, so Causale must be set before any serialize call.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property Causale() As String
            Get
                Return Me.CausaleField
            End Get
            Set
                ' Strings are compared by reference, not by content. A different String instance
                ' with the same text is stored and still raises PropertyChanged. Assigning the
                ' identical instance, or Nothing over Nothing, raises nothing.
                If (Object.ReferenceEquals(Me.CausaleField, value) <> true) Then
                    Me.CausaleField = value
                    Me.RaisePropertyChanged("Causale")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired alone leaves EmitDefaultValue at true. A Nothing value is therefore written
        ''' as a nil element rather than throwing, and reading fails only when the element is
        ''' absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        ''' <summary>
        ''' Follows the same required, no-default rule as Causale: a Posizione whose Creditore is
        ''' Nothing cannot be serialized, and XML lacking the element cannot be read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property Creditore() As Creditore
            Get
                Return Me.CreditoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CreditoreField, value) <> true) Then
                    Me.CreditoreField = value
                    Me.RaisePropertyChanged("Creditore")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Declared as Nullable(Of Date) with plain DataMember. An empty value is written as a nil
        ''' element, and the element may be missing on read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataScadenza() As System.Nullable(Of Date)
            Get
                Return Me.DataScadenzaField
            End Get
            Set
                ' Nullable Equals compares HasValue and then the date. Nothing over Nothing, or
                ' the same date set twice, raises nothing. Going from empty to a date, or between
                ' two different dates, raises once.
                If (Me.DataScadenzaField.Equals(value) <> true) Then
                    Me.DataScadenzaField = value
                    Me.RaisePropertyChanged("DataScadenza")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required and non-default, like Creditore. Leaving Debitore as Nothing makes writing the
        ''' whole Posizione throw.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property Debitore() As Debitore
            Get
                Return Me.DebitoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DebitoreField, value) <> true) Then
                    Me.DebitoreField = value
                    Me.RaisePropertyChanged("Debitore")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional in both directions. A Nothing value is written as nil, not omitted, because
        ''' EmitDefaultValue keeps its default of true.
        ''' </summary>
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
        
        ''' <summary>
        ''' Worked case: leaving this at 0 makes serialization throw, because 0 is the Long default
        ''' and EmitDefaultValue is false. A value such as 1500 is written normally. A negative
        ''' value is also written, since only exactly 0 counts as default. Reading XML without the
        ''' element throws.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property ImportoInCentesimi() As Long
            Get
                Return Me.ImportoInCentesimiField
            End Get
            Set
                ' Compared by value. Setting 1500 twice in a row raises PropertyChanged only on
                ' the first assignment.
                If (Me.ImportoInCentesimiField.Equals(value) <> true) Then
                    Me.ImportoInCentesimiField = value
                    Me.RaisePropertyChanged("ImportoInCentesimi")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Without EmitDefaultValue false, a Nothing array is written as a nil element rather than
        ''' omitted. An empty array produces an empty element. The setter compares references, as
        ''' for Accertamenti.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ParametriPosizione() As ParametroPosizione()
            Get
                Return Me.ParametriPosizioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ParametriPosizioneField, value) <> true) Then
                    Me.ParametriPosizioneField = value
                    Me.RaisePropertyChanged("ParametriPosizione")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired only: XML lacking the element fails to read, but a Nothing Servizio is
        ''' written as nil without an exception.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Servizio() As Servizio
            Get
                Return Me.ServizioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ServizioField, value) <> true) Then
                    Me.ServizioField = value
                    Me.RaisePropertyChanged("Servizio")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required on read. A Nothing value is written as a nil element, because the default-value
        ''' rule is not switched off here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        ''' <summary>
        ''' Raised by RaisePropertyChanged after each accepted change. With no subscribers, VB's
        ''' RaiseEvent does nothing, so setters work without any handler attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each setter calls this only after storing the new value, so handlers reading the
        ''' property see the updated value. The name is passed as a literal string, so renaming a
        ''' property also requires changing the string its setter passes here. Protected access lets
        ''' derived classes raise the event too.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Payee-side record nested in Posizione. Only CodiceEnte and Intestazione are required, and
    ''' neither may be Nothing when written. The other two members are omitted from the XML when
    ''' Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Creditore", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed")>  _
    Public Class Creditore
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same role as in Posizione: unknown elements survive a DataContractSerializer read-write
        ''' round trip, while binary serialization skips them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private CodiceEnteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceFiscalePartitaIvaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IBANField As String
        
        Private IntestazioneField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required and non-default: a Creditore with CodiceEnte left Nothing makes serializing the
        ''' enclosing Posizione throw.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property CodiceEnte() As String
            Get
                Return Me.CodiceEnteField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceEnteField, value) <> true) Then
                    Me.CodiceEnteField = value
                    Me.RaisePropertyChanged("CodiceEnte")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional, and omitted from the XML when Nothing. The same-named member on Debitore, by
        ''' contrast, is required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property CodiceFiscalePartitaIva() As String
            Get
                Return Me.CodiceFiscalePartitaIvaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceFiscalePartitaIvaField, value) <> true) Then
                    Me.CodiceFiscalePartitaIvaField = value
                    Me.RaisePropertyChanged("CodiceFiscalePartitaIva")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional, and omitted when Nothing. Any string, including an empty one, is written as
        ''' given, since the setter does no checking.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property IBAN() As String
            Get
                Return Me.IBANField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IBANField, value) <> true) Then
                    Me.IBANField = value
                    Me.RaisePropertyChanged("IBAN")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required and non-default, exactly like CodiceEnte.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property Intestazione() As String
            Get
                Return Me.IntestazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IntestazioneField, value) <> true) Then
                    Me.IntestazioneField = value
                    Me.RaisePropertyChanged("Intestazione")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Counterpart record to Creditore. Its four required members are CodiceFiscalePartitaIva,
    ''' Nazione, Nominativo and TipoPagatore. No member here sets EmitDefaultValue false, so writing
    ''' never throws for a Nothing value: each such value becomes a nil element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Debitore", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed")>  _
    Public Class Debitore
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The OptionalField fields in this class match the DataMember properties that have no
        ''' IsRequired, so older binary streams lacking them still load.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CellulareField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CivicoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceAvviamentoPostaleField As String
        
        Private CodiceFiscalePartitaIvaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IndirizzoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LocalitaField As String
        
        ''' <summary>
        ''' Typed as Nazione. Its setter compares by reference, like the string members.
        ''' </summary>
        Private NazioneField As Nazione
        
        Private NominativoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProvinciaField As String
        
        ''' <summary>
        ''' Its setter compares with Equals rather than by reference, so assigning an equal value
        ''' raises nothing.
        ''' </summary>
        Private TipoPagatoreField As TipoPagatore
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Cellulare() As String
            Get
                Return Me.CellulareField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CellulareField, value) <> true) Then
                    Me.CellulareField = value
                    Me.RaisePropertyChanged("Cellulare")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Civico() As String
            Get
                Return Me.CivicoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CivicoField, value) <> true) Then
                    Me.CivicoField = value
                    Me.RaisePropertyChanged("Civico")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodiceAvviamentoPostale() As String
            Get
                Return Me.CodiceAvviamentoPostaleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceAvviamentoPostaleField, value) <> true) Then
                    Me.CodiceAvviamentoPostaleField = value
                    Me.RaisePropertyChanged("CodiceAvviamentoPostale")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required here, unlike Creditore's optional member of the same name. A Nothing value is
        ''' written as nil, but the element must exist when reading.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodiceFiscalePartitaIva() As String
            Get
                Return Me.CodiceFiscalePartitaIvaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceFiscalePartitaIvaField, value) <> true) Then
                    Me.CodiceFiscalePartitaIvaField = value
                    Me.RaisePropertyChanged("CodiceFiscalePartitaIva")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Email() As String
            Get
                Return Me.EmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailField, value) <> true) Then
                    Me.EmailField = value
                    Me.RaisePropertyChanged("Email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Indirizzo() As String
            Get
                Return Me.IndirizzoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IndirizzoField, value) <> true) Then
                    Me.IndirizzoField = value
                    Me.RaisePropertyChanged("Indirizzo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Localita() As String
            Get
                Return Me.LocalitaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LocalitaField, value) <> true) Then
                    Me.LocalitaField = value
                    Me.RaisePropertyChanged("Localita")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required on read. Its setter notifies only when a different instance is assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Nazione() As Nazione
            Get
                Return Me.NazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NazioneField, value) <> true) Then
                    Me.NazioneField = value
                    Me.RaisePropertyChanged("Nazione")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required on read. Nothing is written as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Nominativo() As String
            Get
                Return Me.NominativoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NominativoField, value) <> true) Then
                    Me.NominativoField = value
                    Me.RaisePropertyChanged("Nominativo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Provincia() As String
            Get
                Return Me.ProvinciaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProvinciaField, value) <> true) Then
                    Me.ProvinciaField = value
                    Me.RaisePropertyChanged("Provincia")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required, with the default value still emitted. Even an unset TipoPagatore is written
        ''' out, so an unset field and a deliberately chosen default cannot be told apart in the
        ''' XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property TipoPagatore() As TipoPagatore
            Get
                Return Me.TipoPagatoreField
            End Get
            Set
                ' Compared with Equals, so assigning a value equal to the current one is skipped
                ' and raises nothing.
                If (Me.TipoPagatoreField.Equals(value) <> true) Then
                    Me.TipoPagatoreField = value
                    Me.RaisePropertyChanged("TipoPagatore")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Its contract namespace differs from the one shared by the other five classes here. Its
    ''' elements therefore carry that other namespace in the XML, and changing Name or Namespace
    ''' stops it from matching the XML the other side writes.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Servizio", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayCommon")>  _
    Public Class Servizio
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private CodiceServizioField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescrizioneField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required on read. A Nothing value is written as nil rather than throwing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodiceServizio() As String
            Get
                Return Me.CodiceServizioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceServizioField, value) <> true) Then
                    Me.CodiceServizioField = value
                    Me.RaisePropertyChanged("CodiceServizio")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional, and written as nil when Nothing.
        ''' </summary>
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
    ''' Item of Posizione.Accertamenti. Both members are required and non-default, so one element
    ''' with a Nothing Codice or a 0 ImportoInCentesimi makes the whole enclosing Posizione fail to
    ''' serialize.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Accertamento", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed")>  _
    Public Class Accertamento
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private CodiceField As String
        
        Private ImportoInCentesimiField As Long
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading an Accertamento whose XML lacks this element throws, and writing it while
        ''' Nothing throws too.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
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
        
        ''' <summary>
        ''' Same zero rule as Posizione.ImportoInCentesimi. An Accertamento holding 250 is written,
        ''' one holding 0 throws on serialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property ImportoInCentesimi() As Long
            Get
                Return Me.ImportoInCentesimiField
            End Get
            Set
                ' Compared by value, so the same amount set again is ignored and raises nothing.
                If (Me.ImportoInCentesimiField.Equals(value) <> true) Then
                    Me.ImportoInCentesimiField = value
                    Me.RaisePropertyChanged("ImportoInCentesimi")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Item of Posizione.ParametriPosizione. Both members are optional, and when Nothing each is
    ''' written as a nil element rather than omitted.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ParametroPosizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed")>  _
    Public Class ParametroPosizione
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ChiaveField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValoreField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional. The setter does not validate, so any string, or Nothing, is accepted and
        ''' stored.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Chiave() As String
            Get
                Return Me.ChiaveField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ChiaveField, value) <> true) Then
                    Me.ChiaveField = value
                    Me.RaisePropertyChanged("Chiave")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional. Notifies only when a different String instance is assigned, even if the text
        ''' is the same.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same contract as the other classes' helpers: it is called after the field changes, and
        ''' the literal passed must match the property name for bindings to react.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
