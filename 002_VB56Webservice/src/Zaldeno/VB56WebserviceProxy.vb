' Defines the client side of a SOAP service: serializable result classes, message-contract
' wrappers for three document operations, and a client class whose methods forward their arguments
' over a WCF channel and return the reply. A caller constructs DOCAREAprotoSoapClient, either from
' application configuration or from an explicit binding and address, and then calls operations;
' each call blocks until the reply arrives or the channel throws. Replies come back as
' InserimentoRet, ProtocollazioneRet, RegistrazioniRet and other result objects, and each setter
' on the three result classes shown here raises PropertyChanged. AggiungiDocumento,
' AggiornaDocumento and FascicolaDocumento each have two overloads: one sends a prebuilt request
' wrapper, and the other builds that wrapper from flat arguments and unpacks its single result
' field. Option Strict Off lets implicit narrowing conversions and late binding compile anywhere
' in the file.
Option Strict Off
Option Explicit On

Imports System.ServiceModel

Namespace Zaldeno
    
    ''' <summary>
    ''' Result of GetRegistrazioni and CercaRegistrazioni: a count, an array of Segnatura, and the
    ''' error number and string pair that all three result classes in this file carry. XmlType
    ''' places the members in the service's namespace, so that namespace must match the one the
    ''' service writes or the elements will not be recognised.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RegistrazioniRet
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Set independently of listField, and nothing here keeps Count equal to List.Length. A
        ''' reply with Count 3 and two list items deserializes exactly as sent.
        ''' </summary>
        Private countField As Integer
        
        ''' <summary>
        ''' Stays Nothing until List is assigned. If a reply has no List element, the property is
        ''' never set and remains Nothing instead of an empty array, so check it before looping.
        ''' </summary>
        Private listField() As Segnatura
        
        ''' <summary>
        ''' VB Long is 64-bit, while the Count beside it is a 32-bit Integer.
        ''' </summary>
        Private lngErrNumberField As Long
        
        Private strErrStringField As String
        
        ''' <summary>
        ''' Orders 0 to 3 fix the element sequence. Once any member uses Order, XmlSerializer
        ''' requires Order on every serialized member, so a new property needs the next Order value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Count() As Integer
            Get
                Return Me.countField
            End Get
            Set
                Me.countField = value
                ' Raised on every assignment, even when the new value equals the old one, so a
                ' listener receives one event per set.
                Me.RaisePropertyChanged("Count")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray writes a wrapper element named List that holds one child element per Segnatura
        ''' item.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=1)>  _
        Public Property List() As Segnatura()
            Get
                Return Me.listField
            End Get
            Set
                Me.listField = value
                Me.RaisePropertyChanged("List")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property lngErrNumber() As Long
            Get
                Return Me.lngErrNumberField
            End Get
            Set
                Me.lngErrNumberField = value
                Me.RaisePropertyChanged("lngErrNumber")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property strErrString() As String
            Get
                Return Me.strErrStringField
            End Get
            Set
                Me.strErrStringField = value
                Me.RaisePropertyChanged("strErrString")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared to satisfy INotifyPropertyChanged. VB's RaiseEvent does nothing when no handler
        ''' is attached, so setters also work on instances that nobody listens to, including those
        ''' the serializer creates.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that a derived class can raise the event for its own properties. The name
        ''' passed must match the property name exactly for data binding to react to it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Returned by ProtocollazioneBase64, Protocollazione, RegistrazioneRepertorioBase64 and
    ''' RegistrazioneRepertorio. It carries two 64-bit numbers, a date as text and the error pair,
    ''' serialized in Order 0 to 4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ProtocollazioneRet
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private lngNumPGField As Long
        
        Private lngAnnoPGField As Long
        
        ''' <summary>
        ''' Kept as a String, not a Date, so the client does no date parsing and passes through
        ''' whatever format the service sends.
        ''' </summary>
        Private strDataPGField As String
        
        Private lngErrNumberField As Long
        
        Private strErrStringField As String
        
        ''' <summary>
        ''' Each property follows the same pattern: Order sets the element position, and the setter
        ''' stores the value and then raises PropertyChanged with the property's own name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property lngNumPG() As Long
            Get
                Return Me.lngNumPGField
            End Get
            Set
                Me.lngNumPGField = value
                Me.RaisePropertyChanged("lngNumPG")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property lngAnnoPG() As Long
            Get
                Return Me.lngAnnoPGField
            End Get
            Set
                Me.lngAnnoPGField = value
                Me.RaisePropertyChanged("lngAnnoPG")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property strDataPG() As String
            Get
                Return Me.strDataPGField
            End Get
            Set
                Me.strDataPGField = value
                Me.RaisePropertyChanged("strDataPG")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property lngErrNumber() As Long
            Get
                Return Me.lngErrNumberField
            End Get
            Set
                Me.lngErrNumberField = value
                Me.RaisePropertyChanged("lngErrNumber")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property strErrString() As String
            Get
                Return Me.strErrStringField
            End Get
            Set
                Me.strErrStringField = value
                Me.RaisePropertyChanged("strErrString")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Result returned by eleven client methods and by all three response wrappers. It holds a
    ''' 64-bit document identifier plus the error pair.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InserimentoRet
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Client methods with an IDDoc or idDoc argument accept Integer. Passing this Long to one
        ''' compiles implicitly under Option Strict Off but throws OverflowException when the value
        ''' exceeds 2147483647.
        ''' </summary>
        Private lngDocIDField As Long
        
        Private lngErrNumberField As Long
        
        Private strErrStringField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property lngDocID() As Long
            Get
                Return Me.lngDocIDField
            End Get
            Set
                Me.lngDocIDField = value
                Me.RaisePropertyChanged("lngDocID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property lngErrNumber() As Long
            Get
                Return Me.lngErrNumberField
            End Get
            Set
                Me.lngErrNumberField = value
                Me.RaisePropertyChanged("lngErrNumber")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property strErrString() As String
            Get
                Return Me.strErrStringField
            End Get
            Set
                Me.strErrStringField = value
                Me.RaisePropertyChanged("strErrString")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for AggiungiDocumento. IsWrapped makes the body a single AggiungiDocumento
    ''' element that contains the four members in Order 0 to 3.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="AggiungiDocumento", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class AggiungiDocumentoRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public AnnoReg As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public NumeroReg As Integer
        
        ''' <summary>
        ''' DescDoc is the only member given the empty namespace, on both the message-contract
        ''' attribute and the XmlElement attribute. It is therefore written unqualified while the
        ''' other members stay qualified.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="")>  _
        Public DescDoc As Documento
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public strDST As String
        
        ''' <summary>
        ''' The serializer needs this parameterless constructor to create an instance before filling
        ''' the fields, and the client's flat overload uses it as well.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns each argument to the public field with the same name; the method does nothing
        ''' else.
        ''' </summary>
        Public Sub New(ByVal AnnoReg As Integer, ByVal NumeroReg As Integer, ByVal DescDoc As Documento, ByVal strDST As String)
            MyBase.New
            Me.AnnoReg = AnnoReg
            Me.NumeroReg = NumeroReg
            Me.DescDoc = DescDoc
            Me.strDST = strDST
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper: the body is one AggiungiDocumentoResponse element whose single child is read
    ''' into AggiungiDocumentoResult.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="AggiungiDocumentoResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class AggiungiDocumentoResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public AggiungiDocumentoResult As InserimentoRet
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal AggiungiDocumentoResult As InserimentoRet)
            MyBase.New
            Me.AggiungiDocumentoResult = AggiungiDocumentoResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Has the same four members, orders and namespaces as AggiungiDocumentoRequest. Only the
    ''' wrapper element name differs between the two request bodies.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="AggiornaDocumento", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class AggiornaDocumentoRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public AnnoReg As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public NumeroReg As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="")>  _
        Public DescDoc As Documento
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public strDST As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal AnnoReg As Integer, ByVal NumeroReg As Integer, ByVal DescDoc As Documento, ByVal strDST As String)
            MyBase.New
            Me.AnnoReg = AnnoReg
            Me.NumeroReg = NumeroReg
            Me.DescDoc = DescDoc
            Me.strDST = strDST
        End Sub
    End Class
    
    ''' <summary>
    ''' Like the other two response wrappers, it returns an InserimentoRet.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="AggiornaDocumentoResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class AggiornaDocumentoResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public AggiornaDocumentoResult As InserimentoRet
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal AggiornaDocumentoResult As InserimentoRet)
            MyBase.New
            Me.AggiornaDocumentoResult = AggiornaDocumentoResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries a FascicoloNet target, an unqualified Documento and strDST. Unlike the other two
    ''' requests, it has no AnnoReg or NumeroReg, so the document is placed by FascDest alone.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="FascicolaDocumento", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class FascicolaDocumentoRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public FascDest As FascicoloNet
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute([Namespace]:="")>  _
        Public DescDoc As Documento
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public strDST As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal FascDest As FascicoloNet, ByVal DescDoc As Documento, ByVal strDST As String)
            MyBase.New
            Me.FascDest = FascDest
            Me.DescDoc = DescDoc
            Me.strDST = strDST
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper whose single field holds the InserimentoRet for the filing call.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="FascicolaDocumentoResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class FascicolaDocumentoResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public FascicolaDocumentoResult As InserimentoRet
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal FascicolaDocumentoResult As InserimentoRet)
            MyBase.New
            Me.FascicolaDocumentoResult = FascicolaDocumentoResult
        End Sub
    End Class
    
    ''' <summary>
    ''' ClientBase supplies the channel, and each interface method forwards its arguments on
    ''' MyBase.Channel and returns the reply unchanged. ClientBase opens the channel on first use if
    ''' it is not already open. Transport errors and SOAP faults surface as exceptions, and a
    ''' faulted client throws on every later call, so abort and replace it rather than reuse it.
    ''' Close or dispose the client when finished.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class DOCAREAprotoSoapClient
        Inherits System.ServiceModel.ClientBase(Of VB56Webservice.Zaldeno.DOCAREAprotoSoap)
        Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap
        
        ''' <summary>
        ''' Uses the only endpoint for this contract in the application configuration. ClientBase
        ''' throws InvalidOperationException when no such endpoint, or more than one, is configured.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the named endpoint from configuration, which allows several endpoints for the same
        ''' contract to coexist.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and behaviors from the named endpoint but sends to remoteAddress
        ''' instead of the configured address. The string must parse as an absolute URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file. Timeouts and message size limits come only from the binding
        ''' object passed in.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' GetVersion and TestOpenOffice are the only operations here that take no arguments; both
        ''' return a plain String.
        ''' </summary>
        Public Function GetVersion() As String Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetVersion
            Return MyBase.Channel.GetVersion
        End Function
        
        ''' <summary>
        ''' Login and LoginFedera are the only operations here that take a password, and both return
        ''' LoginRet. Most other operations take a strDST string instead of credentials, and LogOut
        ''' takes nothing else.
        ''' </summary>
        Public Function Login(ByVal strCodEnte As String, ByVal strUserName As String, ByVal strPassword As String) As VB56Webservice.Zaldeno.LoginRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.Login
            Return MyBase.Channel.Login(strCodEnte, strUserName, strPassword)
        End Function
        
        ''' <summary>
        ''' Identical to Login except that the second argument is strCodFiscale instead of
        ''' strUserName. Both are String, so mixing them up still compiles.
        ''' </summary>
        Public Function LoginFedera(ByVal strCodEnte As String, ByVal strCodFiscale As String, ByVal strPassword As String) As VB56Webservice.Zaldeno.LoginRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.LoginFedera
            Return MyBase.Channel.LoginFedera(strCodEnte, strCodFiscale, strPassword)
        End Function
        
        Public Function Inserimento(ByVal strUserName As String, ByVal strDST As String) As VB56Webservice.Zaldeno.InserimentoRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.Inserimento
            Return MyBase.Channel.Inserimento(strUserName, strDST)
        End Function
        
        ''' <summary>
        ''' AttachmentBase64 must already be Base64-encoded and is sent unchanged. Base64 turns
        ''' every 3 bytes into 4 characters, so a 3,000,000-byte file becomes 4,000,000 characters
        ''' inside the SOAP body, and that must fit the receiving side's message size limits.
        ''' </summary>
        Public Function InserimentoBase64(ByVal strUserName As String, ByVal strDST As String, ByVal AttachmentBase64 As String) As VB56Webservice.Zaldeno.InserimentoRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.InserimentoBase64
            Return MyBase.Channel.InserimentoBase64(strUserName, strDST, AttachmentBase64)
        End Function
        
        ''' <summary>
        ''' segnaturaXMLbase64 is sent as given. Protocollazione below is the same call without that
        ''' string.
        ''' </summary>
        Public Function ProtocollazioneBase64(ByVal strUserName As String, ByVal strDST As String, ByVal segnaturaXMLbase64 As String) As VB56Webservice.Zaldeno.ProtocollazioneRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.ProtocollazioneBase64
            Return MyBase.Channel.ProtocollazioneBase64(strUserName, strDST, segnaturaXMLbase64)
        End Function
        
        Public Function Protocollazione(ByVal strUserName As String, ByVal strDST As String) As VB56Webservice.Zaldeno.ProtocollazioneRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.Protocollazione
            Return MyBase.Channel.Protocollazione(strUserName, strDST)
        End Function
        
        ''' <summary>
        ''' Argument order here is strUserName, strDST, CodiceRepertorio, segnaturaXMLbase64.
        ''' </summary>
        Public Function RegistrazioneRepertorioBase64(ByVal strUserName As String, ByVal strDST As String, ByVal CodiceRepertorio As String, ByVal segnaturaXMLbase64 As String) As VB56Webservice.Zaldeno.ProtocollazioneRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.RegistrazioneRepertorioBase64
            Return MyBase.Channel.RegistrazioneRepertorioBase64(strUserName, strDST, CodiceRepertorio, segnaturaXMLbase64)
        End Function
        
        ''' <summary>
        ''' CodiceRepertorio comes before strDST here but after it in RegistrazioneRepertorioBase64.
        ''' Because all the arguments are String, a swapped call compiles without error.
        ''' </summary>
        Public Function RegistrazioneRepertorio(ByVal strUserName As String, ByVal CodiceRepertorio As String, ByVal strDST As String) As VB56Webservice.Zaldeno.ProtocollazioneRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.RegistrazioneRepertorio
            Return MyBase.Channel.RegistrazioneRepertorio(strUserName, CodiceRepertorio, strDST)
        End Function
        
        Public Function TestOpenOffice() As String Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.TestOpenOffice
            Return MyBase.Channel.TestOpenOffice
        End Function
        
        ''' <summary>
        ''' Returns a bare Boolean instead of a result object, so there is no error number or string
        ''' to inspect.
        ''' </summary>
        Public Function TestInvioSegnalazioni(ByVal Anno As Integer, ByVal Numero As Integer, ByVal strDST As String) As Boolean Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.TestInvioSegnalazioni
            Return MyBase.Channel.TestInvioSegnalazioni(Anno, Numero, strDST)
        End Function
        
        ''' <summary>
        ''' Of the add and update methods shown here, AggiungiDocumentoBase64 and
        ''' AggiornaDocumentoBase64 are the only ones that carry file content; AllegatoBase64 must
        ''' be encoded by the caller.
        ''' </summary>
        Public Function AggiungiDocumentoBase64(ByVal AnnoReg As Integer, ByVal NumeroReg As Integer, ByVal NomeFile As String, ByVal Descrizione As String, ByVal strDST As String, ByVal AllegatoBase64 As String) As VB56Webservice.Zaldeno.InserimentoRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.AggiungiDocumentoBase64
            Return MyBase.Channel.AggiungiDocumentoBase64(AnnoReg, NumeroReg, NomeFile, Descrizione, strDST, AllegatoBase64)
        End Function
        
        ''' <summary>
        ''' Takes the same first five arguments as AggiungiDocumentoBase64 but has no
        ''' AllegatoBase64.
        ''' </summary>
        Public Function AggiungiDocumento2(ByVal AnnoReg As Integer, ByVal NumeroReg As Integer, ByVal NomeFile As String, ByVal Descrizione As String, ByVal strDST As String) As VB56Webservice.Zaldeno.InserimentoRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.AggiungiDocumento2
            Return MyBase.Channel.AggiungiDocumento2(AnnoReg, NumeroReg, NomeFile, Descrizione, strDST)
        End Function
        
        ''' <summary>
        ''' Interface implementation that sends a prebuilt request. EditorBrowsable Advanced hides
        ''' it from default IntelliSense lists, which points callers to the flat overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AggiungiDocumento(ByVal request As VB56Webservice.Zaldeno.AggiungiDocumentoRequest) As VB56Webservice.Zaldeno.AggiungiDocumentoResponse Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.AggiungiDocumento
            Return MyBase.Channel.AggiungiDocumento(request)
        End Function
        
        ''' <summary>
        ''' Not part of the interface, so code that holds only a DOCAREAprotoSoap reference cannot
        ''' call it. It fills a new request and calls through the interface, which reaches the
        ''' request overload above and so the channel. It then returns only the InserimentoRet from
        ''' the response wrapper.
        ''' </summary>
        Public Function AggiungiDocumento(ByVal AnnoReg As Integer, ByVal NumeroReg As Integer, ByVal DescDoc As VB56Webservice.Zaldeno.Documento, ByVal strDST As String) As VB56Webservice.Zaldeno.InserimentoRet
            Dim inValue As VB56Webservice.Zaldeno.AggiungiDocumentoRequest = New VB56Webservice.Zaldeno.AggiungiDocumentoRequest()
            inValue.AnnoReg = AnnoReg
            inValue.NumeroReg = NumeroReg
            inValue.DescDoc = DescDoc
            inValue.strDST = strDST
            Dim retVal As VB56Webservice.Zaldeno.AggiungiDocumentoResponse = CType(Me,VB56Webservice.Zaldeno.DOCAREAprotoSoap).AggiungiDocumento(inValue)
            Return retVal.AggiungiDocumentoResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AggiornaDocumento(ByVal request As VB56Webservice.Zaldeno.AggiornaDocumentoRequest) As VB56Webservice.Zaldeno.AggiornaDocumentoResponse Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.AggiornaDocumento
            Return MyBase.Channel.AggiornaDocumento(request)
        End Function
        
        ''' <summary>
        ''' Built the same way as AggiungiDocumento, with the same parameter list and result type,
        ''' so only the method name decides which operation is sent.
        ''' </summary>
        Public Function AggiornaDocumento(ByVal AnnoReg As Integer, ByVal NumeroReg As Integer, ByVal DescDoc As VB56Webservice.Zaldeno.Documento, ByVal strDST As String) As VB56Webservice.Zaldeno.InserimentoRet
            Dim inValue As VB56Webservice.Zaldeno.AggiornaDocumentoRequest = New VB56Webservice.Zaldeno.AggiornaDocumentoRequest()
            inValue.AnnoReg = AnnoReg
            inValue.NumeroReg = NumeroReg
            inValue.DescDoc = DescDoc
            inValue.strDST = strDST
            Dim retVal As VB56Webservice.Zaldeno.AggiornaDocumentoResponse = CType(Me,VB56Webservice.Zaldeno.DOCAREAprotoSoap).AggiornaDocumento(inValue)
            Return retVal.AggiornaDocumentoResult
        End Function
        
        ''' <summary>
        ''' DescDoc is a String here but a Documento in AggiornaDocumento. idDoc is Integer, so a
        ''' document identifier held as Long must fit in 32 bits.
        ''' </summary>
        Public Function AggiornaDocumentoBase64(ByVal AnnoReg As Integer, ByVal NumeroReg As Integer, ByVal idDoc As Integer, ByVal nomeDoc As String, ByVal DescDoc As String, ByVal strDST As String, ByVal AllegatoBase64 As String) As VB56Webservice.Zaldeno.InserimentoRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.AggiornaDocumentoBase64
            Return MyBase.Channel.AggiornaDocumentoBase64(AnnoReg, NumeroReg, idDoc, nomeDoc, DescDoc, strDST, AllegatoBase64)
        End Function
        
        ''' <summary>
        ''' GetRegistrazioni and CercaRegistrazioni both return RegistrazioniRet, whose List can be
        ''' Nothing when the reply has no List element.
        ''' </summary>
        Public Function GetRegistrazioni(ByVal FiltroUO As String, ByVal FiltroTitolario As VB56Webservice.Zaldeno.VoceTitolario, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioniRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetRegistrazioni
            Return MyBase.Channel.GetRegistrazioni(FiltroUO, FiltroTitolario, strDST)
        End Function
        
        Public Function CercaRegistrazioni(ByVal Criteri As VB56Webservice.Zaldeno.CriteriRicerca, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioniRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.CercaRegistrazioni
            Return MyBase.Channel.CercaRegistrazioni(Criteri, strDST)
        End Function
        
        Public Function GetRegistrazione(ByVal Anno As Integer, ByVal Numero As Integer, ByVal Accetta As Boolean, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetRegistrazione
            Return MyBase.Channel.GetRegistrazione(Anno, Numero, Accetta, strDST)
        End Function
        
        ''' <summary>
        ''' Same signature and return type as GetRegistrazione, so the method name alone selects
        ''' which service operation runs.
        ''' </summary>
        Public Function GetRegistrazione2(ByVal Anno As Integer, ByVal Numero As Integer, ByVal Accetta As Boolean, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetRegistrazione2
            Return MyBase.Channel.GetRegistrazione2(Anno, Numero, Accetta, strDST)
        End Function
        
        ''' <summary>
        ''' Returns RegistrazioneRet, not InserimentoRet, even though it changes data like the
        ''' folder operations that return InserimentoRet.
        ''' </summary>
        Public Function ModificaFascicoloRegistrazione(ByVal Anno As Integer, ByVal Numero As Integer, ByVal NuovoFascicolo As VB56Webservice.Zaldeno.FascicoloNet, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.ModificaFascicoloRegistrazione
            Return MyBase.Channel.ModificaFascicoloRegistrazione(Anno, Numero, NuovoFascicolo, strDST)
        End Function
        
        ''' <summary>
        ''' Titolo and Classe are two positional Integers, so swapping them compiles silently.
        ''' </summary>
        Public Function GetVociTitolario(ByVal Titolo As Integer, ByVal Classe As Integer, ByVal strDST As String) As VB56Webservice.Zaldeno.VociTitolarioRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetVociTitolario
            Return MyBase.Channel.GetVociTitolario(Titolo, Classe, strDST)
        End Function
        
        Public Function VerificaFascicolo(ByVal DatiFascicolo As VB56Webservice.Zaldeno.FascicoloNet, ByVal strDST As String) As VB56Webservice.Zaldeno.InserimentoRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.VerificaFascicolo
            Return MyBase.Channel.VerificaFascicolo(DatiFascicolo, strDST)
        End Function
        
        ''' <summary>
        ''' Takes the same filter arguments as GetRegistrazioni but returns FascicoliRet.
        ''' </summary>
        Public Function GetFascicoli(ByVal FiltroUO As String, ByVal FiltroTitolario As VB56Webservice.Zaldeno.VoceTitolario, ByVal strDST As String) As VB56Webservice.Zaldeno.FascicoliRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetFascicoli
            Return MyBase.Channel.GetFascicoli(FiltroUO, FiltroTitolario, strDST)
        End Function
        
        ''' <summary>
        ''' includiDocInformali is passed straight to the service; the proxy does no filtering of
        ''' its own.
        ''' </summary>
        Public Function GetFascicolo(ByVal infoFasc As VB56Webservice.Zaldeno.FascicoloNet, ByVal includiDocInformali As Boolean, ByVal strDST As String) As VB56Webservice.Zaldeno.FascicoloRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetFascicolo
            Return MyBase.Channel.GetFascicolo(infoFasc, includiDocInformali, strDST)
        End Function
        
        ''' <summary>
        ''' Request-object overload for FascicolaDocumento, hidden from default IntelliSense in the
        ''' same way as AggiungiDocumento.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function FascicolaDocumento(ByVal request As VB56Webservice.Zaldeno.FascicolaDocumentoRequest) As VB56Webservice.Zaldeno.FascicolaDocumentoResponse Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.FascicolaDocumento
            Return MyBase.Channel.FascicolaDocumento(request)
        End Function
        
        ''' <summary>
        ''' Builds the three-field request, sends it through the interface, and returns only the
        ''' InserimentoRet. Like the other flat overloads, it is not reachable through the interface
        ''' type.
        ''' </summary>
        Public Function FascicolaDocumento(ByVal FascDest As VB56Webservice.Zaldeno.FascicoloNet, ByVal DescDoc As VB56Webservice.Zaldeno.Documento, ByVal strDST As String) As VB56Webservice.Zaldeno.InserimentoRet
            Dim inValue As VB56Webservice.Zaldeno.FascicolaDocumentoRequest = New VB56Webservice.Zaldeno.FascicolaDocumentoRequest()
            inValue.FascDest = FascDest
            inValue.DescDoc = DescDoc
            inValue.strDST = strDST
            Dim retVal As VB56Webservice.Zaldeno.FascicolaDocumentoResponse = CType(Me,VB56Webservice.Zaldeno.DOCAREAprotoSoap).FascicolaDocumento(inValue)
            Return retVal.FascicolaDocumentoResult
        End Function
        
        Public Function ModificaFascicoloDocumento(ByVal IDDoc As Integer, ByVal FascDest As VB56Webservice.Zaldeno.FascicoloNet, ByVal strDST As String) As VB56Webservice.Zaldeno.InserimentoRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.ModificaFascicoloDocumento
            Return MyBase.Channel.ModificaFascicoloDocumento(IDDoc, FascDest, strDST)
        End Function
        
        ''' <summary>
        ''' GetDocumento and GetDocumentoReg return DocumentoRet, and their Base64 variants return
        ''' DocumentoRetBase64. All four take the same IDDoc and strDST arguments.
        ''' </summary>
        Public Function GetDocumento(ByVal IDDoc As Integer, ByVal strDST As String) As VB56Webservice.Zaldeno.DocumentoRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetDocumento
            Return MyBase.Channel.GetDocumento(IDDoc, strDST)
        End Function
        
        Public Function GetDocumentoBase64(ByVal IDDoc As Integer, ByVal strDST As String) As VB56Webservice.Zaldeno.DocumentoRetBase64 Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetDocumentoBase64
            Return MyBase.Channel.GetDocumentoBase64(IDDoc, strDST)
        End Function
        
        Public Function GetDocumentoReg(ByVal IDDoc As Integer, ByVal strDST As String) As VB56Webservice.Zaldeno.DocumentoRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetDocumentoReg
            Return MyBase.Channel.GetDocumentoReg(IDDoc, strDST)
        End Function
        
        Public Function GetDocumentoRegBase64(ByVal IDDoc As Integer, ByVal strDST As String) As VB56Webservice.Zaldeno.DocumentoRetBase64 Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetDocumentoRegBase64
            Return MyBase.Channel.GetDocumentoRegBase64(IDDoc, strDST)
        End Function
        
        Public Function GetDocumenti(ByVal FiltroFasc As VB56Webservice.Zaldeno.FascicoloNet, ByVal strDST As String) As VB56Webservice.Zaldeno.DocumentiRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetDocumenti
            Return MyBase.Channel.GetDocumenti(FiltroFasc, strDST)
        End Function
        
        ''' <summary>
        ''' Three Integer arguments sit in a row (Anno, NumeroGenerale, NumeroSettore), so swapping
        ''' any two compiles silently.
        ''' </summary>
        Public Function GetAttoAmministrativo(ByVal TipoAtto As String, ByVal Anno As Integer, ByVal NumeroGenerale As Integer, ByVal NumeroSettore As Integer, ByVal CodiceUO As String, ByVal strDST As String) As VB56Webservice.Zaldeno.AttoRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetAttoAmministrativo
            Return MyBase.Channel.GetAttoAmministrativo(TipoAtto, Anno, NumeroGenerale, NumeroSettore, CodiceUO, strDST)
        End Function
        
        ''' <summary>
        ''' CreaFascicolo and VerificaFascicolo take the same arguments and both return
        ''' InserimentoRet.
        ''' </summary>
        Public Function CreaFascicolo(ByVal DatiFascicolo As VB56Webservice.Zaldeno.FascicoloNet, ByVal strDST As String) As VB56Webservice.Zaldeno.InserimentoRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.CreaFascicolo
            Return MyBase.Channel.CreaFascicolo(DatiFascicolo, strDST)
        End Function
        
        Public Function InviaMail(ByVal Anno As Integer, ByVal Numero As Integer, ByVal Oggetto As String, ByVal TestoMail As String, ByVal WithSegnaturaXML As Boolean, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.InviaMail
            Return MyBase.Channel.InviaMail(Anno, Numero, Oggetto, TestoMail, WithSegnaturaXML, strDST)
        End Function
        
        ''' <summary>
        ''' InviaMail2 keeps InviaMail's first five arguments and inserts AccountMailMittente just
        ''' before strDST.
        ''' </summary>
        Public Function InviaMail2(ByVal Anno As Integer, ByVal Numero As Integer, ByVal Oggetto As String, ByVal TestoMail As String, ByVal WithSegnaturaXML As Boolean, ByVal AccountMailMittente As String, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.InviaMail2
            Return MyBase.Channel.InviaMail2(Anno, Numero, Oggetto, TestoMail, WithSegnaturaXML, AccountMailMittente, strDST)
        End Function
        
        ''' <summary>
        ''' InviaMail3 inserts Destinatario after AccountMailMittente, so strDST stays last in all
        ''' three variants.
        ''' </summary>
        Public Function InviaMail3(ByVal Anno As Integer, ByVal Numero As Integer, ByVal Oggetto As String, ByVal TestoMail As String, ByVal WithSegnaturaXML As Boolean, ByVal AccountMailMittente As String, ByVal Destinatario As String, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.InviaMail3
            Return MyBase.Channel.InviaMail3(Anno, Numero, Oggetto, TestoMail, WithSegnaturaXML, AccountMailMittente, Destinatario, strDST)
        End Function
        
        ''' <summary>
        ''' DataIniPub is a Date. Its Kind (Local, Utc or Unspecified) affects the offset written in
        ''' the XML, so set Kind deliberately.
        ''' </summary>
        Public Function RichiediPubblicazione(ByVal Anno As Integer, ByVal Numero As Integer, ByVal DataIniPub As Date, ByVal GiorniPubb As Integer, ByVal TipoAtto As String, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.RichiediPubblicazione
            Return MyBase.Channel.RichiediPubblicazione(Anno, Numero, DataIniPub, GiorniPubb, TipoAtto, strDST)
        End Function
        
        ''' <summary>
        ''' Same argument shape as RichiediPubblicazione, with DataIniNot and GiorniScadenza in
        ''' place of DataIniPub and GiorniPubb.
        ''' </summary>
        Public Function RichiediNotifica(ByVal Anno As Integer, ByVal Numero As Integer, ByVal DataIniNot As Date, ByVal GiorniScadenza As Integer, ByVal TipoAtto As String, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.RichiediNotifica
            Return MyBase.Channel.RichiediNotifica(Anno, Numero, DataIniNot, GiorniScadenza, TipoAtto, strDST)
        End Function
        
        ''' <summary>
        ''' Takes only strDST and returns no value.
        ''' </summary>
        Public Sub LogOut(ByVal strDST As String) Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.LogOut
            MyBase.Channel.LogOut(strDST)
        End Sub
        
        ''' <summary>
        ''' CodiceRepertorio leads the argument list here, whereas in both registration methods
        ''' strUserName comes first.
        ''' </summary>
        Public Function GetRepertorio(ByVal CodiceRepertorio As String, ByVal Anno As Integer, ByVal Numero As Integer, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet Implements VB56Webservice.Zaldeno.DOCAREAprotoSoap.GetRepertorio
            Return MyBase.Channel.GetRepertorio(CodiceRepertorio, Anno, Numero, strDST)
        End Function
    End Class
    
End Namespace
