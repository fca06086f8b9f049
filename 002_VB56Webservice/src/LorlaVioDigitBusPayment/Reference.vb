' Defines the messages that the LorlaVioDigitBusPayment client serializes for a payment service.
' There are two requests keyed by CodiceEnteCreditore and IdentificativoPosizione, and a cart
' request carrying an array of Posizione, each of which nests a Creditore, a Debitore and a
' Servizio. Every class is both a data contract and Serializable: DataMemberAttribute flags shape
' the XML that DataContractSerializer writes and reads, while OptionalFieldAttribute and
' NonSerializedAttribute affect only classic field serialization. Each property setter stores its
' value and raises PropertyChanged only when the new value differs by reference or by Equals. The
' request classes take RaisePropertyChanged from PaymentAuthenticatedRequestBase, while the nested
' types implement INotifyPropertyChanged and IExtensibleDataObject themselves.
Option Strict On
Option Explicit On


Namespace LorlaVioDigitBusPayment
    
    ''' <summary>
    ''' Both keys are required, so reading XML that lacks either element throws. EmitDefaultValue is
    ''' left on, so a key holding Nothing is still written, as a nil element. The element is matched
    ''' on the Name and Namespace given in DataContractAttribute, not on the class name, so those
    ''' strings must not change.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaDownloadDatiRicevuta", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute()>  _
    Public Class RichiestaDownloadDatiRicevuta
        Inherits LorlaVioDigitBusPayment.PaymentAuthenticatedRequestBase
        
        ''' <summary>
        ''' Holds Nothing until assigned; nothing here trims or checks the text.
        ''' </summary>
        Private CodiceEnteCreditoreField As String
        
        Private IdentificativoPosizioneField As String
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodiceEnteCreditore() As String
            Get
                Return Me.CodiceEnteCreditoreField
            End Get
            Set
                ' The test is on object identity, not text. A different string instance with the
                ' same characters is stored and raises PropertyChanged. Reassigning the same
                ' instance, or Nothing over Nothing, does nothing.
                If (Object.ReferenceEquals(Me.CodiceEnteCreditoreField, value) <> true) Then
                    Me.CodiceEnteCreditoreField = value
                    ' RaisePropertyChanged is inherited from PaymentAuthenticatedRequestBase. It
                    ' runs after the store, so handlers already read the new value.
                    Me.RaisePropertyChanged("CodiceEnteCreditore")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdentificativoPosizione() As String
            Get
                Return Me.IdentificativoPosizioneField
            End Get
            Set
                ' Same identity rule as CodiceEnteCreditore. For example, setting Nothing while
                ' the field is already Nothing raises no event.
                If (Object.ReferenceEquals(Me.IdentificativoPosizioneField, value) <> true) Then
                    Me.IdentificativoPosizioneField = value
                    Me.RaisePropertyChanged("IdentificativoPosizione")
                End If
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaDownloadDatiOriginaliRicevuta", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute()>  _
    Public Class RichiestaDownloadDatiOriginaliRicevuta
        Inherits LorlaVioDigitBusPayment.PaymentAuthenticatedRequestBase
        
        ''' <summary>
        ''' Has the same two required keys and setter rules as RichiestaDownloadDatiRicevuta; only
        ''' the contract Name differs. That Name is what selects this type on the wire, so the two
        ''' classes are not interchangeable despite having the same shape.
        ''' </summary>
        Private CodiceEnteCreditoreField As String
        
        Private IdentificativoPosizioneField As String
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodiceEnteCreditore() As String
            Get
                Return Me.CodiceEnteCreditoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceEnteCreditoreField, value) <> true) Then
                    Me.CodiceEnteCreditoreField = value
                    ' The name passed must match the property name exactly, or bound listeners
                    ' will not recognise which property changed.
                    Me.RaisePropertyChanged("CodiceEnteCreditore")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaInviaCarrelloPosizioni", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute()>  _
    Public Class RichiestaInviaCarrelloPosizioni
        Inherits LorlaVioDigitBusPayment.PaymentAuthenticatedRequestBase
        
        ''' <summary>
        ''' Required array of positions sent in one request. Nothing is written as nil, and an empty
        ''' array is written as an empty element; both count as present when read back.
        ''' </summary>
        Private CarrelloField() As LorlaVioDigitBusPayment.Posizione
        
        ''' <summary>
        ''' With no Order set, DataContractSerializer writes the members of
        ''' PaymentAuthenticatedRequestBase first and then these alphabetically: Carrello, UrlBack,
        ''' UrlReturn. Renaming a member can therefore move it within the XML sequence.
        ''' </summary>
        Private UrlBackField As String
        
        Private UrlReturnField As String
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Carrello() As LorlaVioDigitBusPayment.Posizione()
            Get
                Return Me.CarrelloField
            End Get
            Set
                ' Only the array reference is compared. Editing elements of the current array
                ' raises no event, and the serializer sends whatever the array holds at that
                ' moment, so assign a new array when listeners must be notified.
                If (Object.ReferenceEquals(Me.CarrelloField, value) <> true) Then
                    Me.CarrelloField = value
                    Me.RaisePropertyChanged("Carrello")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property UrlBack() As String
            Get
                Return Me.UrlBackField
            End Get
            Set
                ' No URL format check is made here; any string, including Nothing, is stored and
                ' sent.
                If (Object.ReferenceEquals(Me.UrlBackField, value) <> true) Then
                    Me.UrlBackField = value
                    Me.RaisePropertyChanged("UrlBack")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property UrlReturn() As String
            Get
                Return Me.UrlReturnField
            End Get
            Set
                ' Same identity test as UrlBack. Setting UrlReturn to the same instance that
                ' UrlBack holds is still a change for this property, because each compares only
                ' against its own field.
                If (Object.ReferenceEquals(Me.UrlReturnField, value) <> true) Then
                    Me.UrlReturnField = value
                    Me.RaisePropertyChanged("UrlReturn")
                End If
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Posizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute()>  _
    Public Class Posizione
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' DataContractSerializer fills this with any elements it did not recognise when reading a
        ''' Posizione, and writes them back when the same object is serialized again, so a
        ''' read-modify-write round trip keeps them. NonSerialized keeps the object out of the
        ''' classic Serializable field stream.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Causale, Creditore, Debitore, ImportoInCentesimi and ParametriPosizione are IsRequired
        ''' with EmitDefaultValue false. DataContractSerializer throws a SerializationException
        ''' while writing if any of them holds its default (Nothing or 0), so each must be set
        ''' before the Posizione is sent.
        ''' </summary>
        Private CausaleField As String
        
        ''' <summary>
        ''' OptionalFieldAttribute lets classic Serializable deserialization find this field missing
        ''' and leave it at Nothing instead of failing. For the XML, optionality comes from
        ''' DataMemberAttribute leaving IsRequired off.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceRiferimentoCreditoreField As String
        
        Private CreditoreField As LorlaVioDigitBusPayment.Creditore
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataScadenzaField As System.Nullable(Of Date)
        
        Private DebitoreField As LorlaVioDigitBusPayment.Debitore
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailInvioRicevutaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoPosizioneField As String
        
        ''' <summary>
        ''' An amount of 0 is the Integer default, so with EmitDefaultValue false and IsRequired
        ''' true it makes serialization throw. A value of 1, or any negative value, is written
        ''' unchanged, because no range check is made.
        ''' </summary>
        Private ImportoInCentesimiField As Integer
        
        Private ParametriPosizioneField() As LorlaVioDigitBusPayment.ParametroPosizione
        
        Private ServizioField As LorlaVioDigitBusPayment.Servizio
        
        ''' <summary>
        ''' Required but without EmitDefaultValue false, so False is written out explicitly. It does
        ''' not trip the default-value exception the other required members would.
        ''' </summary>
        Private SpontaneoField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoRiferimentoCreditoreField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' No equality check and no PropertyChanged here. The serializer assigns this while
                ' reading, and listeners are not told.
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property Causale() As String
            Get
                Return Me.CausaleField
            End Get
            Set
                ' Identity test as in the request classes. Equal text held in a new string
                ' instance still counts as a change.
                If (Object.ReferenceEquals(Me.CausaleField, value) <> true) Then
                    Me.CausaleField = value
                    Me.RaisePropertyChanged("Causale")
                End If
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property Creditore() As LorlaVioDigitBusPayment.Creditore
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
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataScadenza() As System.Nullable(Of Date)
            Get
                Return Me.DataScadenzaField
            End Get
            Set
                ' Nullable(Of Date).Equals compares values: two equal dates are equal, and Nothing
                ' equals Nothing. Going from Nothing to a date, or back, counts as a change and
                ' raises the event.
                If (Me.DataScadenzaField.Equals(value) <> true) Then
                    Me.DataScadenzaField = value
                    Me.RaisePropertyChanged("DataScadenza")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property Debitore() As LorlaVioDigitBusPayment.Debitore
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
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailInvioRicevuta() As String
            Get
                Return Me.EmailInvioRicevutaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailInvioRicevutaField, value) <> true) Then
                    Me.EmailInvioRicevutaField = value
                    Me.RaisePropertyChanged("EmailInvioRicevuta")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdentificativoPosizione() As String
            Get
                Return Me.IdentificativoPosizioneField
            End Get
            Set
                ' This IdentificativoPosizione is optional here, unlike the required key of the
                ' same name on the download requests, so a Posizione may be sent without one.
                If (Object.ReferenceEquals(Me.IdentificativoPosizioneField, value) <> true) Then
                    Me.IdentificativoPosizioneField = value
                    Me.RaisePropertyChanged("IdentificativoPosizione")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property ImportoInCentesimi() As Integer
            Get
                Return Me.ImportoInCentesimiField
            End Get
            Set
                ' Integer.Equals compares values, so setting 1250 twice in a row raises
                ' PropertyChanged once.
                If (Me.ImportoInCentesimiField.Equals(value) <> true) Then
                    Me.ImportoInCentesimiField = value
                    Me.RaisePropertyChanged("ImportoInCentesimi")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property ParametriPosizione() As LorlaVioDigitBusPayment.ParametroPosizione()
            Get
                Return Me.ParametriPosizioneField
            End Get
            Set
                ' Nothing here throws at serialization, because the member is required and its
                ' default is suppressed. An empty array is not the default value, so it is written
                ' as an empty element and passes.
                If (Object.ReferenceEquals(Me.ParametriPosizioneField, value) <> true) Then
                    Me.ParametriPosizioneField = value
                    Me.RaisePropertyChanged("ParametriPosizione")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Servizio() As LorlaVioDigitBusPayment.Servizio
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
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Spontaneo() As Boolean
            Get
                Return Me.SpontaneoField
            End Get
            Set
                ' Boolean.Equals by value. Switching True to False raises one event. Setting False
                ' on a fresh instance, whose field already defaults to False, raises none.
                If (Me.SpontaneoField.Equals(value) <> true) Then
                    Me.SpontaneoField = value
                    Me.RaisePropertyChanged("Spontaneo")
                End If
            End Set
        End Property
        
        '''<remarks/>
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
        ''' Declared here because Posizione derives directly from Object and has no base that
        ''' supplies the event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters need no null check.
        ''' Handlers run synchronously on the setter's thread before the setter returns.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Creditore", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute()>  _
    Public Class Creditore
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same extension-data arrangement as Posizione: unrecognised elements read into a
        ''' Creditore are kept and written back on the next serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' CodiceEnte and Intestazione are required, but EmitDefaultValue is not turned off for
        ''' them. Nothing in either is written as nil instead of causing an exception.
        ''' </summary>
        Private CodiceEnteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceFiscalePartitaIvaField As String
        
        ''' <summary>
        ''' Optional with EmitDefaultValue false, so when Nothing the IBAN element is left out
        ''' entirely rather than written as nil. An empty string is not the default, so it is still
        ''' written.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IBANField As String
        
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
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodiceEnte() As String
            Get
                Return Me.CodiceEnteField
            End Get
            Set
                ' Identity comparison as elsewhere. Replacing the text with an equal but separate
                ' string instance still notifies listeners.
                If (Object.ReferenceEquals(Me.CodiceEnteField, value) <> true) Then
                    Me.CodiceEnteField = value
                    Me.RaisePropertyChanged("CodiceEnte")
                End If
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Debitore", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute()>  _
    Public Class Debitore
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps unrecognised elements read into a Debitore so they survive a round trip; excluded
        ''' from classic field serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CellulareField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CivicoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceAvviamentoPostaleField As String
        
        ''' <summary>
        ''' Of the Debitore members, only CodiceFiscalePartitaIva, Nominativo and TipoPagatore are
        ''' required. Every other member may be absent when read, and is written as nil when
        ''' Nothing.
        ''' </summary>
        Private CodiceFiscalePartitaIvaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IndirizzoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LocalitaField As String
        
        ''' <summary>
        ''' A nested contract held by reference. The setter tests identity, so changing properties
        ''' on the current Nazione in place raises no PropertyChanged on this Debitore.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NazioneField As LorlaVioDigitBusPayment.Nazione
        
        Private NominativoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProvinciaField As String
        
        ''' <summary>
        ''' Required and, with EmitDefaultValue left on, always written even when it holds its
        ''' default.
        ''' </summary>
        Private TipoPagatoreField As LorlaVioDigitBusPayment.TipoPagatore
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Indirizzo() As String
            Get
                Return Me.IndirizzoField
            End Get
            Set
                ' No length or format check; the string is stored and sent as given.
                If (Object.ReferenceEquals(Me.IndirizzoField, value) <> true) Then
                    Me.IndirizzoField = value
                    Me.RaisePropertyChanged("Indirizzo")
                End If
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Nazione() As LorlaVioDigitBusPayment.Nazione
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property TipoPagatore() As LorlaVioDigitBusPayment.TipoPagatore
            Get
                Return Me.TipoPagatoreField
            End Get
            Set
                ' Uses Equals on the current field rather than an identity test, so assigning a
                ' value that compares equal raises no event.
                If (Me.TipoPagatoreField.Equals(value) <> true) Then
                    Me.TipoPagatoreField = value
                    Me.RaisePropertyChanged("TipoPagatore")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each nested contract has its own event. A change inside a Debitore is not reported by
        ''' the Posizione that holds it, so listeners must subscribe to each object they care about.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender is Me, so a handler shared across several Debitore instances can tell
            ' which one changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Servizio", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayCommon"),  _
     System.SerializableAttribute()>  _
    Public Class Servizio
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Servizio's DataContract namespace differs from that of every other contract in this
        ''' file. Its element is therefore qualified differently on the wire even when nested inside
        ''' a Posizione, and that namespace must match the one the service expects.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' CodiceServizio is required, and Nothing is written as nil. Descrizione is optional and
        ''' may be missing when read.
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
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodiceServizio() As String
            Get
                Return Me.CodiceServizioField
            End Get
            Set
                ' Identity test, so reassigning the same string instance raises nothing.
                If (Object.ReferenceEquals(Me.CodiceServizioField, value) <> true) Then
                    Me.CodiceServizioField = value
                    Me.RaisePropertyChanged("CodiceServizio")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Descrizione() As String
            Get
                Return Me.DescrizioneField
            End Get
            Set
                ' Same rule as CodiceServizio. Going from a string to Nothing, or back, always
                ' raises the event, because the references differ.
                If (Object.ReferenceEquals(Me.DescrizioneField, value) <> true) Then
                    Me.DescrizioneField = value
                    Me.RaisePropertyChanged("Descrizione")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Raised only after the field is stored, so handlers that read CodiceServizio or
            ' Descrizione see the new value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
