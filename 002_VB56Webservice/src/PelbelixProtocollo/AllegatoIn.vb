' Carries one attachment as a serializable data contract: a byte payload in Image plus string
' metadata such as TipoFile, ContentType, NomeAllegato and Hash. Each property setter stores the
' new value and raises PropertyChanged only when a different object is assigned.
' DataContractSerializer writes the members in the sequence set by their Order values. Elements
' this class does not declare are held in ExtensionData, so they survive a read-then-write round
' trip. No member is required, so any of them may be Nothing after deserialization.
Imports System.Runtime.Serialization

Namespace PelbelixProtocollo
''' <summary>
''' The contract name and namespace decide the element names the serializer reads and writes, so
''' both must match the messages exchanged with the remote side.
''' </summary>
<DataContract(Name:="AllegatoIn", Namespace:="http://tempuri.org/")> _
<Serializable()> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class AllegatoIn
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Left out of binary serialization; only DataContractSerializer fills it, with elements the
    ''' class does not declare.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' OptionalField lets a binary stream that lacks this field still deserialize, leaving it
    ''' Nothing, and the following fields get the same tolerance.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TipoFileField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ContentTypeField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ImageField() As Byte
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CommentoField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private IdAllegatoPrincipaleField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SchemaField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private NomeAllegatoField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TipoAllegatoField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private URIField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private HashField As String
    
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
    ''' No Order is given, so the serializer emits TipoFile ahead of every member with an explicit
    ''' Order, ContentType at 1 through Hash at 9.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property TipoFile() As String
        Get
            Return Me.TipoFileField
        End Get
        Set
            ' ReferenceEquals compares identity, not text: assigning a distinct String with the
            ' same characters stores it and raises the event, while reassigning the very same
            ' instance does nothing.
            If (Object.ReferenceEquals(Me.TipoFileField, value) <> true) Then
                Me.TipoFileField = value
                Me.RaisePropertyChanged("TipoFile")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
    Public Property ContentType() As String
        Get
            Return Me.ContentTypeField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ContentTypeField, value) <> true) Then
                Me.ContentTypeField = value
                Me.RaisePropertyChanged("ContentType")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
    Public Property Image() As Byte()
        Get
            Return Me.ImageField
        End Get
        Set
            ' Replacing the array with a new one holding identical bytes still counts as a change
            ' and notifies listeners.
            If (Object.ReferenceEquals(Me.ImageField, value) <> true) Then
                Me.ImageField = value
                Me.RaisePropertyChanged("Image")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
    Public Property Commento() As String
        Get
            Return Me.CommentoField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CommentoField, value) <> true) Then
                Me.CommentoField = value
                Me.RaisePropertyChanged("Commento")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
    Public Property IdAllegatoPrincipale() As String
        Get
            Return Me.IdAllegatoPrincipaleField
        End Get
        Set
            If (Object.ReferenceEquals(Me.IdAllegatoPrincipaleField, value) <> true) Then
                Me.IdAllegatoPrincipaleField = value
                Me.RaisePropertyChanged("IdAllegatoPrincipale")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
    Public Property Schema() As String
        Get
            Return Me.SchemaField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SchemaField, value) <> true) Then
                Me.SchemaField = value
                Me.RaisePropertyChanged("Schema")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
    Public Property NomeAllegato() As String
        Get
            Return Me.NomeAllegatoField
        End Get
        Set
            If (Object.ReferenceEquals(Me.NomeAllegatoField, value) <> true) Then
                Me.NomeAllegatoField = value
                Me.RaisePropertyChanged("NomeAllegato")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
    Public Property TipoAllegato() As String
        Get
            Return Me.TipoAllegatoField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TipoAllegatoField, value) <> true) Then
                Me.TipoAllegatoField = value
                Me.RaisePropertyChanged("TipoAllegato")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' With EmitDefaultValue false, a Nothing URI is left out of the message entirely, while the
    ''' other strings are written as nil elements when Nothing.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
    Public Property URI() As String
        Get
            Return Me.URIField
        End Get
        Set
            If (Object.ReferenceEquals(Me.URIField, value) <> true) Then
                Me.URIField = value
                Me.RaisePropertyChanged("URI")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(Order:=9)>  _
    Public Property Hash() As String
        Get
            Return Me.HashField
        End Get
        Set
            If (Object.ReferenceEquals(Me.HashField, value) <> true) Then
                Me.HashField = value
                Me.RaisePropertyChanged("Hash")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Raised only through RaisePropertyChanged, after a setter has stored a changed value.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so the method needs no null check, and
    ''' derived classes can call it to notify as well.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
