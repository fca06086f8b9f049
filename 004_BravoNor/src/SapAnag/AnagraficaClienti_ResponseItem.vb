' Represents one result entry of the response: four strings, each read from the child element of
' an item element that matches its property name. No property interprets or checks its value.
' Deciding success from ReturnCode, and using ReturnMessage, BusinessPartner or CodiceEsterno, is
' left to the caller. Any element missing from the document leaves its property Nothing.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace SapAnag
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true), _
 Microsoft.VisualBasic.ComClass("E14550D4-7A6D-4A8B-8EFB-05C32992B22C", "66A4617B-1AD0-4A7B-B70E-7DBFFA0316EE", "1B2B8D89-1D12-4A9F-A3A7-56F6284FC243"), _
Serializable()> _
Public Class AnagraficaClienti_ResponseItem

    ''' <summary>
    ''' These constants repeat the ComClass arguments in the order class, interface, events, and
    ''' must match them if either is edited.
    ''' </summary>
    Public Const ClassId As String = "E14550D4-7A6D-4A8B-8EFB-05C32992B22C"
    Public Const InterfaceId As String = "66A4617B-1AD0-4A7B-B70E-7DBFFA0316EE"
    Public Const EventsId As String = "1B2B8D89-1D12-4A9F-A3A7-56F6284FC243"

    Private returnCodeField As String

    Private returnMessageField As String

    Private businessPartnerField As String

    Private codiceEsternoField As String

    ''' <summary>
    ''' ReturnCode is kept as raw text. No numeric or status parsing happens in this class, so any
    ''' comparison is up to its readers.
    ''' </summary>
    Public Property ReturnCode() As String
        Get
            Return Me.returnCodeField
        End Get
        Set(value As String)
            Me.returnCodeField = value
        End Set
    End Property

    Public Property ReturnMessage() As String
        Get
            Return Me.returnMessageField
        End Get
        Set(value As String)
            Me.returnMessageField = value
        End Set
    End Property

    Public Property BusinessPartner() As String
        Get
            Return Me.businessPartnerField
        End Get
        Set(value As String)
            Me.businessPartnerField = value
        End Set
    End Property

    Public Property CodiceEsterno() As String
        Get
            Return Me.codiceEsternoField
        End Get
        Set(value As String)
            Me.codiceEsternoField = value
        End Set
    End Property

End Class
End Namespace
