' Describes one inserted attachment as a data contract of three numeric identifiers, Serial,
' IDBase and Versione. Each property raises PropertyChanged only when its value actually changes.
' All three members are required, so DataContractSerializer throws when reading a message that
' omits any of them. They are also always written, even when they hold zero. Unknown incoming
' elements are kept in ExtensionData for round trips.
Imports System.Runtime.Serialization

Namespace PelbelixProtocollo
<DataContract(Name:="AllegatoInseritoOut", Namespace:="http://tempuri.org/")> _
<Serializable()> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class AllegatoInseritoOut
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' A new instance starts with Serial, IDBase and Versione all zero until they are set or
    ''' deserialized.
    ''' </summary>
    Private SerialField As Long
    
    Private IDBaseField As Integer
    
    Private VersioneField As Short
    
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
    Public Property Serial() As Long
        Get
            Return Me.SerialField
        End Get
        Set
            ' This is a value comparison, unlike the identity checks on strings: setting Serial to
            ' 5 when it already holds 5 raises no event.
            If (Me.SerialField.Equals(value) <> true) Then
                Me.SerialField = value
                Me.RaisePropertyChanged("Serial")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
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
    
    ''' <summary>
    ''' Order 2 places Versione after Serial, which has no Order and so comes first, and after
    ''' IDBase at Order 1.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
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
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Every setter calls this after storing a changed value; RaiseEvent is a no-op when nothing is
    ''' subscribed.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
