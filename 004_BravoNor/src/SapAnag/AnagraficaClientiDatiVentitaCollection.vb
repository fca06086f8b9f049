' Defines the customer sales data as XML-serializable, COM-visible classes: a main record of
' string codes plus two arrays of child records, one for sales tax entries and one for partner
' functions. AddIvaVendite and AddFunzioniPartner build one child from their arguments and append
' it to the end of its array. The array properties can also replace a whole array at once. Each
' class passes its ClassId, InterfaceId and EventsId constants to ComClass, and the DispId
' attributes fix the dispatch number that COM late binding uses for each member.
Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Xml.Serialization

Namespace SapAnag

<Serializable(),
XmlType(AnonymousType:=True), _
Microsoft.VisualBasic.ComClass(AnagraficaClientiDatiVendita.ClassId, AnagraficaClientiDatiVendita.InterfaceId, AnagraficaClientiDatiVendita.EventsId), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class AnagraficaClientiDatiVendita
    ' The CLSID given to the ComClass attribute.
    Public Const ClassId As String = "D513BC4C-D224-4EC3-BD88-5D2D0D4BE9D1"

    'An event interface with this ID must be defined, and the
    '   events that will occur must be defined in the interface.
    '   This Id must be used by the ComSourceInterfacesAttribute
    '   for this class.
    Public Const EventsId As String = "2A5053B8-C0FB-4F18-8305-20A589F7DBE7"

    ' These GUIDs provide the COM identity for this class 
    '   and its COM interfaces. If you change them, existing 
    '   clients will no longer be able to access the class.
    Public Const InterfaceId As String = "48E22607-7F85-4979-BCBC-5D8CDAD1A0B4"

    ''' <summary>
    ''' Plain string codes. They stay Nothing until set, and no setter checks or trims its value.
    ''' </summary>
    Private orgCommField As String
    Private canDistrField As String
    Private settMercField As String
    Private gruppoClientiField As String
    Private ufficioVenditeField As String
    Private grAddVenditeField As String
    Private divisaField As String
    Private plantConsegnaField As String
    Private condPagField As String
    Private grContabilizField As String
    ''' <summary>
    ''' Starts as Nothing rather than an empty array. Callers must test for Nothing before reading
    ''' Length, and the Add methods below handle that case.
    ''' </summary>
    Private ivaVenditeField() As AnagraficaClientiDatiVenditaIvaVendite
    Private funzioniPartnerField() As AnagraficaClientiDatiVenditaFunzioniPartner
    Private gruppoClienti1Field As String
    Private gruppoClienti2Field As String
    Private gruppoClienti3Field As String
    Private gruppoClienti4Field As String
    Private gruppoClienti5Field As String

    ''' <summary>
    ''' DispIds 1 to 17 follow the order of the properties in this class. Renumbering them changes
    ''' the dispatch IDs that late-bound COM callers rely on.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(1)> _
    Public Property OrgComm() As String
        Get
            Return Me.orgCommField
        End Get
        Set(ByVal value As String)
            Me.orgCommField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(2)> _
    Public Property CanDistr() As String
        Get
            Return Me.canDistrField
        End Get
        Set(ByVal Value As String)
            Me.canDistrField = Value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(3)> _
    Public Property SettMerc() As String
        Get
            Return Me.settMercField
        End Get
        Set(ByVal value As String)
            Me.settMercField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(4)> _
    Public Property GruppoClienti() As String
        Get
            Return Me.gruppoClientiField
        End Get
        Set(ByVal value As String)
            Me.gruppoClientiField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(5)> _
    Public Property UfficioVendite() As String
        Get
            Return Me.ufficioVenditeField
        End Get
        Set(ByVal value As String)
            Me.ufficioVenditeField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(6)> _
    Public Property GrAddVendite() As String
        Get
            Return Me.grAddVenditeField
        End Get
        Set(ByVal value As String)
            Me.grAddVenditeField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(7)> _
    Public Property Divisa() As String
        Get
            Return Me.divisaField
        End Get
        Set(ByVal value As String)
            Me.divisaField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(8)> _
    Public Property PlantConsegna() As String
        Get
            Return Me.plantConsegnaField
        End Get
        Set(ByVal value As String)
            Me.plantConsegnaField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(9)> _
    Public Property CondPag() As String
        Get
            Return Me.condPagField
        End Get
        Set(ByVal value As String)
            Me.condPagField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(10)> _
    Public Property GrContabiliz() As String
        Get
            Return Me.grContabilizField
        End Get
        Set(ByVal value As String)
            Me.grContabilizField = value
        End Set
    End Property

    ''' <summary>
    ''' Each array element is written as an item element. The getter hands back the array itself,
    ''' not a copy, so a caller that edits its elements edits this record.
    ''' </summary>
    <DispId(11), XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property IvaVendite() As AnagraficaClientiDatiVenditaIvaVendite()
        Get
            Return Me.ivaVenditeField
        End Get
        Set(ByVal value As AnagraficaClientiDatiVenditaIvaVendite())
            Me.ivaVenditeField = value
        End Set
    End Property

    ''' <summary>
    ''' Same array rules as IvaVendite. Replacing the array through the setter discards any entries
    ''' added before.
    ''' </summary>
    <DispId(12), XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property FunzioniPartner() As AnagraficaClientiDatiVenditaFunzioniPartner()
        Get
            Return Me.funzioniPartnerField
        End Get
        Set(ByVal value As AnagraficaClientiDatiVenditaFunzioniPartner())
            Me.funzioniPartnerField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(13)> _
    Public Property GruppoClienti1() As String
        Get
            Return Me.gruppoClienti1Field
        End Get
        Set(ByVal value As String)
            Me.gruppoClienti1Field = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(14)> _
    Public Property GruppoClienti2() As String
        Get
            Return Me.gruppoClienti2Field
        End Get
        Set(ByVal value As String)
            Me.gruppoClienti2Field = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(15)> _
    Public Property GruppoClienti3() As String
        Get
            Return Me.gruppoClienti3Field
        End Get
        Set(ByVal value As String)
            Me.gruppoClienti3Field = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(16)> _
    Public Property GruppoClienti4() As String
        Get
            Return Me.gruppoClienti4Field
        End Get
        Set(ByVal value As String)
            Me.gruppoClienti4Field = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(17)> _
    Public Property GruppoClienti5() As String
        Get
            Return Me.gruppoClienti5Field
        End Get
        Set(ByVal value As String)
            Me.gruppoClienti5Field = value
        End Set
    End Property

    ''' <summary>
    ''' Appends one tax entry built from the three arguments. Their order (classification, country,
    ''' type) differs from the DispId order of the child's properties, so COM callers must pass them
    ''' by this signature. Arguments are stored as given, Nothing included, and there is no
    ''' duplicate check, so calling twice with the same values gives two entries. DispIds 201 and
    ''' 202 keep the methods apart from the property numbers.
    ''' </summary>
    <DispId(201)> Public Sub AddIvaVendite(ByVal pClassificazioneFiscale As String, ByVal pPaeseImposta As String, ByVal pTipoImposta As String)
        Dim newVat = New AnagraficaClientiDatiVenditaIvaVendite
        newVat.ClassificazioneFiscale = pClassificazioneFiscale
        newVat.PaeseImposta = pPaeseImposta
        newVat.TipoImposta = pTipoImposta

        ' vatlen is the current element count, taken as 0 when no array exists yet.
        Dim vatlen As Integer
        If Me.ivaVenditeField Is Nothing Then vatlen = 0 Else vatlen = Me.ivaVenditeField.Length
        ' ReDim takes an upper bound, so passing the old length grows the array by exactly one.
        ' With no array, the bound 0 gives length 1. With 2 entries, the bound 2 gives length 3.
        ' Preserve copies the old entries into a new array on every call, so an array fetched
        ' earlier through IvaVendite will not show the new entry.
        ReDim Preserve Me.ivaVenditeField(vatlen)
        ' Length - 1 equals the old count, so the new entry lands in the slot just created: index
        ' 0 for the first call, index 2 in the three-element example.
        Me.ivaVenditeField(Me.ivaVenditeField.Length - 1) = newVat

    End Sub

    ''' <summary>
    ''' Same append pattern as AddIvaVendite, for a partner function and its partner number. Nothing
    ''' is validated, and repeated pairs are kept.
    ''' </summary>
    <DispId(202)> Public Sub AddFunzioniPartner(ByVal pFp As String, ByVal pNumeroBp As String)
        Dim newFp = New AnagraficaClientiDatiVenditaFunzioniPartner
        newFp.Fp = pFp
        newFp.NumeroBp = pNumeroBp

        Dim fplen As Integer
        ' A count of 0 for a missing array makes the ReDim below create a one-element array.
        If Me.funzioniPartnerField Is Nothing Then fplen = 0 Else fplen = Me.funzioniPartnerField.Length
        ' The upper bound equals the old count, so the array grows by one. Preserve copies
        ' existing entries into a new array, which leaves the caller's earlier reference stale.
        ReDim Preserve Me.funzioniPartnerField(fplen)
        ' The last index is always the one just added: index 0 the first time, index n for an
        ' array that held n entries.
        Me.funzioniPartnerField(Me.funzioniPartnerField.Length - 1) = newFp

    End Sub

End Class


<Serializable(), _
XmlType(AnonymousType:=True), _
Microsoft.VisualBasic.ComClass(AnagraficaClientiDatiVenditaIvaVendite.ClassId, AnagraficaClientiDatiVenditaIvaVendite.InterfaceId, AnagraficaClientiDatiVenditaIvaVendite.EventsId), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class AnagraficaClientiDatiVenditaIvaVendite

    ' The CLSID given to the ComClass attribute.
    Public Const ClassId As String = "2D981202-83AE-4CD5-9FD0-6A60CFE3BF4E"

    'An event interface with this ID must be defined, and the
    '   events that will occur must be defined in the interface.
    '   This Id must be used by the ComSourceInterfacesAttribute
    '   for this class.
    Public Const EventsId As String = "4CD7F52B-7438-4813-B17B-98D00976C55F"

    ' These GUIDs provide the COM identity for this class 
    '   and its COM interfaces. If you change them, existing 
    '   clients will no longer be able to access the class.
    Public Const InterfaceId As String = "7C2C1277-0636-4D8B-A96D-62890F572590"

    ''' <summary>
    ''' Child record for one sales tax entry, filled either by AddIvaVendite or directly through its
    ''' properties.
    ''' </summary>
    Private paeseImpostaField As String

    Private tipoImpostaField As String

    Private classificazioneFiscaleField As String

    ''' <summary>
    ''' DispIds restart at 1 here because each class has its own COM dispatch interface.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(1)> _
    Public Property PaeseImposta() As String
        Get
            Return Me.paeseImpostaField
        End Get
        Set(ByVal value As String)
            Me.paeseImpostaField = value
        End Set
    End Property

    <System.Runtime.InteropServices.DispId(2)> _
    Public Property TipoImposta() As String
        Get
            Return Me.tipoImpostaField
        End Get
        Set(ByVal value As String)
            Me.tipoImpostaField = value
        End Set
    End Property

    ''' <summary>
    ''' Set by the first argument of AddIvaVendite even though it holds DispId 3.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(3)> _
    Public Property ClassificazioneFiscale() As String
        Get
            Return Me.classificazioneFiscaleField
        End Get
        Set(ByVal value As String)
            Me.classificazioneFiscaleField = value
        End Set
    End Property
End Class


<Serializable(),
XmlType(AnonymousType:=True), _
Microsoft.VisualBasic.ComClass(AnagraficaClientiDatiVenditaFunzioniPartner.ClassId, AnagraficaClientiDatiVenditaFunzioniPartner.InterfaceId, AnagraficaClientiDatiVenditaFunzioniPartner.EventsId), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class AnagraficaClientiDatiVenditaFunzioniPartner

    ' The CLSID given to the ComClass attribute.
    Public Const ClassId As String = "7EB9E2E5-C2DE-4CBB-B03C-7F4404851845"

    'An event interface with this ID must be defined, and the
    '   events that will occur must be defined in the interface.
    '   This Id must be used by the ComSourceInterfacesAttribute
    '   for this class.
    Public Const EventsId As String = "FF061F6A-1B74-4C68-BDAA-A825E569AD7E"

    ' These GUIDs provide the COM identity for this class 
    '   and its COM interfaces. If you change them, existing 
    '   clients will no longer be able to access the class.
    Public Const InterfaceId As String = "A283C2BC-881A-4A1B-86C7-7C2D298D14B9"

    ''' <summary>
    ''' Child record for one partner function entry. Both values are strings taken unchanged from
    ''' AddFunzioniPartner or from the setters.
    ''' </summary>
    Private fpField As String

    Private numeroBpField As String

    ''' <summary>
    ''' Set from pFp in AddFunzioniPartner.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(1)> _
    Public Property Fp() As String
        Get
            Return Me.fpField
        End Get
        Set(ByVal value As String)
            Me.fpField = value
        End Set
    End Property

    ''' <summary>
    ''' Set from pNumeroBp in AddFunzioniPartner. Nothing ties it to the Fp value of the same entry
    ''' beyond being stored together.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(2)> _
    Public Property NumeroBp() As String
        Get
            Return Me.numeroBpField
        End Get
        Set(ByVal value As String)
            Me.numeroBpField = value
        End Set
    End Property
End Class

End Namespace
