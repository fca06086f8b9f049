' Defines the data contracts for two searches over daily payments: each response object wraps an
' array of payment records, a plain record (PagamentoGiornaliero) in one case and an enriched
' record (PagamentoGiornalieroArricchito) in the other. Data enters through the data contract
' serializer. It creates each response, fills the Pagamenti array and then sets every record
' through its property setters, and callers read the values back through the getters. All four
' classes use the same pattern: a private backing field per member, a setter that assigns and
' raises PropertyChanged only when the value differs, and an ExtensionData slot that keeps
' elements the contract does not know. The classes share no state; a record is tied to its
' response only through the array reference.
Option Strict On
Option Explicit On


Namespace LorlaVioDigitBusDeliver
    
    ''' <summary>
    ''' The Name and Namespace strings in the DataContract attribute must match the element names
    ''' and namespace the other party uses, or the payload will not map onto this class. The VB
    ''' class name itself can change freely as long as these strings stay. DebuggerStepThrough makes
    ''' the debugger step over every accessor here, so breakpoints inside them are the only way to
    ''' stop in this code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaRicercaPagamentiGiornalieri", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver")>  _
    Public Class RispostaRicercaPagamentiGiornalieri
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this slot out of formatters that walk fields because of the
        ''' Serializable attribute. The data contract serializer reaches it only through the
        ''' ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based formatters accept a stream that lacks this field and
        ''' leave it as Nothing. With the data contract serializer, a missing Pagamenti element
        ''' likewise leaves the array as Nothing. Callers must therefore treat Nothing and an empty
        ''' array as two different results.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PagamentiField() As PagamentoGiornaliero
        
        ''' <summary>
        ''' Holds any incoming elements that match no data member, so that serializing the same
        ''' object again writes them back out. Its setter raises no PropertyChanged, unlike the data
        ''' members.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Pagamenti() As PagamentoGiornaliero()
            Get
                Return Me.PagamentiField
            End Get
            Set
                ' Compares arrays by reference. Assigning a different array with the same contents
                ' still raises PropertyChanged. Replacing an element inside the current array
                ' raises nothing, because the reference stays the same.
                If (Object.ReferenceEquals(Me.PagamentiField, value) <> true) Then
                    Me.PagamentiField = value
                    Me.RaisePropertyChanged("Pagamenti")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously inside the setter that changed the value, on that caller's
        ''' thread, before the setter returns.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' VB's RaiseEvent does nothing when no handler is attached, so setters may call this
        ''' before anyone subscribes, including while the serializer fills a fresh instance. The
        ''' name passed must match the property name exactly, because listeners match on that
        ''' string.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One payment record with 17 data members. No DataMember sets an Order, so the data contract
    ''' serializer writes and expects the elements in ordinal alphabetical order, which is also the
    ''' order of the fields here. For example, IdRiscossione comes before IdentificativoPagamento
    ''' because uppercase R sorts before lowercase e. An element that arrives out of that order does
    ''' not land in its property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PagamentoGiornaliero", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver")>  _
    Public Class PagamentoGiornaliero
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Each string member is stored exactly as received, with no trimming, validation or
        ''' parsing. An absent element leaves Nothing, while an empty element leaves an empty
        ''' string.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CanaleDiPagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CausaleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceFiscalePartitaIvaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceRiferimentoCreditoreField As String
        
        ''' <summary>
        ''' DataDiPagamento, DataRegistrazionePagamento, DataRegolamento and
        ''' OraRegistrazionePagamento are plain strings, so their format is whatever the sender
        ''' wrote. Any comparison or arithmetic on them needs parsing by the caller.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataDiPagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataRegistrazionePagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataRegolamentoField As String
        
        ''' <summary>
        ''' Nullable, so an absent element leaves Nothing instead of a default EsitoPagamento value.
        ''' Callers can tell a missing result apart from any reported one by checking HasValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EsitoField As System.Nullable(Of EsitoPagamento)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdCanaleDiPagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdFlussoRiversamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdRiscossioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoPagamentoField As String
        
        ''' <summary>
        ''' Not nullable: a missing element leaves 0, which looks the same as a reported amount of
        ''' 0. The Long type holds whole numbers only.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImportoPagatoField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModalitaDiPagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NominativoDebitoreField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OraRegistrazionePagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoRiferimentoCreditoreField As String
        
        ''' <summary>
        ''' Each record keeps its own unknown elements, separate from those kept by the enclosing
        ''' response.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CanaleDiPagamento() As String
            Get
                Return Me.CanaleDiPagamentoField
            End Get
            Set
                ' Strings are compared by reference, not by content. Setting a new string instance
                ' with the same text as the current one, such as one built at run time, still
                ' raises PropertyChanged. Reassigning the very same instance does not. Every
                ' string and array setter in these classes follows this rule.
                If (Object.ReferenceEquals(Me.CanaleDiPagamentoField, value) <> true) Then
                    Me.CanaleDiPagamentoField = value
                    Me.RaisePropertyChanged("CanaleDiPagamento")
                End If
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
        Public Property DataDiPagamento() As String
            Get
                Return Me.DataDiPagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataDiPagamentoField, value) <> true) Then
                    Me.DataDiPagamentoField = value
                    Me.RaisePropertyChanged("DataDiPagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataRegistrazionePagamento() As String
            Get
                Return Me.DataRegistrazionePagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataRegistrazionePagamentoField, value) <> true) Then
                    Me.DataRegistrazionePagamentoField = value
                    Me.RaisePropertyChanged("DataRegistrazionePagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataRegolamento() As String
            Get
                Return Me.DataRegolamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataRegolamentoField, value) <> true) Then
                    Me.DataRegolamentoField = value
                    Me.RaisePropertyChanged("DataRegolamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Esito() As System.Nullable(Of EsitoPagamento)
            Get
                Return Me.EsitoField
            End Get
            Set
                ' Nullable.Equals compares by value. Nothing over Nothing counts as equal and
                ' raises nothing. Nothing over a value, a value over Nothing, or one value over a
                ' different one each raise a single PropertyChanged.
                If (Me.EsitoField.Equals(value) <> true) Then
                    Me.EsitoField = value
                    Me.RaisePropertyChanged("Esito")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdCanaleDiPagamento() As String
            Get
                Return Me.IdCanaleDiPagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdCanaleDiPagamentoField, value) <> true) Then
                    Me.IdCanaleDiPagamentoField = value
                    Me.RaisePropertyChanged("IdCanaleDiPagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdFlussoRiversamento() As String
            Get
                Return Me.IdFlussoRiversamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdFlussoRiversamentoField, value) <> true) Then
                    Me.IdFlussoRiversamentoField = value
                    Me.RaisePropertyChanged("IdFlussoRiversamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdRiscossione() As String
            Get
                Return Me.IdRiscossioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdRiscossioneField, value) <> true) Then
                    Me.IdRiscossioneField = value
                    Me.RaisePropertyChanged("IdRiscossione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdentificativoPagamento() As String
            Get
                Return Me.IdentificativoPagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdentificativoPagamentoField, value) <> true) Then
                    Me.IdentificativoPagamentoField = value
                    Me.RaisePropertyChanged("IdentificativoPagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ImportoPagato() As Long
            Get
                Return Me.ImportoPagatoField
            End Get
            Set
                ' Long comparison is by value: setting 150 over 150 raises nothing, while setting
                ' 150 over 0 raises one event.
                If (Me.ImportoPagatoField.Equals(value) <> true) Then
                    Me.ImportoPagatoField = value
                    Me.RaisePropertyChanged("ImportoPagato")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModalitaDiPagamento() As String
            Get
                Return Me.ModalitaDiPagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ModalitaDiPagamentoField, value) <> true) Then
                    Me.ModalitaDiPagamentoField = value
                    Me.RaisePropertyChanged("ModalitaDiPagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NominativoDebitore() As String
            Get
                Return Me.NominativoDebitoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NominativoDebitoreField, value) <> true) Then
                    Me.NominativoDebitoreField = value
                    Me.RaisePropertyChanged("NominativoDebitore")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OraRegistrazionePagamento() As String
            Get
                Return Me.OraRegistrazionePagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OraRegistrazionePagamentoField, value) <> true) Then
                    Me.OraRegistrazionePagamentoField = value
                    Me.RaisePropertyChanged("OraRegistrazionePagamento")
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
        
        ''' <summary>
        ''' Each class declares its own event and raiser and inherits none from the others. A change
        ''' to this pattern has to be repeated in all four classes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape as RispostaRicercaPagamentiGiornalieri, but its array holds enriched records. The
    ''' two response classes are unrelated types, so code written for one cannot take the other
    ''' without conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaRicercaPagamentiGiornalieriArricchiti", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver")>  _
    Public Class RispostaRicercaPagamentiGiornalieriArricchiti
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PagamentiField() As PagamentoGiornalieroArricchito
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Pagamenti() As PagamentoGiornalieroArricchito()
            Get
                Return Me.PagamentiField
            End Get
            Set
                ' Same reference rule as the plain response: only assigning a different array
                ' raises PropertyChanged, and edits to its elements go unreported.
                If (Object.ReferenceEquals(Me.PagamentiField, value) <> true) Then
                    Me.PagamentiField = value
                    Me.RaisePropertyChanged("Pagamenti")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the 17 members of PagamentoGiornaliero plus NumeroAvviso, ParametriPosizione and
    ''' TipoPagatore, 20 in all, but does not inherit from it. A change to a shared member must be
    ''' made in both classes. In alphabetical order, NumeroAvviso falls between NominativoDebitore
    ''' and OraRegistrazionePagamento, ParametriPosizione follows OraRegistrazionePagamento, and
    ''' TipoPagatore precedes TipoRiferimentoCreditore. The extra elements are therefore interleaved
    ''' with the shared ones on the wire rather than appended at the end.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PagamentoGiornalieroArricchito", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver")>  _
    Public Class PagamentoGiornalieroArricchito
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CanaleDiPagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CausaleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceFiscalePartitaIvaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceRiferimentoCreditoreField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataDiPagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataRegistrazionePagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataRegolamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EsitoField As System.Nullable(Of EsitoPagamento)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdCanaleDiPagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdFlussoRiversamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdRiscossioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoPagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImportoPagatoField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModalitaDiPagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NominativoDebitoreField As String
        
        ''' <summary>
        ''' Copying a plain record into an enriched one leaves this, ParametriPosizione and
        ''' TipoPagatore at their defaults unless they are set separately.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroAvvisoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OraRegistrazionePagamentoField As String
        
        ''' <summary>
        ''' A nested array of ParametroPosizione; an absent element leaves Nothing, which differs
        ''' from an empty array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ParametriPosizioneField() As ParametroPosizione
        
        ''' <summary>
        ''' Unlike Esito, this member is not nullable. When the element is absent it keeps the
        ''' default value of TipoPagatore, so a missing payer type cannot be told apart from that
        ''' default.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoPagatoreField As TipoPagatore
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoRiferimentoCreditoreField As String
        
        ''' <summary>
        ''' The enriched record's extension slot is independent of both its response's slot and any
        ''' plain record's slot.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CanaleDiPagamento() As String
            Get
                Return Me.CanaleDiPagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CanaleDiPagamentoField, value) <> true) Then
                    Me.CanaleDiPagamentoField = value
                    Me.RaisePropertyChanged("CanaleDiPagamento")
                End If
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
        Public Property DataDiPagamento() As String
            Get
                Return Me.DataDiPagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataDiPagamentoField, value) <> true) Then
                    Me.DataDiPagamentoField = value
                    Me.RaisePropertyChanged("DataDiPagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataRegistrazionePagamento() As String
            Get
                Return Me.DataRegistrazionePagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataRegistrazionePagamentoField, value) <> true) Then
                    Me.DataRegistrazionePagamentoField = value
                    Me.RaisePropertyChanged("DataRegistrazionePagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataRegolamento() As String
            Get
                Return Me.DataRegolamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataRegolamentoField, value) <> true) Then
                    Me.DataRegolamentoField = value
                    Me.RaisePropertyChanged("DataRegolamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Esito() As System.Nullable(Of EsitoPagamento)
            Get
                Return Me.EsitoField
            End Get
            Set
                If (Me.EsitoField.Equals(value) <> true) Then
                    Me.EsitoField = value
                    Me.RaisePropertyChanged("Esito")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdCanaleDiPagamento() As String
            Get
                Return Me.IdCanaleDiPagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdCanaleDiPagamentoField, value) <> true) Then
                    Me.IdCanaleDiPagamentoField = value
                    Me.RaisePropertyChanged("IdCanaleDiPagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdFlussoRiversamento() As String
            Get
                Return Me.IdFlussoRiversamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdFlussoRiversamentoField, value) <> true) Then
                    Me.IdFlussoRiversamentoField = value
                    Me.RaisePropertyChanged("IdFlussoRiversamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdRiscossione() As String
            Get
                Return Me.IdRiscossioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdRiscossioneField, value) <> true) Then
                    Me.IdRiscossioneField = value
                    Me.RaisePropertyChanged("IdRiscossione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdentificativoPagamento() As String
            Get
                Return Me.IdentificativoPagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdentificativoPagamentoField, value) <> true) Then
                    Me.IdentificativoPagamentoField = value
                    Me.RaisePropertyChanged("IdentificativoPagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ImportoPagato() As Long
            Get
                Return Me.ImportoPagatoField
            End Get
            Set
                If (Me.ImportoPagatoField.Equals(value) <> true) Then
                    Me.ImportoPagatoField = value
                    Me.RaisePropertyChanged("ImportoPagato")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModalitaDiPagamento() As String
            Get
                Return Me.ModalitaDiPagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ModalitaDiPagamentoField, value) <> true) Then
                    Me.ModalitaDiPagamentoField = value
                    Me.RaisePropertyChanged("ModalitaDiPagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NominativoDebitore() As String
            Get
                Return Me.NominativoDebitoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NominativoDebitoreField, value) <> true) Then
                    Me.NominativoDebitoreField = value
                    Me.RaisePropertyChanged("NominativoDebitore")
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
        Public Property OraRegistrazionePagamento() As String
            Get
                Return Me.OraRegistrazionePagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OraRegistrazionePagamentoField, value) <> true) Then
                    Me.OraRegistrazionePagamentoField = value
                    Me.RaisePropertyChanged("OraRegistrazionePagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ParametriPosizione() As ParametroPosizione()
            Get
                Return Me.ParametriPosizioneField
            End Get
            Set
                ' Compared by reference like the other arrays: assigning a new array raises
                ' PropertyChanged, but changing an entry in place does not.
                If (Object.ReferenceEquals(Me.ParametriPosizioneField, value) <> true) Then
                    Me.ParametriPosizioneField = value
                    Me.RaisePropertyChanged("ParametriPosizione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoPagatore() As TipoPagatore
            Get
                Return Me.TipoPagatoreField
            End Get
            Set
                ' Uses Equals on the stored TipoPagatore value, so assigning the value already
                ' held raises nothing. Because the field is never Nothing, the first assignment of
                ' the default value on a fresh instance raises nothing either.
                If (Me.TipoPagatoreField.Equals(value) <> true) Then
                    Me.TipoPagatoreField = value
                    Me.RaisePropertyChanged("TipoPagatore")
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
        
        ''' <summary>
        ''' Subscribers attached here see changes only to this record; the enclosing response raises
        ''' nothing when a record's members change.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The propertyName passed by each setter is a literal string, so renaming a property
            ' without updating its literal would leave listeners watching a stale name.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
