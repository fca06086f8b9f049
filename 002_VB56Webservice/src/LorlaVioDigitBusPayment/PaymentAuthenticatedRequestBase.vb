Option Strict On
Option Explicit On


Namespace LorlaVioDigitBusPayment
    
    ''' <summary>
    ''' The KnownType list lets DataContractSerializer accept RichiestaDownloadDatiRicevuta,
    ''' RichiestaDownloadDatiOriginaliRicevuta and RichiestaInviaCarrelloPosizioni wherever this
    ''' base type is declared, because the wire then names the concrete type; a subclass sent
    ''' through a base-typed member must be listed here or serialization fails.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PaymentAuthenticatedRequestBase", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(VB56Webservice.LorlaVioDigitBusPayment.RichiestaDownloadDatiRicevuta)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(VB56Webservice.LorlaVioDigitBusPayment.RichiestaDownloadDatiOriginaliRicevuta)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(VB56Webservice.LorlaVioDigitBusPayment.RichiestaInviaCarrelloPosizioni))>  _
    Public Class PaymentAuthenticatedRequestBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps XML elements the contract does not know, so they survive a read-then-write round
        ''' trip; NonSerialized keeps this field out of the binary serialization that
        ''' SerializableAttribute would otherwise include.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IdApplicazioneField As String
        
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
        ''' IsRequired makes deserialization fail when the IdApplicazione element is absent from the
        ''' incoming XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdApplicazione() As String
            Get
                Return Me.IdApplicazioneField
            End Get
            Set
                ' Compares references, not text: assigning the same instance again raises nothing,
                ' but a different string instance with equal text still replaces the field and
                ' raises PropertyChanged.
                If (Object.ReferenceEquals(Me.IdApplicazioneField, value) <> true) Then
                    Me.IdApplicazioneField = value
                    Me.RaisePropertyChanged("IdApplicazione")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so only this class and its derived request types can raise the notification;
        ''' with no subscribers RaiseEvent does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' EnumMember without a Value writes the member name (PersonaFisica, PersonaGiuridica) on the
    ''' wire rather than 0 or 1, so renaming a member changes the contract; Esito below follows the
    ''' same rule.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TipoPagatore", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment")>  _
    Public Enum TipoPagatore As Integer
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PersonaFisica = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        PersonaGiuridica = 1
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Esito", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayPayment")>  _
    Public Enum Esito As Integer
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Corretto = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Errore = 1
    End Enum
End Namespace
