' Client-side proxy and data types for a remote document download service reached over WCF.
' ScaricaDocumentiClient forwards each call to a channel for IScaricaDocumenti and returns arrays
' of Documento, arrays of DocumentoFile or a DataTable, with any service message placed in the
' ByRef errore argument. Documento and DocumentoFile are data contracts that the serializer fills
' when replies arrive. Each of their setters raises PropertyChanged only when the stored value
' changes, and ExtensionData keeps reply elements this contract does not know, so they survive a
' round trip.
Option Strict Off
Option Explicit On

Namespace ObviDexPriveroScaricaDoc

    ''' <summary>
    ''' Data contract for one document entry. The serializer matches the Name and Namespace in the
    ''' attribute against the reply's XML, so changing either stops every field from binding.
    ''' Serializable also allows binary serialization, which works on the fields rather than the
    ''' properties.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Documento", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFGestioneDocumenti"),  _
     System.SerializableAttribute()>  _
    Public Class Documento
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Holds XML members the serializer did not recognise. It is excluded from binary
        ''' serialization, so only the data contract path keeps these extras.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets binary deserialization of data that lacks this field succeed, leaving
        ''' it Nothing; each field marked this way behaves the same.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceEntitaField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodiceTipoDocumentoField As String

        ''' <summary>
        ''' Nullable, so a date missing from the reply stays Nothing rather than becoming the
        ''' default Date value.
        ''' </summary>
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
        Private EntitaField As Entita

        ''' <summary>
        ''' Nothing means the reply carried no id. ListaFiles takes a plain Integer, so this value
        ''' cannot be passed there without checking HasValue first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdDocumentaleFileField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentificativoSDIField As String

        ''' <summary>
        ''' The amount is held as text. Nothing here parses or checks it, so any numeric use depends
        ''' on the caller converting it.
        ''' </summary>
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

        ''' <summary>
        ''' Raised by a setter after the new value is stored, with the property name as the
        ''' argument, so handlers read the updated value.
        ''' </summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached. The string passed must equal the
        ''' property name exactly, or bound listeners will not match it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

        ''' <summary>
        ''' Hidden from designer property grids. The serializer reads and writes it directly, and
        ''' its setter raises no change notification.
        ''' </summary>
        <System.ComponentModel.BrowsableAttribute(false)>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodiceEntita() As String
            Get
                Return Me.CodiceEntitaField
            End Get
            Set
                ' ReferenceEquals compares references, not text. Assigning an equal string held in
                ' a different instance still raises PropertyChanged. Reassigning the same
                ' instance, or Nothing over Nothing, raises nothing. Every string setter in this
                ' class follows this rule.
                If (Object.ReferenceEquals(Me.CodiceEntitaField, value) <> true) Then
                    Me.CodiceEntitaField = value
                    Me.RaisePropertyChanged("CodiceEntita")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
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

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataConsegnaDaSDI() As System.Nullable(Of Date)
            Get
                Return Me.DataConsegnaDaSDIField
            End Get
            Set
                ' Nullable.Equals compares values. Storing Nothing over Nothing, or the same date
                ' and time again, raises no event. Any switch between Nothing and a date, or
                ' between two different dates, raises PropertyChanged.
                If (Me.DataConsegnaDaSDIField.Equals(value) <> true) Then
                    Me.DataConsegnaDaSDIField = value
                    Me.RaisePropertyChanged("DataConsegnaDaSDI")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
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

        <System.Runtime.Serialization.DataMemberAttribute()>  _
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

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Entita() As Entita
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

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdDocumentaleFile() As System.Nullable(Of Integer)
            Get
                Return Me.IdDocumentaleFileField
            End Get
            Set
                ' Same value comparison as for the dates. Setting 5 when 5 is stored raises
                ' nothing, while setting Nothing when 5 is stored raises PropertyChanged for
                ' IdDocumentaleFile.
                If (Me.IdDocumentaleFileField.Equals(value) <> true) Then
                    Me.IdDocumentaleFileField = value
                    Me.RaisePropertyChanged("IdDocumentaleFile")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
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

        <System.Runtime.Serialization.DataMemberAttribute()>  _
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

        <System.Runtime.Serialization.DataMemberAttribute()>  _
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

        <System.Runtime.Serialization.DataMemberAttribute()>  _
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

        <System.Runtime.Serialization.DataMemberAttribute()>  _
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

        <System.Runtime.Serialization.DataMemberAttribute()>  _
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

        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
    End Class

    ''' <summary>
    ''' Data contract that pairs a file name with the file's raw content, returned in arrays by
    ''' ListaFiles. It follows the same change-notification and extension-data rules as Documento.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DocumentoFile", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFGestioneDocumenti"),  _
     System.SerializableAttribute()>  _
    Public Class DocumentoFile
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' The array is stored and returned as the same reference. Changing its bytes in place
        ''' therefore alters this object without raising PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ByteFileField() As Byte

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NomeFileField As String

        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

        <System.ComponentModel.BrowsableAttribute(false)>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ByteFile() As Byte()
            Get
                Return Me.ByteFileField
            End Get
            Set
                ' A new array with identical bytes still counts as a change, because only the
                ' references are compared.
                If (Object.ReferenceEquals(Me.ByteFileField, value) <> true) Then
                    Me.ByteFileField = value
                    Me.RaisePropertyChanged("ByteFile")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
    End Class

    ''' <summary>
    ''' ClientBase builds the channel from the chosen endpoint. Each operation below passes its
    ''' arguments to that channel unchanged, with no checks or error handling of its own. Once the
    ''' channel faults after a communication error, later calls on the same instance fail, so a new
    ''' client has to be created.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ScaricaDocumentiClient
        Inherits System.ServiceModel.ClientBase(Of VB56Webservice.ObviDexPriveroScaricaDoc.IScaricaDocumenti)
        Implements VB56Webservice.ObviDexPriveroScaricaDoc.IScaricaDocumenti

        ''' <summary>
        ''' Uses the client endpoint configured for this contract in the application configuration,
        ''' which must define exactly one such endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Selects a named client endpoint from configuration, so several endpoints for this
        ''' contract can coexist.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' Takes the binding and settings from the named endpoint but sends calls to the given
        ''' address instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Needs no configuration entries, because the binding and the address are both supplied in
        ''' code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Requests the documents between dataDal and dataAl. The dates are sent as given, with no
        ''' check that dataDal comes first. utente and password are sent on every call. errore is
        ''' filled from the service reply, so read it together with the returned array.
        ''' </summary>
        Public Function ListaDocumenti(<System.Runtime.InteropServices.OutAttribute()> ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal dataDal As Date, ByVal dataAl As Date) As VB56Webservice.ObviDexPriveroScaricaDoc.Documento() Implements VB56Webservice.ObviDexPriveroScaricaDoc.IScaricaDocumenti.ListaDocumenti
            Return MyBase.Channel.ListaDocumenti(errore, utente, password, dataDal, dataAl)
        End Function

        ''' <summary>
        ''' Requests the files for one document id. A Documento's IdDocumentaleFile must have a
        ''' value before it can be passed here, because this parameter is a plain Integer.
        ''' </summary>
        Public Function ListaFiles(<System.Runtime.InteropServices.OutAttribute()> ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal idDocumentaleFile As Integer) As VB56Webservice.ObviDexPriveroScaricaDoc.DocumentoFile() Implements VB56Webservice.ObviDexPriveroScaricaDoc.IScaricaDocumenti.ListaFiles
            Return MyBase.Channel.ListaFiles(errore, utente, password, idDocumentaleFile)
        End Function

        ''' <summary>
        ''' Returns an untyped DataTable, so the service decides its columns, not a contract in this
        ''' file. Callers must read the columns by name.
        ''' </summary>
        Public Function ListaQuoteIscritti(<System.Runtime.InteropServices.OutAttribute()> ByRef errore As String, ByVal utente As String, ByVal password As String) As System.Data.DataTable Implements VB56Webservice.ObviDexPriveroScaricaDoc.IScaricaDocumenti.ListaQuoteIscritti
            Return MyBase.Channel.ListaQuoteIscritti(errore, utente, password)
        End Function
    End Class
End Namespace
