Namespace JalriLio
    
    ''' <summary>
    ''' The contract Name and Namespace, not the VB class name, decide what the serializer reads and
    ''' writes. The class may be renamed, but changing either string stops the service's data from
    ''' matching this type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PosizioniDebitorie", [Namespace]:="http://schemas.datacontract.org/2004/07/Albo.PagoDigitale.Entities"),  _
     System.SerializableAttribute()>  _
    Public Class PosizioniDebitorie
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The field is excluded from binary serialization, which the Serializable attribute
        ''' enables. Serializing a record that way drops any unknown data kept for round trips.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A value type left out of the incoming message stays at its default, so an absent Anno
        ''' reads as 0 and cannot be told apart from an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnnoField As Integer
        
        ''' <summary>
        ''' The data contract takes its element names from the properties, not from these private
        ''' fields. Binary serialization of this Serializable class writes the fields under their
        ''' own names, such as CAPField. Renaming a field leaves service messages unchanged, but
        ''' streams written before the rename then leave that field empty instead of filling it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CAPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CausaleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceFiscaleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceRiferimentoField As String
        
        ''' <summary>
        ''' An absent DataScadenza reads as Date.MinValue, and an absent Importo as 0D. Check for
        ''' these before treating them as real values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataScadenzaField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DenominazioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImportoField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IndirizzoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LocalitaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NazioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PECField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProvinciaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TelefonoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoDebitoreField As String
        
        ''' <summary>
        ''' Elements the service sends that this contract does not declare are kept here. They are
        ''' written back when the same object is sent again, so reuse received objects rather than
        ''' copying their properties to keep them.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' The data contract serializer assigns this through the setter when it reads a
                ' message, and reads it back when it writes one. Application code normally just
                ' carries the value along without touching it.
                Return Me.extensionDataField
            End Get
            Set
                ' Setting Nothing discards any unknown elements kept from an earlier message, so
                ' the next send carries only the sixteen declared members. Unlike the data
                ' properties, this setter raises no PropertyChanged.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the element is called Anno after the property. With no Order given,
        ''' members are written in ordinal alphabetical order of their names, which is why CAP
        ''' (uppercase A) comes before Causale. Renaming a property therefore changes both its
        ''' element name and its position. IsRequired defaults to False, so a message without Anno
        ''' still reads. EmitDefaultValue defaults to True, so an Anno of 0 is still written rather
        ''' than left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Anno() As Integer
            Get
                Return Me.AnnoField
            End Get
            Set
                ' Integer and Boolean setters compare by value, so assigning the current value
                ' raises nothing.
                If (Me.AnnoField.Equals(value) <> true) Then
                    Me.AnnoField = value
                    Me.RaisePropertyChanged("Anno")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No length or format rule applies here. Any text, an empty string or Nothing is stored
        ''' and sent as given, and Nothing goes out as a nil element rather than being omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CAP() As String
            Get
                Return Me.CAPField
            End Get
            Set
                ' ReferenceEquals means two distinct String instances with the same text count as
                ' a change and raise PropertyChanged. Only assigning the very same instance, or
                ' Nothing over Nothing, is skipped.
                If (Object.ReferenceEquals(Me.CAPField, value) <> true) Then
                    Me.CAPField = value
                    Me.RaisePropertyChanged("CAP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Causale is stored verbatim. The setter neither trims nor validates it, so leading or
        ''' trailing spaces reach the service unchanged.
        ''' </summary>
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
        
        ''' <summary>
        ''' The same element name CodiceFiscale, in the same contract namespace, also appears on
        ''' AvvisoPagamento and SituazioneContributiva. Each class keeps its own independent field,
        ''' so setting it here updates no other record.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodiceRiferimento() As String
            Get
                Return Me.CodiceRiferimentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceRiferimentoField, value) <> true) Then
                    Me.CodiceRiferimentoField = value
                    Me.RaisePropertyChanged("CodiceRiferimento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A written DateTime carries its Kind. Utc gets a trailing Z, Local gets the machine's
        ''' current offset (for instance +01:00), and Unspecified gets no suffix. A value read back
        ''' takes its Kind from that suffix, so an instant can come back with a different Kind than
        ''' it had when sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataScadenza() As Date
            Get
                Return Me.DataScadenzaField
            End Get
            Set
                ' DateTime.Equals compares ticks only and ignores Kind. Assigning the same instant
                ' with a different Kind (Utc over Local, say) is treated as no change, so the old
                ' Kind is kept and sent.
                If (Me.DataScadenzaField.Equals(value) <> true) Then
                    Me.DataScadenzaField = value
                    Me.RaisePropertyChanged("DataScadenza")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Denominazione() As String
            Get
                Return Me.DenominazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DenominazioneField, value) <> true) Then
                    Me.DenominazioneField = value
                    Me.RaisePropertyChanged("Denominazione")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Email is a plain string and no address syntax is checked, so a malformed value is passed
        ''' on to the service unchanged. PEC is handled the same way.
        ''' </summary>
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
        
        ''' <summary>
        ''' The amount is an exact Decimal and is never rounded here. A value such as 12.345 is sent
        ''' with all three decimals, so any rounding to currency precision has to happen before
        ''' assignment.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Importo() As Decimal
            Get
                Return Me.ImportoField
            End Get
            Set
                ' Decimal.Equals compares values, not scale, so 1.0 and 1.00 count as equal.
                ' Setting 1.00 over a stored 1.0 raises no event and keeps 1.0, along with its
                ' scale and how it will be serialized.
                If (Me.ImportoField.Equals(value) <> true) Then
                    Me.ImportoField = value
                    Me.RaisePropertyChanged("Importo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Indirizzo, Localita, Nazione, Provincia and CAP are independent free-text members.
        ''' Nothing ties them together or checks that all are filled, so a partial address is sent
        ''' just as it stands.
        ''' </summary>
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
        Public Property Nazione() As String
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PEC() As String
            Get
                Return Me.PECField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PECField, value) <> true) Then
                    Me.PECField = value
                    Me.RaisePropertyChanged("PEC")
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
        ''' Telefono is text, not a number, so leading zeros and a leading + survive exactly as
        ''' typed.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Telefono() As String
            Get
                Return Me.TelefonoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TelefonoField, value) <> true) Then
                    Me.TelefonoField = value
                    Me.RaisePropertyChanged("Telefono")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' On every record type here, TipoDebitore is a String rather than an enumeration. Any text
        ''' is accepted locally, and nothing in these classes rejects an unknown value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoDebitore() As String
            Get
                Return Me.TipoDebitoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoDebitoreField, value) <> true) Then
                    Me.TipoDebitoreField = value
                    Me.RaisePropertyChanged("TipoDebitore")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The event's delegate holds a reference to each handler's target. Handlers stay reachable
        ''' as long as this record is, until they detach.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The event is raised synchronously after the field already holds the new value, so
        ''' handlers see the updated state. The name passed must match the property name exactly for
        ''' binding to pick it up.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A fresh PropertyChangedEventArgs is allocated for each raise. With no handlers,
            ' RaiseEvent does nothing. That is the case when the data contract serializer fills a
            ' new object through these setters, because it creates the object without running a
            ' constructor, so nothing can have subscribed yet.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The caller builds this record and passes it to SetAvvisiDiPagamento: a byte payload in
    ''' AvvisoDiPagamento plus five identifying strings. Created with New, every member starts as
    ''' Nothing, and all six are still written on send, the unset ones as nil elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AvvisoPagamento", [Namespace]:="http://schemas.datacontract.org/2004/07/Albo.PagoDigitale.Entities"),  _
     System.SerializableAttribute()>  _
    Public Class AvvisoPagamento
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept streams that lack this field, leaving
        ''' it Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AvvisoDiPagamentoField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceFiscaleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceRiferimentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DenominazioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IUVField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoDebitoreField As String
        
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
        ''' A Byte() goes into the message as base64 text, so the payload grows by a third: a
        ''' 3,000-byte array is written as 4,000 characters. Nothing is written as a nil element,
        ''' while an empty array gives an empty element, so the two stay distinguishable.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AvvisoDiPagamento() As Byte()
            Get
                Return Me.AvvisoDiPagamentoField
            End Get
            Set
                ' The check is on the array reference only. Changing bytes inside the array
                ' returned by the getter alters this record without raising PropertyChanged.
                ' Assigning a new array with identical contents still raises it.
                If (Object.ReferenceEquals(Me.AvvisoDiPagamentoField, value) <> true) Then
                    ' The setter stores the caller's array itself. Writes the caller later makes
                    ' through its own reference to that array also change what is sent.
                    Me.AvvisoDiPagamentoField = value
                    Me.RaisePropertyChanged("AvvisoDiPagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodiceRiferimento() As String
            Get
                Return Me.CodiceRiferimentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceRiferimentoField, value) <> true) Then
                    Me.CodiceRiferimentoField = value
                    Me.RaisePropertyChanged("CodiceRiferimento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Denominazione is set only by the caller or by the serializer. No record here derives it
        ''' from CodiceFiscale or from any other member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Denominazione() As String
            Get
                Return Me.DenominazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DenominazioneField, value) <> true) Then
                    Me.DenominazioneField = value
                    Me.RaisePropertyChanged("Denominazione")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IUV is stored as text with no length or character check. SituazioneContributiva also has
        ''' an IUV member, but the two classes hold separate values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IUV() As String
            Get
                Return Me.IUVField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IUVField, value) <> true) Then
                    Me.IUVField = value
                    Me.RaisePropertyChanged("IUV")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoDebitore() As String
            Get
                Return Me.TipoDebitoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoDebitoreField, value) <> true) Then
                    Me.TipoDebitoreField = value
                    Me.RaisePropertyChanged("TipoDebitore")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each record class declares its own event and its own helper. A handler attached to one
        ''' instance hears only that instance's changes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' This is the reply of SetAvvisiDiPagamento, created by the serializer from the service's
    ''' answer rather than by client code. It reports the outcome only through StatoEsito and
    ''' MessaggioErrore. Transport errors and faults never arrive as an object of this type; they
    ''' arrive as exceptions thrown by the call.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EsitoAvvisiPagamento", [Namespace]:="http://schemas.datacontract.org/2004/07/Albo.PagoDigitale.Entities"),  _
     System.SerializableAttribute()>  _
    Public Class EsitoAvvisiPagamento
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' MessaggioErrore is Nothing when the reply omits it or sends it as nil, and an empty
        ''' string when the element is present but empty. Test for both cases before using the text.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessaggioErroreField As String
        
        ''' <summary>
        ''' An absent StatoEsito reads as False, exactly like an explicit False, so MessaggioErrore
        ''' may be Nothing even when StatoEsito is False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatoEsitoField As Boolean
        
        ''' <summary>
        ''' None of the client's functions takes this type as an argument. Any unknown elements kept
        ''' here after reading a reply therefore stay local and are not sent anywhere by the client.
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
        ''' The setter imposes no tie to StatoEsito. A message can be present alongside True as
        ''' well, because the two members are read independently.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MessaggioErrore() As String
            Get
                Return Me.MessaggioErroreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessaggioErroreField, value) <> true) Then
                    Me.MessaggioErroreField = value
                    Me.RaisePropertyChanged("MessaggioErrore")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StatoEsito() As Boolean
            Get
                Return Me.StatoEsitoField
            End Get
            Set
                ' Assigning the same Boolean again raises no PropertyChanged event.
                If (Me.StatoEsitoField.Equals(value) <> true) Then
                    Me.StatoEsitoField = value
                    Me.RaisePropertyChanged("StatoEsito")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' This is the argument of the client's SetPosizioniDebitorie. It holds identifiers, a
    ''' DataChiusura date, an Importo amount and a Stato text, all kept in plain fields and sent as
    ''' nine elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SituazioneContributiva", [Namespace]:="http://schemas.datacontract.org/2004/07/Albo.PagoDigitale.Entities"),  _
     System.SerializableAttribute()>  _
    Public Class SituazioneContributiva
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceFiscaleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceRiferimentoField As String
        
        ''' <summary>
        ''' An absent DataChiusura reads as Date.MinValue, the same value an unset date has.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataChiusuraField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DenominazioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IUVField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoFlussoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImportoField As Decimal
        
        ''' <summary>
        ''' Stato is a free String rather than an enumeration, and nothing here limits it to a fixed
        ''' set of values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoDebitoreField As String
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodiceRiferimento() As String
            Get
                Return Me.CodiceRiferimentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceRiferimentoField, value) <> true) Then
                    Me.CodiceRiferimentoField = value
                    Me.RaisePropertyChanged("CodiceRiferimento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DataChiusura is written with its Kind in the same way as DataScadenza. An unset value
        ''' goes out as the minimum date with no offset suffix, not as an absent element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataChiusura() As Date
            Get
                Return Me.DataChiusuraField
            End Get
            Set
                If (Me.DataChiusuraField.Equals(value) <> true) Then
                    Me.DataChiusuraField = value
                    Me.RaisePropertyChanged("DataChiusura")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Denominazione() As String
            Get
                Return Me.DenominazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DenominazioneField, value) <> true) Then
                    Me.DenominazioneField = value
                    Me.RaisePropertyChanged("Denominazione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IUV() As String
            Get
                Return Me.IUVField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IUVField, value) <> true) Then
                    Me.IUVField = value
                    Me.RaisePropertyChanged("IUV")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' On the wire, IUV comes before IdentificativoFlusso. Ordinal comparison puts 'U' (85)
        ''' ahead of 'd' (100), so names with an uppercase letter in that position sort first,
        ''' whatever their reading order.
        ''' </summary>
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
        
        ''' <summary>
        ''' Because EmitDefaultValue is True, an Importo that was never set is still written as 0
        ''' rather than left out. The message then cannot distinguish it from a real zero.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Importo() As Decimal
            Get
                Return Me.ImportoField
            End Get
            Set
                If (Me.ImportoField.Equals(value) <> true) Then
                    Me.ImportoField = value
                    Me.RaisePropertyChanged("Importo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Stato() As String
            Get
                Return Me.StatoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StatoField, value) <> true) Then
                    Me.StatoField = value
                    Me.RaisePropertyChanged("Stato")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoDebitore() As String
            Get
                Return Me.TipoDebitoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoDebitoreField, value) <> true) Then
                    Me.TipoDebitoreField = value
                    Me.RaisePropertyChanged("TipoDebitore")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Because the helper is Protected, a derived class can raise PropertyChanged for members
        ''' it adds, under the same exact-name rule.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' This is the reply of SetPosizioniDebitorie and has the same two members as
    ''' EsitoAvvisiPagamento. The two classes are not related by inheritance or conversion, so code
    ''' handling both replies must treat them separately.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EsitoSituazioneContributiva", [Namespace]:="http://schemas.datacontract.org/2004/07/Albo.PagoDigitale.Entities"),  _
     System.SerializableAttribute()>  _
    Public Class EsitoSituazioneContributiva
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessaggioErroreField As String
        
        ''' <summary>
        ''' An absent StatoEsito reads as False here as well. Do not take False as proof that the
        ''' service reported an error message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatoEsitoField As Boolean
        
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
        ''' Only the service's reply fills this. A failed call throws instead of returning an
        ''' object, so the client never writes a message of its own here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MessaggioErrore() As String
            Get
                Return Me.MessaggioErroreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessaggioErroreField, value) <> true) Then
                    Me.MessaggioErroreField = value
                    Me.RaisePropertyChanged("MessaggioErrore")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StatoEsito() As Boolean
            Get
                Return Me.StatoEsitoField
            End Get
            Set
                If (Me.StatoEsitoField.Equals(value) <> true) Then
                    Me.StatoEsitoField = value
                    Me.RaisePropertyChanged("StatoEsito")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The client adds nothing of its own to the calls. Each function hands its arguments unchanged
    ''' to the ClientBase channel and returns the deserialized reply, and the constructors only
    ''' decide where the binding and address come from. ClientBase opens the channel on the first
    ''' call and one instance keeps that channel, so a client is created, used for one or more
    ''' calls, and then closed.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class PagoDigitaleServiceClient
        Inherits System.ServiceModel.ClientBase(Of VB56Webservice.JalriLio.IPagoDigitaleService)
        Implements VB56Webservice.JalriLio.IPagoDigitaleService
        
        ''' <summary>
        ''' The endpoint comes from configuration. This overload needs exactly one endpoint
        ''' configured for the contract and throws otherwise.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' endpointConfigurationName must match the name of an endpoint in configuration. Use this
        ''' overload when more than one endpoint is configured for the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The string is parsed into an EndpointAddress, so a malformed URI throws here rather than
        ''' at the first call. The binding still comes from the named configuration entry.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' The EndpointAddress given replaces the address in the named configuration entry, while
        ''' the binding and behaviors still come from that entry. No string parsing happens, since
        ''' the caller has already built the address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' This overload reads no configuration at all. Binding and address must together be
        ''' complete enough to reach the service.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Anno is passed as a String here, although PosizioniDebitorie.Anno is an Integer. The
        ''' caller picks the text form of the year; the service receives exactly the string given.
        ''' </summary>
        Public Function GetAllPosizioniDebitorie(ByVal SerialKey As String, ByVal UserName As String, ByVal Password As String, ByVal Anno As String) As VB56Webservice.JalriLio.EsitoPosizioniDebitorie Implements VB56Webservice.JalriLio.IPagoDigitaleService.GetAllPosizioniDebitorie
            ' Each call goes through the ClientBase channel. After a communication failure or
            ' fault the channel becomes Faulted, and every later call throws. Use a new client at
            ' that point, and call Abort rather than Close on the old one.
            Return MyBase.Channel.GetAllPosizioniDebitorie(SerialKey, UserName, Password, Anno)
        End Function
        
        ''' <summary>
        ''' SerialKey, UserName and Password travel as ordinary message parameters on every call.
        ''' Whether they are protected in transit depends only on the binding and endpoint this
        ''' client is built with.
        ''' </summary>
        Public Function SetAvvisiDiPagamento(ByVal SerialKey As String, ByVal UserName As String, ByVal Password As String, ByVal AvvisoDiPagamento As VB56Webservice.JalriLio.AvvisoPagamento) As VB56Webservice.JalriLio.EsitoAvvisiPagamento Implements VB56Webservice.JalriLio.IPagoDigitaleService.SetAvvisiDiPagamento
            ' The call blocks until the reply arrives or the operation timeout expires. Service
            ' faults surface as FaultException and transport trouble as CommunicationException or
            ' TimeoutException, not as an EsitoAvvisiPagamento with StatoEsito False.
            Return MyBase.Channel.SetAvvisiDiPagamento(SerialKey, UserName, Password, AvvisoDiPagamento)
        End Function
        
        ''' <summary>
        ''' This sends a SituazioneContributiva and returns an EsitoSituazioneContributiva, despite
        ''' the PosizioniDebitorie in its name.
        ''' </summary>
        Public Function SetPosizioniDebitorie(ByVal SerialKey As String, ByVal UserName As String, ByVal Password As String, ByVal InfoSituazioneContributiva As VB56Webservice.JalriLio.SituazioneContributiva) As VB56Webservice.JalriLio.EsitoSituazioneContributiva Implements VB56Webservice.JalriLio.IPagoDigitaleService.SetPosizioniDebitorie
            ' The SituazioneContributiva is serialized when the call is made, so changes to it
            ' after this returns do not reach the service. Each call yields a new
            ' EsitoSituazioneContributiva object built from the reply.
            Return MyBase.Channel.SetPosizioniDebitorie(SerialKey, UserName, Password, InfoSituazioneContributiva)
        End Function
    End Class
End Namespace
