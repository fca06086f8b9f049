' Holds the result of a debt-position request: a success flag, an error message and an array of
' PosizioniDebitorie. The data contract serializer fills and reads the three data members, and any
' elements it does not recognise are kept in ExtensionData so they are written back out when the
' object is serialized again. Every setter compares the new value with the stored one and raises
' PropertyChanged only when they differ.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace JalriLio
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EsitoPosizioniDebitorie", [Namespace]:="http://schemas.datacontract.org/2004/07/Albo.PagoDigitale.Entities"),  _
     System.SerializableAttribute()>  _
    Public Class EsitoPosizioniDebitorie
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from binary serialization under SerializableAttribute; it is only filled by the
        ''' data contract serializer.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization succeed on a stream that lacks this field.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ElencoPosizioniDebitorieField() As PosizioniDebitorie
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessaggioErroreField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatoEsitoField As Boolean
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ElencoPosizioniDebitorie() As PosizioniDebitorie()
            Get
                Return Me.ElencoPosizioniDebitorieField
            End Get
            Set
                ' Arrays are compared by reference: assigning the same instance raises nothing,
                ' while a new array with identical elements still raises the event. Changing
                ' elements inside the current array never raises it.
                If (Object.ReferenceEquals(Me.ElencoPosizioniDebitorieField, value) <> true) Then
                    Me.ElencoPosizioniDebitorieField = value
                    Me.RaisePropertyChanged("ElencoPosizioniDebitorie")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MessaggioErrore() As String
            Get
                Return Me.MessaggioErroreField
            End Get
            Set
                ' Strings are compared by reference too, so an equal string held in a different
                ' instance still raises the event.
                If (Object.ReferenceEquals(Me.MessaggioErroreField, value) <> true) Then
                    Me.MessaggioErroreField = value
                    Me.RaisePropertyChanged("MessaggioErrore")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StatoEsito() As Boolean
            Get
                Return Me.StatoEsitoField
            End Get
            Set
                ' Boolean values are compared by value: setting False when the field is False
                ' raises nothing, and setting True from False raises the event for "StatoEsito".
                If (Me.StatoEsitoField.Equals(value) <> true) Then
                    Me.StatoEsitoField = value
                    Me.RaisePropertyChanged("StatoEsito")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The property names are passed as string literals, so renaming a property also means
        ''' changing the name passed here. RaiseEvent does nothing when no handler is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
