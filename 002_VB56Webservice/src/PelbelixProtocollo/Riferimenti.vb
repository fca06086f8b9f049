Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace PelbelixProtocollo
    ''' <summary>
    ''' The contract Name and Namespace, not the class name, decide the XML element names on the
    ''' wire, so both must match what the service expects. When a class carries both DataContract
    ''' and Serializable, DataContractSerializer follows the DataContract rules.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataContractAttribute(Name:="NuoviAllegati", [Namespace]:="http://tempuri.org/"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class NuoviAllegati
        Inherits Object
        Implements Global.System.Runtime.Serialization.IExtensibleDataObject, Global.System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps the extension bag out of Serializable-style (binary) serialization.
        ''' DataContractSerializer fills it through IExtensibleDataObject instead.
        ''' </summary>
        <Global.System.NonSerializedAttribute()> _
        Private extensionDataField As Global.System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this field still deserialize, leaving the
        ''' field Nothing. The same holds for each field below that carries the attribute.
        ''' </summary>
        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private idDocField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private annoProtField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private numProtField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private utenteField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ruoloField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private AllegatiField As ArrayOfAllegatoIn

        ''' <summary>
        ''' Holds any XML elements the serializer read but could not map to a member. It writes them
        ''' back out when the object is serialized again. Browsable(False) hides it from property
        ''' grids.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(False)> _
        Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As Global.System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' EmitDefaultValue:=False means a Nothing value is left out of the XML entirely rather
        ''' than sent as a nil element. With no Order this member sorts ahead of the numbered ones.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)> _
        Public Property idDoc() As String
            Get
                Return Me.idDocField
            End Get
            Set(ByVal value As String)
                ' The change test compares references, not text. Assigning the same string
                ' instance does nothing, but assigning an equal string built separately (for
                ' example "12" read twice from input) still stores it and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.idDocField, value) <> True) Then
                    Me.idDocField = value
                    Me.RaisePropertyChanged("idDoc")
                End If
            End Set
        End Property

        ''' <summary>
        ''' DataContractSerializer writes members by ascending Order, then alphabetically within one
        ''' Order value. Here that gives idDoc, annoProt, numProt, utente, ruolo, Allegati.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)> _
        Public Property annoProt() As String
            Get
                Return Me.annoProtField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.annoProtField, value) <> True) Then
                    Me.annoProtField = value
                    Me.RaisePropertyChanged("annoProt")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)> _
        Public Property numProt() As String
            Get
                Return Me.numProtField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.numProtField, value) <> True) Then
                    Me.numProtField = value
                    Me.RaisePropertyChanged("numProt")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)> _
        Public Property utente() As String
            Get
                Return Me.utenteField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.utenteField, value) <> True) Then
                    Me.utenteField = value
                    Me.RaisePropertyChanged("utente")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=4)> _
        Public Property ruolo() As String
            Get
                Return Me.ruoloField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.ruoloField, value) <> True) Then
                    Me.ruoloField = value
                    Me.RaisePropertyChanged("ruolo")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Unlike the string members above, Allegati keeps the default EmitDefaultValue. A Nothing
        ''' collection is still written, as a nil element.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(Order:=5)> _
        Public Property Allegati() As ArrayOfAllegatoIn
            Get
                Return Me.AllegatiField
            End Get
            Set(ByVal value As ArrayOfAllegatoIn)
                ' Only a different collection instance counts as a change. Adding or removing
                ' items inside the existing ArrayOfAllegatoIn raises no PropertyChanged from this
                ' class.
                If (Object.ReferenceEquals(Me.AllegatiField, value) <> True) Then
                    Me.AllegatiField = value
                    Me.RaisePropertyChanged("Allegati")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Listeners attach here to hear about property changes. The argument carries only the
        ''' property name, so a handler must read the new value back from the object.
        ''' </summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Every setter funnels through this method with its own property name. RaiseEvent in VB
        ''' does nothing when no handler is attached, so no null check is needed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Holds the result of a login call: the user, the role, the authentication flag and the
    ''' message and error texts. Instances are normally created by the serializer from a reply and
    ''' then read by the caller.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataContractAttribute(Name:="LoginOut", [Namespace]:="http://tempuri.org/"), _
         Global.System.SerializableAttribute(), _
         Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class LoginOut
        Inherits Object
        Implements Global.System.Runtime.Serialization.IExtensibleDataObject, Global.System.ComponentModel.INotifyPropertyChanged

        <Global.System.NonSerializedAttribute()> _
        Private extensionDataField As Global.System.Runtime.Serialization.ExtensionDataObject

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private UtenteField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private RuoloField As String

        ''' <summary>
        ''' No OptionalField here, because a Boolean is never Nothing. A binary stream missing this
        ''' field fails to deserialize, unlike the string fields.
        ''' </summary>
        Private AutenticatoField As Boolean

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private MessaggioField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ErroreField As String


        ''' <summary>
        ''' Same extension bag as in NuoviAllegati. It lets LoginOut tolerate extra elements the
        ''' service may add to its reply.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(False)>
        Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject _
                        Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As Global.System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property


        ''' <summary>
        ''' This class omits EmitDefaultValue:=False, so a Nothing Utente is written as a nil
        ''' element rather than dropped. It has no Order, so it comes first.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Utente() As String
            Get
                Return Me.UtenteField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.UtenteField, value) <> True) Then
                    Me.UtenteField = value
                    Me.RaisePropertyChanged("Utente")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(Order:=1)>
        Public Property Ruolo() As String
            Get
                Return Me.RuoloField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.RuoloField, value) <> True) Then
                    Me.RuoloField = value
                    Me.RaisePropertyChanged("Ruolo")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IsRequired:=True makes deserialization throw if the reply has no Autenticato element. A
        ''' missing element is never read as False.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=2)>
        Public Property Autenticato() As Boolean
            Get
                Return Me.AutenticatoField
            End Get
            Set(ByVal value As Boolean)
                ' Value comparison for the Boolean. Setting True twice raises PropertyChanged only
                ' on the first assignment, and setting False on a fresh instance raises nothing.
                If (Me.AutenticatoField.Equals(value) <> True) Then
                    Me.AutenticatoField = value
                    Me.RaisePropertyChanged("Autenticato")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(Order:=3)>
        Public Property Messaggio() As String
            Get
                Return Me.MessaggioField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.MessaggioField, value) <> True) Then
                    Me.MessaggioField = value
                    Me.RaisePropertyChanged("Messaggio")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Errore is a plain string carried next to Messaggio. Nothing in this class sets either
        ''' one from the other or checks them against Autenticato.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(Order:=4)>
        Public Property Errore() As String
            Get
                Return Me.ErroreField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.ErroreField, value) <> True) Then
                    Me.ErroreField = value
                    Me.RaisePropertyChanged("Errore")
                End If
            End Set
        End Property


        ''' <summary>
        ''' One event per instance is shared by all five properties. A handler filters by
        ''' PropertyName if it cares about only one of them.
        ''' </summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Holds the reply to an attachment-insertion call: a required document id, the inserted
    ''' attachments as ArrayOfAllegatoInseritoOut, and message and error texts.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataContractAttribute(Name:="AllegatiInseritiOut", [Namespace]:="http://tempuri.org/"), _
        Global.System.SerializableAttribute(), _
        Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
        Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class AllegatiInseritiOut
        Inherits Object
        Implements Global.System.Runtime.Serialization.IExtensibleDataObject, Global.System.ComponentModel.INotifyPropertyChanged

        <Global.System.NonSerializedAttribute()> _
        Private extensionDataField As Global.System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' An Integer field defaults to 0 until set or deserialized, which is indistinguishable
        ''' from an actual id of 0.
        ''' </summary>
        Private IdDocumentoField As Integer

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private AllegatiField As ArrayOfAllegatoInseritoOut

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private MessaggioField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ErroreField As String

        ''' <summary>
        ''' Setters in this class use the implicit value parameter of VB property syntax. They
        ''' behave exactly like the explicit ByVal value form in the classes above.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)> _
        Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Required and without Order, so IdDocumento is written first and a reply lacking it is
        ''' rejected during deserialization.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)> _
        Public Property IdDocumento As Integer
            Get
                Return Me.IdDocumentoField
            End Get
            Set
                ' Integer equality test. Assigning 0 to a new instance raises nothing because the
                ' field already holds 0.
                If Me.IdDocumentoField.Equals(value) <> true Then
                    Me.IdDocumentoField = value
                    Me.RaisePropertyChanged("IdDocumento")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 1 places Allegati right after IdDocumento. Replacing the collection instance is
        ''' the only change reported.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(Order:=1)> _
        Public Property Allegati As ArrayOfAllegatoInseritoOut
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

        ''' <summary>
        ''' Optional string, written after Allegati; a Nothing value is sent as nil.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(Order:=2)> _
        Public Property Messaggio As String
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

        <Global.System.Runtime.Serialization.DataMemberAttribute(Order:=3)> _
        Public Property Errore As String
            Get
                Return Me.ErroreField
            End Get
            Set
                ' Same reference-based change check as the other string setters: an equal but
                ' distinct string still raises PropertyChanged for Errore.
                If (Object.ReferenceEquals(Me.ErroreField, value) <> true) Then
                    Me.ErroreField = value
                    Me.RaisePropertyChanged("Errore")
                End If
            End Set
        End Property

        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Shared by all four properties of this class to notify listeners; it is safe to call with
        ''' no subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(Byval propertyName As String)
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Input contract describing a document to submit. It carries ObjecID, type, subject, origin,
    ''' internal sender, user and role, all as strings. It has no collections and no value-type
    ''' members.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataContractAttribute(Name := "DocumentumIn", [Namespace] := "http://tempuri.org/"), _
         Global.System.SerializableAttribute(), _
         Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class DocumentumIn
        Inherits Object
        Implements Global.System.Runtime.Serialization.IExtensibleDataObject, Global.System.ComponentModel.INotifyPropertyChanged

        <Global.System.NonSerializedAttribute()> _
        Private extensionDataField As Global.System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' All seven payload fields are strings marked OptionalField, so a binary stream may omit
        ''' any of them.
        ''' </summary>
        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ObjecIDField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TipoDocumentoField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private OggettoField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private OrigineField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private MittenteInternoField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private UtenteField As String

        <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private RuoloField As String

        <Global.System.ComponentModel.BrowsableAttribute(False)> _
        Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As Global.System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' ObjecID and TipoDocumento both have no Order, so they share the default position and are
        ''' written alphabetically: ObjecID, then TipoDocumento, then Oggetto (Order 2) onward.
        ''' Renaming either one can swap their wire order.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ObjecID() As String
            Get
                Return Me.ObjecIDField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.ObjecIDField, value) <> true) Then
                    Me.ObjecIDField = value
                    Me.RaisePropertyChanged("ObjecID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' No EmitDefaultValue:=False anywhere in this class, so each Nothing string is still
        ''' written as a nil element.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TipoDocumento() As String
            Get
                Return Me.TipoDocumentoField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.TipoDocumentoField, value) <> true) Then
                    Me.TipoDocumentoField = value
                    Me.RaisePropertyChanged("TipoDocumento")
                End If
            End Set
        End Property

        ''' <summary>
        ''' No member uses Order 1. The gap is harmless, since only the relative order of the Order
        ''' values matters when sorting.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(Order := 2)> _
        Public Property Oggetto() As String
            Get
                Return Me.OggettoField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.OggettoField, value) <> true) Then
                    Me.OggettoField = value
                    Me.RaisePropertyChanged("Oggetto")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(Order := 3)> _
        Public Property Origine() As String
            Get
                Return Me.OrigineField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.OrigineField, value) <> true) Then
                    Me.OrigineField = value
                    Me.RaisePropertyChanged("Origine")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(Order := 4)> _
        Public Property MittenteInterno() As String
            Get
                Return Me.MittenteInternoField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.MittenteInternoField, value) <> true) Then
                    Me.MittenteInternoField = value
                    Me.RaisePropertyChanged("MittenteInterno")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Utente and Ruolo come last on the wire (Order 5 and 6), after MittenteInterno.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(Order := 5)> _
        Public Property Utente() As String
            Get
                Return Me.UtenteField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.UtenteField, value) <> true) Then
                    Me.UtenteField = value
                    Me.RaisePropertyChanged("Utente")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(Order := 6)> _
        Public Property Ruolo() As String
            Get
                Return Me.RuoloField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.RuoloField, value) <> true) Then
                    Me.RuoloField = value
                    Me.RaisePropertyChanged("Ruolo")
                End If
            End Set
        End Property


        ''' <summary>
        ''' Raised by each setter after the field is stored, so a handler reading the property sees
        ''' the new value.
        ''' </summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Reply to a document-submission call. It carries the document id, year, number and date of
    ''' the registration as required members, then a list of registers and message and error texts.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataContractAttribute(Name := "DocumentumOut", [Namespace] := "http://tempuri.org/"), _
        Global.System.SerializableAttribute(), _
        Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
        Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class DocumentumOut
        Inherits Object
        Implements Global.System.Runtime.Serialization.IExtensibleDataObject, Global.System.ComponentModel.INotifyPropertyChanged
        
        <Global.System.NonSerializedAttribute()>  _
        Private extensionDataField As Global.System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The Integer and Short value fields have no OptionalField, so binary streams must contain
        ''' them. Each defaults to 0 until set.
        ''' </summary>
        Private IdDocumentoField As Integer
        
        ''' <summary>
        ''' Short holds values from -32768 to 32767, so a year such as 2024 fits. A larger number in
        ''' the XML makes deserialization fail with an overflow rather than truncating.
        ''' </summary>
        Private AnnoProtocolloField As Short
        
        Private NumeroProtocolloField As Integer
        
        ''' <summary>
        ''' Nullable(Of Date), so the reply can carry no date at all. Without an assignment HasValue
        ''' is False.
        ''' </summary>
        Private DataProtocolloField As Global.System.Nullable(Of Date)
        
        <Global.System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegistriField As ArrayOfRegistroOut
        
        <Global.System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessaggioField As String
        
        <Global.System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErroreField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required and unordered, so IdDocumento is always the first element and its absence makes
        ''' deserialization throw.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdDocumento() As Integer
            Get
                Return Me.IdDocumentoField
            End Get
            Set
                If (Me.IdDocumentoField.Equals(value) <> true) Then
                    Me.IdDocumentoField = value
                    Me.RaisePropertyChanged("IdDocumento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required member at Order 1. Its Short type decides the accepted numeric range on the
        ''' wire.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property NumeroProtocollo() As Integer
            Get
                Return Me.NumeroProtocolloField
            End Get
            Set
                ' Integer equality test, so reassigning the current number raises nothing.
                If (Me.NumeroProtocolloField.Equals(value) <> true) Then
                    Me.NumeroProtocolloField = value
                    Me.RaisePropertyChanged("NumeroProtocollo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired on a Nullable means the element must be present, but it may be nil. A reply
        ''' with a nil DataProtocollo deserializes to Nothing, while one that omits the element is
        ''' rejected.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property DataProtocollo() As Global.System.Nullable(Of Date)
            Get
                Return Me.DataProtocolloField
            End Get
            Set
                ' Nullable.Equals treats two empty values as equal and otherwise compares dates.
                ' Setting Nothing on a fresh instance raises nothing, while changing a date by one
                ' second does raise PropertyChanged.
                If (Me.DataProtocolloField.Equals(value) <> true) Then
                    Me.DataProtocolloField = value
                    Me.RaisePropertyChanged("DataProtocollo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional collection of registers at Order 4. As elsewhere, only swapping the
        ''' ArrayOfRegistroOut instance counts as a change, not editing its items.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property Registri() As ArrayOfRegistroOut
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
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
        ''' Errore is the last element (Order 6), written after Messaggio. A Nothing value is sent
        ''' as nil.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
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
        ''' Listeners are notified for all seven properties, using the property names as given in
        ''' each setter.
        ''' </summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Creates a new PropertyChangedEventArgs on each call, with this instance as the sender.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
