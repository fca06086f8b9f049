' Serves as the root object of a customer record response document. The AnagraficaClienti_Response
' element, in no namespace, holds a flat sequence of item elements, and each one is read into an
' AnagraficaClienti_ResponseItem. The class only stores that array and adds no logic of its own.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace SapAnag
''' <summary>
''' XmlRoot with an empty namespace lets this class be the document element itself, and the element
''' name defaults to the class name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false), _
Microsoft.VisualBasic.ComClass("3A39F64B-221D-4C26-9F62-310F389EA040", "4AC37152-E8B5-4A90-A3E0-8E0775F5FB2D", "1E2BB5B2-1784-436D-A483-14D712E9D954"), _
Serializable()> _
Public Class AnagraficaClienti_Response

    Public Const ClassId As String = "3A39F64B-221D-4C26-9F62-310F389EA040"
    Public Const InterfaceId As String = "4AC37152-E8B5-4A90-A3E0-8E0775F5FB2D"
    Public Const EventsId As String = "1E2BB5B2-1784-436D-A483-14D712E9D954"

    Private itemField() As AnagraficaClienti_ResponseItem

    ''' <summary>
    ''' Using XmlElement here, instead of XmlArrayItem, makes each entry a repeated item element
    ''' directly under the root, with no wrapper element around the list.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("item")> _
    Public Property item() As AnagraficaClienti_ResponseItem()
        Get
            Return Me.itemField
        End Get
        Set(value As AnagraficaClienti_ResponseItem())
            Me.itemField = value
        End Set
    End Property

End Class

End Namespace
