' Defines the request contracts sent to the feed side of the service. FeedAuthenticatedRequestBase
' holds the required IdApplicazione, the extension-data store and the PropertyChanged plumbing.
' Five request classes inherit from it, add their own members and raise change notifications
' through the base's protected RaisePropertyChanged. The KnownType list on the base lets the
' DataContractSerializer handle any of these subclasses where the base type is declared. Members
' marked IsRequired must be present in incoming XML, while those marked OptionalField may be
' missing.
Imports System.Runtime.Serialization


Namespace LorlaVioDigitBusFeed
    
    ''' <summary>
    ''' Each KnownType entry lets one subclass travel where the base type is declared, tagged with
    ''' its own contract name. A new subclass left off this list fails to serialize in that
    ''' position.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FeedAuthenticatedRequestBase", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RichiestaCaricaPosizioni)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RichiestaValidaPosizioni)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RichiestaRettificaPosizione)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RichiestaRimuoviPosizione)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(RichiestaCaricaPosizione))>  _
    Public Class FeedAuthenticatedRequestBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Every request class below inherits this field, so each request sends it.
        ''' </summary>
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
        ''' IsRequired makes deserialization throw when the element is absent. When sending, a
        ''' Nothing value is still written as a nil element rather than left out, because
        ''' EmitDefaultValue keeps its default of True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IdApplicazione() As String
            Get
                Return Me.IdApplicazioneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdApplicazioneField, value) <> true) Then
                    Me.IdApplicazioneField = value
                    Me.RaisePropertyChanged("IdApplicazione")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The only source of PropertyChanged in the whole hierarchy. The subclasses declare no
        ''' event of their own and call this method, so a listener on any subclass hears changes to
        ''' both base and derived properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries an array of Posizione. The serializer writes the inherited IdApplicazione before
    ''' Posizioni, because base-class members come first.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaCaricaPosizioni", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed")>  _
    Public Class RichiestaCaricaPosizioni
        Inherits VB56Webservice.LorlaVioDigitBusFeed.FeedAuthenticatedRequestBase
        
        Private PosizioniField() As Posizione
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Posizioni() As Posizione()
            Get
                Return Me.PosizioniField
            End Get
            Set
                ' Compares by reference: replacing the array with a copy raises PropertyChanged
                ' even if the items are the same, while editing its elements in place raises
                ' nothing.
                If (Object.ReferenceEquals(Me.PosizioniField, value) <> true) Then
                    Me.PosizioniField = value
                    Me.RaisePropertyChanged("Posizioni")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as RichiestaCaricaPosizioni but with a different contract name, so the service
    ''' tells the two apart by type, not by content.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaValidaPosizioni", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed")>  _
    Public Class RichiestaValidaPosizioni
        Inherits VB56Webservice.LorlaVioDigitBusFeed.FeedAuthenticatedRequestBase
        
        Private PosizioniField() As Posizione
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Posizioni() As Posizione()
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
    End Class
    
    ''' <summary>
    ''' Identifies a position by the required CodiceEnte and CodiceIdentificativo; all other members
    ''' are optional, and a Nothing in a Nullable member is sent as a nil element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaRettificaPosizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed")>  _
    Public Class RichiestaRettificaPosizione
        Inherits VB56Webservice.LorlaVioDigitBusFeed.FeedAuthenticatedRequestBase
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CausaleField As String
        
        Private CodiceEnteField As String
        
        Private CodiceIdentificativoField As String
        
        ''' <summary>
        ''' DataMember sets no Name, so this member's spelling is the XML element name; changing it
        ''' here would stop it matching what the service exchanges.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataScandenzaField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' A whole-number Long in which Nothing differs from zero. Setting 0 over Nothing raises
        ''' PropertyChanged and sends an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImportoInCentesimiField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RipartizioniDiImportoField() As RipartizioneDiImportoInAccertamento
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Causale() As String
            Get
                Return Me.CausaleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CausaleField, value) <> true) Then
                    Me.CausaleField = value
                    Me.RaisePropertyChanged("Causale")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodiceEnte() As String
            Get
                Return Me.CodiceEnteField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceEnteField, value) <> true) Then
                    Me.CodiceEnteField = value
                    Me.RaisePropertyChanged("CodiceEnte")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodiceIdentificativo() As String
            Get
                Return Me.CodiceIdentificativoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceIdentificativoField, value) <> true) Then
                    Me.CodiceIdentificativoField = value
                    Me.RaisePropertyChanged("CodiceIdentificativo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataScandenza() As System.Nullable(Of Date)
            Get
                Return Me.DataScandenzaField
            End Get
            Set
                ' Nullable(Of Date).Equals compares only the tick count, so assigning the same
                ' instant with a different DateTimeKind raises no PropertyChanged.
                If (Me.DataScandenzaField.Equals(value) <> true) Then
                    Me.DataScandenzaField = value
                    Me.RaisePropertyChanged("DataScandenza")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ImportoInCentesimi() As System.Nullable(Of Long)
            Get
                Return Me.ImportoInCentesimiField
            End Get
            Set
                If (Me.ImportoInCentesimiField.Equals(value) <> true) Then
                    Me.ImportoInCentesimiField = value
                    Me.RaisePropertyChanged("ImportoInCentesimi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RipartizioniDiImporto() As RipartizioneDiImportoInAccertamento()
            Get
                Return Me.RipartizioniDiImportoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RipartizioniDiImportoField, value) <> true) Then
                    Me.RipartizioniDiImportoField = value
                    Me.RaisePropertyChanged("RipartizioniDiImporto")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifies the position to remove using only the two required keys it shares with
    ''' RichiestaRettificaPosizione.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaRimuoviPosizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed")>  _
    Public Class RichiestaRimuoviPosizione
        Inherits VB56Webservice.LorlaVioDigitBusFeed.FeedAuthenticatedRequestBase
        
        Private CodiceEnteField As String
        
        Private CodiceIdentificativoField As String
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodiceEnte() As String
            Get
                Return Me.CodiceEnteField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceEnteField, value) <> true) Then
                    Me.CodiceEnteField = value
                    Me.RaisePropertyChanged("CodiceEnte")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodiceIdentificativo() As String
            Get
                Return Me.CodiceIdentificativoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceIdentificativoField, value) <> true) Then
                    Me.CodiceIdentificativoField = value
                    Me.RaisePropertyChanged("CodiceIdentificativo")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Single-item counterpart of RichiestaCaricaPosizioni. The element is required, so an incoming
    ''' message without it fails to deserialize, while a Nothing value is sent as nil.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RichiestaCaricaPosizione", [Namespace]:="http://e-fil.eu/PnP/PlugAndPayFeed")>  _
    Public Class RichiestaCaricaPosizione
        Inherits VB56Webservice.LorlaVioDigitBusFeed.FeedAuthenticatedRequestBase
        
        Private PosizioneField As Posizione
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Posizione() As Posizione
            Get
                Return Me.PosizioneField
            End Get
            Set
                ' Only a different instance raises the event; assigning the same Posizione again
                ' after changing its fields raises nothing.
                If (Object.ReferenceEquals(Me.PosizioneField, value) <> true) Then
                    Me.PosizioneField = value
                    Me.RaisePropertyChanged("Posizione")
                End If
            End Set
        End Property
    End Class
End Namespace
