' Defines serializable response types and a client proxy for a remote service. Each of the three
' data-contract classes stores its values in private fields. Their property setters raise
' PropertyChanged only when the stored reference or value changes. Incoming XML elements that a
' class has no member for are kept in ExtensionData, so they can be written back out.
' PlugAndPayDeliverClient gets its connection from ClientBase and passes every request object
' unchanged to the channel. The response objects therefore reach the caller exactly as the
' serializer built them, and the classes share no state beyond the types they exchange.
Imports System.Runtime.Serialization


Namespace LorlaVioDigitBusDeliver
    
    ''' <summary>
    ''' Response contract holding a list of PagamentoGiornalieroArricchito items plus four paging
    ''' values, all kept as strings. The explicit DataContract Name sets the XML element name, so
    ''' renaming the class leaves the wire format unchanged.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaRicercaPagamentiPerDate", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver")>  _
    Public Class RispostaRicercaPagamentiPerDate
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized makes binary serialization skip this field. The DataContractSerializer
        ''' fills it through ExtensionData with elements this class has no member for, and writes
        ''' them back when the object is serialized again.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that lacks this field, leaving
        ''' it Nothing. An absent XML list also leaves Nothing, while an empty one gives a
        ''' zero-length array, so callers must check for both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ElencoPagamentiField() As PagamentoGiornalieroArricchito
        
        ''' <summary>
        ''' The paging values are stored as the raw strings received. Nothing here parses or checks
        ''' them, so a caller that needs numbers must convert them and handle Nothing or non-numeric
        ''' text.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroPaginaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PagamentiPerPaginaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PagamentiTotaliPerPeriodoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TotalePagineField As String
        
        ''' <summary>
        ''' Browsable(False) hides this property from designer property grids. The setter raises no
        ''' PropertyChanged, so binding listeners never see extension data change.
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
        
        ''' <summary>
        ''' No Order is given, so the DataContractSerializer writes the members alphabetically by
        ''' name, which here matches the declaration order. A member added later is placed in the
        ''' XML by its name, not by where it is declared.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ElencoPagamenti() As PagamentoGiornalieroArricchito()
            Get
                Return Me.ElencoPagamentiField
            End Get
            Set
                ' ReferenceEquals compares identity, not contents. Assigning a new array with the
                ' same items still raises PropertyChanged, while assigning the same array after
                ' editing its elements raises nothing.
                If (Object.ReferenceEquals(Me.ElencoPagamentiField, value) <> true) Then
                    Me.ElencoPagamentiField = value
                    Me.RaisePropertyChanged("ElencoPagamenti")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumeroPagina() As String
            Get
                Return Me.NumeroPaginaField
            End Get
            Set
                ' Strings are also compared by reference. Setting "2" and then a separately built
                ' string with the text "2" raises the event twice, while setting the same instance
                ' again, or Nothing over Nothing, raises nothing.
                If (Object.ReferenceEquals(Me.NumeroPaginaField, value) <> true) Then
                    Me.NumeroPaginaField = value
                    Me.RaisePropertyChanged("NumeroPagina")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PagamentiPerPagina() As String
            Get
                Return Me.PagamentiPerPaginaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PagamentiPerPaginaField, value) <> true) Then
                    Me.PagamentiPerPaginaField = value
                    Me.RaisePropertyChanged("PagamentiPerPagina")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PagamentiTotaliPerPeriodo() As String
            Get
                Return Me.PagamentiTotaliPerPeriodoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PagamentiTotaliPerPeriodoField, value) <> true) Then
                    Me.PagamentiTotaliPerPeriodoField = value
                    Me.RaisePropertyChanged("PagamentiTotaliPerPeriodo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TotalePagine() As String
            Get
                Return Me.TotalePagineField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TotalePagineField, value) <> true) Then
                    Me.TotalePagineField = value
                    Me.RaisePropertyChanged("TotalePagine")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Every setter except ExtensionData raises this event. No handler is needed, because
        ''' RaiseEvent does nothing when none is attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so derived types can notify through the same event. The name passed in is not
        ''' checked against real properties, so a misspelt name reaches listeners unchanged.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Response contract that wraps a single array of PosizioneDebitoria;
    ''' RecuperoDettagliRiversamentoPerIdentificativo below returns it.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RispostaRicercaDettagliRiversamentoPerIdentificativo", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver")>  _
    Public Class RispostaRicercaDettagliRiversamentoPerIdentificativo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Stays Nothing when the response omits the list, and OptionalField lets binary
        ''' deserialization leave it Nothing as well.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosizioniField() As PosizioneDebitoria
        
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
        Public Property Posizioni() As PosizioneDebitoria()
            Get
                Return Me.PosizioniField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosizioniField, value) <> true) Then
                    Me.PosizioniField = value
                    Me.RaisePropertyChanged("Posizioni")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Contract for each item in RispostaRicercaDettagliRiversamentoPerIdentificativo.Posizioni.
    ''' Every member is optional, and the date members are strings, so their format is whatever the
    ''' service sends.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PosizioneDebitoria", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayDeliver")>  _
    Public Class PosizioneDebitoria
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CanaleDiPagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceIdentificativoUnivocoPSPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataEsitoSingoloPagamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataRegolamentoField As String
        
        ''' <summary>
        ''' Nothing here means the element was absent or nil, which differs from every
        ''' EsitoPagamento value. Code that switches on this value must check HasValue first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EsitoSingoloPagamentoField As System.Nullable(Of EsitoPagamento)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoFlussoRiversamentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoUnivocoRiscossioneField As String
        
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
        Public Property CanaleDiPagamento() As String
            Get
                Return Me.CanaleDiPagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CanaleDiPagamentoField, value) <> true) Then
                    Me.CanaleDiPagamentoField = value
                    Me.RaisePropertyChanged("CanaleDiPagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodiceIdentificativoUnivocoPSP() As String
            Get
                Return Me.CodiceIdentificativoUnivocoPSPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceIdentificativoUnivocoPSPField, value) <> true) Then
                    Me.CodiceIdentificativoUnivocoPSPField = value
                    Me.RaisePropertyChanged("CodiceIdentificativoUnivocoPSP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataEsitoSingoloPagamento() As String
            Get
                Return Me.DataEsitoSingoloPagamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataEsitoSingoloPagamentoField, value) <> true) Then
                    Me.DataEsitoSingoloPagamentoField = value
                    Me.RaisePropertyChanged("DataEsitoSingoloPagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataRegolamento() As String
            Get
                Return Me.DataRegolamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataRegolamentoField, value) <> true) Then
                    Me.DataRegolamentoField = value
                    Me.RaisePropertyChanged("DataRegolamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EsitoSingoloPagamento() As System.Nullable(Of EsitoPagamento)
            Get
                Return Me.EsitoSingoloPagamentoField
            End Get
            Set
                ' Nullable.Equals compares values. Assigning Nothing over Nothing, or the same
                ' enum value twice, raises no event, while going from Nothing to a value, or back,
                ' raises one.
                If (Me.EsitoSingoloPagamentoField.Equals(value) <> true) Then
                    Me.EsitoSingoloPagamentoField = value
                    Me.RaisePropertyChanged("EsitoSingoloPagamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdentificativoFlussoRiversamento() As String
            Get
                Return Me.IdentificativoFlussoRiversamentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdentificativoFlussoRiversamentoField, value) <> true) Then
                    Me.IdentificativoFlussoRiversamentoField = value
                    Me.RaisePropertyChanged("IdentificativoFlussoRiversamento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdentificativoUnivocoRiscossione() As String
            Get
                Return Me.IdentificativoUnivocoRiscossioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdentificativoUnivocoRiscossioneField, value) <> true) Then
                    Me.IdentificativoUnivocoRiscossioneField = value
                    Me.RaisePropertyChanged("IdentificativoUnivocoRiscossione")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Proxy for the IPlugAndPayDeliver contract. ClientBase builds the channel from configuration
    ''' or from the binding and address passed in. The instance is a communication object: callers
    ''' should Close it after use, or Abort it once faulted, because disposing a faulted ClientBase
    ''' can throw.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class PlugAndPayDeliverClient
        Inherits System.ServiceModel.ClientBase(Of VB56Webservice.LorlaVioDigitBusDeliver.IPlugAndPayDeliver)
        Implements VB56Webservice.LorlaVioDigitBusDeliver.IPlugAndPayDeliver
        
        ''' <summary>
        ''' Uses the only endpoint configured for this contract; construction throws if none is
        ''' configured or more than one is.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects the client endpoint whose configured name matches this string exactly.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and behaviours from the named configuration entry but replaces its
        ''' address with this string, which must be a valid absolute URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code with no configuration lookup, so the caller must
        ''' supply any security and message-size settings through the binding.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Every operation calls the same contract method on MyBase.Channel, which opens the
        ''' connection on first use. Transport errors and service faults reach the caller as
        ''' exceptions, and after a communication error the client may be left faulted and unusable.
        ''' </summary>
        Public Function RicercaPosizioniPerCodiceFiscalePartitaIva(ByVal request As VB56Webservice.LorlaVioDigitBusDeliver.RichiestaRicercaPosizioniPerCodiceFiscalePartitaIva) As VB56Webservice.LorlaVioDigitBusDeliver.RispostaRicercaPosizioniPerCodiceFiscalePartitaIva Implements VB56Webservice.LorlaVioDigitBusDeliver.IPlugAndPayDeliver.RicercaPosizioniPerCodiceFiscalePartitaIva
            Return MyBase.Channel.RicercaPosizioniPerCodiceFiscalePartitaIva(request)
        End Function
        
        Public Function RicercaPosizionePerIdentificavo(ByVal request As VB56Webservice.LorlaVioDigitBusDeliver.RichiestaRicercaPosizionePerIdentificavo) As VB56Webservice.LorlaVioDigitBusDeliver.RispostaRicercaPosizionePerIdentificavo Implements VB56Webservice.LorlaVioDigitBusDeliver.IPlugAndPayDeliver.RicercaPosizionePerIdentificavo
            Return MyBase.Channel.RicercaPosizionePerIdentificavo(request)
        End Function
        
        ''' <summary>
        ''' Takes the same request type as RicercaPosizionePerIdentificavo but returns the richer
        ''' response type, so one request object can be sent to either operation.
        ''' </summary>
        Public Function RicercaArricchitaPosizionePerIdentificavo(ByVal request As VB56Webservice.LorlaVioDigitBusDeliver.RichiestaRicercaPosizionePerIdentificavo) As VB56Webservice.LorlaVioDigitBusDeliver.RispostaRicercaArricchitaPosizionePerIdentificavo Implements VB56Webservice.LorlaVioDigitBusDeliver.IPlugAndPayDeliver.RicercaArricchitaPosizionePerIdentificavo
            Return MyBase.Channel.RicercaArricchitaPosizionePerIdentificavo(request)
        End Function
        
        Public Function RicercaPagamentiGiornalieri(ByVal request As VB56Webservice.LorlaVioDigitBusDeliver.RichiestaRicercaPagamentiGiornalieri) As VB56Webservice.LorlaVioDigitBusDeliver.RispostaRicercaPagamentiGiornalieri Implements VB56Webservice.LorlaVioDigitBusDeliver.IPlugAndPayDeliver.RicercaPagamentiGiornalieri
            Return MyBase.Channel.RicercaPagamentiGiornalieri(request)
        End Function
        
        ''' <summary>
        ''' Shares its request type with RicercaPagamentiGiornalieri and differs only in the
        ''' response type it returns.
        ''' </summary>
        Public Function RicercaPagamentiGiornalieriArricchiti(ByVal request As VB56Webservice.LorlaVioDigitBusDeliver.RichiestaRicercaPagamentiGiornalieri) As VB56Webservice.LorlaVioDigitBusDeliver.RispostaRicercaPagamentiGiornalieriArricchiti Implements VB56Webservice.LorlaVioDigitBusDeliver.IPlugAndPayDeliver.RicercaPagamentiGiornalieriArricchiti
            Return MyBase.Channel.RicercaPagamentiGiornalieriArricchiti(request)
        End Function
        
        ''' <summary>
        ''' Returns the RispostaRicercaPagamentiPerDate defined above, whose paging values arrive as
        ''' strings.
        ''' </summary>
        Public Function RicercaPagamentiPerDate(ByVal request As VB56Webservice.LorlaVioDigitBusDeliver.RichiestaRicercaPagamentiPerDate) As VB56Webservice.LorlaVioDigitBusDeliver.RispostaRicercaPagamentiPerDate Implements VB56Webservice.LorlaVioDigitBusDeliver.IPlugAndPayDeliver.RicercaPagamentiPerDate
            Return MyBase.Channel.RicercaPagamentiPerDate(request)
        End Function
        
        ''' <summary>
        ''' The method's Recupero prefix differs from the Ricerca prefix of its request and response
        ''' types, so a search for either name alone misses the other.
        ''' </summary>
        Public Function RecuperoDettagliRiversamentoPerIdentificativo(ByVal request As VB56Webservice.LorlaVioDigitBusDeliver.RichiestaRicercaDettagliRiversamentoPerIdentificativo) As VB56Webservice.LorlaVioDigitBusDeliver.RispostaRicercaDettagliRiversamentoPerIdentificativo Implements VB56Webservice.LorlaVioDigitBusDeliver.IPlugAndPayDeliver.RecuperoDettagliRiversamentoPerIdentificativo
            Return MyBase.Channel.RecuperoDettagliRiversamentoPerIdentificativo(request)
        End Function
    End Class
End Namespace
