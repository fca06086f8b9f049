' Holds an optional TipoRegistro string followed by two required Short values, AnnoRegistro and
' NumeroRegistro, as a data contract. Setters raise PropertyChanged only on a change, comparing
' the string by identity and the Shorts by value. Unknown incoming elements are preserved in
' ExtensionData.
Imports System.Runtime.Serialization

Namespace PelbelixProtocollo
<DataContract(Name:="RegistroOut", Namespace:="http://tempuri.org/")> _
<Serializable()> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class RegistroOut
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TipoRegistroField As String
    
    ''' <summary>
    ''' As Short, these hold -32768 through 32767; both start at 0 and, as required members, are
    ''' always serialized, even at 0.
    ''' </summary>
    Private AnnoRegistroField As Short
    
    Private NumeroRegistroField As Short
    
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
    ''' With no Order, this string serializes before AnnoRegistro at Order 1 and NumeroRegistro at
    ''' Order 2.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property TipoRegistro() As String
        Get
            Return Me.TipoRegistroField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TipoRegistroField, value) <> true) Then
                Me.TipoRegistroField = value
                Me.RaisePropertyChanged("TipoRegistro")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Deserialization throws if a message lacks this element.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
    Public Property AnnoRegistro() As Short
        Get
            Return Me.AnnoRegistroField
        End Get
        Set
            If (Me.AnnoRegistroField.Equals(value) <> true) Then
                Me.AnnoRegistroField = value
                Me.RaisePropertyChanged("AnnoRegistro")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
    Public Property NumeroRegistro() As Short
        Get
            Return Me.NumeroRegistroField
        End Get
        Set
            ' Setting NumeroRegistro to its current value, for example 3 when it already holds 3,
            ' raises no event.
            If (Me.NumeroRegistroField.Equals(value) <> true) Then
                Me.NumeroRegistroField = value
                Me.RaisePropertyChanged("NumeroRegistro")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so setters can call this
    ''' unconditionally.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
