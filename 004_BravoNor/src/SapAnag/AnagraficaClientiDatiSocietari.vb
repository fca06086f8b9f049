' Holds one block of customer record data as XML-serializable, COM-visible objects.
' AnagraficaClientiDatiSocietari carries a flat set of string fields plus an array of
' AnagraficaClientiDatiSocietariRitenutaAcconto entries. Every property passes its value straight
' to its backing field with no validation, so any string, including Nothing, is kept as given. The
' entry array starts as Nothing and can be filled by assigning RitenutaAcconto directly or by
' calling AddRitenutaAcconto once per entry; both paths write the same field, so they can be
' mixed. Both classes are anonymous XML types, written as children of whatever element encloses
' them.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace SapAnag
''' <summary>
''' Because this is an anonymous XML type, XmlSerializer writes it inside the element that refers to
''' it rather than as a named schema type. ComClass exposes it to COM with the three GUIDs that the
''' constants below repeat.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true), _
 Microsoft.VisualBasic.ComClass("1FAB8011-71AC-4FD0-97E5-F4A5AC17AE93", "6E02AF20-7461-4AB6-AF36-640ACFA384DF", "277518E7-1086-4C84-B520-EE7AA61B2B86"), _
Serializable()> _
 Public Class AnagraficaClientiDatiSocietari

    ''' <summary>
    ''' The three constants repeat the ComClass arguments in the order class, interface, events;
    ''' when editing either side, keep them identical.
    ''' </summary>
    Public Const ClassId As String = "1FAB8011-71AC-4FD0-97E5-F4A5AC17AE93"
    Public Const InterfaceId As String = "6E02AF20-7461-4AB6-AF36-640ACFA384DF"
    Public Const EventsId As String = "277518E7-1086-4C84-B520-EE7AA61B2B86"

    ''' <summary>
    ''' Each string field becomes one child element named after its property. XmlSerializer leaves
    ''' out elements whose value is Nothing, so unset fields do not appear in the output at all.
    ''' </summary>
    Private societaField As String

    Private proceduraDiSollecitoField As String

    Private bloccoSollecitoField As String

    Private condizioniDiPagamentoField As String

    Private chiaveCondNoteCreditoField As String

    ''' <summary>
    ''' The ten payment slots are independent and need not be filled in order. For example, if slots
    ''' 1 and 3 are set and slot 2 is Nothing, only the two set elements are serialized.
    ''' </summary>
    Private modalitaDiPagamento1Field As String

    Private modalitaDiPagamento2Field As String

    Private modalitaDiPagamento3Field As String

    Private modalitaDiPagamento4Field As String

    Private modalitaDiPagamento5Field As String

    Private modalitaDiPagamento6Field As String

    Private modalitaDiPagamento7Field As String

    Private modalitaDiPagamento8Field As String

    Private modalitaDiPagamento9Field As String

    Private modalitaDiPagamento10Field As String

    Private bancaInternaField As String

    Private compensazioneConFornitoreField As String

    Private recordStoricoPagamentiField As String

    Private pagamentoIndividualeField As String

    Private contoRiconciliazioneField As String

    Private chiavePerOrdinField As String

    ''' <summary>
    ''' Stays Nothing until RitenutaAcconto is assigned or AddRitenutaAcconto is first called, so
    ''' readers of the property must handle Nothing as well as an array.
    ''' </summary>
    Private ritenutaAccontoField() As AnagraficaClientiDatiSocietariRitenutaAcconto

    ''' <summary>
    ''' Like every property in these classes, this one stores and returns the value unchanged, with
    ''' no trimming, length check or default value.
    ''' </summary>
    Public Property Societa() As String
        Get
            Return Me.societaField
        End Get
        Set(value As String)
            Me.societaField = value
        End Set
    End Property

    Public Property ProceduraDiSollecito() As String
        Get
            Return Me.proceduraDiSollecitoField
        End Get
        Set(value As String)
            Me.proceduraDiSollecitoField = value
        End Set
    End Property

    Public Property BloccoSollecito() As String
        Get
            Return Me.bloccoSollecitoField
        End Get
        Set(value As String)
            Me.bloccoSollecitoField = value
        End Set
    End Property

    Public Property CondizioniDiPagamento() As String
        Get
            Return Me.condizioniDiPagamentoField
        End Get
        Set(value As String)
            Me.condizioniDiPagamentoField = value
        End Set
    End Property

    Public Property ChiaveCondNoteCredito() As String
        Get
            Return Me.chiaveCondNoteCreditoField
        End Get
        Set(value As String)
            Me.chiaveCondNoteCreditoField = value
        End Set
    End Property

    Public Property ModalitaDiPagamento1() As String
        Get
            Return Me.modalitaDiPagamento1Field
        End Get
        Set(value As String)
            Me.modalitaDiPagamento1Field = value
        End Set
    End Property

    Public Property ModalitaDiPagamento2() As String
        Get
            Return Me.modalitaDiPagamento2Field
        End Get
        Set(value As String)
            Me.modalitaDiPagamento2Field = value
        End Set
    End Property

    Public Property ModalitaDiPagamento3() As String
        Get
            Return Me.modalitaDiPagamento3Field
        End Get
        Set(value As String)
            Me.modalitaDiPagamento3Field = value
        End Set
    End Property

    Public Property ModalitaDiPagamento4() As String
        Get
            Return Me.modalitaDiPagamento4Field
        End Get
        Set(value As String)
            Me.modalitaDiPagamento4Field = value
        End Set
    End Property

    Public Property ModalitaDiPagamento5() As String
        Get
            Return Me.modalitaDiPagamento5Field
        End Get
        Set(value As String)
            Me.modalitaDiPagamento5Field = value
        End Set
    End Property

    Public Property ModalitaDiPagamento6() As String
        Get
            Return Me.modalitaDiPagamento6Field
        End Get
        Set(value As String)
            Me.modalitaDiPagamento6Field = value
        End Set
    End Property

    Public Property ModalitaDiPagamento7() As String
        Get
            Return Me.modalitaDiPagamento7Field
        End Get
        Set(value As String)
            Me.modalitaDiPagamento7Field = value
        End Set
    End Property

    Public Property ModalitaDiPagamento8() As String
        Get
            Return Me.modalitaDiPagamento8Field
        End Get
        Set(value As String)
            Me.modalitaDiPagamento8Field = value
        End Set
    End Property

    Public Property ModalitaDiPagamento9() As String
        Get
            Return Me.modalitaDiPagamento9Field
        End Get
        Set(value As String)
            Me.modalitaDiPagamento9Field = value
        End Set
    End Property

    Public Property ModalitaDiPagamento10() As String
        Get
            Return Me.modalitaDiPagamento10Field
        End Get
        Set(value As String)
            Me.modalitaDiPagamento10Field = value
        End Set
    End Property

    Public Property BancaInterna() As String
        Get
            Return Me.bancaInternaField
        End Get
        Set(value As String)
            Me.bancaInternaField = value
        End Set
    End Property

    Public Property CompensazioneConFornitore() As String
        Get
            Return Me.compensazioneConFornitoreField
        End Get
        Set(value As String)
            Me.compensazioneConFornitoreField = value
        End Set
    End Property

    Public Property RecordStoricoPagamenti() As String
        Get
            Return Me.recordStoricoPagamentiField
        End Get
        Set(value As String)
            Me.recordStoricoPagamentiField = value
        End Set
    End Property

    Public Property PagamentoIndividuale() As String
        Get
            Return Me.pagamentoIndividualeField
        End Get
        Set(value As String)
            Me.pagamentoIndividualeField = value
        End Set
    End Property

    Public Property ContoRiconciliazione() As String
        Get
            Return Me.contoRiconciliazioneField
        End Get
        Set(value As String)
            Me.contoRiconciliazioneField = value
        End Set
    End Property

    Public Property ChiavePerOrdin() As String
        Get
            Return Me.chiavePerOrdinField
        End Get
        Set(value As String)
            Me.chiavePerOrdinField = value
        End Set
    End Property

    ''' <summary>
    ''' The list is serialized as a RitenutaAcconto wrapper element holding one item element per
    ''' entry. When the array is Nothing, the wrapper is left out.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=false)> _
    Public Property RitenutaAcconto() As AnagraficaClientiDatiSocietariRitenutaAcconto()
        Get
            Return Me.ritenutaAccontoField
        End Get
        Set(value As AnagraficaClientiDatiSocietariRitenutaAcconto())
            ' Assigning replaces the array reference. A later AddRitenutaAcconto copies this array
            ' into a longer one, so the caller's own array does not grow.
            Me.ritenutaAccontoField = value
        End Set
    End Property

    ''' <summary>
    ''' Builds one entry from the four arguments and appends it to the list. DispId 201 fixes the
    ''' dispatch id that COM callers bind to. The parameters come in a different order from the
    ''' entry's declared fields, so positional callers must follow this signature.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(201)> Public Sub AddRitenutaAcconto(pCodRitenuta As String, pNContoCliente As String, pObbl As String, pTipRitenuta As String)
        Dim o As New AnagraficaClientiDatiSocietariRitenutaAcconto()
        o.CodRitenuta = pCodRitenuta
        o.NContoCliente = pNContoCliente
        o.Obbl = pObbl
        o.TipRitenuta = pTipRitenuta
        Dim n As Integer
        ' A Nothing array counts as length 0, so the first call produces a one-element array.
        If Me.ritenutaAccontoField Is Nothing Then
            n = 0
        Else
            n = Me.ritenutaAccontoField.Length
        End If
        ' ReDim takes an upper bound, not a length, so bound n gives n + 1 slots. For example,
        ' with 2 existing entries n is 2, the array grows to length 3, and the two old entries are
        ' copied over. Each call allocates a new array and copies every earlier entry.
        ReDim Preserve Me.ritenutaAccontoField(n)
        ' The new slot is the last index, Length - 1, which equals n, so existing entries keep
        ' their positions.
        Me.ritenutaAccontoField(Me.ritenutaAccontoField.Length - 1) = o
    End Sub

End Class

''' <summary>
''' Represents one entry of the RitenutaAcconto list. It has four string fields, each written as an
''' element named after its property inside an item element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true), _
 Microsoft.VisualBasic.ComClass("923CBD86-BADA-4F7F-A797-B6475DDA3999", "F2F3C287-4219-49A9-BFE2-72BAB609C05E", "2A38CF66-8989-4763-95AB-4901E63E790B"), _
