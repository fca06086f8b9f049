' Declares the enumerations that the XML serializer uses to tell which of several possible element
' names an untyped value was read from or will be written as. Every enum here comes in one of two
' shapes. One shape picks how a partition is identified: partitionId or partitionPuid, and
' ItemChoiceType10 also allows itemId. The other shape picks the kind of a value: boolean, date,
' decimal, integer or string, and ItemChoiceType11 also allows stringValue. The numeric suffix
' does not show which shape an enum has; for example, ItemChoiceType18 and ItemChoiceType19 are
' both partition choices. Every type sets IncludeInSchema to false, so these enums steer
' serialization but are never exported as schema types themselves.
Imports System.Xml.Serialization

Namespace Lanraren
    
    ''' <summary>
    ''' Two alternatives for identifying a partition. The serializer compares an element's name with
    ''' the text after the colon in each XmlEnum name. On reading, the member whose name matches is
    ''' recorded. On writing, the recorded member decides which element name is emitted. Renaming a
    ''' member is therefore harmless, but changing an XmlEnum string changes the XML produced and
    ''' accepted. Adding a member without a matching element in the schema makes that value
    ''' impossible to write. Declaration order gives only the implicit numeric values 0 and 1, which
    ''' the XML never carries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionId")>  _
        partitionId
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionPuid")>  _
        partitionPuid
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType1
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueBoolean")>  _
        valueBoolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDate")>  _
        valueDate
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDecimal")>  _
        valueDecimal
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueInteger")>  _
        valueInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueString")>  _
        valueString
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType10
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionId")>  _
        partitionId
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionPuid")>  _
        partitionPuid
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":itemId")>  _
        itemId
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType11
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueBoolean")>  _
        valueBoolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDate")>  _
        valueDate
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDecimal")>  _
        valueDecimal
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueInteger")>  _
        valueInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueString")>  _
        valueString
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":stringValue")>  _
        stringValue
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType12
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionId")>  _
        partitionId
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionPuid")>  _
        partitionPuid
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType13
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueBoolean")>  _
        valueBoolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDate")>  _
        valueDate
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDecimal")>  _
        valueDecimal
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueInteger")>  _
        valueInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueString")>  _
        valueString
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType14
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionId")>  _
        partitionId
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionPuid")>  _
        partitionPuid
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType15
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueBoolean")>  _
        valueBoolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDate")>  _
        valueDate
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDecimal")>  _
        valueDecimal
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueInteger")>  _
        valueInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueString")>  _
        valueString
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType16
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionId")>  _
        partitionId
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionPuid")>  _
        partitionPuid
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType17
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueBoolean")>  _
        valueBoolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDate")>  _
        valueDate
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDecimal")>  _
        valueDecimal
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueInteger")>  _
        valueInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueString")>  _
        valueString
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType18
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionId")>  _
        partitionId
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionPuid")>  _
        partitionPuid
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType19
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionId")>  _
        partitionId
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionPuid")>  _
        partitionPuid
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType2
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionId")>  _
        partitionId
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionPuid")>  _
        partitionPuid
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType20
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueBoolean")>  _
        valueBoolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDate")>  _
        valueDate
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDecimal")>  _
        valueDecimal
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueInteger")>  _
        valueInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueString")>  _
        valueString
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType3
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionId")>  _
        partitionId
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionPuid")>  _
        partitionPuid
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType4
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueBoolean")>  _
        valueBoolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDate")>  _
        valueDate
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDecimal")>  _
        valueDecimal
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueInteger")>  _
        valueInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueString")>  _
        valueString
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType5
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionId")>  _
        partitionId
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionPuid")>  _
        partitionPuid
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType6
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueBoolean")>  _
        valueBoolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDate")>  _
        valueDate
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDecimal")>  _
        valueDecimal
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueInteger")>  _
        valueInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueString")>  _
        valueString
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType7
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionId")>  _
        partitionId
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionPuid")>  _
        partitionPuid
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType8
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueBoolean")>  _
        valueBoolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDate")>  _
        valueDate
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueDecimal")>  _
        valueDecimal
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueInteger")>  _
        valueInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":valueString")>  _
        valueString
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.isharedoc.it/schemas/instance", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType9
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionId")>  _
        partitionId
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute(":partitionPuid")>  _
        partitionPuid
    End Enum
    
End Namespace
