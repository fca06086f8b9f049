Option Strict On
Option Explicit On


Namespace ObviDexPriveroCaricaDoc
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Documento", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFGestioneDocumenti"),  _
     System.SerializableAttribute()>  _
    Public Class Documento
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceEntitaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceTipoDocumentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataConsegnaDaSDIField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataEmissioneDocumentoField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescrizioneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescrizioneCartellaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescrizioneEntitaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EntitaField As VB56Webservice.ObviDexPriveroCaricaDoc.Entita
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdDocumentaleFileField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoSDIField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImportoDellaFatturaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NomeFileField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProtocolloField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatoDocumentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatoMessaggioDocumentoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoDocumentoField As String
        
        '''<summary>
        '''Gets or sets the extension data.
        '''</summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the CodiceEntita value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodiceEntita() As String
            Get
                Return Me.CodiceEntitaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceEntitaField, value) <> true) Then
                    Me.CodiceEntitaField = value
                    Me.RaisePropertyChanged("CodiceEntita")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the CodiceTipoDocumento value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodiceTipoDocumento() As String
            Get
                Return Me.CodiceTipoDocumentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodiceTipoDocumentoField, value) <> true) Then
                    Me.CodiceTipoDocumentoField = value
                    Me.RaisePropertyChanged("CodiceTipoDocumento")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the DataConsegnaDaSDI value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataConsegnaDaSDI() As System.Nullable(Of Date)
            Get
                Return Me.DataConsegnaDaSDIField
            End Get
            Set
                If (Me.DataConsegnaDaSDIField.Equals(value) <> true) Then
                    Me.DataConsegnaDaSDIField = value
                    Me.RaisePropertyChanged("DataConsegnaDaSDI")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the DataEmissioneDocumento value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataEmissioneDocumento() As System.Nullable(Of Date)
            Get
                Return Me.DataEmissioneDocumentoField
            End Get
            Set
                If (Me.DataEmissioneDocumentoField.Equals(value) <> true) Then
                    Me.DataEmissioneDocumentoField = value
                    Me.RaisePropertyChanged("DataEmissioneDocumento")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Descrizione value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        '''<summary>
        '''Gets or sets the DescrizioneCartella value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DescrizioneCartella() As String
            Get
                Return Me.DescrizioneCartellaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescrizioneCartellaField, value) <> true) Then
                    Me.DescrizioneCartellaField = value
                    Me.RaisePropertyChanged("DescrizioneCartella")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the DescrizioneEntita value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DescrizioneEntita() As String
            Get
                Return Me.DescrizioneEntitaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescrizioneEntitaField, value) <> true) Then
                    Me.DescrizioneEntitaField = value
                    Me.RaisePropertyChanged("DescrizioneEntita")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Entita value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Entita() As VB56Webservice.ObviDexPriveroCaricaDoc.Entita
            Get
                Return Me.EntitaField
            End Get
            Set
                If (Me.EntitaField.Equals(value) <> true) Then
                    Me.EntitaField = value
                    Me.RaisePropertyChanged("Entita")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the IdDocumentaleFile value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdDocumentaleFile() As System.Nullable(Of Integer)
            Get
                Return Me.IdDocumentaleFileField
            End Get
            Set
                If (Me.IdDocumentaleFileField.Equals(value) <> true) Then
                    Me.IdDocumentaleFileField = value
                    Me.RaisePropertyChanged("IdDocumentaleFile")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the IdentificativoSDI value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdentificativoSDI() As String
            Get
                Return Me.IdentificativoSDIField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdentificativoSDIField, value) <> true) Then
                    Me.IdentificativoSDIField = value
                    Me.RaisePropertyChanged("IdentificativoSDI")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the ImportoDellaFattura value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ImportoDellaFattura() As String
            Get
                Return Me.ImportoDellaFatturaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ImportoDellaFatturaField, value) <> true) Then
                    Me.ImportoDellaFatturaField = value
                    Me.RaisePropertyChanged("ImportoDellaFattura")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the NomeFile value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NomeFile() As String
            Get
                Return Me.NomeFileField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NomeFileField, value) <> true) Then
                    Me.NomeFileField = value
                    Me.RaisePropertyChanged("NomeFile")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the Protocollo value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Protocollo() As String
            Get
                Return Me.ProtocolloField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProtocolloField, value) <> true) Then
                    Me.ProtocolloField = value
                    Me.RaisePropertyChanged("Protocollo")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StatoDocumento value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StatoDocumento() As String
            Get
                Return Me.StatoDocumentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StatoDocumentoField, value) <> true) Then
                    Me.StatoDocumentoField = value
                    Me.RaisePropertyChanged("StatoDocumento")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the StatoMessaggioDocumento value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StatoMessaggioDocumento() As String
            Get
                Return Me.StatoMessaggioDocumentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StatoMessaggioDocumentoField, value) <> true) Then
                    Me.StatoMessaggioDocumentoField = value
                    Me.RaisePropertyChanged("StatoMessaggioDocumento")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Gets or sets the TipoDocumento value.
        '''</summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoDocumento() As String
            Get
                Return Me.TipoDocumentoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoDocumentoField, value) <> true) Then
                    Me.TipoDocumentoField = value
                    Me.RaisePropertyChanged("TipoDocumento")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CaricaDocumentiClient
        Inherits System.ServiceModel.ClientBase(Of VB56Webservice.ObviDexPriveroCaricaDoc.ICaricaDocumenti)
        Implements VB56Webservice.ObviDexPriveroCaricaDoc.ICaricaDocumenti
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function Carica(<System.Runtime.InteropServices.Out()> ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal documento As VB56Webservice.ObviDexPriveroCaricaDoc.Documento, ByVal bufferFile() As Byte) As System.Nullable(Of Integer) Implements VB56Webservice.ObviDexPriveroCaricaDoc.ICaricaDocumenti.Carica
            Return MyBase.Channel.Carica(errore, utente, password, documento, bufferFile)
        End Function
        
        Public Function CaricaFattura(<System.Runtime.InteropServices.Out()> ByRef errore As String, <System.Runtime.InteropServices.Out()> ByRef numProtocollo As String, ByVal utente As String, ByVal password As String, ByVal bufferFile() As Byte, ByVal fileName As String) As Boolean Implements VB56Webservice.ObviDexPriveroCaricaDoc.ICaricaDocumenti.CaricaFattura
            Return MyBase.Channel.CaricaFattura(errore, numProtocollo, utente, password, bufferFile, fileName)
        End Function
        
        Public Function CaricaQuoteIscrittiRiscossiEregistrati(<System.Runtime.InteropServices.Out()> ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal CodiceFiscale As String, ByVal DataVersamento As System.Nullable(Of Date), ByVal Importo As System.Nullable(Of Decimal), ByVal Anno As System.Nullable(Of Integer)) As Boolean Implements VB56Webservice.ObviDexPriveroCaricaDoc.ICaricaDocumenti.CaricaQuoteIscrittiRiscossiEregistrati
            Return MyBase.Channel.CaricaQuoteIscrittiRiscossiEregistrati(errore, utente, password, CodiceFiscale, DataVersamento, Importo, Anno)
        End Function
        
        Public Function CaricaFileQuote(<System.Runtime.InteropServices.Out()> ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal codiceFiscale As String, ByVal nomeFile As String, ByVal bufferFile() As Byte) As Boolean Implements VB56Webservice.ObviDexPriveroCaricaDoc.ICaricaDocumenti.CaricaFileQuote
            Return MyBase.Channel.CaricaFileQuote(errore, utente, password, codiceFiscale, nomeFile, bufferFile)
        End Function
    End Class
End Namespace
