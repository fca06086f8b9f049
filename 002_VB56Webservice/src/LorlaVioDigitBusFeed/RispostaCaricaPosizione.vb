' Defines the message shapes exchanged with a remote feed service when a position is loaded. A
' response wrapper holds a load outcome, the outcome holds an array of validation errors, and a
' separate fault hierarchy carries an error code and description. Every class follows one pattern:
' a private backing field per data member, a setter that stores the value and raises
' PropertyChanged only when it differs, and an ExtensionData slot that DataContractSerializer
' fills with undeclared XML elements so they survive a read-then-write round trip. Nothing here
' validates or transforms data; the serializer or callers fill instances, which are then read back
' as plain values.
Option Strict On
Option Explicit On


Namespace LorlaVioDigitBusFeed
    
    ''' <summary>
    ''' Maps to the "Nazione" contract and pairs a country code with its name. Both members are
    ''' optional, so a message lacking either leaves that property Nothing rather than failing.
    ''' DebuggerStepThrough makes the debugger step over these accessors, so a breakpoint must be
    ''' placed inside one to stop there.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Nazione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class Nazione
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds unknown elements read by DataContractSerializer. NonSerialized keeps it out of the
        ''' stream produced under the Serializable attribute, so those extra elements are lost if an
        ''' instance goes through a binary formatter instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a binary-formatted stream that lacks this field deserialize without
        ''' error, leaving the field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceIsoNazioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NomeNazioneField As String
        
        ''' <summary>
        ''' Browsable false hides this slot from property grids and designers. Its setter raises no
        ''' PropertyChanged, unlike the data members below.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodiceIsoNazione() As String
            Get
                Return Me.CodiceIsoNazioneField
            End Get
            Set
                ' Strings are compared by reference, not by text. Assigning the same instance, or
                ' Nothing over Nothing, raises nothing. A distinct String with equal text, such as
                ' one built at run time, replaces the field and raises the event again.
                If (Object.ReferenceEquals(Me.CodiceIsoNazioneField, value) <> true) Then
                    Me.CodiceIsoNazioneField = value
                    Me.RaisePropertyChanged("CodiceIsoNazione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NomeNazione() As String
            Get
                Return Me.NomeNazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NomeNazioneField, value) <> true) Then
                    Me.NomeNazioneField = value
                    Me.RaisePropertyChanged("NomeNazione")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers receive the property name as a string. Renaming a property without changing the
        ''' literal passed to RaisePropertyChanged leaves listeners watching a name that never
        ''' fires.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Builds a fresh PropertyChangedEventArgs on each call. RaiseEvent does nothing when no
        ''' handler is attached, so setters on unobserved instances only store the value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Describes one share of an amount together with a code, a description and a reference period.
    ''' Its contract namespace differs from the one used by the other types in this file, so its XML
    ''' elements are matched under that other namespace. Changing either string makes existing
    ''' messages fail to bind.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RipartizioneDiImportoInAccertamento", [Namespace]:="http://schemas.datacontract.org/2004/07/PlugAndPay.Feed.Service.Contracts"),  _
     System.SerializableAttribute()>  _
    Public Class RipartizioneDiImportoInAccertamento
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescrizioneField As String
        
        ''' <summary>
        ''' Long integer with no fractional part; an unset or missing value reads as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImportoInCentesimiField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PeriodoDiRiferimentoField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Codice() As String
            Get
                Return Me.CodiceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceField, value) <> true) Then
                    Me.CodiceField = value
                    Me.RaisePropertyChanged("Codice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Descrizione() As String
            Get
                Return Me.DescrizioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescrizioneField, value) <> true) Then
                    Me.DescrizioneField = value
                    Me.RaisePropertyChanged("Descrizione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ImportoInCentesimi() As Long
            Get
                Return Me.ImportoInCentesimiField
            End Get
            Set
                ' Long compares by value. On a new instance, assigning 0 raises nothing because
                ' the field already holds 0. Assigning 150 raises once, and assigning 150 again
                ' raises nothing.
                If (Me.ImportoInCentesimiField.Equals(value) <> true) Then
                    Me.ImportoInCentesimiField = value
                    Me.RaisePropertyChanged("ImportoInCentesimi")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as free text. Nothing here parses or checks its format, so any period
        ''' representation the service sends passes through unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PeriodoDiRiferimento() As String
            Get
                Return Me.PeriodoDiRiferimentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PeriodoDiRiferimentoField, value) <> true) Then
                    Me.PeriodoDiRiferimentoField = value
                    Me.RaisePropertyChanged("PeriodoDiRiferimento")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Top-level response for a position load. It only wraps one EsitoDiCaricamento, which holds
    ''' the actual outcome, so readers must check that inner object for Nothing before reading its
    ''' fields.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaCaricaPosizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaCaricaPosizione
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The setter stores the outcome instance itself. Later changes made to that object are
        ''' visible here without any PropertyChanged on this wrapper.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EsitoDiCaricamentoField As VB56Webservice.LorlaVioDigitBusFeed.EsitoDiCaricamento
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EsitoDiCaricamento() As VB56Webservice.LorlaVioDigitBusFeed.EsitoDiCaricamento
            Get
                Return Me.EsitoDiCaricamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EsitoDiCaricamentoField, value) <> true) Then
                    Me.EsitoDiCaricamentoField = value
                    Me.RaisePropertyChanged("EsitoDiCaricamento")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Outcome of loading one position: an identifier for the position, a creditor reference with
    ''' its type, an Esito value, and the array of validation errors that explains a rejection.
    ''' Every member is optional, so any of them may be absent from a given message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EsitoDiCaricamento", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class EsitoDiCaricamento
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceRiferimentoCreditoreField As String
        
        ''' <summary>
        ''' Nothing when the message carried no error list, so callers must handle Nothing as well
        ''' as an empty array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErroriDiValidazioneField() As VB56Webservice.LorlaVioDigitBusFeed.ErroreDiValidazionePosizione
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EsitoField As VB56Webservice.LorlaVioDigitBusFeed.Esito
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoPosizioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoRiferimentoCreditoreField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodiceRiferimentoCreditore() As String
            Get
                Return Me.CodiceRiferimentoCreditoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceRiferimentoCreditoreField, value) <> true) Then
                    Me.CodiceRiferimentoCreditoreField = value
                    Me.RaisePropertyChanged("CodiceRiferimentoCreditore")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ErroriDiValidazione() As VB56Webservice.LorlaVioDigitBusFeed.ErroreDiValidazionePosizione()
            Get
                Return Me.ErroriDiValidazioneField
            End Get
            Set
                ' Arrays are compared by reference. Replacing the array raises PropertyChanged
                ' even if the new one has the same elements. Writing into the existing array's
                ' slots raises nothing, yet changes what callers see, because the getter hands out
                ' the stored array itself.
                If (Object.ReferenceEquals(Me.ErroriDiValidazioneField, value) <> true) Then
                    Me.ErroriDiValidazioneField = value
                    Me.RaisePropertyChanged("ErroriDiValidazione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Esito() As VB56Webservice.LorlaVioDigitBusFeed.Esito
            Get
                Return Me.EsitoField
            End Get
            Set
                ' Esito is compared with Equals rather than by reference, so assigning a value
                ' equal to the current one raises no event.
                If (Me.EsitoField.Equals(value) <> true) Then
                    Me.EsitoField = value
                    Me.RaisePropertyChanged("Esito")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No setter in this class checks format or length. IdentificativoPosizione, like the
        ''' creditor fields, holds whatever text the message carried.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdentificativoPosizione() As String
            Get
                Return Me.IdentificativoPosizioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdentificativoPosizioneField, value) <> true) Then
                    Me.IdentificativoPosizioneField = value
                    Me.RaisePropertyChanged("IdentificativoPosizione")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoRiferimentoCreditore() As String
            Get
                Return Me.TipoRiferimentoCreditoreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoRiferimentoCreditoreField, value) <> true) Then
                    Me.TipoRiferimentoCreditoreField = value
                    Me.RaisePropertyChanged("TipoRiferimentoCreditore")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One validation failure as a code plus a readable description. Instances arrive inside the
    ''' ErroriDiValidazione array of EsitoDiCaricamento.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ErroreDiValidazionePosizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class ErroreDiValidazionePosizione
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescrizioneField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Codice() As String
            Get
                Return Me.CodiceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceField, value) <> true) Then
                    Me.CodiceField = value
                    Me.RaisePropertyChanged("Codice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Descrizione() As String
            Get
                Return Me.DescrizioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescrizioneField, value) <> true) Then
                    Me.DescrizioneField = value
                    Me.RaisePropertyChanged("Descrizione")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Base fault contract carrying an error code and description. The three KnownType attributes
    ''' let DataContractSerializer accept the derived fault types wherever SoapFault is declared. A
    ''' new subclass not listed here would fail to deserialize through a SoapFault-typed member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(VB56Webservice.LorlaVioDigitBusFeed.SoapFaultErroreInterno)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(VB56Webservice.LorlaVioDigitBusFeed.SoapFaultErroreEasyPA)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(VB56Webservice.LorlaVioDigitBusFeed.SoapFaultOperazioneProibita)),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SoapFault", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class SoapFault
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Unlike the fields in the other classes, these two lack OptionalField, so a
        ''' binary-formatted stream must contain them to deserialize.
        ''' </summary>
        Private CodiceErroreField As String
        
        Private DescrizioneErroreField As String
        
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
        ''' IsRequired makes deserialization throw when the element is missing. Combined with
        ''' EmitDefaultValue false, serialization also throws if the value is still Nothing, so both
        ''' code and description must be set before a fault is sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property CodiceErrore() As String
            Get
                Return Me.CodiceErroreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceErroreField, value) <> true) Then
                    Me.CodiceErroreField = value
                    Me.RaisePropertyChanged("CodiceErrore")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same required rule as CodiceErrore. A fault with a code but a Nothing description still
        ''' fails to serialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, EmitDefaultValue:=false)>  _
        Public Property DescrizioneErrore() As String
            Get
                Return Me.DescrizioneErroreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescrizioneErroreField, value) <> true) Then
                    Me.DescrizioneErroreField = value
                    Me.RaisePropertyChanged("DescrizioneErrore")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Adds no members. It differs from SoapFault only by its contract name, which lets a receiver
    ''' tell this fault kind apart by type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SoapFaultErroreInterno", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class SoapFaultErroreInterno
        Inherits VB56Webservice.LorlaVioDigitBusFeed.SoapFault
    End Class
    
    ''' <summary>
    ''' Adds no members. Its contract name alone marks this fault kind, and it is one of the three
    ''' types listed by KnownType on SoapFault.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SoapFaultErroreEasyPA", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class SoapFaultErroreEasyPA
        Inherits VB56Webservice.LorlaVioDigitBusFeed.SoapFault
    End Class
    
    ''' <summary>
    ''' Adds no members. Like its siblings, it inherits the required code and description and raises
    ''' PropertyChanged through the Protected RaisePropertyChanged of the base.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SoapFaultOperazioneProibita", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class SoapFaultOperazioneProibita
        Inherits VB56Webservice.LorlaVioDigitBusFeed.SoapFault
    End Class
    
    ''' <summary>
    ''' Response variant that wraps an EsitoDiCaricamentoArricchito instead of the plain outcome. It
    ''' has its own contract name, so the two responses are not interchangeable on the wire.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaCaricaPosizioneConEsitoArricchito", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.SerializableAttribute()>  _
    Public Class RispostaCaricaPosizioneConEsitoArricchito
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EsitoDiCaricamentoArricchitoField As VB56Webservice.LorlaVioDigitBusFeed.EsitoDiCaricamentoArricchito
        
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
        ''' Uses the same reference-comparison setter as the plain response. Replacing the wrapped
        ''' object raises PropertyChanged; changing its contents does not.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EsitoDiCaricamentoArricchito() As VB56Webservice.LorlaVioDigitBusFeed.EsitoDiCaricamentoArricchito
            Get
                Return Me.EsitoDiCaricamentoArricchitoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EsitoDiCaricamentoArricchitoField, value) <> true) Then
                    Me.EsitoDiCaricamentoArricchitoField = value
                    Me.RaisePropertyChanged("EsitoDiCaricamentoArricchito")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
