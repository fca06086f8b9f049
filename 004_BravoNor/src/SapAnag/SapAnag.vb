' Defines a customer master record that XmlSerializer can map to and from XML, and that COM
' clients can use through ComClass with fixed dispatch ids. The root AnagraficaClienti holds three
' section objects. The general-data section holds many plain strings plus five repeating lists:
' phones, mobiles, emails, VAT numbers and bank data. Each list is written as a wrapper element
' with one "item" child per entry. The Add methods grow a list one entry at a time, building the
' entry from plain string arguments, so a caller can fill a record without creating arrays. All
' state sits in private fields behind get/set properties that store values unchecked.
Imports System.Runtime.InteropServices
Imports System.Xml.Serialization

Namespace SapAnag

''' <summary>
''' Root of the XML document: with no ElementName given, XmlSerializer names the root element after
''' the class, in no namespace. The three Guid constants fed to ComClass fix the COM class,
''' interface and events identity, so changing them breaks clients registered against the old ones.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
<ComClass(AnagraficaClienti.ClassId, AnagraficaClienti.InterfaceId, AnagraficaClienti.EventsId)> _
Public Class AnagraficaClienti

    '''<summary>
    '''Guid per la classe AnagraficaClienti
    '''</summary>
    Public Const ClassId As String = "B9485EF3-743A-41EA-A2FD-C7A39AA78496"

    '''<summary>
    '''Guid per le interfacce AnagraficaClienti
    '''</summary>
    Public Const InterfaceId As String = "1CD1AE74-C9E5-4606-BFE6-798631D70536"

    '''<summary>
    '''Guid per gli eventi AnagraficaClienti
    '''</summary>
    Public Const EventsId As String = "07A24E9C-87D2-4C68-A3D4-5992F4AA8E39"

    ''' <summary>
    ''' Each section stays Nothing until a caller or the deserializer assigns it, and XmlSerializer
    ''' writes no element for a section left Nothing.
    ''' </summary>
    Private datiGeneraliObbligatoriField As AnagraficaClientiDatiGeneraliObbligatori

    Private datiVenditaField As AnagraficaClientiDatiVendita

    Private datiSocietariField As AnagraficaClientiDatiSocietari

    ''' <summary>
    ''' DispIds 1 to 3 give COM late-bound callers a fixed member id; renumbering them breaks
    ''' compiled COM clients even if names stay the same.
    ''' </summary>
    <DispId(1)> _
    Public Property DatiGeneraliObbligatori() As AnagraficaClientiDatiGeneraliObbligatori
        Get
            Return Me.datiGeneraliObbligatoriField
        End Get
        Set(value As AnagraficaClientiDatiGeneraliObbligatori)
            Me.datiGeneraliObbligatoriField = value
        End Set
    End Property

    <DispId(2)> _
    Public Property DatiVendita() As AnagraficaClientiDatiVendita
        Get
            Return Me.datiVenditaField
        End Get
        Set(value As AnagraficaClientiDatiVendita)
            Me.datiVenditaField = value
        End Set
    End Property

    <DispId(3)> _
    Public Property DatiSocietari() As AnagraficaClientiDatiSocietari
        Get
            Return Me.datiSocietariField
        End Get
        Set(value As AnagraficaClientiDatiSocietari)
            Me.datiSocietariField = value
        End Set
    End Property
End Class

''' <summary>
''' Not a root type, so it only appears as the DatiGeneraliObbligatori child of AnagraficaClienti.
''' Its member order sets the element order written to XML.
''' </summary>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<ComClass(AnagraficaClientiDatiGeneraliObbligatori.ClassId, AnagraficaClientiDatiGeneraliObbligatori.InterfaceId, AnagraficaClientiDatiGeneraliObbligatori.EventsId)> _
Public Class AnagraficaClientiDatiGeneraliObbligatori

    '''<summary>
    '''Guid per la classe AnagraficaClientiDatiGeneraliObbligatori
    '''</summary>
    Public Const ClassId As String = "A6DA2866-FD0C-4830-98C6-BDB6502A8A49"

    '''<summary>
    '''Guid per le interfacce AnagraficaClientiDatiGeneraliObbligatori
    '''</summary>
    Public Const InterfaceId As String = "992302A2-5838-4713-A881-BC26821E4039"

    '''<summary>
    '''Guid per gli eventi AnagraficaClientiDatiGeneraliObbligatori
    '''</summary>
    Public Const EventsId As String = "411626E9-1136-4EB7-97FD-3E9745DF359F"

    ''' <summary>
    ''' Every scalar field is stored exactly as assigned; no length, format or null checks exist
    ''' anywhere in the class.
    ''' </summary>
    Private fornitoreField As String

    Private tipoOperazioneField As String

    Private codiceBpField As String

    Private categBpField As String

    Private gruppoBpField As String

    Private codcliEsternoField As String

    Private titleField As String

    Private name1Field As String

    Private name2Field As String

    Private name3Field As String

    Private name4Field As String

    Private sort1Field As String

    Private sort2Field As String

    Private streetField As String

    Private houseNumField As String

    Private capField As String

    Private cityField As String

    Private countryField As String

    Private provinciaField As String

    Private sprasField As String

    ''' <summary>
    ''' The five list fields start as Nothing. They stay Nothing until a setter assigns an array or
    ''' the matching Add method allocates one, so readers must test for Nothing before using Length.
    ''' </summary>
    Private numeriDiTelefonoField() As AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono

    Private numeriDiCellulareField() As AnagraficaClientiDatiGeneraliObbligatoriNumeriDiCellulare

    Private indirizziEmailField() As AnagraficaClientiDatiGeneraliObbligatoriIndirizziEmail

    Private partiteIvaField() As AnagraficaClientiDatiGeneraliObbligatoriPartiteIva

    Private tipoBpField As String

    Private datiBancariField() As AnagraficaClientiDatiGeneraliObbligatoriDatiBancari

    <DispId(1)> _
    Public Property Fornitore() As String
        Get
            Return Me.fornitoreField
        End Get
        Set(value As String)
            Me.fornitoreField = value
        End Set
    End Property

    <DispId(2)> _
    Public Property TipoOperazione() As String
        Get
            Return Me.tipoOperazioneField
        End Get
        Set(value As String)
            Me.tipoOperazioneField = value
        End Set
    End Property

    <DispId(3)> _
    Public Property CodiceBp() As String
        Get
            Return Me.codiceBpField
        End Get
        Set(value As String)
            Me.codiceBpField = value
        End Set
    End Property

    <DispId(4)> _
    Public Property CategBp() As String
        Get
            Return Me.categBpField
        End Get
        Set(value As String)
            Me.categBpField = value
        End Set
    End Property

    <DispId(5)> _
    Public Property GruppoBp() As String
        Get
            Return Me.gruppoBpField
        End Get
        Set(value As String)
            Me.gruppoBpField = value
        End Set
    End Property

    <DispId(6)> _
    Public Property CodcliEsterno() As String
        Get
            Return Me.codcliEsternoField
        End Get
        Set(value As String)
            Me.codcliEsternoField = value
        End Set
    End Property

    <DispId(7)> _
    Public Property Title() As String
        Get
            Return Me.titleField
        End Get
        Set(value As String)
            Me.titleField = value
        End Set
    End Property

    <DispId(8)> _
    Public Property Name1() As String
        Get
            Return Me.name1Field
        End Get
        Set(value As String)
            Me.name1Field = value
        End Set
    End Property

    <DispId(9)> _
    Public Property Name2() As String
        Get
            Return Me.name2Field
        End Get
        Set(value As String)
            Me.name2Field = value
        End Set
    End Property

    <DispId(10)> _
    Public Property Name3() As String
        Get
            Return Me.name3Field
        End Get
        Set(value As String)
            Me.name3Field = value
        End Set
    End Property

    <DispId(11)> _
    Public Property Name4() As String
        Get
            Return Me.name4Field
        End Get
        Set(value As String)
            Me.name4Field = value
        End Set
    End Property

    <DispId(12)> _
    Public Property Sort1() As String
        Get
            Return Me.sort1Field
        End Get
        Set(value As String)
            Me.sort1Field = value
        End Set
    End Property

    <DispId(13)> _
    Public Property Sort2() As String
        Get
            Return Me.sort2Field
        End Get
        Set(value As String)
            Me.sort2Field = value
        End Set
    End Property

    <DispId(14)> _
    Public Property Street() As String
        Get
            Return Me.streetField
        End Get
        Set(value As String)
            Me.streetField = value
        End Set
    End Property

    <DispId(15)> _
    Public Property HouseNum() As String
        Get
            Return Me.houseNumField
        End Get
        Set(value As String)
            Me.houseNumField = value
        End Set
    End Property

    <DispId(16)> _
    Public Property Cap() As String
        Get
            Return Me.capField
        End Get
        Set(value As String)
            Me.capField = value
        End Set
    End Property

    <DispId(17)> _
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set(value As String)
            Me.cityField = value
        End Set
    End Property

    <DispId(18)> _
    Public Property Country() As String
        Get
            Return Me.countryField
        End Get
        Set(value As String)
            Me.countryField = value
        End Set
    End Property

    <DispId(19)> _
    Public Property Provincia() As String
        Get
            Return Me.provinciaField
        End Get
        Set(value As String)
            Me.provinciaField = value
        End Set
    End Property

    <DispId(20)> _
    Public Property Spras() As String
        Get
            Return Me.sprasField
        End Get
        Set(value As String)
            Me.sprasField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlArrayItem("item") makes the list serialize as
    ''' &lt;NumeriDiTelefono&gt;&lt;item&gt;…&lt;/item&gt;&lt;/NumeriDiTelefono&gt;. Renaming "item"
    ''' changes the XML contract on both read and write.
    ''' </summary>
    <DispId(21)> _
    <System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property NumeriDiTelefono() As AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono()
        Get
            Return Me.numeriDiTelefonoField
        End Get
        Set(value As AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono())
            Me.numeriDiTelefonoField = value
        End Set
    End Property

    <DispId(22)> _
    <System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property NumeriDiCellulare() As AnagraficaClientiDatiGeneraliObbligatoriNumeriDiCellulare()
        Get
            Return Me.numeriDiCellulareField
        End Get
        Set(value As AnagraficaClientiDatiGeneraliObbligatoriNumeriDiCellulare())
            Me.numeriDiCellulareField = value
        End Set
    End Property

    <DispId(23)> _
    <System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property IndirizziEmail() As AnagraficaClientiDatiGeneraliObbligatoriIndirizziEmail()
        Get
            Return Me.indirizziEmailField
        End Get
        Set(value As AnagraficaClientiDatiGeneraliObbligatoriIndirizziEmail())
            Me.indirizziEmailField = value
        End Set
    End Property

    <DispId(24)> _
    <System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property PartiteIva() As AnagraficaClientiDatiGeneraliObbligatoriPartiteIva()
        Get
            Return Me.partiteIvaField
        End Get
        Set(value As AnagraficaClientiDatiGeneraliObbligatoriPartiteIva())
            Me.partiteIvaField = value
        End Set
    End Property

    ''' <summary>
    ''' TipoBp is declared between PartiteIva and DatiBancari, and XmlSerializer follows declaration
    ''' order. Moving this property therefore moves its element in the output.
    ''' </summary>
    <DispId(25)> _
    Public Property TipoBp() As String
        Get
            Return Me.tipoBpField
        End Get
        Set(value As String)
            Me.tipoBpField = value
        End Set
    End Property

    <DispId(26)> _
    <System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property DatiBancari() As AnagraficaClientiDatiGeneraliObbligatoriDatiBancari()
        Get
            Return Me.datiBancariField
        End Get
        Set(value As AnagraficaClientiDatiGeneraliObbligatoriDatiBancari())
            Me.datiBancariField = value
        End Set
    End Property

    ''' <summary>
    ''' Methods use DispIds 201 and up, keeping them apart from the property ids 1 to 26.
    ''' </summary>
    <DispId(201)> _
    Public Sub AddNumeriDiTelefono(pTelefono As String)
        ' The new entry is built before the array grows, so only the final store step touches the
        ' field.
        Dim lNumeriDiTelefono As New AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono

        lNumeriDiTelefono.Telefono = pTelefono

        ' The current count is 0 when no list exists yet, so the first call follows the same path
        ' as later ones.
        Dim lNumOld As Integer = If(Me.numeriDiTelefonoField Is Nothing, 0, Me.numeriDiTelefonoField.Length)

        ' ReDim Preserve with upper bound lNumOld yields lNumOld + 1 slots and copies the old
        ' entries. For example, with 2 existing phones the new length is 3 and index 2 is free. A
        ' new array object replaces the field each time, so an array obtained earlier from the
        ' getter does not show later additions.
        ReDim Preserve Me.numeriDiTelefonoField(lNumOld)

        ' Length - 1 is the slot just created, which equals lNumOld. The new entry is appended
        ' last and existing order is kept.
        Me.numeriDiTelefonoField(Me.numeriDiTelefonoField.Length - 1) = lNumeriDiTelefono
    End Sub
    ''' <summary>
    ''' Same grow-and-append pattern as AddNumeriDiTelefono, applied to the mobile list.
    ''' </summary>
    <DispId(202)> _
    Public Sub AddNumeriDiCellulare(pCellulare As String)
        Dim lNumeriDiCellulare As New AnagraficaClientiDatiGeneraliObbligatoriNumeriDiCellulare

        lNumeriDiCellulare.Cellulare = pCellulare

        Dim lNumOld As Integer = If(Me.numeriDiCellulareField Is Nothing, 0, Me.numeriDiCellulareField.Length)

        ReDim Preserve Me.numeriDiCellulareField(lNumOld)

        Me.numeriDiCellulareField(Me.numeriDiCellulareField.Length - 1) = lNumeriDiCellulare
    End Sub

    <DispId(203)> _
    Public Sub AddIndirizziEmail(pEmail As String, pRemark As String)
        ' Email and remark are copied into one entry, so each email keeps its own remark.
        ' Duplicates are appended again, not merged.
        Dim lIndirizziEmail As New AnagraficaClientiDatiGeneraliObbligatoriIndirizziEmail

        lIndirizziEmail.Email = pEmail
        lIndirizziEmail.Remark = pRemark


        ' Nothing counts as 0, so the first email creates a one-element array.
        Dim lNumOld As Integer = If(Me.indirizziEmailField Is Nothing, 0, Me.indirizziEmailField.Length)

        ReDim Preserve Me.indirizziEmailField(lNumOld)

        Me.indirizziEmailField(Me.indirizziEmailField.Length - 1) = lIndirizziEmail
    End Sub

    ''' <summary>
    ''' Each call adds one VAT entry pairing the number with its type; the same number added twice
    ''' yields two entries.
    ''' </summary>
    <DispId(204)> _
    Public Sub AddPartiteIva(pPartitaIva As String, pTipoIva As String)
        Dim lPartiteIva As New AnagraficaClientiDatiGeneraliObbligatoriPartiteIva

        lPartiteIva.PartitaIva = pPartitaIva
        lPartiteIva.TipoIva = pTipoIva


        ' The count is taken before growing; that count becomes the index of the new entry.
        Dim lNumOld As Integer = If(Me.partiteIvaField Is Nothing, 0, Me.partiteIvaField.Length)

        ReDim Preserve Me.partiteIvaField(lNumOld)

        Me.partiteIvaField(Me.partiteIvaField.Length - 1) = lPartiteIva
    End Sub

    ''' <summary>
    ''' All six arguments are strings copied one-to-one into the entry. Passing them in a different
    ''' order still compiles and silently stores values under the wrong properties.
    ''' </summary>
    <DispId(205)> _
    Public Sub AddDatiBancari(pChiaveBanca As String, pChiaveControllo As String, pContoBancario As String, pIban As String, pIdBanca As String, pPaeseBanca As String)
        Dim lDatiBancari As New AnagraficaClientiDatiGeneraliObbligatoriDatiBancari

        lDatiBancari.ChiaveBanca = pChiaveBanca
        lDatiBancari.ChiaveControllo = pChiaveControllo
        lDatiBancari.ContoBancario = pContoBancario
        lDatiBancari.Iban = pIban
        lDatiBancari.IdBanca = pIdBanca
        lDatiBancari.PaeseBanca = pPaeseBanca

        ' When no bank data exists yet the count is 0, and ReDim then allocates a single slot at
        ' index 0.
        Dim lNumOld As Integer = If(Me.datiBancariField Is Nothing, 0, Me.datiBancariField.Length)

        ReDim Preserve Me.datiBancariField(lNumOld)

        ' The entry lands at the end, after any bank entries set through the DatiBancari property
        ' or earlier calls.
        Me.datiBancariField(Me.datiBancariField.Length - 1) = lDatiBancari
    End Sub
End Class

''' <summary>
''' One element of the phone list. Inside the list's wrapper it is written as an "item" element that
''' holds a single Telefono child.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<ComClass(AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono.ClassId, AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono.InterfaceId, AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono.EventsId)> _
Public Class AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono

    '''<summary>
    '''Guid per la classe AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono
    '''</summary>
    Public Const ClassId As String = "A42E5490-CEB7-4759-8ECD-9419A4625B6D"

    '''<summary>
    '''Guid per le interfacce AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono
    '''</summary>
    Public Const InterfaceId As String = "BF9AC962-C22C-4BCB-B1F5-DD5BB7B4EA95"

    '''<summary>
    '''Guid per gli eventi AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono
    '''</summary>
    Public Const EventsId As String = "B0713A64-D391-4BB9-A359-F7B7D9CE8E44"

    ''' <summary>
    ''' The phone value is kept as free text, exactly as passed to AddNumeriDiTelefono or
    ''' deserialized.
    ''' </summary>
    Private telefonoField As String

    <DispId(1)> _
    Public Property Telefono() As String
        Get
            Return Me.telefonoField
        End Get
        Set(value As String)
            Me.telefonoField = value
        End Set
    End Property
End Class

End Namespace
