' Declares two In/Out pairs of data contracts, ModificaProtocolloIn with ModificaProtocolloOut and
' CreaCopieIn with CreaCopieOut, plus UODestinataria and its ArrayOfUODestinataria list, all
' serialized by DataContractSerializer as XML in one shared contract namespace. Every class except
' the list type keeps its values in private backing fields. Its properties' setters store a new
' value and raise PropertyChanged only when the new value differs from the stored one. Each of
' these classes also keeps unrecognized XML elements in ExtensionData, so they survive a
' read-modify-write round trip. All request values apart from the two list-valued members are
' plain strings, so no parsing or validation happens here; the only Integer members are the two
' identifiers in the Out classes, and both are marked required. DataMember Order values fix the
' XML element sequence, which the serializer on the other end has to match.
Imports VB56Webservice
Imports System
Imports System.Runtime.Serialization
Imports System.ComponentModel


Namespace PelbelixProtocollo
    
    ''' <summary>
    ''' Request contract in which every member is an optional string except MittentiDestinatari, and
    ''' no member is IsRequired, so a partly filled instance serializes without error and unset
    ''' strings are written as nil elements. DebuggerStepThrough makes the debugger step over the
    ''' accessors of this class during step-into.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ModificaProtocolloIn", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class ModificaProtocolloIn
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps formatter-based serialization from writing this field.
        ''' DataContractSerializer fills and writes it through the IExtensibleDataObject interface
        ''' instead, holding any elements of the incoming XML that match no DataMember in this
        ''' class.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter-based deserializer accept a stream that lacks this field,
        ''' leaving it Nothing; the same attribute sits on every string and list field in these
        ''' classes, but not on the two Integer fields.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdDocumentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnnoProtocolloField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroProtocolloField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField As String
        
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
        ''' Holds the list object by reference; adding or removing entries inside it changes no
        ''' field here, so such edits raise no PropertyChanged for MittentiDestinatari.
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
        Private UtenteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RuoloField As String
        
        ''' <summary>
        ''' Browsable(false) hides this member from property grids and designers. Setting it to
        ''' Nothing before serializing again drops the unknown elements that were read in with the
        ''' object, so callers normally leave it untouched.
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
        ''' No Order is given, so this member takes the default order and is written before every
        ''' member with an explicit Order, which makes IdDocumento the first element of this
        ''' contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdDocumento() As String
            Get
                Return Me.IdDocumentoField
            End Get
            Set
                ' The test is reference identity, not string equality. Assigning a different
                ' String instance with the same text, such as a newly built "12" over an existing
                ' "12", still stores it and raises PropertyChanged; assigning the very same
                ' instance, or Nothing over Nothing, raises nothing.
                If (Object.ReferenceEquals(Me.IdDocumentoField, value) <> true) Then
                    Me.IdDocumentoField = value
                    ' The event fires after the field is updated, so a handler that reads
                    ' IdDocumento sees the new value.
                    Me.RaisePropertyChanged("IdDocumento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Orders 1 to 20 on the following members set the sequence after IdDocumento. Renumbering
        ''' a member or inserting a new one moves its element, and a receiver that expects the old
        ''' sequence may treat the moved element as unknown instead of matching it to its member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property AnnoProtocollo() As String
            Get
                Return Me.AnnoProtocolloField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnnoProtocolloField, value) <> true) Then
                    Me.AnnoProtocolloField = value
                    Me.RaisePropertyChanged("AnnoProtocollo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property NumeroProtocollo() As String
            Get
                Return Me.NumeroProtocolloField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NumeroProtocolloField, value) <> true) Then
                    Me.NumeroProtocolloField = value
                    Me.RaisePropertyChanged("NumeroProtocollo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Data, like AnnoProtocollo and NumeroProtocollo, is carried as free text, so any date or
        ''' number format is left to the code on either side of the call.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property Data() As String
            Get
                Return Me.DataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataField, value) <> true) Then
                    Me.DataField = value
                    Me.RaisePropertyChanged("Data")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=8)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=9)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=10)>  _
        Public Property MittentiDestinatari() As ArrayOfMittenteDestinatarioIn
            Get
                Return Me.MittentiDestinatariField
            End Get
            Set
                ' Assigning a new list instance raises the event. Assigning the same instance
                ' again does not, even if its contents have changed since it was first set.
                If (Object.ReferenceEquals(Me.MittentiDestinatariField, value) <> true) Then
                    Me.MittentiDestinatariField = value
                    Me.RaisePropertyChanged("MittentiDestinatari")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=11)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=12)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=13)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=14)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=15)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=16)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=17)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=18)>  _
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
        ''' Utente and Ruolo close the sequence at Orders 19 and 20, and the same pair closes
        ''' CreaCopieIn at Orders 5 and 6.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=19)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=20)>  _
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
        ''' Raised synchronously from the setters, on the thread that assigns the property. A
        ''' handler that assigns a different value to the same property re-enters the setter and
        ''' raises the event again.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Single point for change notification; it is Protected so a derived class can raise the
        ''' event for its own members. RaiseEvent does nothing when no handler is attached, so no
        ''' null check is needed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply contract in which IdDocumento is an Integer marked IsRequired, while Messaggio and
    ''' Errore are optional strings. Reading a reply whose XML lacks IdDocumento makes
    ''' DataContractSerializer throw instead of defaulting the value to 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ModificaProtocolloOut", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class ModificaProtocolloOut
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Unlike the string fields, this field is not marked OptionalField for formatter-based
        ''' serialization, and it starts at 0 until it is set.
        ''' </summary>
        Private IdDocumentoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessaggioField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErroreField As String
        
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
        ''' IsRequired also means the element is always written, so a reply built without setting
        ''' IdDocumento sends 0. This member is Integer while ModificaProtocolloIn.IdDocumento is a
        ''' String, so moving the value between them needs a conversion, for example
        ''' Integer.Parse("42") giving 42 or 42.ToString() giving "42".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdDocumento() As Integer
            Get
                Return Me.IdDocumentoField
            End Get
            Set
                ' Integer comparison is by value. Setting 7 over 7 raises no event, and neither
                ' does setting 0 on a new instance, because the field already starts at 0.
                If (Me.IdDocumentoField.Equals(value) <> true) Then
                    Me.IdDocumentoField = value
                    Me.RaisePropertyChanged("IdDocumento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Messaggio and IdDocumento both use the default order, so they are written
        ''' alphabetically, IdDocumento then Messaggio. Errore follows at Order 2, and no member
        ''' uses Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        ''' Messaggio and Errore are independent strings; nothing here fills one from the other or
        ''' requires that only one of them be set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Declared again in each class rather than shared, because every class inherits directly
        ''' from Object and implements INotifyPropertyChanged on its own.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Request contract holding three identifying strings, a FascicolaConOriginale string, the
    ''' UODestinatarie list and the Utente/Ruolo pair. No member is IsRequired, so any subset can be
    ''' filled before serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreaCopieIn", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class CreaCopieIn
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdDocumentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnnoProtocolloField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroProtocolloField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FascicolaConOriginaleField As String
        
        ''' <summary>
        ''' List of UODestinataria entries, written through the ArrayOfUODestinataria collection
        ''' contract declared below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UODestinatarieField As ArrayOfUODestinataria
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UtenteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RuoloField As String
        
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
        Public Property IdDocumento() As String
            Get
                Return Me.IdDocumentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdDocumentoField, value) <> true) Then
                    Me.IdDocumentoField = value
                    Me.RaisePropertyChanged("IdDocumento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The leading members match ModificaProtocolloIn in name and position: IdDocumento by
        ''' default order, then AnnoProtocollo at 1 and NumeroProtocollo at 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property AnnoProtocollo() As String
            Get
                Return Me.AnnoProtocolloField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnnoProtocolloField, value) <> true) Then
                    Me.AnnoProtocolloField = value
                    Me.RaisePropertyChanged("AnnoProtocollo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property NumeroProtocollo() As String
            Get
                Return Me.NumeroProtocolloField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NumeroProtocolloField, value) <> true) Then
                    Me.NumeroProtocolloField = value
                    Me.RaisePropertyChanged("NumeroProtocollo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property FascicolaConOriginale() As String
            Get
                Return Me.FascicolaConOriginaleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FascicolaConOriginaleField, value) <> true) Then
                    Me.FascicolaConOriginaleField = value
                    Me.RaisePropertyChanged("FascicolaConOriginale")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With EmitDefaultValue false, a Nothing UODestinatarie leaves the element out of the XML
        ''' entirely, whereas the string members with default settings are written as nil elements.
        ''' An empty but non-Nothing list is still written, as an element with no item children.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property UODestinatarie() As ArrayOfUODestinataria
            Get
                Return Me.UODestinatarieField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UODestinatarieField, value) <> true) Then
                    Me.UODestinatarieField = value
                    Me.RaisePropertyChanged("UODestinatarie")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Collection contract that writes each UODestinataria as a child element named item, in list
    ''' order, inside the ArrayOfUODestinataria element. Because it is a List(Of UODestinataria),
    ''' Add, Remove and indexing work as usual, and none of them raises PropertyChanged on the
    ''' owning CreaCopieIn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfUODestinataria", [Namespace]:="http://tempuri.org/", ItemName:="item"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfUODestinataria
        Inherits System.Collections.Generic.List(Of UODestinataria)
    End Class
    
    ''' <summary>
    ''' A single list entry made of four strings, Carico, TipoUO, Data and NumeroCopie. NumeroCopie
    ''' is kept as text, so a value such as "3" is neither parsed nor range-checked here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UODestinataria", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class UODestinataria
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CaricoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoUOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroCopieField As String
        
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
        ''' Carico and TipoUO both lack an Order, so they are written first and alphabetically,
        ''' Carico then TipoUO. Data follows at Order 2 and NumeroCopie at Order 3, and no member
        ''' uses Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Carico() As String
            Get
                Return Me.CaricoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CaricoField, value) <> true) Then
                    Me.CaricoField = value
                    Me.RaisePropertyChanged("Carico")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoUO() As String
            Get
                Return Me.TipoUOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoUOField, value) <> true) Then
                    Me.TipoUOField = value
                    Me.RaisePropertyChanged("TipoUO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property Data() As String
            Get
                Return Me.DataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataField, value) <> true) Then
                    Me.DataField = value
                    Me.RaisePropertyChanged("Data")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property NumeroCopie() As String
            Get
                Return Me.NumeroCopieField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NumeroCopieField, value) <> true) Then
                    Me.NumeroCopieField = value
                    Me.RaisePropertyChanged("NumeroCopie")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply contract whose elements are written as Messaggio (default order), Errore (1), the
    ''' required Integer IdDocumentoSorgente (2) and the CopieCreate list (3).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreaCopieOut", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class CreaCopieOut
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessaggioField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErroreField As String
        
        ''' <summary>
        ''' Integer without OptionalField, backing the IsRequired member below; it holds 0 until
        ''' assigned.
        ''' </summary>
        Private IdDocumentoSorgenteField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CopieCreateField As ArrayOfCopiaCreata
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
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
        ''' Because of IsRequired, DataContractSerializer throws when reading a CreaCopieOut whose
        ''' XML has no IdDocumentoSorgente element. When writing, it always emits one, sending 0 if
        ''' the member was never assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property IdDocumentoSorgente() As Integer
            Get
                Return Me.IdDocumentoSorgenteField
            End Get
            Set
                ' Value comparison through Integer.Equals, unlike the reference test used by the
                ' String and list setters.
                If (Me.IdDocumentoSorgenteField.Equals(value) <> true) Then
                    Me.IdDocumentoSorgenteField = value
                    Me.RaisePropertyChanged("IdDocumentoSorgente")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Changes to the CopieCreate list are detected only when a new instance is assigned; its
        ''' element type and contents come from ArrayOfCopiaCreata and are not examined here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property CopieCreate() As ArrayOfCopiaCreata
            Get
                Return Me.CopieCreateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CopieCreateField, value) <> true) Then
                    Me.CopieCreateField = value
                    Me.RaisePropertyChanged("CopieCreate")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name is passed to subscribers exactly as given and is not checked against the
        ''' class's members, so each setter must pass the literal name of its own property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
