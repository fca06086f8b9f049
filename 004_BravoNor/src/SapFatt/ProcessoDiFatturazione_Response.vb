' Maps the XML answer of an invoicing process: a root holding repeated item elements, each
' carrying a return code, a return message and a document string. Both classes are exposed to COM
' with fixed dispatch ids, and XmlSerializer fills them on read. Values are stored as plain
' strings, leaving any meaning of the codes to the caller.
Imports System.Runtime.InteropServices
Imports System.Xml.Serialization

Namespace SapFatt
''' <summary>
''' The root element is named after the class in no namespace; deserializing XML whose root has
''' another name or a namespace fails.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
<ComClass(ProcessoDiFatturazione_Response.ClassId, ProcessoDiFatturazione_Response.InterfaceId, ProcessoDiFatturazione_Response.EventsId)> _
Public Class ProcessoDiFatturazione_Response

    '''<summary>
    '''Guid per la classe ProcessoDiFatturazione_Response
    '''</summary>
    Public Const ClassId As String = "F52D8A62-C625-4D96-965E-3B3EF5BED0E0"

    '''<summary>
    '''Guid per le interfacce ProcessoDiFatturazione_Response
    '''</summary>
    Public Const InterfaceId As String = "5156507B-349E-4D29-AE45-1726D8CBEBFE"

    '''<summary>
    '''Guid per gli eventi ProcessoDiFatturazione_Response
    '''</summary>
    Public Const EventsId As String = "749E35DC-D4E2-4707-AFBE-40469882C0A1"

    ''' <summary>
    ''' Holds every item of the response in document order.
    ''' </summary>
    Private itemField() As ProcessoDiFatturazione_ResponseItem

    ''' <summary>
    ''' XmlElement("item") on an array writes the entries as repeated &lt;item&gt; children directly
    ''' under the root, with no wrapper element. This differs from the wrapped lists of the customer
    ''' record.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("item")> _
    <DispIdAttribute(1)> _
    Public Property item() As ProcessoDiFatturazione_ResponseItem()
        Get
            Return Me.itemField
        End Get

        Set(value As ProcessoDiFatturazione_ResponseItem())
            Me.itemField = value
        End Set
    End Property
End Class

 ''' <summary>
 ''' One result row. Only the three members below are mapped, so other child elements of an item are
 ''' ignored on read.
 ''' </summary>
 <Serializable(), _
  System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
 <ComClass(ProcessoDiFatturazione_ResponseItem.ClassId, ProcessoDiFatturazione_ResponseItem.InterfaceId, ProcessoDiFatturazione_ResponseItem.EventsId)> _
 Public Class ProcessoDiFatturazione_ResponseItem

    '''<summary>
    '''Guid per la classe ProcessoDiFatturazione_ResponseItem
    '''</summary>
    Public Const ClassId As String = "B56C9555-E999-4E14-B136-10E99CD4A91C"

    '''<summary>
    '''Guid per le interfacce ProcessoDiFatturazione_ResponseItem
    '''</summary>
    Public Const InterfaceId As String = "E89A1594-49E5-4F17-AC01-F03E1937C69E"

    '''<summary>
    '''Guid per gli eventi ProcessoDiFatturazione_ResponseItem
    '''</summary>
    Public Const EventsId As String = "6A335BA8-FDC4-446E-9034-C7133E7FC50C"

     ''' <summary>
     ''' ReturnCode is kept as text and never parsed here, so comparisons against it are string
     ''' comparisons.
     ''' </summary>
     Private returnCodeField As String

     Private returnMessageField As String

     ''' <summary>
     ''' The document value is stored as received, with no conversion to a number.
     ''' </summary>
     Private documentField As String

     <DispId(1)> _
     Public Property ReturnCode() As String
         Get
             Return Me.returnCodeField
         End Get

         Set(value As String)
             Me.returnCodeField = value
         End Set
     End Property

     <DispId(2)> _
     Public Property ReturnMessage() As String
         Get
             Return Me.returnMessageField
         End Get

         Set(value As String)
             Me.returnMessageField = value
         End Set
     End Property

     <DispId(3)> _
     Public Property Document() As String
         Get
             Return Me.documentField
         End Get

         Set(value As String)
             Me.documentField = value
         End Set
     End Property
End Class
End Namespace
