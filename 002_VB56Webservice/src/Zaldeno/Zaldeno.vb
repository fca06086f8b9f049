' Defines a tree of data classes that XmlSerializer maps to and from an XML header record.
' Intestazione holds a subject string plus Identificatore, Mittente, Destinatario, Classifica and
' Fascicolo children; Mittente nests Amministrazione, AOO and a repeated Persona list;
' Amministrazione and Persona in turn hold telematic and postal address objects. Every class
' follows one pattern: a private backing field per property, an XML attribute on the property that
' fixes its element name, order or node kind, and a setter that stores the value and then raises
' PropertyChanged with the property's own name. Nothing is validated or converted, so leaf values
' such as dates and postal codes travel as raw strings. No class keeps state outside its own
' fields, so objects can be built in any order and attached to their parents later.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace Zaldeno
    
    ''' <summary>
    ''' No other class shown here refers to Intestazione, so it sits at the top of this tree.
    ''' XmlSerializer writes its six children in Order 0 to 5 and expects them in that sequence when
    ''' reading. A child left as Nothing is omitted from the output, because no member sets
    ''' IsNullable. DebuggerStepThrough makes the debugger's step-into pass over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute,  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Intestazione
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The subject text is written as the first child element (Order 0). It is stored exactly
        ''' as given, with no trimming or length limit.
        ''' </summary>
        Private oggettoField As String
        
        Private identificatoreField As Identificatore
        
        Private mittenteField As Mittente
        
        Private destinatarioField As Destinatario
        
        Private classificaField As Classifica
        
        Private fascicoloField As Fascicolo
        
        ''' <summary>
        ''' Once any member of a type carries an Order, XmlSerializer requires every element-mapped
        ''' member of that type to have one, and rejects the type otherwise. A property added here
        ''' therefore needs its own Order, for example 6 to place it after Fascicolo.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Oggetto() As String
            Get
                Return Me.oggettoField
            End Get
            Set
                ' Storing before raising means that a PropertyChanged handler reading Oggetto
                ' already sees the new value.
                Me.oggettoField = value
                ' No equality check is made, so assigning the same string again still raises the
                ' event.
                Me.RaisePropertyChanged("Oggetto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Identificatore() As Identificatore
            Get
                Return Me.identificatoreField
            End Get
            Set
                Me.identificatoreField = value
                Me.RaisePropertyChanged("Identificatore")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Mittente() As Mittente
            Get
                Return Me.mittenteField
            End Get
            Set
                Me.mittenteField = value
                Me.RaisePropertyChanged("Mittente")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Destinatario() As Destinatario
            Get
                Return Me.destinatarioField
            End Get
            Set
                Me.destinatarioField = value
                Me.RaisePropertyChanged("Destinatario")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Classifica() As Classifica
            Get
                Return Me.classificaField
            End Get
            Set
                Me.classificaField = value
                Me.RaisePropertyChanged("Classifica")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Fascicolo() As Fascicolo
            Get
                Return Me.fascicoloField
            End Get
            Set
                Me.fascicoloField = value
                Me.RaisePropertyChanged("Fascicolo")
            End Set
        End Property
        
        ''' <summary>
        ''' Each property setter in this class raises this event. Objects that XmlSerializer creates
        ''' have no handlers attached while their setters run during reading, so deserializing
        ''' produces no events anyone can observe.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The method is Protected so that a subclass can raise the event for its own properties.
        ''' The name passed must match the property name exactly, because binding code matches on
        ''' that string. RaiseEvent with no subscribers does nothing, so no null check is needed
        ''' here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds five string elements in fixed order 0 to 4. CodiceAmministrazione has the same element
    ''' name as the one in Amministrazione, but the two are separate fields, and nothing here keeps
    ''' them in step.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute,  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Identificatore
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private codiceAmministrazioneField As String
        
        Private codiceAOOField As String
        
        Private numeroRegistrazioneField As String
        
        ''' <summary>
        ''' The registration date is kept as a String, so whatever text arrives is stored unparsed
        ''' and written back unchanged. An empty or malformed date is accepted in both directions.
        ''' </summary>
        Private dataRegistrazioneField As String
        
        Private flussoField As String
        
        ''' <summary>
        ''' Element names default to the property names, so renaming a property changes the XML it
        ''' reads and writes unless an explicit name is added to the attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CodiceAmministrazione() As String
            Get
                Return Me.codiceAmministrazioneField
            End Get
            Set
                Me.codiceAmministrazioneField = value
                Me.RaisePropertyChanged("CodiceAmministrazione")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CodiceAOO() As String
            Get
                Return Me.codiceAOOField
            End Get
            Set
                Me.codiceAOOField = value
                Me.RaisePropertyChanged("CodiceAOO")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property NumeroRegistrazione() As String
            Get
                Return Me.numeroRegistrazioneField
            End Get
            Set
                Me.numeroRegistrazioneField = value
                Me.RaisePropertyChanged("NumeroRegistrazione")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property DataRegistrazione() As String
            Get
                Return Me.dataRegistrazioneField
            End Get
            Set
                Me.dataRegistrazioneField = value
                Me.RaisePropertyChanged("DataRegistrazione")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Flusso() As String
            Get
                Return Me.flussoField
            End Get
            Set
                Me.flussoField = value
                Me.RaisePropertyChanged("Flusso")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Sender block with three children in fixed order: Amministrazione, then AOO, then any number
    ''' of Persona elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute,  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Mittente
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private amministrazioneField As Amministrazione
        
        Private aOOField As AOO
        
        ''' <summary>
        ''' The persons are held in a plain array. Replacing the whole array through the setter
        ''' raises PropertyChanged, but changing an element in place, such as assigning
        ''' personaField(0), raises nothing.
        ''' </summary>
        Private personaField() As Persona
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Amministrazione() As Amministrazione
            Get
                Return Me.amministrazioneField
            End Get
            Set
                Me.amministrazioneField = value
                Me.RaisePropertyChanged("Amministrazione")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AOO() As AOO
            Get
                Return Me.aOOField
            End Get
            Set
                Me.aOOField = value
                Me.RaisePropertyChanged("AOO")
            End Set
        End Property
        
        ''' <summary>
        ''' Because the element is named "Persona" and no XmlArray attribute is used, the array is
        ''' written as repeated sibling Persona elements directly inside Mittente, with no wrapper.
        ''' For example, two entries give two consecutive Persona elements after AOO. A Nothing or
        ''' empty array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Persona", Order:=2)>  _
        Public Property Persona() As Persona()
            Get
                Return Me.personaField
            End Get
            Set
                ' Only the array reference is stored. A caller that later changes the same array
                ' changes this object's content without any event.
                Me.personaField = value
                Me.RaisePropertyChanged("Persona")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Administration record with nine ordered children. The last child is a choice between two
    ''' differently named postal-address elements, both mapped to Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute,  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Amministrazione
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private denominazioneField As String
        
        Private codiceAmministrazioneField As String
        
        ''' <summary>
        ''' Holds a single telematic address object. Its text content and its tipo and note
        ''' attributes are written inside an IndirizzoTelematico element.
        ''' </summary>
        Private indirizzoTelematicoField As IndirizzoTelematico
        
        Private unitaOrganizzativaField As UnitaOrganizzativa
        
        Private faxField As String
        
        Private telefonoField As String
        
        ''' <summary>
        ''' A single Persona is held here, unlike the array in Mittente, so at most one Persona
        ''' element is written at Order 6.
        ''' </summary>
        Private personaField As Persona
        
        Private ruoloField As String
        
        ''' <summary>
        ''' Declared as Object so that it can hold either a String or an IndirizzoPostaleType. The
        ''' two XmlElement attributes on Item decide how each type is written.
        ''' </summary>
        Private itemField As Object
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Denominazione() As String
            Get
                Return Me.denominazioneField
            End Get
            Set
                Me.denominazioneField = value
                Me.RaisePropertyChanged("Denominazione")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CodiceAmministrazione() As String
            Get
                Return Me.codiceAmministrazioneField
            End Get
            Set
                Me.codiceAmministrazioneField = value
                Me.RaisePropertyChanged("CodiceAmministrazione")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property IndirizzoTelematico() As IndirizzoTelematico
            Get
                Return Me.indirizzoTelematicoField
            End Get
            Set
                Me.indirizzoTelematicoField = value
                Me.RaisePropertyChanged("IndirizzoTelematico")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property UnitaOrganizzativa() As UnitaOrganizzativa
            Get
                Return Me.unitaOrganizzativaField
            End Get
            Set
                Me.unitaOrganizzativaField = value
                Me.RaisePropertyChanged("UnitaOrganizzativa")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Fax() As String
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
                Me.RaisePropertyChanged("Fax")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Telefono() As String
            Get
                Return Me.telefonoField
            End Get
            Set
                Me.telefonoField = value
                Me.RaisePropertyChanged("Telefono")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Persona() As Persona
            Get
                Return Me.personaField
            End Get
            Set
                Me.personaField = value
                Me.RaisePropertyChanged("Persona")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Ruolo() As String
            Get
                Return Me.ruoloField
            End Get
            Set
                Me.ruoloField = value
                Me.RaisePropertyChanged("Ruolo")
            End Set
        End Property
        
        ''' <summary>
        ''' Two attributes that share Order 8 form a choice. A String value is written as an
        ''' IndirizzoPostale element and an IndirizzoPostaleType as an IndirizzoPostaleItem element;
        ''' when reading, the element name decides which type is created. Storing any other type in
        ''' Item makes serialization throw InvalidOperationException, and Nothing writes neither
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IndirizzoPostale", GetType(String), Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute("IndirizzoPostaleItem", GetType(IndirizzoPostaleType), Order:=8)>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                ' The setter accepts any object without checking its type. A wrong type is caught
                ' only later, when the object is serialized.
                Me.itemField = value
                Me.RaisePropertyChanged("Item")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Maps to one element whose inner text is the address, with tipo and note as XML attributes on
    ''' it. For example, Value "x" with tipo "t" becomes an element with attribute tipo="t" and text
    ''' x.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute,  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IndirizzoTelematico
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private tipoField As String
        
        Private noteField As String
        
        Private valueField As String
        
        ''' <summary>
        ''' Attribute members carry no Order, because sequencing applies only to child elements. The
        ''' lowercase property name is used as the attribute name exactly as written.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property tipo() As String
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
                Me.RaisePropertyChanged("tipo")
            End Set
        End Property
        
        ''' <summary>
        ''' A note left as Nothing omits the attribute entirely, rather than writing it as an empty
        ''' value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
                Me.RaisePropertyChanged("note")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlText maps Value to the element's inner text. If Value is Nothing, the element is
        ''' written with only its attributes and no text.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                ' VB names are case-insensitive, so value here is the setter's implicit parameter,
                ' which shadows the Value property inside the Set block. Writing Me.Value here
                ' would instead call this setter again and recurse.
                Me.valueField = value
                Me.RaisePropertyChanged("Value")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Its only member is an id attribute, so it serializes as an empty element that carries just
    ''' that attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute,  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UnitaOrganizzativa
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private idField As String
        
        ''' <summary>
        ''' When id is Nothing the attribute is dropped, and the unit is written as a bare empty
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
                Me.RaisePropertyChanged("id")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Person record with nine ordered elements plus an id attribute. Its postal address is typed
    ''' as IndirizzoPostaleType only, unlike Amministrazione.Item, which also accepts a plain
    ''' string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute,  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Persona
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private nomeField As String
        
        Private cognomeField As String
        
        Private titoloField As String
        
        Private codiceFiscaleField As String
        
        ''' <summary>
        ''' Identificativo is a child element and is separate from the id attribute below. Setting
        ''' one never changes the other.
        ''' </summary>
        Private identificativoField As String
        
        Private denominazioneField As String
        
        Private telefonoField As String
        
        Private indirizzoTelematicoField As IndirizzoTelematico
        
        ''' <summary>
        ''' The field is typed directly, so no choice or type check is involved. It always
        ''' serializes under the IndirizzoPostaleItem name, the same name the structured branch of
        ''' Amministrazione.Item uses.
        ''' </summary>
        Private indirizzoPostaleItemField As IndirizzoPostaleType
        
        Private idField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Nome() As String
            Get
                Return Me.nomeField
            End Get
            Set
                Me.nomeField = value
                Me.RaisePropertyChanged("Nome")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Cognome() As String
            Get
                Return Me.cognomeField
            End Get
            Set
                Me.cognomeField = value
                Me.RaisePropertyChanged("Cognome")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Titolo() As String
            Get
                Return Me.titoloField
            End Get
            Set
                Me.titoloField = value
                Me.RaisePropertyChanged("Titolo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CodiceFiscale() As String
            Get
                Return Me.codiceFiscaleField
            End Get
            Set
                Me.codiceFiscaleField = value
                Me.RaisePropertyChanged("CodiceFiscale")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Identificativo() As String
            Get
                Return Me.identificativoField
            End Get
            Set
                Me.identificativoField = value
                Me.RaisePropertyChanged("Identificativo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Denominazione() As String
            Get
                Return Me.denominazioneField
            End Get
            Set
                Me.denominazioneField = value
                Me.RaisePropertyChanged("Denominazione")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Telefono() As String
            Get
                Return Me.telefonoField
            End Get
            Set
                Me.telefonoField = value
                Me.RaisePropertyChanged("Telefono")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property IndirizzoTelematico() As IndirizzoTelematico
            Get
                Return Me.indirizzoTelematicoField
            End Get
            Set
                Me.indirizzoTelematicoField = value
                Me.RaisePropertyChanged("IndirizzoTelematico")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property IndirizzoPostaleItem() As IndirizzoPostaleType
            Get
                Return Me.indirizzoPostaleItemField
            End Get
            Set
                Me.indirizzoPostaleItemField = value
                Me.RaisePropertyChanged("IndirizzoPostaleItem")
            End Set
        End Property
        
        ''' <summary>
        ''' This id carries no Order because it is an attribute. It is written on the Persona start
        ''' tag regardless of where it appears among the properties.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
                ' The event name is lowercase to match the property name, since listeners compare
                ' against that exact string.
                Me.RaisePropertyChanged("id")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds nine parts of a postal address as string elements in fixed order 0 to 8. None is
    ''' checked, and keeping them as strings preserves leading zeros; for example, CAP "00100" stays
    ''' five characters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute,  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IndirizzoPostaleType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private toponimoField As String
        
        Private denominazioneField As String
        
        Private civicoField As String
        
        Private letteraField As String
        
        Private internoField As String
        
        ''' <summary>
        ''' The backing field's name only has its first letter lowercased ("cAP"); the XML element
        ''' name comes from the property, CAP.
        ''' </summary>
        Private cAPField As String
        
        Private comuneField As String
        
        Private provinciaField As String
        
        Private nazioneField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Toponimo() As String
            Get
                Return Me.toponimoField
            End Get
            Set
                Me.toponimoField = value
                Me.RaisePropertyChanged("Toponimo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Denominazione() As String
            Get
                Return Me.denominazioneField
            End Get
            Set
                Me.denominazioneField = value
                Me.RaisePropertyChanged("Denominazione")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Civico() As String
            Get
                Return Me.civicoField
            End Get
            Set
                Me.civicoField = value
                Me.RaisePropertyChanged("Civico")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Lettera() As String
            Get
                Return Me.letteraField
            End Get
            Set
                Me.letteraField = value
                Me.RaisePropertyChanged("Lettera")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Interno() As String
            Get
                Return Me.internoField
            End Get
            Set
                Me.internoField = value
                Me.RaisePropertyChanged("Interno")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property CAP() As String
            Get
                Return Me.cAPField
            End Get
            Set
                ' Setting CAP raises the event with the name "CAP", so the case must match the
                ' property name for listeners to recognize it.
                Me.cAPField = value
                Me.RaisePropertyChanged("CAP")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Comune() As String
            Get
                Return Me.comuneField
            End Get
            Set
                Me.comuneField = value
                Me.RaisePropertyChanged("Comune")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
                Me.RaisePropertyChanged("Provincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Nazione() As String
            Get
                Return Me.nazioneField
            End Get
            Set
                Me.nazioneField = value
                Me.RaisePropertyChanged("Nazione")
            End Set
        End Property
        
        ''' <summary>
        ''' This event follows the same pattern as the other classes: one event per setter call,
        ''' including assignments that leave the value unchanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is allocated on every raise, even when no handler is
            ' attached.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
