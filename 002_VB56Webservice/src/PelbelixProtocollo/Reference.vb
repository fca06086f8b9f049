' Defines two data-contract classes used to exchange a protocol document record with a remote
' service through DataContractSerializer. DocumentoOut holds the document's scalar values,
' references to nested collection objects, and a single InteropOut, which holds only strings. Each
' public data property wraps a private backing field. Its setter stores a new value and then
' raises PropertyChanged through the class's own RaisePropertyChanged, but only when the value
' differs from the stored one. XML elements that the contracts do not map are kept in
' ExtensionData so they are written back out on the next serialization. Wire element order comes
' from each DataMemberAttribute Order value, so the numbers must stay as they are.
Namespace PelbelixProtocollo
    
    ''' <summary>
    ''' The DataContract Name and Namespace fix the XML element name and namespace no matter what
    ''' the VB class is called, so renaming the class does not change the wire format, but editing
    ''' either string does. SerializableAttribute also makes the class usable by formatter-based
    ''' serialization, which is the only path where the OptionalField and NonSerialized markers on
    ''' the fields take effect. DebuggerStepThrough makes the debugger step over these members
    ''' instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DocumentoOut", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class DocumentoOut
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the unmapped XML that DataContractSerializer passes in through ExtensionData.
        ''' NonSerialized leaves it out of formatter-based serialization, so on that path any
        ''' preserved unknown elements are dropped.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Value-type fields like this one start at 0, False or Nothing until a setter or the
        ''' deserializer assigns them. In this class none of them carries OptionalField, while every
        ''' reference-type field does.
        ''' </summary>
        Private IdDocumentoField As Integer
        
        Private AnnoProtocolloField As Short
        
        Private NumeroProtocolloField As Integer
        
        ''' <summary>
        ''' Nullable Date, so Nothing stands for "no date". Its property is still IsRequired, so the
        ''' XML element must be present even when it carries a nil value.
        ''' </summary>
        Private DataProtocolloField As Date?
        
        ''' <summary>
        ''' With formatter-based serialization, OptionalField lets a stream that lacks this field
        ''' still deserialize, leaving the field Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OggettoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OggettoBilingueField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrigineField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClassificaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Classifica_DescrizioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoDocumentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoDocumento_DescrizioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MittenteInternoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MittenteInterno_DescrizioneField As String
        
        ''' <summary>
        ''' Holds a reference to another contract object rather than a copy, so callers that keep
        ''' the same instance share its contents with this record.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MittentiDestinatariField As VB56Webservice.PelbelixProtocollo.ArrayOfMittenteDestinatarioOut
        
        Private DataDocumentoField As Date?
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroDocumentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InCaricoAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InCaricoA_DescrizioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnnoNumeroDataField As String
        
        ''' <summary>
        ''' Short limits the value to the range -32768 to 32767. A year such as 2024 fits, but a
        ''' value above 32767 cannot be stored here and fails when converted.
        ''' </summary>
        Private AnnoPraticaField As Short
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroPraticaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnnoNumeroPraticaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LivelloDiSicurezzaField As String
        
        Private DataEvidenzaField As Date?
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocAllegatiField As String
        
        ''' <summary>
        ''' Because this field is Boolean and not nullable, False cannot be told apart from "never
        ''' set" after deserialization, since the element is required and always carries a value.
        ''' </summary>
        Private DocumentoRiservatoField As Boolean
        
        Private IterAttivoField As Integer
        
        Private DataDiCaricoField As Date?
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UtenteDiInserimentoField As String
        
        Private DataInserimentoField As Date?
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessaggioField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AllegatiField As VB56Webservice.PelbelixProtocollo.ArrayOfAllegatoOut
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImpegniField As VB56Webservice.PelbelixProtocollo.ArrayOfImpegnoOut
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AccertamentiField As VB56Webservice.PelbelixProtocollo.ArrayOfAccertamentoOut
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CentriDiCostoField As VB56Webservice.PelbelixProtocollo.ArrayOfCentriDiCostoOut
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegistriField As VB56Webservice.PelbelixProtocollo.ArrayOfRegistroAssegnatoOut
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InteropField As VB56Webservice.PelbelixProtocollo.InteropOut
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RispostaAlProtocolloField As VB56Webservice.PelbelixProtocollo.RispostaAlProtocolloOut
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProtocolliGeneratiField As VB56Webservice.PelbelixProtocollo.ArrayOfProtocolloGeneratoOut
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CorrispondentiField As VB56Webservice.PelbelixProtocollo.ArrayOfCorrispondenteOut
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErroreField As String
        
        Private IdPraticaField As Integer
        
        Private DataInizioPubblicazioneField As Date?
        
        Private DataFinePubblicazioneField As Date?
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DatiUtenteField As VB56Webservice.PelbelixProtocollo.ArrayOfTabellaUtente
        
        ''' <summary>
        ''' Implements IExtensibleDataObject. During deserialization DataContractSerializer stores
        ''' here any elements that match no data member, and during serialization it writes them
        ''' back, so unknown data round-trips. Browsable(false) hides it from property grids and
        ''' designers. Unlike the data properties, its setter raises no PropertyChanged.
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
        ''' IsRequired makes deserialization throw a SerializationException when the element is
        ''' missing. Having no Order, this member is written before every member that has an Order
        ''' value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdDocumento() As Integer
            Get
                Return Me.IdDocumentoField
            End Get
            Set
                ' Integer.Equals compares values. If the field holds 5 and 5 is assigned, nothing
                ' happens. If 6 is assigned, the field becomes 6 and one PropertyChanged for
                ' "IdDocumento" follows.
                If (Me.IdDocumentoField.Equals(value) <> true) Then
                    Me.IdDocumentoField = value
                    ' Raised only after the field is assigned, so handlers that read the property
                    ' see the new value. The string must match the property name exactly, or
                    ' binding listeners will not refresh.
                    Me.RaisePropertyChanged("IdDocumento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order values in this class run from 1 to 44 without gaps. A new member needs its own
        ''' number, because members that share an Order are sorted alphabetically among themselves,
        ''' which can shift existing elements.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property AnnoProtocollo() As Short
            Get
                Return Me.AnnoProtocolloField
            End Get
            Set
                If (Me.AnnoProtocolloField.Equals(value) <> true) Then
                    Me.AnnoProtocolloField = value
                    Me.RaisePropertyChanged("AnnoProtocollo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property NumeroProtocollo() As Integer
            Get
                Return Me.NumeroProtocolloField
            End Get
            Set
                If (Me.NumeroProtocolloField.Equals(value) <> true) Then
                    Me.NumeroProtocolloField = value
                    Me.RaisePropertyChanged("NumeroProtocollo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required but nullable: a Nothing value is written as a nil element, and reading one back
        ''' yields Nothing rather than an exception. Only a wholly missing element throws.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property DataProtocollo() As Date?
            Get
                Return Me.DataProtocolloField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and compares the dates when
                ' both have one. Assigning Nothing over Nothing therefore raises no event, while
                ' assigning a date over Nothing does.
                If (Me.DataProtocolloField.Equals(value) <> true) Then
                    Me.DataProtocolloField = value
                    Me.RaisePropertyChanged("DataProtocollo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Not IsRequired, so a missing element leaves the property Nothing instead of failing
        ''' deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property Oggetto() As String
            Get
                Return Me.OggettoField
            End Get
            Set
                ' String setters compare instances with ReferenceEquals, not text. Assigning a
                ' different String object with the same characters still replaces the field and
                ' raises PropertyChanged. Assigning Nothing while the field is already Nothing
                ' raises nothing.
                If (Object.ReferenceEquals(Me.OggettoField, value) <> true) Then
                    Me.OggettoField = value
                    Me.RaisePropertyChanged("Oggetto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public Property OggettoBilingue() As String
            Get
                Return Me.OggettoBilingueField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OggettoBilingueField, value) <> true) Then
                    Me.OggettoBilingueField = value
                    Me.RaisePropertyChanged("OggettoBilingue")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public Property Origine() As String
            Get
                Return Me.OrigineField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrigineField, value) <> true) Then
                    Me.OrigineField = value
                    Me.RaisePropertyChanged("Origine")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public Property Classifica() As String
            Get
                Return Me.ClassificaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClassificaField, value) <> true) Then
                    Me.ClassificaField = value
                    Me.RaisePropertyChanged("Classifica")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=8)>  _
        Public Property Classifica_Descrizione() As String
            Get
                Return Me.Classifica_DescrizioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Classifica_DescrizioneField, value) <> true) Then
                    Me.Classifica_DescrizioneField = value
                    Me.RaisePropertyChanged("Classifica_Descrizione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=9)>  _
        Public Property TipoDocumento() As String
            Get
                Return Me.TipoDocumentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoDocumentoField, value) <> true) Then
                    Me.TipoDocumentoField = value
                    Me.RaisePropertyChanged("TipoDocumento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=10)>  _
        Public Property TipoDocumento_Descrizione() As String
            Get
                Return Me.TipoDocumento_DescrizioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoDocumento_DescrizioneField, value) <> true) Then
                    Me.TipoDocumento_DescrizioneField = value
                    Me.RaisePropertyChanged("TipoDocumento_Descrizione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=11)>  _
        Public Property MittenteInterno() As String
            Get
                Return Me.MittenteInternoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MittenteInternoField, value) <> true) Then
                    Me.MittenteInternoField = value
                    Me.RaisePropertyChanged("MittenteInterno")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=12)>  _
        Public Property MittenteInterno_Descrizione() As String
            Get
                Return Me.MittenteInterno_DescrizioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MittenteInterno_DescrizioneField, value) <> true) Then
                    Me.MittenteInterno_DescrizioneField = value
                    Me.RaisePropertyChanged("MittenteInterno_Descrizione")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The setter fires only when a different collection object is assigned. Adding to or
        ''' removing from the existing object's contents raises no PropertyChanged from this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=13)>  _
        Public Property MittentiDestinatari() As VB56Webservice.PelbelixProtocollo.ArrayOfMittenteDestinatarioOut
            Get
                Return Me.MittentiDestinatariField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MittentiDestinatariField, value) <> true) Then
                    Me.MittentiDestinatariField = value
                    Me.RaisePropertyChanged("MittentiDestinatari")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required, nullable member sitting at Order 14 between optional string members. Its
        ''' element must appear in that position in the incoming XML, though it may be nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
        Public Property DataDocumento() As Date?
            Get
                Return Me.DataDocumentoField
            End Get
            Set
                If (Me.DataDocumentoField.Equals(value) <> true) Then
                    Me.DataDocumentoField = value
                    Me.RaisePropertyChanged("DataDocumento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=15)>  _
        Public Property NumeroDocumento() As String
            Get
                Return Me.NumeroDocumentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NumeroDocumentoField, value) <> true) Then
                    Me.NumeroDocumentoField = value
                    Me.RaisePropertyChanged("NumeroDocumento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=16)>  _
        Public Property InCaricoA() As String
            Get
                Return Me.InCaricoAField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InCaricoAField, value) <> true) Then
                    Me.InCaricoAField = value
                    Me.RaisePropertyChanged("InCaricoA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=17)>  _
        Public Property InCaricoA_Descrizione() As String
            Get
                Return Me.InCaricoA_DescrizioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InCaricoA_DescrizioneField, value) <> true) Then
                    Me.InCaricoA_DescrizioneField = value
                    Me.RaisePropertyChanged("InCaricoA_Descrizione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=18)>  _
        Public Property AnnoNumeroData() As String
            Get
                Return Me.AnnoNumeroDataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnnoNumeroDataField, value) <> true) Then
                    Me.AnnoNumeroDataField = value
                    Me.RaisePropertyChanged("AnnoNumeroData")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Short.Equals with a Short argument compares values directly. Assigning the same year
        ''' twice raises the event only the first time.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
        Public Property AnnoPratica() As Short
            Get
                Return Me.AnnoPraticaField
            End Get
            Set
                ' Same guard as the other value-type setters: no field write and no event when the
                ' incoming value equals the stored one.
                If (Me.AnnoPraticaField.Equals(value) <> true) Then
                    Me.AnnoPraticaField = value
                    Me.RaisePropertyChanged("AnnoPratica")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=20)>  _
        Public Property NumeroPratica() As String
            Get
                Return Me.NumeroPraticaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NumeroPraticaField, value) <> true) Then
                    Me.NumeroPraticaField = value
                    Me.RaisePropertyChanged("NumeroPratica")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=21)>  _
        Public Property AnnoNumeroPratica() As String
            Get
                Return Me.AnnoNumeroPraticaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnnoNumeroPraticaField, value) <> true) Then
                    Me.AnnoNumeroPraticaField = value
                    Me.RaisePropertyChanged("AnnoNumeroPratica")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=22)>  _
        Public Property LivelloDiSicurezza() As String
            Get
                Return Me.LivelloDiSicurezzaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LivelloDiSicurezzaField, value) <> true) Then
                    Me.LivelloDiSicurezzaField = value
                    Me.RaisePropertyChanged("LivelloDiSicurezza")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
        Public Property DataEvidenza() As Date?
            Get
                Return Me.DataEvidenzaField
            End Get
            Set
                If (Me.DataEvidenzaField.Equals(value) <> true) Then
                    Me.DataEvidenzaField = value
                    Me.RaisePropertyChanged("DataEvidenza")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=24)>  _
        Public Property DocAllegati() As String
            Get
                Return Me.DocAllegatiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocAllegatiField, value) <> true) Then
                    Me.DocAllegatiField = value
                    Me.RaisePropertyChanged("DocAllegati")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Boolean: an incoming document lacking this element fails to deserialize instead
        ''' of defaulting to False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
        Public Property DocumentoRiservato() As Boolean
            Get
                Return Me.DocumentoRiservatoField
            End Get
            Set
                If (Me.DocumentoRiservatoField.Equals(value) <> true) Then
                    Me.DocumentoRiservatoField = value
                    Me.RaisePropertyChanged("DocumentoRiservato")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IterAttivo is an Integer rather than a Boolean, so any value, not only 0 and 1, passes
        ''' through unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
        Public Property IterAttivo() As Integer
            Get
                Return Me.IterAttivoField
            End Get
            Set
                If (Me.IterAttivoField.Equals(value) <> true) Then
                    Me.IterAttivoField = value
                    Me.RaisePropertyChanged("IterAttivo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' One of several required nullable dates (DataProtocollo, DataDocumento, DataEvidenza,
        ''' DataDiCarico, DataInserimento and the two publication dates). All of them share the same
        ''' nil-versus-missing rule.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
        Public Property DataDiCarico() As Date?
            Get
                Return Me.DataDiCaricoField
            End Get
            Set
                If (Me.DataDiCaricoField.Equals(value) <> true) Then
                    Me.DataDiCaricoField = value
                    Me.RaisePropertyChanged("DataDiCarico")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=28)>  _
        Public Property UtenteDiInserimento() As String
            Get
                Return Me.UtenteDiInserimentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UtenteDiInserimentoField, value) <> true) Then
                    Me.UtenteDiInserimentoField = value
                    Me.RaisePropertyChanged("UtenteDiInserimento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=29)>  _
        Public Property DataInserimento() As Date?
            Get
                Return Me.DataInserimentoField
            End Get
            Set
                If (Me.DataInserimentoField.Equals(value) <> true) Then
                    Me.DataInserimentoField = value
                    Me.RaisePropertyChanged("DataInserimento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=30)>  _
        Public Property Messaggio() As String
            Get
                Return Me.MessaggioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessaggioField, value) <> true) Then
                    Me.MessaggioField = value
                    Me.RaisePropertyChanged("Messaggio")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Reference-type contract member. A Nothing value is still written as a nil element,
        ''' because EmitDefaultValue is left at its default here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=31)>  _
        Public Property Allegati() As VB56Webservice.PelbelixProtocollo.ArrayOfAllegatoOut
            Get
                Return Me.AllegatiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AllegatiField, value) <> true) Then
                    Me.AllegatiField = value
                    Me.RaisePropertyChanged("Allegati")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=32)>  _
        Public Property Impegni() As VB56Webservice.PelbelixProtocollo.ArrayOfImpegnoOut
            Get
                Return Me.ImpegniField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ImpegniField, value) <> true) Then
                    Me.ImpegniField = value
                    Me.RaisePropertyChanged("Impegni")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=33)>  _
        Public Property Accertamenti() As VB56Webservice.PelbelixProtocollo.ArrayOfAccertamentoOut
            Get
                Return Me.AccertamentiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AccertamentiField, value) <> true) Then
                    Me.AccertamentiField = value
                    Me.RaisePropertyChanged("Accertamenti")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=34)>  _
        Public Property CentriDiCosto() As VB56Webservice.PelbelixProtocollo.ArrayOfCentriDiCostoOut
            Get
                Return Me.CentriDiCostoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CentriDiCostoField, value) <> true) Then
                    Me.CentriDiCostoField = value
                    Me.RaisePropertyChanged("CentriDiCosto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=35)>  _
        Public Property Registri() As VB56Webservice.PelbelixProtocollo.ArrayOfRegistroAssegnatoOut
            Get
                Return Me.RegistriField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RegistriField, value) <> true) Then
                    Me.RegistriField = value
                    Me.RaisePropertyChanged("Registri")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The only member that nests an InteropOut. Replacing the whole object raises "Interop",
        ''' but changes to the nested object's own properties raise PropertyChanged on that object,
        ''' not on this one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=36)>  _
        Public Property Interop() As VB56Webservice.PelbelixProtocollo.InteropOut
            Get
                Return Me.InteropField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InteropField, value) <> true) Then
                    Me.InteropField = value
                    Me.RaisePropertyChanged("Interop")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=37)>  _
        Public Property RispostaAlProtocollo() As VB56Webservice.PelbelixProtocollo.RispostaAlProtocolloOut
            Get
                Return Me.RispostaAlProtocolloField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RispostaAlProtocolloField, value) <> true) Then
                    Me.RispostaAlProtocolloField = value
                    Me.RaisePropertyChanged("RispostaAlProtocollo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=38)>  _
        Public Property ProtocolliGenerati() As VB56Webservice.PelbelixProtocollo.ArrayOfProtocolloGeneratoOut
            Get
                Return Me.ProtocolliGeneratiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProtocolliGeneratiField, value) <> true) Then
                    Me.ProtocolliGeneratiField = value
                    Me.RaisePropertyChanged("ProtocolliGenerati")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=39)>  _
        Public Property Corrispondenti() As VB56Webservice.PelbelixProtocollo.ArrayOfCorrispondenteOut
            Get
                Return Me.CorrispondentiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CorrispondentiField, value) <> true) Then
                    Me.CorrispondentiField = value
                    Me.RaisePropertyChanged("Corrispondenti")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Plain optional string at Order 40. Its value is carried as received, with no checking in
        ''' this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=40)>  _
        Public Property Errore() As String
            Get
                Return Me.ErroreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErroreField, value) <> true) Then
                    Me.ErroreField = value
                    Me.RaisePropertyChanged("Errore")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Integer placed after the optional Errore string. A missing element fails
        ''' deserialization even when Errore is filled.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=41)>  _
        Public Property IdPratica() As Integer
            Get
                Return Me.IdPraticaField
            End Get
            Set
                If (Me.IdPraticaField.Equals(value) <> true) Then
                    Me.IdPraticaField = value
                    Me.RaisePropertyChanged("IdPratica")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The start and end publication dates are independent fields. Nothing here checks that one
        ''' precedes the other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=42)>  _
        Public Property DataInizioPubblicazione() As Date?
            Get
                Return Me.DataInizioPubblicazioneField
            End Get
            Set
                If (Me.DataInizioPubblicazioneField.Equals(value) <> true) Then
                    Me.DataInizioPubblicazioneField = value
                    Me.RaisePropertyChanged("DataInizioPubblicazione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=43)>  _
        Public Property DataFinePubblicazione() As Date?
            Get
                Return Me.DataFinePubblicazioneField
            End Get
            Set
                If (Me.DataFinePubblicazioneField.Equals(value) <> true) Then
                    Me.DataFinePubblicazioneField = value
                    Me.RaisePropertyChanged("DataFinePubblicazione")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Last ordered member (Order 44). A member added after it should take Order 45 so existing
        ''' element positions stay unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=44)>  _
        Public Property DatiUtente() As VB56Webservice.PelbelixProtocollo.ArrayOfTabellaUtente
            Get
                Return Me.DatiUtenteField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DatiUtenteField, value) <> true) Then
                    Me.DatiUtenteField = value
                    Me.RaisePropertyChanged("DatiUtente")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Declaring the event makes VB create a hidden delegate field named PropertyChangedEvent,
        ''' which RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every data-property setter in this class. It is Protected, so derived classes
        ''' can raise change notifications with the same logic.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copies the delegate to a local first. If a handler unsubscribes on another thread
            ' between the check and the call, the local copy is still invoked instead of a
            ' reference that has become Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the call is skipped, so setters work
            ' even when nothing listens.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Same pattern as DocumentoOut, under its own contract name in the same XML namespace.
    ''' Changing either string breaks matching with the other side.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="InteropOut", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class InteropOut
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from formatter-based serialization in the same way as the field in
        ''' DocumentoOut.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Every field in this class is a String marked OptionalField, so a formatter stream
        ''' missing any of them still deserializes, with that field left Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceAmministrazioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DenominazioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceAOOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AOOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IndirizzoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IndirizzoTelematicoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LocalizzazioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RiservatoField As String
        
        ''' <summary>
        ''' Collects elements inside the InteropOut XML block that match no member here, and writes
        ''' them back out on serialization.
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
        ''' Has no Order, like Denominazione. DataContractSerializer writes unordered members first,
        ''' sorted alphabetically, so CodiceAmministrazione precedes Denominazione, and both precede
        ''' CodiceAOO.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        ''' Unordered and not required: a missing element leaves Nothing. Giving it an Order value
        ''' would move it behind the ordered members on the wire.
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
        ''' No member uses Order 1. Only the relative order matters, so this gap changes nothing in
        ''' the output.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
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
        
        ''' <summary>
        ''' EmitDefaultValue:=false omits the element entirely when the value is Nothing. Every
        ''' other member here writes a nil element instead. A reader therefore sees no AOO element
        ''' at all for an unset value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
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
        ''' Ordinary ordered string member. Like the rest of this class, it carries no IsRequired,
        ''' so absent elements deserialize as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public Property IndirizzoTelematico() As String
            Get
                Return Me.IndirizzoTelematicoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IndirizzoTelematicoField, value) <> true) Then
                    Me.IndirizzoTelematicoField = value
                    Me.RaisePropertyChanged("IndirizzoTelematico")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public Property Localizzazione() As String
            Get
                Return Me.LocalizzazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LocalizzazioneField, value) <> true) Then
                    Me.LocalizzazioneField = value
                    Me.RaisePropertyChanged("Localizzazione")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Riservato is a String here, while the similar flag in DocumentoOut, DocumentoRiservato,
        ''' is a Boolean. Any text is accepted and stored as is.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public Property Riservato() As String
            Get
                Return Me.RiservatoField
            End Get
            Set
                ' Same reference comparison as the other string setters: a distinct String
                ' instance with equal text still raises "Riservato".
                If (Object.ReferenceEquals(Me.RiservatoField, value) <> true) Then
                    Me.RiservatoField = value
                    Me.RaisePropertyChanged("Riservato")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Creates the hidden PropertyChangedEvent field for this class. Subscribers of a
        ''' DocumentoOut do not receive these notifications.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Local copy of the delegate so a concurrent unsubscribe cannot turn the later call
            ' into a null invocation.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Sender is the InteropOut instance itself, and the argument carries the literal
                ' property name passed by the setter.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