Serializable()> _
 Public Class AnagraficaClientiDatiSocietariRitenutaAcconto

    Public Const ClassId As String = "923CBD86-BADA-4F7F-A797-B6475DDA3999"
    Public Const InterfaceId As String = "F2F3C287-4219-49A9-BFE2-72BAB609C05E"
    Public Const EventsId As String = "2A38CF66-8989-4763-95AB-4901E63E790B"

    ''' <summary>
    ''' AddRitenutaAcconto sets these fields in a different order from their declaration. Setting
    ''' order has no effect, since each property only stores its own field.
    ''' </summary>
    Private tipRitenutaField As String

    Private codRitenutaField As String

    Private nContoClienteField As String

    Private obblField As String

    Public Property TipRitenuta() As String
        Get
            Return Me.tipRitenutaField
        End Get
        Set(value As String)
            Me.tipRitenutaField = value
        End Set
    End Property

    Public Property CodRitenuta() As String
        Get
            Return Me.codRitenutaField
        End Get
        Set(value As String)
            Me.codRitenutaField = value
        End Set
    End Property

    Public Property NContoCliente() As String
        Get
            Return Me.nContoClienteField
        End Get
        Set(value As String)
            Me.nContoClienteField = value
        End Set
    End Property

    Public Property Obbl() As String
        Get
            Return Me.obblField
        End Get
        Set(value As String)
            Me.obblField = value
        End Set
    End Property

End Class
End Namespace
