' Defines the data contracts for a ProtocolloIn message: a record of text fields plus two lists,
' one of MittenteDestinatarioIn parties and one of AllegatoIn attachments. The serializer walks
' the graph from ProtocolloIn into MittentiDestinatari and Allegati, and from each party into its
' own Recapiti list. Every scalar, including dates, years and counts, is carried as a string, and
' nothing here parses or checks its format. Each setter stores the value and raises
' PropertyChanged only when the new value is a different reference. Elements the contracts do not
' declare are kept in ExtensionData.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization

Namespace PelbelixProtocollo
    
    ''' <summary>
    ''' The class carries both Serializable and DataContract. The data contract serializer reads and
    ''' writes only the DataMember properties below, while the [Serializable] formatters copy the
    ''' private fields directly.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Serializable(),  _
     DataContractAttribute(Name:="ProtocolloIn", [Namespace]:="http://tempuri.org/")>  _
    Public Class ProtocolloIn
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unknown elements from an incoming message land here. Keeping them lets the object be
        ''' written back with those elements intact, and NonSerialized keeps them out of the binary
        ''' path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Every backing field in this class is marked OptionalField, so a binary stream missing
        ''' any of them still loads and leaves the missing ones Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataProtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumProtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClassificaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoDocumentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OggettoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OggettoBilingueField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrigineField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MittenteInternoField As String
        
        ''' <summary>
        ''' Typed as the collection subclass rather than a bare List(Of MittenteDestinatarioIn).
        ''' This way its collection contract name and the "item" element name apply when the list is
        ''' written.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MittentiDestinatariField As ArrayOfMittenteDestinatarioIn
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AggiornaAnagraficheField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InCaricoAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnnoPraticaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroPraticaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataDocumentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroDocumentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroAllegatiField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataEvidField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OggettoStandardField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UtenteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RuoloField As String
        
        ''' <summary>
        ''' Holds the attachment list. Its length is not tied to NumeroAllegati.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AllegatiField As ArrayOfAllegatoIn
        
        ''' <summary>
        ''' Browsable(false) hides this from designer property grids. Unlike the data properties,
        ''' its setter has no change test and raises no event.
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
        ''' Data, DataProt and NumProt carry no Order. The serializer therefore writes them first,
        ''' sorted by name (Data, DataProt, NumProt), ahead of every ordered member.
        ''' </summary>
        <DataMemberAttribute()>  _
        Public Property Data() As String
            Get
                Return Me.DataField
            End Get
            Set
                ' Same-reference assignments are skipped. Setting Data to the string it already
                ' holds, or Nothing over Nothing, raises no event.
                If (Object.ReferenceEquals(Me.DataField, value) <> true) Then
                    Me.DataField = value
                    ' The name passed must match the property name exactly. Listeners filter on
                    ' it, and nothing checks the literal at compile time.
                    Me.RaisePropertyChanged("Data")
                End If
            End Set
        End Property
        
        <DataMemberAttribute()>  _
        Public Property DataProt() As String
            Get
                Return Me.DataProtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataProtField, value) <> true) Then
                    Me.DataProtField = value
                    Me.RaisePropertyChanged("DataProt")
                End If
            End Set
        End Property
        
        <DataMemberAttribute()>  _
        Public Property NumProt() As String
            Get
                Return Me.NumProtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NumProtField, value) <> true) Then
                    Me.NumProtField = value
                    Me.RaisePropertyChanged("NumProt")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 makes Classifica the fourth element, right after the three unordered members.
        ''' The ordered members here run 3 to 21 without gaps, so each one's position is its Order
        ''' plus one. The serializer reads elements in this sequence, and an element sent out of
        ''' place is not bound to its property.
        ''' </summary>
        <DataMemberAttribute(Order:=3)>  _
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
        
        ''' <summary>
        ''' Order 4 makes TipoDocumento the fifth element. It is plain text with no check against
        ''' any list of document types.
        ''' </summary>
        <DataMemberAttribute(Order:=4)>  _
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
        
        ''' <summary>
        ''' Order 5 makes Oggetto the sixth element. It is stored independently of OggettoBilingue
        ''' and OggettoStandard.
        ''' </summary>
        <DataMemberAttribute(Order:=5)>  _
        Public Property Oggetto() As String
            Get
                Return Me.OggettoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OggettoField, value) <> true) Then
                    Me.OggettoField = value
                    Me.RaisePropertyChanged("Oggetto")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 6 makes OggettoBilingue the seventh element. Setting it never changes Oggetto, nor
        ''' the other way round.
        ''' </summary>
        <DataMemberAttribute(Order:=6)>  _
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
        
        ''' <summary>
        ''' Order 7 makes Origine the eighth element, kept as text exactly as assigned.
        ''' </summary>
        <DataMemberAttribute(Order:=7)>  _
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
        
        ''' <summary>
        ''' Order 8 makes MittenteInterno the ninth element. It is a single string, separate from
        ''' the MittentiDestinatari list that follows.
        ''' </summary>
        <DataMemberAttribute(Order:=8)>  _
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
        
        ''' <summary>
        ''' Order 9 makes the party list the tenth element. It is written as one element whose
        ''' children are each named "item". A Nothing list is written as a nil element, while an
        ''' empty list is written as an element with no children.
        ''' </summary>
        <DataMemberAttribute(Order:=9)>  _
        Public Property MittentiDestinatari() As ArrayOfMittenteDestinatarioIn
            Get
                Return Me.MittentiDestinatariField
            End Get
            Set
                ' Only replacing the list instance is detected. Adding or removing
                ' MittenteDestinatarioIn items in the list already assigned raises no
                ' PropertyChanged.
                If (Object.ReferenceEquals(Me.MittentiDestinatariField, value) <> true) Then
                    Me.MittentiDestinatariField = value
                    Me.RaisePropertyChanged("MittentiDestinatari")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 10 makes AggiornaAnagrafiche the eleventh element. It stays a string; no boolean
        ''' conversion happens here.
        ''' </summary>
        <DataMemberAttribute(Order:=10)>  _
        Public Property AggiornaAnagrafiche() As String
            Get
                Return Me.AggiornaAnagraficheField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AggiornaAnagraficheField, value) <> true) Then
                    Me.AggiornaAnagraficheField = value
                    Me.RaisePropertyChanged("AggiornaAnagrafiche")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 11 makes InCaricoA the twelfth element.
        ''' </summary>
        <DataMemberAttribute(Order:=11)>  _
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
        
        ''' <summary>
        ''' Order 12 makes AnnoPratica the thirteenth element. Being text, a value such as "007"
        ''' keeps its leading zeros rather than becoming 7.
        ''' </summary>
        <DataMemberAttribute(Order:=12)>  _
        Public Property AnnoPratica() As String
            Get
                Return Me.AnnoPraticaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnnoPraticaField, value) <> true) Then
                    Me.AnnoPraticaField = value
                    Me.RaisePropertyChanged("AnnoPratica")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 13 makes NumeroPratica the fourteenth element, also text, so its digits pass
        ''' through unchanged.
        ''' </summary>
        <DataMemberAttribute(Order:=13)>  _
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
        
        ''' <summary>
        ''' Order 14 makes DataDocumento the fifteenth element. The date travels as a string in
        ''' whatever format the caller used.
        ''' </summary>
        <DataMemberAttribute(Order:=14)>  _
        Public Property DataDocumento() As String
            Get
                Return Me.DataDocumentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataDocumentoField, value) <> true) Then
                    Me.DataDocumentoField = value
                    Me.RaisePropertyChanged("DataDocumento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 15 makes NumeroDocumento the sixteenth element.
        ''' </summary>
        <DataMemberAttribute(Order:=15)>  _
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
        
        ''' <summary>
        ''' Order 16 makes NumeroAllegati the seventeenth element. Nothing here keeps this text in
        ''' step with the number of items in Allegati, so the two can disagree.
        ''' </summary>
        <DataMemberAttribute(Order:=16)>  _
        Public Property NumeroAllegati() As String
            Get
                Return Me.NumeroAllegatiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NumeroAllegatiField, value) <> true) Then
                    Me.NumeroAllegatiField = value
                    Me.RaisePropertyChanged("NumeroAllegati")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 17 makes DataEvid the eighteenth element, carried as an unparsed string like the
        ''' other dates.
        ''' </summary>
        <DataMemberAttribute(Order:=17)>  _
        Public Property DataEvid() As String
            Get
                Return Me.DataEvidField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataEvidField, value) <> true) Then
                    Me.DataEvidField = value
                    Me.RaisePropertyChanged("DataEvid")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 18 makes OggettoStandard the nineteenth element, independent of Oggetto.
        ''' </summary>
        <DataMemberAttribute(Order:=18)>  _
        Public Property OggettoStandard() As String
            Get
                Return Me.OggettoStandardField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OggettoStandardField, value) <> true) Then
                    Me.OggettoStandardField = value
                    Me.RaisePropertyChanged("OggettoStandard")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 19 makes Utente the twentieth element.
        ''' </summary>
        <DataMemberAttribute(Order:=19)>  _
        Public Property Utente() As String
            Get
                Return Me.UtenteField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UtenteField, value) <> true) Then
                    Me.UtenteField = value
                    Me.RaisePropertyChanged("Utente")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 20 makes Ruolo the twenty-first element.
        ''' </summary>
        <DataMemberAttribute(Order:=20)>  _
        Public Property Ruolo() As String
            Get
                Return Me.RuoloField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RuoloField, value) <> true) Then
                    Me.RuoloField = value
                    Me.RaisePropertyChanged("Ruolo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 21 makes Allegati the twenty-second and last element, so the attachment list
        ''' follows every scalar field.
        ''' </summary>
        <DataMemberAttribute(Order:=21)>  _
        Public Property Allegati() As ArrayOfAllegatoIn
            Get
                Return Me.AllegatiField
            End Get
            Set
                ' As with MittentiDestinatari, only swapping the whole list raises an event. Item
                ' changes inside it do not.
                If (Object.ReferenceEquals(Me.AllegatiField, value) <> true) Then
                    Me.AllegatiField = value
                    Me.RaisePropertyChanged("Allegati")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise the event for its own properties. Every setter
        ''' in this class passes its own property name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The local copy lets a handler detach concurrently without the invocation below
            ' hitting a null delegate.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Inherits all list behaviour from List(Of MittenteDestinatarioIn). The contract only renames
    ''' the collection and writes each entry as an element named "item".
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Serializable(),  _
     CollectionDataContractAttribute(Name:="ArrayOfMittenteDestinatarioIn", [Namespace]:="http://tempuri.org/", ItemName:="item")>  _
    Public Class ArrayOfMittenteDestinatarioIn
        Inherits System.Collections.Generic.List(Of MittenteDestinatarioIn)
        
    End Class
    
    ''' <summary>
    ''' The same pattern for attachments: each AllegatoIn entry is written as an "item" element
    ''' under the ArrayOfAllegatoIn contract name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Serializable(),  _
     CollectionDataContractAttribute(Name:="ArrayOfAllegatoIn", [Namespace]:="http://tempuri.org/", ItemName:="item")>  _
    Public Class ArrayOfAllegatoIn
        Inherits System.Collections.Generic.List(Of AllegatoIn)
        
    End Class
    
    ''' <summary>
    ''' Describes one party in the ProtocolloIn party list with the same setter, event and
    ''' extension-data pattern as ProtocolloIn. It also owns its own Recapiti list.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Serializable(),  _
     DataContractAttribute(Name:="MittenteDestinatarioIn", [Namespace]:="http://tempuri.org/")>  _
    Public Class MittenteDestinatarioIn
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps elements this contract does not declare, separately for each party, so they
        ''' survive a round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceFiscaleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CognomeNomeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NomeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IndirizzoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LocalitaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceComuneResidenzaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataNascitaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceComuneNascitaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NazionalitaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataInvio_DataProtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Spese_NProtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MezzoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataRicevimentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoSoggField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoPersonaField As String
        
        ''' <summary>
        ''' The nested contact list. Like the other lists, it may be Nothing, empty or filled.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecapitiField As ArrayOfRecapitoIn
        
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
        ''' CodiceFiscale, CognomeNome and Nome have no Order. They are written first, sorted by
        ''' name in that same sequence, before Indirizzo.
        ''' </summary>
        <DataMemberAttribute()>  _
        Public Property CodiceFiscale() As String
            Get
                Return Me.CodiceFiscaleField
            End Get
            Set
                ' Reference comparison: an equal string from a different instance still fires
                ' PropertyChanged for CodiceFiscale.
                If (Object.ReferenceEquals(Me.CodiceFiscaleField, value) <> true) Then
                    Me.CodiceFiscaleField = value
                    Me.RaisePropertyChanged("CodiceFiscale")
                End If
            End Set
        End Property
        
        <DataMemberAttribute()>  _
        Public Property CognomeNome() As String
            Get
                Return Me.CognomeNomeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CognomeNomeField, value) <> true) Then
                    Me.CognomeNomeField = value
                    Me.RaisePropertyChanged("CognomeNome")
                End If
            End Set
        End Property
        
        <DataMemberAttribute()>  _
        Public Property Nome() As String
            Get
                Return Me.NomeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NomeField, value) <> true) Then
                    Me.NomeField = value
                    Me.RaisePropertyChanged("Nome")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 makes Indirizzo the fourth element of a party. With 3 unordered members and
        ''' Orders 3 to 15, position is Order plus one, giving 16 elements in all.
        ''' </summary>
        <DataMemberAttribute(Order:=3)>  _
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
        
        <DataMemberAttribute(Order:=4)>  _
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
        
        <DataMemberAttribute(Order:=5)>  _
        Public Property CodiceComuneResidenza() As String
            Get
                Return Me.CodiceComuneResidenzaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceComuneResidenzaField, value) <> true) Then
                    Me.CodiceComuneResidenzaField = value
                    Me.RaisePropertyChanged("CodiceComuneResidenza")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 6 makes DataNascita the seventh element. The birth date is unparsed text.
        ''' </summary>
        <DataMemberAttribute(Order:=6)>  _
        Public Property DataNascita() As String
            Get
                Return Me.DataNascitaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataNascitaField, value) <> true) Then
                    Me.DataNascitaField = value
                    Me.RaisePropertyChanged("DataNascita")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(Order:=7)>  _
        Public Property CodiceComuneNascita() As String
            Get
                Return Me.CodiceComuneNascitaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceComuneNascitaField, value) <> true) Then
                    Me.CodiceComuneNascitaField = value
                    Me.RaisePropertyChanged("CodiceComuneNascita")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(Order:=8)>  _
        Public Property Nazionalita() As String
            Get
                Return Me.NazionalitaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NazionalitaField, value) <> true) Then
                    Me.NazionalitaField = value
                    Me.RaisePropertyChanged("Nazionalita")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 9 makes DataInvio_DataProt the tenth element, a single string.
        ''' </summary>
        <DataMemberAttribute(Order:=9)>  _
        Public Property DataInvio_DataProt() As String
            Get
                Return Me.DataInvio_DataProtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataInvio_DataProtField, value) <> true) Then
                    Me.DataInvio_DataProtField = value
                    Me.RaisePropertyChanged("DataInvio_DataProt")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 10 makes Spese_NProt the eleventh element, also a single string.
        ''' </summary>
        <DataMemberAttribute(Order:=10)>  _
        Public Property Spese_NProt() As String
            Get
                Return Me.Spese_NProtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Spese_NProtField, value) <> true) Then
                    Me.Spese_NProtField = value
                    Me.RaisePropertyChanged("Spese_NProt")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(Order:=11)>  _
        Public Property Mezzo() As String
            Get
                Return Me.MezzoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MezzoField, value) <> true) Then
                    Me.MezzoField = value
                    Me.RaisePropertyChanged("Mezzo")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(Order:=12)>  _
        Public Property DataRicevimento() As String
            Get
                Return Me.DataRicevimentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataRicevimentoField, value) <> true) Then
                    Me.DataRicevimentoField = value
                    Me.RaisePropertyChanged("DataRicevimento")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(Order:=13)>  _
        Public Property TipoSogg() As String
            Get
                Return Me.TipoSoggField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoSoggField, value) <> true) Then
                    Me.TipoSoggField = value
                    Me.RaisePropertyChanged("TipoSogg")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(Order:=14)>  _
        Public Property TipoPersona() As String
            Get
                Return Me.TipoPersonaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoPersonaField, value) <> true) Then
                    Me.TipoPersonaField = value
                    Me.RaisePropertyChanged("TipoPersona")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 15 makes Recapiti the sixteenth and final element of each party.
        ''' </summary>
        <DataMemberAttribute(Order:=15)>  _
        Public Property Recapiti() As ArrayOfRecapitoIn
            Get
                Return Me.RecapitiField
            End Get
            Set
                ' Replacing the list raises the event. Changing the items of the current list does
                ' not.
                If (Object.ReferenceEquals(Me.RecapitiField, value) <> true) Then
                    Me.RecapitiField = value
                    Me.RaisePropertyChanged("Recapiti")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same local-copy pattern as in ProtocolloIn, so a concurrent unsubscribe cannot cause
            ' a null call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
