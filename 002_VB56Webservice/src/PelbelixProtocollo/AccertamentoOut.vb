' Declares the data contracts that the DataContractSerializer maps to and from XML under one
' shared contract namespace. Each class keeps private backing fields and exposes them through
' properties. A property setter stores a value only when it counts as different, then raises
' PropertyChanged. Any XML elements that a class does not know are kept in ExtensionData, so an
' instance that is read and then written again still carries them. TabellaUtente nests an
' ArrayOfRecordUtente, which is a list written with one item element per entry. The classes share
' no state. Element order on the wire comes from the Order values and then from the names, and the
' members marked IsRequired must be present when reading.
Namespace PelbelixProtocollo
    
    ''' <summary>
    ''' The contract name is fixed here, so renaming the class leaves the XML unchanged. Members
    ''' without an Order value come first, sorted alphabetically: AnnoAccertamento, then
    ''' NumeroAccertamento. After them come CapitoloAccertamento (2) through SoggettoAccertamento
    ''' (6). No member uses Order 1, which has no effect because only the relative order counts.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AccertamentoOut", [Namespace]:="http://tempuri.org/")>  _
    Public Class AccertamentoOut
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this field out of binary serialization through the Serializable
        ''' attribute. Only the DataContractSerializer fills it, through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Unlike the string fields, this field has no OptionalField. A binary stream that lacks it
        ''' is therefore rejected on deserialization, while a missing optional string field is
        ''' simply left as Nothing.
        ''' </summary>
        Private AnnoAccertamentoField As Integer
        
        ''' <summary>
        ''' OptionalField only affects binary deserialization. Reading contract XML depends on the
        ''' DataMember settings instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroAccertamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CapitoloAccertamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArticoloAccertamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodSiopeAccertamentoField As String
        
        Private ImportoAccertamentoField As Double
        
        Private SoggettoAccertamentoField As Double
        
        ''' <summary>
        ''' The DataContractSerializer stores unrecognised elements here while reading and writes
        ''' them back while writing. Browsable(False) hides this property from property grids. The
        ''' setter replaces the value directly and raises no PropertyChanged.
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
        ''' IsRequired means that XML without an AnnoAccertamento element fails to deserialize with
        ''' a SerializationException. When writing, the element is always emitted, even while it
        ''' still holds the default 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property AnnoAccertamento() As Integer
            Get
                Return Me.AnnoAccertamentoField
            End Get
            Set
                ' Integer.Equals compares by value. For example, setting 2020 twice stores it once
                ' and raises only one notification.
                If (Me.AnnoAccertamentoField.Equals(value) <> true) Then
                    Me.AnnoAccertamentoField = value
                    Me.RaisePropertyChanged("AnnoAccertamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumeroAccertamento() As String
            Get
                Return Me.NumeroAccertamentoField
            End Get
            Set
                ' ReferenceEquals compares string instances, not text. Two separate strings with
                ' the same characters count as a change and raise the event again. Assigning
                ' Nothing while the field already holds Nothing raises nothing.
                If (Object.ReferenceEquals(Me.NumeroAccertamentoField, value) <> true) Then
                    Me.NumeroAccertamentoField = value
                    Me.RaisePropertyChanged("NumeroAccertamento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places this element after both unordered members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property CapitoloAccertamento() As String
            Get
                Return Me.CapitoloAccertamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CapitoloAccertamentoField, value) <> true) Then
                    Me.CapitoloAccertamentoField = value
                    Me.RaisePropertyChanged("CapitoloAccertamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property ArticoloAccertamento() As String
            Get
                Return Me.ArticoloAccertamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArticoloAccertamentoField, value) <> true) Then
                    Me.ArticoloAccertamentoField = value
                    Me.RaisePropertyChanged("ArticoloAccertamento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 4 places this element between ArticoloAccertamento and ImportoAccertamento.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property CodSiopeAccertamento() As String
            Get
                Return Me.CodSiopeAccertamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodSiopeAccertamentoField, value) <> true) Then
                    Me.CodSiopeAccertamentoField = value
                    Me.RaisePropertyChanged("CodSiopeAccertamento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This member is required when reading, so a payload without it is rejected rather than
        ''' defaulting to 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property ImportoAccertamento() As Double
            Get
                Return Me.ImportoAccertamentoField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. Assigning
                ' -0.0 over 0.0 therefore keeps 0.0 and raises no event.
                If (Me.ImportoAccertamentoField.Equals(value) <> true) Then
                    Me.ImportoAccertamentoField = value
                    Me.RaisePropertyChanged("ImportoAccertamento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This member is also required. As the last member, with Order 6, it closes the element
        ''' sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property SoggettoAccertamento() As Double
            Get
                Return Me.SoggettoAccertamentoField
            End Get
            Set
                If (Me.SoggettoAccertamentoField.Equals(value) <> true) Then
                    Me.SoggettoAccertamentoField = value
                    Me.RaisePropertyChanged("SoggettoAccertamento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers receive this instance as the sender and the changed property name in the event
        ''' arguments.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' VB RaiseEvent does nothing when no handler is attached, so the setters need no null
        ''' check. Each setter calls this after assigning the field, so a handler that reads the
        ''' property sees the new value. The method is Protected, so derived classes can notify for
        ''' their own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The XML order is Tipo and Voce (no Order, alphabetical), then CdC_provento (2), Propon_ammor
    ''' (3) and Importo (4). Only Importo is required, so a payload holding only Importo still
    ''' reads, with the four strings left as Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CentriDiCostoOut", [Namespace]:="http://tempuri.org/")>  _
    Public Class CentriDiCostoOut
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VoceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CdC_proventoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Propon_ammorField As String
        
        ''' <summary>
        ''' This is the only value-type field in the class, and the only one without OptionalField.
        ''' </summary>
        Private ImportoField As Double
        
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
        ''' With no Order value, Tipo sorts ahead of Voce because of its name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Tipo() As String
            Get
                Return Me.TipoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoField, value) <> true) Then
                    Me.TipoField = value
                    Me.RaisePropertyChanged("Tipo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Voce() As String
            Get
                Return Me.VoceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VoceField, value) <> true) Then
                    Me.VoceField = value
                    Me.RaisePropertyChanged("Voce")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The member name, underscore included, is used unchanged as the XML element name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property CdC_provento() As String
            Get
                Return Me.CdC_proventoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CdC_proventoField, value) <> true) Then
                    Me.CdC_proventoField = value
                    Me.RaisePropertyChanged("CdC_provento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property Propon_ammor() As String
            Get
                Return Me.Propon_ammorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Propon_ammorField, value) <> true) Then
                    Me.Propon_ammorField = value
                    Me.RaisePropertyChanged("Propon_ammor")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A missing Importo element makes deserialization fail. The element is also written when
        ''' the value is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Importo() As Double
            Get
                Return Me.ImportoField
            End Get
            Set
                ' Comparing doubles this way means assigning a NaN to a field that already holds
                ' NaN raises nothing.
                If (Me.ImportoField.Equals(value) <> true) Then
                    Me.ImportoField = value
                    Me.RaisePropertyChanged("Importo")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This method notifies listeners of this class only. Handlers attached to other contract
        ''' instances are not called.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The XML order is TipoRegistro (no Order), then AnnoRegistro (1), NumeroRegistro (2) and
    ''' DataRegistro (3). Both integers are required when reading.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RegistroAssegnatoOut", [Namespace]:="http://tempuri.org/")>  _
    Public Class RegistroAssegnatoOut
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoRegistroField As String
        
        ''' <summary>
        ''' This field and the next default to 0 until they are set or read from XML.
        ''' </summary>
        Private AnnoRegistroField As Integer
        
        Private NumeroRegistroField As Integer
        
        ''' <summary>
        ''' The date is held as plain text. Nothing here parses or checks its format.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataRegistroField As String
        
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
        Public Property TipoRegistro() As String
            Get
                Return Me.TipoRegistroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoRegistroField, value) <> true) Then
                    Me.TipoRegistroField = value
                    Me.RaisePropertyChanged("TipoRegistro")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired rejects XML that lacks AnnoRegistro. It does not check the value range, so 0
        ''' or a negative number is accepted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property AnnoRegistro() As Integer
            Get
                Return Me.AnnoRegistroField
            End Get
            Set
                If (Me.AnnoRegistroField.Equals(value) <> true) Then
                    Me.AnnoRegistroField = value
                    Me.RaisePropertyChanged("AnnoRegistro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property NumeroRegistro() As Integer
            Get
                Return Me.NumeroRegistroField
            End Get
            Set
                ' Setting NumeroRegistro to its current value leaves the field unchanged and
                ' raises no event.
                If (Me.NumeroRegistroField.Equals(value) <> true) Then
                    Me.NumeroRegistroField = value
                    Me.RaisePropertyChanged("NumeroRegistro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property DataRegistro() As String
            Get
                Return Me.DataRegistroField
            End Get
            Set
                ' Replacing the date with a different string instance that has the same text still
                ' raises a notification.
                If (Object.ReferenceEquals(Me.DataRegistroField, value) <> true) Then
                    Me.DataRegistroField = value
                    Me.RaisePropertyChanged("DataRegistro")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' All three members are optional strings. An element with no children therefore reads as an
    ''' instance whose fields are all Nothing. The XML order is NumeroRegistrazionePG,
    ''' DataRegistrazionePG and TipoPG.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ProtocolloGeneratoOut", [Namespace]:="http://tempuri.org/")>  _
    Public Class ProtocolloGeneratoOut
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Declared as a string even though the name contains "Numero", so leading zeros or other
        ''' characters pass through unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroRegistrazionePGField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataRegistrazionePGField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoPGField As String
        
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
        Public Property NumeroRegistrazionePG() As String
            Get
                Return Me.NumeroRegistrazionePGField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NumeroRegistrazionePGField, value) <> true) Then
                    Me.NumeroRegistrazionePGField = value
                    Me.RaisePropertyChanged("NumeroRegistrazionePG")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other dates in this file, it stays as text and is not converted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property DataRegistrazionePG() As String
            Get
                Return Me.DataRegistrazionePGField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataRegistrazionePGField, value) <> true) Then
                    Me.DataRegistrazionePGField = value
                    Me.RaisePropertyChanged("DataRegistrazionePG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property TipoPG() As String
            Get
                Return Me.TipoPGField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoPGField, value) <> true) Then
                    Me.TipoPGField = value
                    Me.RaisePropertyChanged("TipoPG")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The XML order is IdSoggetto (no Order) followed by Denominazione (1) through
    ''' DataRegistrazione (8). Only IdSoggetto and FlagAmministrazione are required.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CorrispondenteOut", [Namespace]:="http://tempuri.org/")>  _
    Public Class CorrispondenteOut
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A missing IdSoggetto element fails deserialization. The default 0 is written when the
        ''' value was never set.
        ''' </summary>
        Private IdSoggettoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DenominazioneField As String
        
        ''' <summary>
        ''' The Boolean defaults to False. Because the member is required, the XML must state it
        ''' explicitly.
        ''' </summary>
        Private FlagAmministrazioneField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceAmministrazioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AOOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceAOOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UnitaOrganizzativaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroRegistrazioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataRegistrazioneField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdSoggetto() As Integer
            Get
                Return Me.IdSoggettoField
            End Get
            Set
                If (Me.IdSoggettoField.Equals(value) <> true) Then
                    Me.IdSoggettoField = value
                    Me.RaisePropertyChanged("IdSoggetto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property FlagAmministrazione() As Boolean
            Get
                Return Me.FlagAmministrazioneField
            End Get
            Set
                ' Boolean.Equals compares by value, so assigning the same flag again raises
                ' nothing.
                If (Me.FlagAmministrazioneField.Equals(value) <> true) Then
                    Me.FlagAmministrazioneField = value
                    Me.RaisePropertyChanged("FlagAmministrazione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property CodiceAmministrazione() As String
            Get
                Return Me.CodiceAmministrazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceAmministrazioneField, value) <> true) Then
                    Me.CodiceAmministrazioneField = value
                    Me.RaisePropertyChanged("CodiceAmministrazione")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false omits the AOO element entirely when it is Nothing. The other
        ''' Nothing strings are written as nil elements.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property AOO() As String
            Get
                Return Me.AOOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AOOField, value) <> true) Then
                    Me.AOOField = value
                    Me.RaisePropertyChanged("AOO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike AOO, this member is still written as a nil element when it is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public Property CodiceAOO() As String
            Get
                Return Me.CodiceAOOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceAOOField, value) <> true) Then
                    Me.CodiceAOOField = value
                    Me.RaisePropertyChanged("CodiceAOO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public Property UnitaOrganizzativa() As String
            Get
                Return Me.UnitaOrganizzativaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UnitaOrganizzativaField, value) <> true) Then
                    Me.UnitaOrganizzativaField = value
                    Me.RaisePropertyChanged("UnitaOrganizzativa")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This registration number is a string and is compared by reference in its setter. It is
        ''' not checked against any pattern.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public Property NumeroRegistrazione() As String
            Get
                Return Me.NumeroRegistrazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NumeroRegistrazioneField, value) <> true) Then
                    Me.NumeroRegistrazioneField = value
                    Me.RaisePropertyChanged("NumeroRegistrazione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=8)>  _
        Public Property DataRegistrazione() As String
            Get
                Return Me.DataRegistrazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataRegistrazioneField, value) <> true) Then
                    Me.DataRegistrazioneField = value
                    Me.RaisePropertyChanged("DataRegistrazione")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Pairs a name with a list of rows. Both members have no Order value, so NomeTabella is
    ''' written before Righe alphabetically. Neither member is required.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TabellaUtente", [Namespace]:="http://tempuri.org/")>  _
    Public Class TabellaUtente
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NomeTabellaField As String
        
        ''' <summary>
        ''' This field holds a reference to the list object, not a copy of it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RigheField As ArrayOfRecordUtente
        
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
        Public Property NomeTabella() As String
            Get
                Return Me.NomeTabellaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NomeTabellaField, value) <> true) Then
                    Me.NomeTabellaField = value
                    Me.RaisePropertyChanged("NomeTabella")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Because the setter compares references, adding or removing rows in the same list raises
        ''' no PropertyChanged. Only assigning a different list object raises it. A Nothing list is
        ''' written as a nil element, and an empty list as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Righe() As ArrayOfRecordUtente
            Get
                Return Me.RigheField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RigheField, value) <> true) Then
                    Me.RigheField = value
                    Me.RaisePropertyChanged("Righe")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Subscribers to this instance are not told about changes inside the Righe list. Those
        ''' changes happen on the list itself.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' CollectionDataContract writes each entry as an element named item, inside an element named
    ''' ArrayOfRecordUtente. The class adds nothing to the List it inherits. It keeps no extension
    ''' data and raises no change events, so unknown elements inside the collection are not
    ''' preserved.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfRecordUtente", [Namespace]:="http://tempuri.org/", ItemName:="item")>  _
    Public Class ArrayOfRecordUtente
        Inherits System.Collections.Generic.List(Of RecordUtente)
    End Class
End Namespace
