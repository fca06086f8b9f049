' Defines the data contracts exchanged with a remote payment-position service: five search
' requests, one response, and the position and creditor records the response carries. Every
' request class inherits DeliverAuthenticatedRequestBase, so each request carries IdApplicazione
' on the wire ahead of its own fields. RispostaRicercaPosizioniPerCodiceFiscalePartitaIva returns
' an array of Posizione, and each Posizione can nest a Creditore plus other record types that are
' referenced here but declared elsewhere. All classes follow one pattern: private backing fields,
' DataMember properties whose setters raise PropertyChanged only when the stored value differs,
' and an ExtensionData slot that keeps unrecognised XML elements across a deserialize/serialize
' round trip.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace LorlaVioDigitBusDeliver
    
    ''' <summary>
    ''' The KnownType list lets DataContractSerializer accept any of the five request subclasses
    ''' where the declared type is this base class. A new request subclass must be added to this
    ''' list, or serializing it through a base-typed parameter fails with an unexpected-type error.
    ''' The contract Name and Namespace set the XML element name and namespace, so they must match
    ''' the remote service exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DeliverAuthenticatedRequestBase", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RichiestaRicercaPosizionePerIdentificavo)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RichiestaRicercaPagamentiGiornalieri)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RichiestaRicercaPagamentiPerDate)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RichiestaRicercaDettagliRiversamentoPerIdentificativo)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RichiestaRicercaPosizioniPerCodiceFiscalePartitaIva))>  _
    Public Class DeliverAuthenticatedRequestBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension bag out of the binary formatter's output, which the
        ''' Serializable attribute would otherwise include. DataContractSerializer fills and reads
        ''' this bag through the ExtensionData property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IdApplicazioneField As String
        
        ''' <summary>
        ''' DataContractSerializer stores XML elements that this contract does not declare here,
        ''' then writes them back on reserialization, so newer server fields survive a round trip.
        ''' This setter raises no change notification. Browsable(false) hides the property from
        ''' designer property grids.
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
        ''' IsRequired makes deserialization throw a SerializationException if the element is
        ''' missing. DataContractSerializer writes base-class members before derived ones, so this
        ''' element precedes every subclass field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdApplicazione() As String
            Get
                Return Me.IdApplicazioneField
            End Get
            Set
                ' Strings are compared by reference, not by content. A new string instance with
                ' the same text as the current one is still stored, and PropertyChanged still
                ' fires. Assigning the identical instance, or Nothing over Nothing, fires nothing.
                If (Object.ReferenceEquals(Me.IdApplicazioneField, value) <> true) Then
                    Me.IdApplicazioneField = value
                    Me.RaisePropertyChanged("IdApplicazione")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' One event for the whole hierarchy. Subclasses raise it through the protected
        ''' RaisePropertyChanged below, because VB does not let a derived class use RaiseEvent on an
        ''' inherited event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The property name is passed as a string literal by each setter. Renaming a property
        ''' therefore needs the matching literal changed, or listeners keyed on the name stop seeing
        ''' updates. RaiseEvent with no subscribers does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The contract Name reproduces the class name spelling exactly, and that name is what appears
    ''' on the wire. Renaming the class is safe only while the Name argument keeps its current text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaRicercaPosizionePerIdentificavo", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute()>  _
    Public Class RichiestaRicercaPosizionePerIdentificavo
        Inherits DeliverAuthenticatedRequestBase
        
        ''' <summary>
        ''' OptionalField only matters to the binary formatter enabled by Serializable: it allows
        ''' deserializing data in which this field is absent. For the XML contract, optionality
        ''' comes from the DataMember attribute below having no IsRequired.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CFPartitaIvaField As String
        
        Private CodiceEnteField As String
        
        Private CodiceIdentificativoField As String
        
        ''' <summary>
        ''' Without explicit Order values, derived members are written alphabetically after the base
        ''' member. The element sequence is therefore IdApplicazione, CFPartitaIva, CodiceEnte,
        ''' CodiceIdentificativo. Adding a member can shift this sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CFPartitaIva() As String
            Get
                Return Me.CFPartitaIvaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CFPartitaIvaField, value) <> true) Then
                    Me.CFPartitaIvaField = value
                    Me.RaisePropertyChanged("CFPartitaIva")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required on deserialization, but a Nothing value is still serialized, as an element
        ''' marked nil, because EmitDefaultValue is left at its default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodiceIdentificativo() As String
            Get
                Return Me.CodiceIdentificativoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceIdentificativoField, value) <> true) Then
                    Me.CodiceIdentificativoField = value
                    Me.RaisePropertyChanged("CodiceIdentificativo")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A search request built from an institution code, a service code and a single day, optionally
    ''' narrowed by OraInizio and OraFine.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaRicercaPagamentiGiornalieri", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute()>  _
    Public Class RichiestaRicercaPagamentiGiornalieri
        Inherits DeliverAuthenticatedRequestBase
        
        Private CodiceEnteField As String
        
        Private CodiceservizioField As String
        
        ''' <summary>
        ''' DataContractSerializer does not run constructors, so a Data element missing from the
        ''' input would leave this at the DateTime default. IsRequired on the property rejects that
        ''' input before it gets here.
        ''' </summary>
        Private DataField As Date
        
        ''' <summary>
        ''' Nullable, so "not sent" (Nothing) is distinct from an hour value of 0. The setter treats
        ''' Nothing and 0 as different values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OraFineField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OraInizioField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Codiceservizio() As String
            Get
                Return Me.CodiceservizioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceservizioField, value) <> true) Then
                    Me.CodiceservizioField = value
                    Me.RaisePropertyChanged("Codiceservizio")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Because Date is a value type, an unset Data is serialized as DateTime's minimum value
        ''' rather than being left out, so callers must always assign it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Data() As Date
            Get
                Return Me.DataField
            End Get
            Set
                ' DateTime.Equals compares ticks only. Assigning a value with the same ticks but a
                ' different Kind is therefore treated as no change, and the stored Kind is not
                ' updated.
                If (Me.DataField.Equals(value) <> true) Then
                    Me.DataField = value
                    Me.RaisePropertyChanged("Data")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OraFine() As System.Nullable(Of Integer)
            Get
                Return Me.OraFineField
            End Get
            Set
                ' Nullable Equals treats Nothing as equal to Nothing and unequal to any value.
                ' Going from Nothing to 0 stores 0 and raises the event, and setting Nothing again
                ' afterwards raises it once more.
                If (Me.OraFineField.Equals(value) <> true) Then
                    Me.OraFineField = value
                    Me.RaisePropertyChanged("OraFine")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OraInizio() As System.Nullable(Of Integer)
            Get
                Return Me.OraInizioField
            End Get
            Set
                ' Same Nullable comparison as OraFine. The setters check no range and do not
                ' compare OraInizio with OraFine.
                If (Me.OraInizioField.Equals(value) <> true) Then
                    Me.OraInizioField = value
                    Me.RaisePropertyChanged("OraInizio")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A search request covering a date interval, identified by institution and service code, with
    ''' NumeroPagina selecting which page of results to return.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaRicercaPagamentiPerDate", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute()>  _
    Public Class RichiestaRicercaPagamentiPerDate
        Inherits DeliverAuthenticatedRequestBase
        
        Private CodiceEnteField As String
        
        Private CodiceservizioField As String
        
        Private DataFineField As Date
        
        Private DataInizioField As Date
        
        ''' <summary>
        ''' Unlike the nullable hour fields, this is a plain Integer. If the caller never sets it, 0
        ''' is serialized, because EmitDefaultValue defaults to true.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroPaginaField As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Codiceservizio() As String
            Get
                Return Me.CodiceservizioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceservizioField, value) <> true) Then
                    Me.CodiceservizioField = value
                    Me.RaisePropertyChanged("Codiceservizio")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The setter accepts any date and does not relate DataFine to DataInizio.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DataFine() As Date
            Get
                Return Me.DataFineField
            End Get
            Set
                ' Same tick-only DateTime comparison as in the daily request, so a change of Kind
                ' alone is not recorded.
                If (Me.DataFineField.Equals(value) <> true) Then
                    Me.DataFineField = value
                    Me.RaisePropertyChanged("DataFine")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DataInizio() As Date
            Get
                Return Me.DataInizioField
            End Get
            Set
                If (Me.DataInizioField.Equals(value) <> true) Then
                    Me.DataInizioField = value
                    Me.RaisePropertyChanged("DataInizio")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The element sequence after IdApplicazione is CodiceEnte, Codiceservizio, DataFine,
        ''' DataInizio, NumeroPagina, which is alphabetical. DataFine is written before DataInizio
        ''' for that reason alone.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumeroPagina() As Integer
            Get
                Return Me.NumeroPaginaField
            End Get
            Set
                ' Integer Equals means that setting the current page number again raises no event.
                ' Moving from 0 to 1 stores the value and raises it.
                If (Me.NumeroPaginaField.Equals(value) <> true) Then
                    Me.NumeroPaginaField = value
                    Me.RaisePropertyChanged("NumeroPagina")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A search request with only two required keys on top of IdApplicazione: CodiceEnte and
    ''' CodiceIdentificativo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaRicercaDettagliRiversamentoPerIdentificativo", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute()>  _
    Public Class RichiestaRicercaDettagliRiversamentoPerIdentificativo
        Inherits DeliverAuthenticatedRequestBase
        
        Private CodiceEnteField As String
        
        Private CodiceIdentificativoField As String
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodiceIdentificativo() As String
            Get
                Return Me.CodiceIdentificativoField
            End Get
            Set
                ' Reference comparison as elsewhere. An equal-text string from another source
                ' still counts as a change.
                If (Object.ReferenceEquals(Me.CodiceIdentificativoField, value) <> true) Then
                    Me.CodiceIdentificativoField = value
                    Me.RaisePropertyChanged("CodiceIdentificativo")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A search request keyed by institution code, tax code and a required StatoPosizioneFilter
    ''' value. Its reply type is the response class declared next.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaRicercaPosizioniPerCodiceFiscalePartitaIva", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute()>  _
    Public Class RichiestaRicercaPosizioniPerCodiceFiscalePartitaIva
        Inherits DeliverAuthenticatedRequestBase
        
        Private CodiceEnteField As String
        
        Private CodiceFiscaleField As String
        
        ''' <summary>
        ''' DataContractSerializer does not run constructors, so an instance built by
        ''' deserialization holds whatever the StatoPosizione element supplied. IsRequired
        ''' guarantees that element is present.
        ''' </summary>
        Private StatoPosizioneField As StatoPosizioneFilter
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodiceFiscale() As String
            Get
                Return Me.CodiceFiscaleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceFiscaleField, value) <> true) Then
                    Me.CodiceFiscaleField = value
                    Me.RaisePropertyChanged("CodiceFiscale")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required, and typed as StatoPosizioneFilter, which is a different type from the
        ''' StatoPosizione carried by each returned Posizione. Values cannot be copied between the
        ''' two without converting.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property StatoPosizione() As StatoPosizioneFilter
            Get
                Return Me.StatoPosizioneField
            End Get
            Set
                ' Compared with Equals rather than by reference, in the same way as the Date and
                ' Integer members.
                If (Me.StatoPosizioneField.Equals(value) <> true) Then
                    Me.StatoPosizioneField = value
                    Me.RaisePropertyChanged("StatoPosizione")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The response does not inherit the request base, so it has no IdApplicazione. It declares its
    ''' own ExtensionData, PropertyChanged event and RaisePropertyChanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaRicercaPosizioniPerCodiceFiscalePartitaIva", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaRicercaPosizioniPerCodiceFiscalePartitaIva
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Optional array. When the Posizioni element is absent, this stays Nothing rather than
        ''' becoming an empty array, so readers must check for Nothing before iterating.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosizioniField() As Posizione
        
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
        Public Property Posizioni() As Posizione()
            Get
                Return Me.PosizioniField
            End Get
            Set
                ' Only replacing the whole array raises PropertyChanged. Writing into an element
                ' of the existing array, or changing a Posizione inside it, is not reported by
                ' this class.
                If (Object.ReferenceEquals(Me.PosizioniField, value) <> true) Then
                    Me.PosizioniField = value
                    Me.RaisePropertyChanged("Posizioni")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One returned position. Every member is optional, so any element may be missing from a reply
    ''' and the corresponding property then keeps its type's default: Nothing for references and
    ''' nullable dates, 0 for the amount.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Posizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute()>  _
    Public Class Posizione
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CausaleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceRiferimentoCreditoreField As String
        
        ''' <summary>
        ''' Holds a nested Creditore instance. Change events raised inside that object do not
        ''' propagate to this Posizione's PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditoreField As Creditore
        
        ''' <summary>
        ''' Nullable, so a position with no DataScadenza element reads back as Nothing instead of
        ''' DateTime's minimum value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataScadenzaField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DebitoreField As Debitore
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoFlussoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoPosizioneField As String
        
        ''' <summary>
        ''' A non-nullable Long. An absent element and an explicit 0 both read back as 0, and an
        ''' unset value is still serialized as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImportoInCentesimiField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroAvvisoField As String
        
        ''' <summary>
        ''' Optional array, with the same Nothing-versus-empty distinction as Posizioni on the
        ''' response.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ParametriPosizioneField() As ParametroPosizione
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ServizioField As Servizio
        
        ''' <summary>
        ''' Declared as StatoPosizione, not the StatoPosizioneFilter used by the search request.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatoPosizioneField As StatoPosizione
        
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
        
        ''' <summary>
        ''' The property has the same name as its type. Inside this class, Creditore used in a type
        ''' position still resolves to the class, so both uses compile side by side.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Creditore() As Creditore
            Get
                Return Me.CreditoreField
            End Get
            Set
                ' Reference comparison on a nested object. Assigning a different Creditore with
                ' identical contents still fires the event.
                If (Object.ReferenceEquals(Me.CreditoreField, value) <> true) Then
                    Me.CreditoreField = value
                    Me.RaisePropertyChanged("Creditore")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataScadenza() As System.Nullable(Of Date)
            Get
                Return Me.DataScadenzaField
            End Get
            Set
                ' Nullable(Of Date) Equals: Nothing to Nothing is no change, Nothing to any date
                ' is a change, and two dates are compared by ticks only.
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
                ' Long Equals compares by value. Assigning the amount already stored raises
                ' nothing.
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
                ' As with Posizioni, only replacing the array reference is reported. Changes to
                ' individual ParametroPosizione entries are not.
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
                ' Compared with Equals. Reassigning the value already held raises no event.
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
                If (Object.ReferenceEquals(Me.TipoRiferimentoCreditoreField, value) <> true) Then
                    Me.TipoRiferimentoCreditoreField = value
                    Me.RaisePropertyChanged("TipoRiferimentoCreditore")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class in this namespace carries its own copy of this helper, so events from a
        ''' nested Creditore and from its parent Posizione reach separate subscriber lists.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The creditor record nested in a Posizione. All four members are optional strings, and absent
    ''' elements read back as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Creditore", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver"),  _
     System.SerializableAttribute()>  _
    Public Class Creditore
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceEnteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceFiscalePartitaIvaField As String
        
        ''' <summary>
        ''' Stored as received. No format or length is enforced by this contract.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IBANField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IntestazioneField As String
        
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
        Public Property IBAN() As String
            Get
                Return Me.IBANField
            End Get
            Set
                ' Reference comparison as in the other string setters. The setter does not trim or
                ' normalise the value.
                If (Object.ReferenceEquals(Me.IBANField, value) <> true) Then
                    Me.IBANField = value
                    Me.RaisePropertyChanged("IBAN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        ''' <summary>
        ''' Subscribers to a Creditore receive only its own four property changes. The enclosing
        ''' Posizione raises nothing when these change.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
