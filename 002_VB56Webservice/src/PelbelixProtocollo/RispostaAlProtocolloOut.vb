' Defines four data-contract classes that carry a protocol registration reply, a sender/recipient,
' an attachment, and a commitment record between a web service and its callers. Each class works
' the same way: private backing fields hold the values, public properties marked as data members
' expose them to the serializer, and each setter raises PropertyChanged only when the stored value
' actually changes. ExtensionData keeps elements the serializer finds in the message but cannot
' map to a member, so they survive a read-modify-write round trip. The classes share no state, and
' no call order is required beyond setting properties before serialization.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace PelbelixProtocollo
    
    ''' <summary>
    ''' Reply record with three optional string members, written in the order NumeroRegistrazioneRP,
    ''' DataRegistrazioneRP, TipoRP. Being both a data contract and Serializable, it can be handled
    ''' by DataContractSerializer through its properties or by the classic formatters through its
    ''' private fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaAlProtocolloOut", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaAlProtocolloOut
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from classic field-based serialization, so unknown elements captured by
        ''' DataContractSerializer are kept only for data-contract round trips.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the classic formatters read a stream that lacks this field without
        ''' throwing; the field is then left Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroRegistrazioneRPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataRegistrazioneRPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoRPField As String
        
        ''' <summary>
        ''' Hidden from property grids. DataContractSerializer fills this with elements it cannot
        ''' map when reading, and writes them back out when the same instance is serialized again.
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
        ''' With no Order given, this member sorts before the members that have Order 1 and 2, so it
        ''' is always the first element written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumeroRegistrazioneRP() As String
            Get
                Return Me.NumeroRegistrazioneRPField
            End Get
            Set
                ' Strings are compared by reference, not content. Assigning a new instance with
                ' equal text still stores it and raises the event. Assigning Nothing over Nothing
                ' raises nothing, but assigning an empty string over Nothing does.
                If (Object.ReferenceEquals(Me.NumeroRegistrazioneRPField, value) = false) Then
                    Me.NumeroRegistrazioneRPField = value
                    Me.RaisePropertyChanged("NumeroRegistrazioneRP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The date travels as free text, and the setter does no parsing or format check, so any
        ''' string is stored as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property DataRegistrazioneRP() As String
            Get
                Return Me.DataRegistrazioneRPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataRegistrazioneRPField, value) = false) Then
                    Me.DataRegistrazioneRPField = value
                    Me.RaisePropertyChanged("DataRegistrazioneRP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property TipoRP() As String
            Get
                Return Me.TipoRPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoRPField, value) = false) Then
                    Me.TipoRPField = value
                    Me.RaisePropertyChanged("TipoRP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously on whichever thread calls the setter.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that subclasses can signal changes under the same property names. In Visual
        ''' Basic, RaiseEvent with no subscribers does nothing, so setters called during
        ''' deserialization on a fresh object raise no error.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Sender/recipient record. IdSoggetto is the only required member. The three strings follow it
    ''' in the order CognomeNome, PartitaIVA, ChiaveAlternativa.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MittenteDestinatarioOut", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class MittenteDestinatarioOut
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Carries no OptionalField attribute, unlike the string fields. For classic formatters it
        ''' is therefore expected to be present in every stream, and it defaults to 0.
        ''' </summary>
        Private IdSoggettoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CognomeNomeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartitaIVAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ChiaveAlternativaField As String
        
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
        ''' IsRequired makes DataContractSerializer throw a SerializationException when a message
        ''' has no IdSoggetto element, rather than silently leaving it 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdSoggetto() As Integer
            Get
                Return Me.IdSoggettoField
            End Get
            Set
                ' Value comparison: on a new instance the field is 0, so assigning 0 raises no
                ' event, while assigning 5 raises one, and assigning 5 again raises none.
                If (Me.IdSoggettoField.Equals(value) <> true) Then
                    Me.IdSoggettoField = value
                    Me.RaisePropertyChanged("IdSoggetto")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places this right after the unordered IdSoggetto. Reference comparison in the
        ''' setter behaves as in the other string properties.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property CognomeNome() As String
            Get
                Return Me.CognomeNomeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CognomeNomeField, value) = false) Then
                    Me.CognomeNomeField = value
                    Me.RaisePropertyChanged("CognomeNome")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property PartitaIVA() As String
            Get
                Return Me.PartitaIVAField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartitaIVAField, value) = false) Then
                    Me.PartitaIVAField = value
                    Me.RaisePropertyChanged("PartitaIVA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property ChiaveAlternativa() As String
            Get
                Return Me.ChiaveAlternativaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ChiaveAlternativaField, value) = false) Then
                    Me.ChiaveAlternativaField = value
                    Me.RaisePropertyChanged("ChiaveAlternativa")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Attachment record with three required numeric members (Serial, IDBase, Versione), a byte
    ''' payload in Image, and mostly optional string flags and descriptors. Nullable members let the
    ''' message distinguish an absent value from false or zero.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AllegatoOut", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class AllegatoOut
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Value-type fields such as this one, IDBaseField and VersioneField lack OptionalField,
        ''' matching their IsRequired data members.
        ''' </summary>
        Private SerialField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoFileField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContentTypeField As String
        
        ''' <summary>
        ''' Holds the attachment bytes by reference. Callers that get this array and change it in
        ''' place change the stored content without any event being raised.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImageField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CommentoField As String
        
        Private IDBaseField As Integer
        
        ''' <summary>
        ''' Short limits the version to the range -32768 to 32767. A larger value in an incoming
        ''' message fails deserialization.
        ''' </summary>
        Private VersioneField As Short
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoAllegatoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SchemaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SottoEstensioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirmatoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NomeAllegatoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrincipaleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PubblicatoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CommentoBilingueField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UriField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UriImportatoField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SizeField As System.Nullable(Of Double)
        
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
        ''' Serial and TipoFile both have no Order, so the serializer sorts them alphabetically and
        ''' writes Serial first, then TipoFile, ahead of every ordered member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Serial() As Integer
            Get
                Return Me.SerialField
            End Get
            Set
                If (Me.SerialField.Equals(value) <> true) Then
                    Me.SerialField = value
                    Me.RaisePropertyChanged("Serial")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoFile() As String
            Get
                Return Me.TipoFileField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoFileField, value) = false) Then
                    Me.TipoFileField = value
                    Me.RaisePropertyChanged("TipoFile")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No member uses Order 1. Order only ranks members, so the gap is harmless, and
        ''' ContentType still follows the two unordered members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property ContentType() As String
            Get
                Return Me.ContentTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ContentTypeField, value) = false) Then
                    Me.ContentTypeField = value
                    Me.RaisePropertyChanged("ContentType")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DataContractSerializer writes a byte array as one base64 text element, so the message
        ''' grows by about a third over the raw size.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property Image() As Byte()
            Get
                Return Me.ImageField
            End Get
            Set
                ' Same-array reassignment is ignored, but a copy with identical bytes counts as a
                ' change and raises the event.
                If (Object.ReferenceEquals(Me.ImageField, value) = false) Then
                    Me.ImageField = value
                    Me.RaisePropertyChanged("Image")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property Commento() As String
            Get
                Return Me.CommentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CommentoField, value) = false) Then
                    Me.CommentoField = value
                    Me.RaisePropertyChanged("Commento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required like Serial; a message missing IDBase or Versione is rejected on read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property IDBase() As Integer
            Get
                Return Me.IDBaseField
            End Get
            Set
                If (Me.IDBaseField.Equals(value) <> true) Then
                    Me.IDBaseField = value
                    Me.RaisePropertyChanged("IDBase")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Versione() As Short
            Get
                Return Me.VersioneField
            End Get
            Set
                If (Me.VersioneField.Equals(value) <> true) Then
                    Me.VersioneField = value
                    Me.RaisePropertyChanged("Versione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public Property TipoAllegato() As String
            Get
                Return Me.TipoAllegatoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoAllegatoField, value) = false) Then
                    Me.TipoAllegatoField = value
                    Me.RaisePropertyChanged("TipoAllegato")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=8)>  _
        Public Property Schema() As String
            Get
                Return Me.SchemaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SchemaField, value) = false) Then
                    Me.SchemaField = value
                    Me.RaisePropertyChanged("Schema")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=9)>  _
        Public Property SottoEstensione() As String
            Get
                Return Me.SottoEstensioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SottoEstensioneField, value) = false) Then
                    Me.SottoEstensioneField = value
                    Me.RaisePropertyChanged("SottoEstensione")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Firmato, Principale and Pubblicato are strings rather than booleans, so the setter
        ''' accepts any text and does not limit it to a fixed set of flag values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=10)>  _
        Public Property Firmato() As String
            Get
                Return Me.FirmatoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirmatoField, value) = false) Then
                    Me.FirmatoField = value
                    Me.RaisePropertyChanged("Firmato")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=11)>  _
        Public Property NomeAllegato() As String
            Get
                Return Me.NomeAllegatoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NomeAllegatoField, value) = false) Then
                    Me.NomeAllegatoField = value
                    Me.RaisePropertyChanged("NomeAllegato")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=12)>  _
        Public Property Principale() As String
            Get
                Return Me.PrincipaleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PrincipaleField, value) = false) Then
                    Me.PrincipaleField = value
                    Me.RaisePropertyChanged("Principale")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=13)>  _
        Public Property Pubblicato() As String
            Get
                Return Me.PubblicatoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PubblicatoField, value) = false) Then
                    Me.PubblicatoField = value
                    Me.RaisePropertyChanged("Pubblicato")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=14)>  _
        Public Property CommentoBilingue() As String
            Get
                Return Me.CommentoBilingueField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CommentoBilingueField, value) = false) Then
                    Me.CommentoBilingueField = value
                    Me.RaisePropertyChanged("CommentoBilingue")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=15)>  _
        Public Property Uri() As String
            Get
                Return Me.UriField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UriField, value) = false) Then
                    Me.UriField = value
                    Me.RaisePropertyChanged("Uri")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable(Of Boolean) lets this member be absent (Nothing) rather than forcing a default
        ''' of False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=16)>  _
        Public Property UriImportato() As System.Nullable(Of Boolean)
            Get
                Return Me.UriImportatoField
            End Get
            Set
                ' Equals on a Nullable treats two empty values as equal. Nothing to Nothing raises
                ' nothing, while Nothing to False or False to Nothing raises the event.
                If (Me.UriImportatoField.Equals(value) <> true) Then
                    Me.UriImportatoField = value
                    Me.RaisePropertyChanged("UriImportato")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The size is a Nullable Double, so fractional values are allowed and the absent case is
        ''' Nothing rather than 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=17)>  _
        Public Property Size() As System.Nullable(Of Double)
            Get
                Return Me.SizeField
            End Get
            Set
                ' Double equality here follows Double.Equals. Setting NaN when NaN is already
                ' stored raises no event, because Equals counts NaN as equal to NaN even though
                ' the = operator does not.
                If (Me.SizeField.Equals(value) <> true) Then
                    Me.SizeField = value
                    Me.RaisePropertyChanged("Size")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class declares its own PropertyChanged event and raiser, so subscribing to one
        ''' instance never reports changes from another.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Commitment record whose year and two Double amounts are required, with number, chapter,
    ''' article and code as optional strings. Members are written as AnnoImpegno, NumeroImpegno
    ''' (both unordered, so alphabetical), then Orders 2 through 6.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ImpegnoOut", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class ImpegnoOut
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Default 0 for the year. Since its data member is required, a deserialized instance
        ''' always has it taken from the message.
        ''' </summary>
        Private AnnoImpegnoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroImpegnoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CapitoloImpegnoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArticoloImpegnoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodSiopeImpegnoField As String
        
        ''' <summary>
        ''' ImportoImpegnoField and SoggettoImpegnoField are plain Doubles with no absent state, and
        ''' 0 is indistinguishable from not set.
        ''' </summary>
        Private ImportoImpegnoField As Double
        
        Private SoggettoImpegnoField As Double
        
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
        ''' A missing AnnoImpegno element makes deserialization throw instead of leaving 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property AnnoImpegno() As Integer
            Get
                Return Me.AnnoImpegnoField
            End Get
            Set
                If (Me.AnnoImpegnoField.Equals(value) <> true) Then
                    Me.AnnoImpegnoField = value
                    Me.RaisePropertyChanged("AnnoImpegno")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Having no Order, NumeroImpegno ties with AnnoImpegno and is placed after it by
        ''' alphabetical order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumeroImpegno() As String
            Get
                Return Me.NumeroImpegnoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NumeroImpegnoField, value) = false) Then
                    Me.NumeroImpegnoField = value
                    Me.RaisePropertyChanged("NumeroImpegno")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property CapitoloImpegno() As String
            Get
                Return Me.CapitoloImpegnoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CapitoloImpegnoField, value) = false) Then
                    Me.CapitoloImpegnoField = value
                    Me.RaisePropertyChanged("CapitoloImpegno")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property ArticoloImpegno() As String
            Get
                Return Me.ArticoloImpegnoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArticoloImpegnoField, value) = false) Then
                    Me.ArticoloImpegnoField = value
                    Me.RaisePropertyChanged("ArticoloImpegno")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property CodSiopeImpegno() As String
            Get
                Return Me.CodSiopeImpegnoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodSiopeImpegnoField, value) = false) Then
                    Me.CodSiopeImpegnoField = value
                    Me.RaisePropertyChanged("CodSiopeImpegno")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required, so the amount must appear in every incoming message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property ImportoImpegno() As Double
            Get
                Return Me.ImportoImpegnoField
            End Get
            Set
                ' Double.Equals treats 0.0 and -0.0 as equal, so changing a stored 0.0 to -0.0
                ' neither updates the field nor raises the event.
                If (Me.ImportoImpegnoField.Equals(value) <> true) Then
                    Me.ImportoImpegnoField = value
                    Me.RaisePropertyChanged("ImportoImpegno")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Typed Double like the amount and compared the same way in the setter, so the NaN and
        ''' signed-zero rules above apply here too.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property SoggettoImpegno() As Double
            Get
                Return Me.SoggettoImpegnoField
            End Get
            Set
                If (Me.SoggettoImpegnoField.Equals(value) <> true) Then
                    Me.SoggettoImpegnoField = value
                    Me.RaisePropertyChanged("SoggettoImpegno")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The event arguments carry the property name as a plain string, which must match the
        ''' public property name exactly for bound listeners to refresh the right value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
