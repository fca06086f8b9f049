Option Explicit On
Option Strict On

Imports System.Xml.Serialization


Namespace SapAnag

<Serializable(),
XmlType(AnonymousType:=True), _
Microsoft.VisualBasic.ComClass(AnagraficaClientiDatiGeneraliObbligatoriNumeriDiCellulare.ClassId, AnagraficaClientiDatiGeneraliObbligatoriNumeriDiCellulare.InterfaceId, AnagraficaClientiDatiGeneraliObbligatoriNumeriDiCellulare.EventsId), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class AnagraficaClientiDatiGeneraliObbligatoriNumeriDiCellulare
    ' The CLSID given to the ComClass attribute.
    Public Const ClassId As String = "ADCB7A88-B12B-40EE-94C0-5C5D628CE7B6"

    'An event interface with this ID must be defined, and the
    '   events that will occur must be defined in the interface.
    '   This Id must be used by the ComSourceInterfacesAttribute
    '   for this class.
    Public Const EventsId As String = "27A2F5B2-736F-4D08-8A1A-407561B8E8C7"

    ' These GUIDs provide the COM identity for this class 
    '   and its COM interfaces. If you change them, existing 
    '   clients will no longer be able to access the class.
    Public Const InterfaceId As String = "36FCF343-1556-4255-A3D3-3E9BEEF0756A"

    ''' <summary>
    ''' Holds one mobile number. XmlSerializer writes the public read/write properties, so each
    ''' property name is also its XML element name. Runtime formatters driven by the Serializable
    ''' attribute use the private field names instead, so renaming either side changes a different
    ''' format.
    ''' </summary>
    Private cellulareField As String

    ''' <summary>
    ''' COM clients that compiled in or cached this dispatch id bind to the number, not the name, so
    ''' renumbering it or reusing it for another member breaks them.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(1)> _
    Public Property Cellulare() As String
        Get
            Return Me.cellulareField
        End Get
        Set(ByVal value As String)
            ' The value is stored as given, with no trimming, format check or length limit.
            ' Nothing leaves the element out of the XML entirely, while an empty string still
            ' writes an empty element.
            Me.cellulareField = value
        End Set
    End Property
End Class

<Serializable(),
XmlType(AnonymousType:=True), _
Microsoft.VisualBasic.ComClass(AnagraficaClientiDatiGeneraliObbligatoriIndirizziEmail.ClassId, AnagraficaClientiDatiGeneraliObbligatoriIndirizziEmail.InterfaceId, AnagraficaClientiDatiGeneraliObbligatoriIndirizziEmail.EventsId), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class AnagraficaClientiDatiGeneraliObbligatoriIndirizziEmail
    ' The CLSID given to the ComClass attribute.
    Public Const ClassId As String = "C7CB9486-B64F-4682-88BD-08BAE1691816"

    'An event interface with this ID must be defined, and the
    '   events that will occur must be defined in the interface.
    '   This Id must be used by the ComSourceInterfacesAttribute
    '   for this class.
    Public Const EventsId As String = "32BF6E3B-6F92-495F-B1F4-9C84FD446045"

    ' These GUIDs provide the COM identity for this class 
    '   and its COM interfaces. If you change them, existing 
    '   clients will no longer be able to access the class.
    Public Const InterfaceId As String = "48882F8E-9E9A-445D-8A34-E05D72EA6DE5"

    ''' <summary>
    ''' Holds one e-mail address with a free-text remark. The two values are independent, so either
    ''' can be set without the other.
    ''' </summary>
    Private emailField As String

    Private remarkField As String

    ''' <summary>
    ''' Email keeps id 1 and Remark id 2. A new member should take the next free id rather than
    ''' shifting these.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(1)> _
    Public Property Email() As String
        Get
            Return Me.emailField
        End Get
        Set(ByVal value As String)
            ' Nothing checks that the value is a well-formed address, and whatever is assigned is
            ' serialized as it is.
            Me.emailField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(2)> _
    Public Property Remark() As String
        Get
            Return Me.remarkField
        End Get
        Set(ByVal value As String)
            Me.remarkField = value
        End Set
    End Property

End Class


