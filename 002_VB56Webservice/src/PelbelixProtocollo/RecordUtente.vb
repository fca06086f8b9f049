' Defines a numbered record of user fields: an integer Progressivo plus a Campi list of
' CampoUtente entries. The data contract serializer writes Progressivo first, because members
' without an Order precede ordered ones, and then Campi. Setters raise PropertyChanged only on a
' real change, compared by value for the integer and by reference for the list.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization

Namespace PelbelixProtocollo
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Serializable(),  _
     DataContractAttribute(Name:="RecordUtente", [Namespace]:="http://tempuri.org/")>  _
    Public Class RecordUtente
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Unlike the other fields, this one carries no OptionalField mark. A binary stream missing
        ''' it fails to load, and a new instance starts at 0.
        ''' </summary>
        Private ProgressivoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CampiField As ArrayOfCampoUtente
        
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
        ''' IsRequired makes deserialization throw a SerializationException when the incoming
        ''' Progressivo element is absent. A value of 0 is still written, since default values are
        ''' emitted.
        ''' </summary>
        <DataMemberAttribute(IsRequired:=true)>  _
        Public Property Progressivo() As Integer
            Get
                Return Me.ProgressivoField
            End Get
            Set
                ' Integers are compared by value. Setting 5 over 5 raises nothing, while changing
                ' 5 to 6 raises one PropertyChanged for Progressivo.
                If (Me.ProgressivoField.Equals(value) <> true) Then
                    Me.ProgressivoField = value
                    Me.RaisePropertyChanged("Progressivo")
                End If
            End Set
        End Property
        
        <DataMemberAttribute(Order:=1)>  _
        Public Property Campi() As ArrayOfCampoUtente
            Get
                Return Me.CampiField
            End Get
            Set
                ' Only replacing the list is detected. Adding or removing CampoUtente items in the
                ' current list raises no event.
                If (Object.ReferenceEquals(Me.CampiField, value) <> true) Then
                    Me.CampiField = value
                    Me.RaisePropertyChanged("Campi")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Each CampoUtente is written as an element named "item". List(Of CampoUtente) supplies all
    ''' the collection behaviour.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Serializable(),  _
     CollectionDataContractAttribute(Name:="ArrayOfCampoUtente", [Namespace]:="http://tempuri.org/", ItemName:="item")>  _
    Public Class ArrayOfCampoUtente
        Inherits System.Collections.Generic.List(Of CampoUtente)
        
    End Class
    
End Namespace
