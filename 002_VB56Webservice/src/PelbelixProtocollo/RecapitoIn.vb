' Holds two optional strings, TipoRecapito and ValoreRecapito, as a data contract. Each property
' raises PropertyChanged when a different string instance is assigned. Neither data member has an
' Order, so DataContractSerializer sorts them alphabetically, TipoRecapito before ValoreRecapito.
' Elements the class does not know are retained in ExtensionData.
Imports System.Runtime.Serialization

Namespace PelbelixProtocollo
<DataContract(Name:="RecapitoIn", Namespace:="http://tempuri.org/")> _
<Serializable()> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class RecapitoIn
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TipoRecapitoField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ValoreRecapitoField As String
    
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
    ''' This member is not required: a message missing the element leaves the property Nothing, and
    ''' a Nothing value is written out as a nil element.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property TipoRecapito() As String
        Get
            Return Me.TipoRecapitoField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TipoRecapitoField, value) <> true) Then
                Me.TipoRecapitoField = value
                Me.RaisePropertyChanged("TipoRecapito")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ValoreRecapito() As String
        Get
            Return Me.ValoreRecapitoField
        End Get
        Set
            ' Identity comparison, so assigning an equal but separate string still fires the
            ' event.
            If (Object.ReferenceEquals(Me.ValoreRecapitoField, value) <> true) Then
                Me.ValoreRecapitoField = value
                Me.RaisePropertyChanged("ValoreRecapito")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Called by both setters; with no subscribers the RaiseEvent has no effect.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