<Serializable(),
XmlType(AnonymousType:=True), _
Microsoft.VisualBasic.ComClass(AnagraficaClientiDatiGeneraliObbligatoriPartiteIva.ClassId, AnagraficaClientiDatiGeneraliObbligatoriPartiteIva.InterfaceId, AnagraficaClientiDatiGeneraliObbligatoriPartiteIva.EventsId), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class AnagraficaClientiDatiGeneraliObbligatoriPartiteIva
    ' The CLSID given to the ComClass attribute.
    Public Const ClassId As String = "69E7ECC7-AE18-4CF2-ACDF-F8221A75B075"

    'An event interface with this ID must be defined, and the
    '   events that will occur must be defined in the interface.
    '   This Id must be used by the ComSourceInterfacesAttribute
    '   for this class.
    Public Const EventsId As String = "15050BC4-B2A7-473C-BE59-98576791E435"

    ' These GUIDs provide the COM identity for this class 
    '   and its COM interfaces. If you change them, existing 
    '   clients will no longer be able to access the class.
    Public Const InterfaceId As String = "CBDA313D-55D1-4CD7-8586-B54A7CFF65C5"

    ''' <summary>
    ''' Pairs a VAT number with its type. Both are plain strings, and nothing here ties the type to
    ''' the number or checks either one.
    ''' </summary>
    Private tipoIvaField As String

    Private partitaIvaField As String

    <System.Runtime.InteropServices.DispId(1)> _
    Public Property TipoIva() As String
        Get
            Return Me.tipoIvaField
        End Get
        Set(ByVal value As String)
            Me.tipoIvaField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(2)> _
    Public Property PartitaIva() As String
        Get
            Return Me.partitaIvaField
        End Get
        Set(ByVal value As String)
            Me.partitaIvaField = value
        End Set
    End Property
End Class


<Serializable(),
XmlType(AnonymousType:=True), _
Microsoft.VisualBasic.ComClass(AnagraficaClientiDatiGeneraliObbligatoriDatiBancari.ClassId, AnagraficaClientiDatiGeneraliObbligatoriDatiBancari.InterfaceId, AnagraficaClientiDatiGeneraliObbligatoriDatiBancari.EventsId), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class AnagraficaClientiDatiGeneraliObbligatoriDatiBancari
    ' The CLSID given to the ComClass attribute.
    Public Const ClassId As String = "C6D1648A-FF43-42D7-B1EA-21F6FE77ABE9"

    'An event interface with this ID must be defined, and the
    '   events that will occur must be defined in the interface.
    '   This Id must be used by the ComSourceInterfacesAttribute
    '   for this class.
    Public Const EventsId As String = "6512C82E-CC5C-453F-85F6-55C4D505EDE6"

    ' These GUIDs provide the COM identity for this class 
    '   and its COM interfaces. If you change them, existing 
    '   clients will no longer be able to access the class.
    Public Const InterfaceId As String = "ED9B2048-0FC7-41B5-96C0-4BA88415A650"

    ''' <summary>
    ''' Holds the bank details for one account. All six values are independent strings, and none is
    ''' derived from or checked against another, so the IBAN and the separate account fields can
    ''' disagree.
    ''' </summary>
    Private idBancaField As String

    Private paeseBancaField As String

    Private chiaveBancaField As String

    Private contoBancarioField As String

    Private chiaveControlloField As String

    Private ibanField As String

    <System.Runtime.InteropServices.DispId(1)> _
    Public Property IdBanca() As String
        Get
            Return Me.idBancaField
        End Get
        Set(ByVal value As String)
            Me.idBancaField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(2)> _
    Public Property PaeseBanca() As String
        Get
            Return Me.paeseBancaField
        End Get
        Set(ByVal value As String)
            Me.paeseBancaField = value
        End Set
    End Property

    ''' <summary>
    ''' The ids in this class run 1 to 6 in declaration order and must stay unique within the class.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(3)> _
  Public Property ChiaveBanca() As String
        Get
            Return Me.chiaveBancaField
        End Get
        Set(ByVal value As String)
            Me.chiaveBancaField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(4)> _
    Public Property ContoBancario() As String
        Get
            Return Me.contoBancarioField
        End Get
        Set(ByVal value As String)
            Me.contoBancarioField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(5)> _
    Public Property ChiaveControllo() As String
        Get
            Return Me.chiaveControlloField
        End Get
        Set(ByVal value As String)
            Me.chiaveControlloField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(6)> _
    Public Property Iban() As String
        Get
            Return Me.ibanField
        End Get
        Set(ByVal value As String)
            ' The IBAN is stored unchanged, spaces included, so any formatting or checksum
            ' validation has to happen outside this object.
            Me.ibanField = value
        End Set
    End Property
End Class

End Namespace
