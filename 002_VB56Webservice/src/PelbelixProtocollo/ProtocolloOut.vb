' Carries a response as a data contract. It starts with four required scalar members, IdDocumento,
' AnnoProtocollo, NumeroProtocollo and DataProtocollo. These are followed by the optional
' Messaggio, the Registri and Allegati lists, and Errore. Each setter stores the new value and
' raises PropertyChanged only when it differs, comparing the scalars by value and the strings and
' lists by identity. Serialization follows declaration order through the Order values, and
' unrecognised incoming elements are preserved in ExtensionData.
Imports System.Runtime.Serialization

Namespace PelbelixProtocollo
<DataContract(Name:="ProtocolloOut", Namespace:="http://tempuri.org/")> _
<Serializable()> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class ProtocolloOut
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    Private IdDocumentoField As Integer
    
    Private AnnoProtocolloField As Short
    
    Private NumeroProtocolloField As Integer
    
    ''' <summary>
    ''' Because its data member is required, the element must be present in a message, yet it may
    ''' carry nil and then reads back as Nothing.
    ''' </summary>
    Private DataProtocolloField As Global.System.Nullable(Of Date)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private MessaggioField As String
    
    ''' <summary>
    ''' Neither list is created by this class, so each stays Nothing until assigned or read from a
    ''' message that contains it; consumers must check for Nothing before iterating.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private RegistriField As ArrayOfRegistroOut
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private AllegatiField As ArrayOfAllegatoInseritoOut
    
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
    ''' IsRequired makes deserialization fail when the element is missing, and also forces it to be
    ''' written even when it holds 0.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
    Public Property DataProtocollo() As Global.System.Nullable(Of Date)
        Get
            Return Me.DataProtocolloField
        End Get
        Set
            ' Nullable.Equals compares the wrapped dates, so Nothing against Nothing, or two equal
            ' dates, raises no event, while a change from Nothing to a date or back does.
            If (Me.DataProtocolloField.Equals(value) <> true) Then
                Me.DataProtocolloField = value
                Me.RaisePropertyChanged("DataProtocollo")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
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
    
    <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
    Public Property Registri() As ArrayOfRegistroOut
        Get
            Return Me.RegistriField
        End Get
        Set
            ' This is an identity check on the list: adding or removing items in the existing list
            ' raises nothing, and only assigning a different list instance does.
            If (Object.ReferenceEquals(Me.RegistriField, value) <> true) Then
                Me.RegistriField = value
                Me.RaisePropertyChanged("Registri")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Order 6 keeps Allegati after Registri and before Errore in the serialized sequence.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
    Public Property Allegati() As ArrayOfAllegatoInseritoOut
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
    
    <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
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
    ''' Shared by every setter of this class; changes to ExtensionData and to items inside the lists
    ''' never reach it.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
