' Defines one user field as a serializable data contract, carrying a name, a type and a value, all
' as text. Each property setter stores the new value in its private backing field and then calls
' RaisePropertyChanged, which fires PropertyChanged to any subscriber. Elements the contract does
' not declare are kept in ExtensionData, so reading a message and writing it back loses nothing.
' Instances are grouped in ArrayOfCampoUtente, which RecordUtente exposes as Campi.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization

Namespace PelbelixProtocollo
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Serializable(),  _
     DataContractAttribute(Name:="CampoUtente", [Namespace]:="http://tempuri.org/")>  _
    Public Class CampoUtente
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this out of the [Serializable] formatters. Only the data contract
        ''' serializer fills it on read and writes it back out on write.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this field still load, leaving the field
        ''' Nothing. The same holds for the two fields that follow.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NomeCampoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoCampoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValoreCampoField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <DataMemberAttribute()>  _
        Public Property NomeCampo() As String
            Get
                Return Me.NomeCampoField
            End Get
            Set
                ' The test compares references, not text. Reassigning the same string instance
                ' raises nothing, and so does Nothing over Nothing. A separately built "ABC"
                ' assigned over a stored "ABC" still counts as a change and fires the event.
                If (Object.ReferenceEquals(Me.NomeCampoField, value) <> true) Then
                    Me.NomeCampoField = value
                    Me.RaisePropertyChanged("NomeCampo")
                End If
            End Set
        End Property
        
        <DataMemberAttribute()>  _
        Public Property TipoCampo() As String
            Get
                Return Me.TipoCampoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoCampoField, value) <> true) Then
                    Me.TipoCampoField = value
                    Me.RaisePropertyChanged("TipoCampo")
                End If
            End Set
        End Property
        
        <DataMemberAttribute()>  _
        Public Property ValoreCampo() As String
            Get
                Return Me.ValoreCampoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ValoreCampoField, value) <> true) Then
                    Me.ValoreCampoField = value
                    Me.RaisePropertyChanged("ValoreCampo")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copies the event's hidden delegate field into a local first. A handler removed on
            ' another thread between the test and the call then cannot turn the call into a null
            ' invocation.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
