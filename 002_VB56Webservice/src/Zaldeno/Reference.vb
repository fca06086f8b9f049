' Defines the XML data shapes exchanged with a remote service: seven response classes, each
' pairing a payload with lngErrNumber and strErrString, and CriteriRicerca, which carries search
' filters. The payload is either one or two object references, or an array stored beside a
' separate Count. XmlSerializer maps every class to the same XML namespace, and the Order value on
' each property fixes the sequence in which its elements are written. Every setter stores its
' value first and then raises PropertyChanged with its own property name, so a listener that reads
' the property back sees the new value.
Option Strict Off
Option Explicit On


Namespace Zaldeno
    
    ''' <summary>
    ''' Response with a Documento array and its count. Nothing derives Count from List: assigning a
    ''' three-item List leaves Count at whatever it held, 0 by default, and that 0 is what gets
    ''' serialized.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DocumentiRet
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' An Integer, so it reads 0 until assigned and is always written to the XML, even when
        ''' List is Nothing.
        ''' </summary>
        Private countField As Integer
        
        ''' <summary>
        ''' The setter stores the array reference it is given without copying it, so later edits to
        ''' the caller's array elements show up through List.
        ''' </summary>
        Private listField() As Documento
        
        ''' <summary>
        ''' Long is 64-bit here, wider than the Integer count. Like the count it is a value type, so
        ''' 0 is written when no error number is set.
        ''' </summary>
        Private lngErrNumberField As Long
        
        ''' <summary>
        ''' An error text left as Nothing is omitted from the XML rather than written as an empty
        ''' element, because XmlSerializer skips null reference-type elements unless IsNullable is
        ''' set.
        ''' </summary>
        Private strErrStringField As String
        
        ''' <summary>
        ''' Orders 0 through 3 put Count, List, lngErrNumber and strErrString in that sequence. A
        ''' new property here needs its own Order, because XmlSerializer rejects a type where only
        ''' some element members specify Order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Count() As Integer
            Get
                Return Me.countField
            End Get
            Set
                ' Storing before raising keeps handlers consistent with the getter. There is no
                ' equality check, so assigning the same value again still raises the event.
                Me.countField = value
                Me.RaisePropertyChanged("Count")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray writes a single List wrapper element with one child element per Documento,
        ''' instead of repeating List elements at this level.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=1)>  _
        Public Property List() As Documento()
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
        ''' Listeners subscribe through INotifyPropertyChanged. XmlSerializer handles only public
        ''' fields and properties, so the event adds nothing to the XML.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so a derived class can raise notifications for its own properties. RaiseEvent
        ''' with no subscribers does nothing, so the setters behave the same whether or not anyone
        ''' is listening.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Response carrying one Documento description and the document content as Base64 text. This
    ''' class only holds the string and does no encoding or decoding.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DocumentoRetBase64
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private descDocField As Documento
        
        ''' <summary>
        ''' The whole encoded content sits in one String and is written as a single XML text
        ''' element. Memory grows with the content: Base64 uses four characters for every three
        ''' bytes, so 300 KB of content becomes 400 K characters.
        ''' </summary>
        Private fileBase64Field As String
        
        Private lngErrNumberField As Long
        
        Private strErrStringField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DescDoc() As Documento
            Get
                Return Me.descDocField
            End Get
            Set
                Me.descDocField = value
                Me.RaisePropertyChanged("DescDoc")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property FileBase64() As String
            Get
                Return Me.fileBase64Field
            End Get
            Set
                Me.fileBase64Field = value
                Me.RaisePropertyChanged("FileBase64")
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Response pairing a Documento with a FascicoloNet. The two references are independent, and
    ''' either may be Nothing, in which case its element is simply absent while lngErrNumber is
    ''' still written.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DocumentoRet
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private descDocField As Documento
        
        ''' <summary>
        ''' Typed as FascicoloNet, the same element type that FascicoliRet lists and that
        ''' CriteriRicerca uses as a filter.
        ''' </summary>
        Private fascicoloField As FascicoloNet
        
        Private lngErrNumberField As Long
        
        Private strErrStringField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DescDoc() As Documento
            Get
                Return Me.descDocField
            End Get
            Set
                Me.descDocField = value
                Me.RaisePropertyChanged("DescDoc")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Fascicolo() As FascicoloNet
            Get
                Return Me.fascicoloField
            End Get
            Set
                Me.fascicoloField = value
                Me.RaisePropertyChanged("Fascicolo")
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''Struttura valori di ritorno ad una richiesta ws di LeggiFascicolo
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FascicoloRet
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Typed as FascicoloNetDettaglio, unlike the Fascicolo properties of DocumentoRet and
        ''' CriteriRicerca, which use FascicoloNet.
        ''' </summary>
        Private fascicoloField As FascicoloNetDettaglio
        
        Private lngErrNumberField As Long
        
        Private strErrStringField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Fascicolo() As FascicoloNetDettaglio
            Get
                Return Me.fascicoloField
            End Get
            Set
                Me.fascicoloField = value
                Me.RaisePropertyChanged("Fascicolo")
            End Set
        End Property
        
        ''' <summary>
        ''' The error fields take Order 1 and 2 here, because this class has only one payload
        ''' element ahead of them.
        ''' </summary>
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
    ''' Same layout as DocumentiRet, but with FascicoloNet items. Count and List are stored
    ''' separately, and whoever fills the object sets each one.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FascicoliRet
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private countField As Integer
        
        Private listField() As FascicoloNet
        
        Private lngErrNumberField As Long
        
        Private strErrStringField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Count() As Integer
            Get
                Return Me.countField
            End Get
            Set
                Me.countField = value
                Me.RaisePropertyChanged("Count")
            End Set
        End Property
        
        ''' <summary>
        ''' An empty array and a Nothing array serialize differently. The empty one still produces
        ''' an empty List wrapper element, while Nothing leaves the element out.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=1)>  _
        Public Property List() As FascicoloNet()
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' List response for VoceTitolario items. The array property is named Voci, not List, so its
    ''' XML wrapper element is Voci, and code written against DocumentiRet or FascicoliRet cannot
    ''' read it through the same property name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VociTitolarioRet
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private countField As Integer
        
        ''' <summary>
        ''' Held by reference like the other arrays. Count at Order 0 is independent of this array's
        ''' length.
        ''' </summary>
        Private vociField() As VoceTitolario
        
        Private lngErrNumberField As Long
        
        Private strErrStringField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Count() As Integer
            Get
                Return Me.countField
            End Get
            Set
                Me.countField = value
                Me.RaisePropertyChanged("Count")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=1)>  _
        Public Property Voci() As VoceTitolario()
            Get
                Return Me.vociField
            End Get
            Set
                Me.vociField = value
                Me.RaisePropertyChanged("Voci")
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Response with a single Segnatura payload. XmlElement without an explicit name uses the
    ''' property name, so the element is Registrazione even though its type is Segnatura.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistrazioneRet
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private registrazioneField As Segnatura
        
        Private lngErrNumberField As Long
        
        Private strErrStringField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Registrazione() As Segnatura
            Get
                Return Me.registrazioneField
            End Get
            Set
                Me.registrazioneField = value
                Me.RaisePropertyChanged("Registrazione")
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
    ''' Request object for a search. The year, number and date bounds and Fascicolati are value
    ''' types with no default marker, so they are written even when never set. String and object
    ''' filters left as Nothing drop out of the XML. MaxCount is dropped when it is 0 because of its
    ''' DefaultValue.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CriteriRicerca
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private flussoField As String
        
        ''' <summary>
        ''' The bounds come in pairs: DaAnno with AdAnno, and DaNumero with ANumero. Each is stored
        ''' as given, with no check that the first of a pair does not exceed the second.
        ''' </summary>
        Private daAnnoField As Integer
        
        Private adAnnoField As Integer
        
        Private daNumeroField As Integer
        
        Private aNumeroField As Integer
        
        ''' <summary>
        ''' Date is a value type, so an unassigned DaDataReg or ADataReg holds the type's default
        ''' value and is still serialized as a full dateTime.
        ''' </summary>
        Private daDataRegField As Date
        
        Private aDataRegField As Date
        
        ''' <summary>
        ''' A FascicoloNet filter. When left as Nothing, it is omitted from the XML.
        ''' </summary>
        Private fascicoloField As FascicoloNet
        
        Private filtroUOField As String
        
        Private oggettoField As String
        
        Private tipoDocField As String
        
        ''' <summary>
        ''' Persona is both the property name and its type. In the As clause, the name still refers
        ''' to the type.
        ''' </summary>
        Private personaField As Persona
        
        ''' <summary>
        ''' An enum field starts at the underlying value 0 and, having no DefaultValue, is always
        ''' written.
        ''' </summary>
        Private fascicolatiField As enFiltroFasc
        
        ''' <summary>
        ''' The initializer matches DefaultValue(0) on MaxCount. A freshly built object and one read
        ''' from XML without a MaxCount element therefore agree on 0.
        ''' </summary>
        Private maxCountField As Integer = 0
        
        ''' <summary>
        ''' The initializer sets Crescente. XmlSerializer runs the constructor before reading
        ''' elements, so an incoming message without an Ordinamento element leaves Crescente in
        ''' place.
        ''' </summary>
        Private ordinamentoField As enOrdinamento = enOrdinamento.Crescente
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Flusso() As String
            Get
                Return Me.flussoField
            End Get
            Set
                Me.flussoField = value
                Me.RaisePropertyChanged("Flusso")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property DaAnno() As Integer
            Get
                Return Me.daAnnoField
            End Get
            Set
                Me.daAnnoField = value
                Me.RaisePropertyChanged("DaAnno")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AdAnno() As Integer
            Get
                Return Me.adAnnoField
            End Get
            Set
                Me.adAnnoField = value
                Me.RaisePropertyChanged("AdAnno")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property DaNumero() As Integer
            Get
                Return Me.daNumeroField
            End Get
            Set
                Me.daNumeroField = value
                Me.RaisePropertyChanged("DaNumero")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ANumero() As Integer
            Get
                Return Me.aNumeroField
            End Get
            Set
                Me.aNumeroField = value
                Me.RaisePropertyChanged("ANumero")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property DaDataReg() As Date
            Get
                Return Me.daDataRegField
            End Get
            Set
                Me.daDataRegField = value
                Me.RaisePropertyChanged("DaDataReg")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property ADataReg() As Date
            Get
                Return Me.aDataRegField
            End Get
            Set
                Me.aDataRegField = value
                Me.RaisePropertyChanged("ADataReg")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Fascicolo() As FascicoloNet
            Get
                Return Me.fascicoloField
            End Get
            Set
                Me.fascicoloField = value
                Me.RaisePropertyChanged("Fascicolo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property FiltroUO() As String
            Get
                Return Me.filtroUOField
            End Get
            Set
                Me.filtroUOField = value
                Me.RaisePropertyChanged("FiltroUO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property Oggetto() As String
            Get
                Return Me.oggettoField
            End Get
            Set
                Me.oggettoField = value
                Me.RaisePropertyChanged("Oggetto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property TipoDoc() As String
            Get
                Return Me.tipoDocField
            End Get
            Set
                Me.tipoDocField = value
                Me.RaisePropertyChanged("TipoDoc")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property Persona() As Persona
            Get
                Return Me.personaField
            End Get
            Set
                Me.personaField = value
                Me.RaisePropertyChanged("Persona")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property Fascicolati() As enFiltroFasc
            Get
                Return Me.fascicolatiField
            End Get
            Set
                Me.fascicolatiField = value
                Me.RaisePropertyChanged("Fascicolati")
            End Set
        End Property
        
        ''' <summary>
        ''' DefaultValue(0) makes XmlSerializer skip the element when the value is 0. For example,
        ''' MaxCount 50 is written as an element, while MaxCount 0 produces no MaxCount element at
        ''' all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13),  _
         System.ComponentModel.DefaultValueAttribute(0)>  _
        Public Property MaxCount() As Integer
            Get
                Return Me.maxCountField
            End Get
            Set
                Me.maxCountField = value
                Me.RaisePropertyChanged("MaxCount")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=14),  _
         System.ComponentModel.DefaultValueAttribute(0)>  _
        Public Property Ordinamento() As enOrdinamento
            Get
                Return Me.ordinamentoField
            End Get
            Set
                ' Any enOrdinamento value is stored as given, including numbers that name no
                ' member, because VB does not range-check enum assignments.
                Me.ordinamentoField = value
                Me.RaisePropertyChanged("Ordinamento")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same notification helper as in the response classes. Every setter in CriteriRicerca
        ''' raises its notification through it, always after the field has been updated.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
