' Three enums whose values carry, through XmlEnum, the element names that XmlSerializer writes or
' recognises for a choice between alternatives. The first two hold the same pair of names,
' messageBoxCode and messageBoxId, and the third adds instanceTypeId. IncludeInSchema:=false keeps
' all three out of any schema exported from these types.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace Lanraren
    
    ''' <summary>
    ''' The serializer matches the XmlEnum string, not the member name, so renaming a member is safe
    ''' on the wire but editing the attribute text changes which element is written or read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum Item1ChoiceType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":messageBoxCode")>  _
        messageBoxCode
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":messageBoxId")>  _
        messageBoxId
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum Item1ChoiceType1
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":messageBoxCode")>  _
        messageBoxCode
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":messageBoxId")>  _
        messageBoxId
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum Item1ChoiceType2
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":messageBoxCode")>  _
        messageBoxCode
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":messageBoxId")>  _
        messageBoxId
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":instanceTypeId")>  _
        instanceTypeId
    End Enum
End Namespace
