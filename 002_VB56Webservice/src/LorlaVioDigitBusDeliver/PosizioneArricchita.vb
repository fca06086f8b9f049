' Declares the serializable data contracts for a response that finds a payment position by its
' identifier: a debtor, a service, key/value position parameters, a plain and an enriched response
' wrapper, and the enriched position that ties them together. Data flows inward on
' deserialization: the enriched response holds one PosizioneArricchita, which in turn holds a
' Debitore, a Servizio, a Creditore and an array of ParametroPosizione. Every class follows the
' same pattern. Each property setter stores a value only when it differs from the current one and
' then raises PropertyChanged with the property's name. Elements that match no data member are
' kept in ExtensionData, so re-serializing an object writes them back out.
Option Strict On
Option Explicit On

Imports System

Namespace LorlaVioDigitBusDeliver
    
    ''' <summary>
    ''' Holds a debtor's name, tax code, address, email and payer type. It is serialized under the
    ''' contract name Debitore. Every field is marked OptionalField, so formatter-based
    ''' deserialization of a stream that lacks some of them still succeeds and leaves those fields
    ''' at Nothing or their default.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Debitore", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute()>  _
    Public Class Debitore
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the formatter path from writing this field. It is filled only by
        ''' data-contract serialization through IExtensibleDataObject and carries incoming XML
        ''' elements that no data member claimed.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField applies to formatter-based deserialization only. If the stream has no
        ''' value for this field, it stays Nothing instead of causing a failure.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CivicoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceAvviamentoPostaleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceFiscalePartitaIvaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IndirizzoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LocalitaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NominativoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProvinciaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoPagatoreField As TipoPagatore
        
        ''' <summary>
        ''' Browsable(false) hides this property from property grids. Unlike the data properties,
        ''' its setter has no change check and raises no PropertyChanged, so swapping extension data
        ''' is never reported to listeners.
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
        ''' DataMember without IsRequired takes its element name from the property name, so renaming
        ''' the property changes the wire contract. If the element is missing on read, the value
        ''' stays Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Civico() As String
            Get
                Return Me.CivicoField
            End Get
            Set
                ' ReferenceEquals compares identity, not text. Two distinct String instances
                ' holding the same characters count as different and still raise the event.
                ' Assigning the same instance, or Nothing over Nothing, raises nothing.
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
                ' The same identity rule applies here. A postal code of equal text held in a new
                ' string instance still counts as a change.
                If (Object.ReferenceEquals(Me.CodiceAvviamentoPostaleField, value) <> true) Then
                    Me.CodiceAvviamentoPostaleField = value
                    Me.RaisePropertyChanged("CodiceAvviamentoPostale")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        ''' The payer type is a TipoPagatore, whose definition sits outside this file.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoPagatore() As TipoPagatore
            Get
                Return Me.TipoPagatoreField
            End Get
            Set
                ' This setter compares with Equals rather than ReferenceEquals, so equal
                ' payer-type values are treated as no change and raise no event.
                If (Me.TipoPagatoreField.Equals(value) <> true) Then
                    Me.TipoPagatoreField = value
                    Me.RaisePropertyChanged("TipoPagatore")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Binding code subscribes here. The argument names the property that changed, taken from
        ''' the literal passed by each setter.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter calls this with its own property name as a literal, so renaming a property
        ''' means updating the string too, or listeners will watch a stale name. In VB, RaiseEvent
        ''' with no subscribers does nothing, so setting properties during deserialization without
        ''' listeners costs only the event-args allocation.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Identifies a service by code and optional description. Its contract lives in a different XML
    ''' namespace from the other classes here, so its elements must be qualified with that namespace
    ''' to be matched.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Servizio", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayCommon"),  _
     System.SerializableAttribute()>  _
    Public Class Servizio
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Unlike the other fields in this file, this field lacks OptionalField, in line with the
        ''' required data member below.
        ''' </summary>
        Private CodiceServizioField As String
        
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
        
        ''' <summary>
        ''' IsRequired:=true makes the data-contract serializer throw a SerializationException on
        ''' read when the CodiceServizio element is absent. The other members of this class and of
        ''' the other classes here may be omitted.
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
    ''' A single key/value pair attached to a position, with both parts as optional strings. Nothing
    ''' here enforces unique keys, so an array of these can repeat a Chiave. Lookups must decide
    ''' which entry wins.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ParametroPosizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute()>  _
    Public Class ParametroPosizione
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The key is free text. An absent element leaves it Nothing, which differs from an empty
        ''' string.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ChiaveField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValoreField As String
        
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for the plain lookup, with a single Posizione. When the response carries no
    ''' position element, the property stays Nothing, and callers must check for that before reading
    ''' fields through it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaRicercaPosizionePerIdentificavo", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaRicercaPosizionePerIdentificavo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosizioneField As Posizione
        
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
        ''' The property shares its name with its type, Posizione, which VB resolves by context. The
        ''' XML element name is taken from the property name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Posizione() As Posizione
            Get
                Return Me.PosizioneField
            End Get
            Set
                ' The check compares identity only. Editing fields of the current Posizione object
                ' in place raises no event here; only assigning a different object does.
                If (Object.ReferenceEquals(Me.PosizioneField, value) <> true) Then
                    Me.PosizioneField = value
                    Me.RaisePropertyChanged("Posizione")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for the enriched lookup. Its single property is still named Posizione, so
    ''' the XML element name matches the plain response, but its type is PosizioneArricchita. The
    ''' two responses are told apart by their contract name, not by the element inside.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaRicercaArricchitaPosizionePerIdentificavo", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaRicercaArricchitaPosizionePerIdentificavo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosizioneField As PosizioneArricchita
        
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
        Public Property Posizione() As PosizioneArricchita
            Get
                Return Me.PosizioneField
            End Get
            Set
                ' A new PosizioneArricchita instance raises Posizione here. Property changes
                ' inside the held position are raised on that object, not forwarded through this
                ' wrapper.
                If (Object.ReferenceEquals(Me.PosizioneField, value) <> true) Then
                    Me.PosizioneField = value
                    Me.RaisePropertyChanged("Posizione")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The enriched position: a payment position with its amount, due and payment dates, status,
    ''' notice number and identifiers. It also holds the full creditor, debtor and service objects
    ''' plus extra parameters. All members are optional, so any nested object or string may be
    ''' Nothing after deserialization.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PosizioneArricchita", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute()>  _
    Public Class PosizioneArricchita
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The payment reason text, left Nothing when the response omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CausaleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceRiferimentoCreditoreField As String
        
        ''' <summary>
        ''' The creditor is held by reference. Changes made through this object do not raise
        ''' PropertyChanged on the position.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditoreField As Creditore
        
        ''' <summary>
        ''' Nullable, so Nothing marks a position with no payment date, distinct from any real date.
        ''' HasValue must be checked before reading Value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataPagamentoField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The due date uses the same Nullable convention. Nothing means no due date was sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataScadenzaField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Same reference rule as Creditore: edits inside the held Debitore raise events on the
        ''' Debitore itself, not here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DebitoreField As Debitore
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoFlussoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoPosizioneField As String
        
        ''' <summary>
        ''' The amount is held as a whole number of hundredths to avoid fractional rounding: an
        ''' amount of 12.34 is stored as 1234. Because the field is a non-nullable Long, a missing
        ''' element leaves 0, which cannot be told apart from a real zero amount.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImportoInCentesimiField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroAvvisoField As String
        
        ''' <summary>
        ''' The array distinguishes cases: Nothing when the element is absent, a zero-length array
        ''' when the element is present but empty. Code that loops over it must check for Nothing
        ''' first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ParametriPosizioneField() As ParametroPosizione
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ServizioField As Servizio
        
        ''' <summary>
        ''' The state is a StatoPosizione, defined outside this file, and is compared by Equals in
        ''' its setter.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatoPosizioneField As StatoPosizione
        
        ''' <summary>
        ''' Free-text creditor reference type. It pairs with CodiceRiferimentoCreditore, but nothing
        ''' here validates one against the other.
        ''' </summary>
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
        Public Property Causale() As String
            Get
                Return Me.CausaleField
            End Get
            Set
                ' A change is detected by string instance identity, as in the other string
                ' setters.
                If (Object.ReferenceEquals(Me.CausaleField, value) <> true) Then
                    Me.CausaleField = value
                    Me.RaisePropertyChanged("Causale")
                End If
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
        Public Property Creditore() As Creditore
            Get
                Return Me.CreditoreField
            End Get
            Set
                ' Replacing the creditor with a different object raises Creditore even when both
                ' objects hold identical data, since only references are compared.
                If (Object.ReferenceEquals(Me.CreditoreField, value) <> true) Then
                    Me.CreditoreField = value
                    Me.RaisePropertyChanged("Creditore")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataPagamento() As System.Nullable(Of Date)
            Get
                Return Me.DataPagamentoField
            End Get
            Set
                ' Nullable(Of Date).Equals works even when the field has no value. For example,
                ' when the field is Nothing, setting a date returns False from Equals and raises
                ' DataPagamento. Setting that same date again returns True and raises nothing.
                ' Setting Nothing over Nothing also raises nothing.
                If (Me.DataPagamentoField.Equals(value) <> true) Then
                    Me.DataPagamentoField = value
                    Me.RaisePropertyChanged("DataPagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataScadenza() As System.Nullable(Of Date)
            Get
                Return Me.DataScadenzaField
            End Get
            Set
                ' Same Nullable comparison as DataPagamento. Clearing a due date by assigning
                ' Nothing raises DataScadenza once, and a second clear raises nothing.
                If (Me.DataScadenzaField.Equals(value) <> true) Then
                    Me.DataScadenzaField = value
                    Me.RaisePropertyChanged("DataScadenza")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Debitore() As Debitore
            Get
                Return Me.DebitoreField
            End Get
            Set
                ' Assigning the same Debitore instance again is a no-op. A new instance with equal
                ' contents still raises Debitore.
                If (Object.ReferenceEquals(Me.DebitoreField, value) <> true) Then
                    Me.DebitoreField = value
                    Me.RaisePropertyChanged("Debitore")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdentificativoFlusso() As String
            Get
                Return Me.IdentificativoFlussoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdentificativoFlussoField, value) <> true) Then
                    Me.IdentificativoFlussoField = value
                    Me.RaisePropertyChanged("IdentificativoFlusso")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdentificativoPosizione() As String
            Get
                Return Me.IdentificativoPosizioneField
            End Get
            Set
                ' The position identifier is the key the lookup responses are built around. Like
                ' the other strings, it is compared by reference in this setter.
                If (Object.ReferenceEquals(Me.IdentificativoPosizioneField, value) <> true) Then
                    Me.IdentificativoPosizioneField = value
                    Me.RaisePropertyChanged("IdentificativoPosizione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ImportoInCentesimi() As Long
            Get
                Return Me.ImportoInCentesimiField
            End Get
            Set
                ' Long.Equals compares numbers, so setting 1234 twice raises ImportoInCentesimi
                ' only once. Going from 0 to 0 on a fresh object raises nothing.
                If (Me.ImportoInCentesimiField.Equals(value) <> true) Then
                    Me.ImportoInCentesimiField = value
                    Me.RaisePropertyChanged("ImportoInCentesimi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumeroAvviso() As String
            Get
                Return Me.NumeroAvvisoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NumeroAvvisoField, value) <> true) Then
                    Me.NumeroAvvisoField = value
                    Me.RaisePropertyChanged("NumeroAvviso")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ParametriPosizione() As ParametroPosizione()
            Get
                Return Me.ParametriPosizioneField
            End Get
            Set
                ' Only replacing the array with a different array raises ParametriPosizione.
                ' Changing elements in place or editing a contained ParametroPosizione does not,
                ' so callers must assign a new array to notify listeners.
                If (Object.ReferenceEquals(Me.ParametriPosizioneField, value) <> true) Then
                    Me.ParametriPosizioneField = value
                    Me.RaisePropertyChanged("ParametriPosizione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Servizio() As Servizio
            Get
                Return Me.ServizioField
            End Get
            Set
                ' Swapping in a different Servizio instance raises Servizio. Edits to the held
                ' service's code or description are raised on the Servizio object only.
                If (Object.ReferenceEquals(Me.ServizioField, value) <> true) Then
                    Me.ServizioField = value
                    Me.RaisePropertyChanged("Servizio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StatoPosizione() As StatoPosizione
            Get
                Return Me.StatoPosizioneField
            End Get
            Set
                ' The status is compared by Equals, so assigning the current status again raises
                ' no event.
                If (Me.StatoPosizioneField.Equals(value) <> true) Then
                    Me.StatoPosizioneField = value
                    Me.RaisePropertyChanged("StatoPosizione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoRiferimentoCreditore() As String
            Get
                Return Me.TipoRiferimentoCreditoreField
            End Get
            Set
                ' Identity comparison again: a new string instance with the same text still counts
                ' as a change.
                If (Object.ReferenceEquals(Me.TipoRiferimentoCreditoreField, value) <> true) Then
                    Me.TipoRiferimentoCreditoreField = value
                    Me.RaisePropertyChanged("TipoRiferimentoCreditore")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Listeners get one notification per property whose setter detected a change.
        ''' ExtensionData changes are never reported.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This is the same helper as in the other classes in this file. Each class keeps its own
        ''' copy because none of them shares a base class beyond Object.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
