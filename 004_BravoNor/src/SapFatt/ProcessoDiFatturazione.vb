' Builds the invoicing document as plain objects that can be written to XML and used from COM: a
' root holding one header and four lists of lines for suppliers, withholding, customers and
' general ledger entries. A caller sets Testata and appends lines through the four Add methods,
' each of which grows its list by one through the shared AddItem routine. The XML serializer then
' writes each list as a wrapper element named after the property, with one item child per entry.
' Every value is a string stored exactly as given, so all formatting is up to the caller. COM
' clients reach the members through fixed DispIds and class GUIDs.
Imports System.CodeDom.Compiler
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace SapFatt

#Region "ProcessoDiFatturazione"
''' <summary>
''' Root of the invoicing document that SapWS.SendFatture sends: the header, then the supplier,
''' withholding, customer and general ledger lines. Each list is a wrapper element with one item
''' child per line, as in SapAnag.AnagraficaClienti; a list left as Nothing is omitted.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False), _
Microsoft.VisualBasic.ComClass(ProcessoDiFatturazione.ClassId, ProcessoDiFatturazione.InterfaceId, ProcessoDiFatturazione.EventsId)> _
Public Class ProcessoDiFatturazione

    ''' <summary>
    ''' The ComClass attribute on this class reads these three constants directly, so this is the
    ''' one place the root's class, interface and events GUIDs are set. Changing any value gives the
    ''' class a new COM identity, and clients registered against the old one no longer find it.
    ''' </summary>
    Public Const ClassId As String = "B563EAD6-EA73-4201-A80F-4D8C38D04D0A"
    Public Const InterfaceId As String = "765BAF5D-D09D-4859-A70A-6962E4D7C6CA"
    Public Const EventsId As String = "E9297584-84BE-4B56-8BCA-A1B241EB34DB"

    ''' <summary>
    ''' Each field starts as Nothing. The serializer leaves out a member whose value is Nothing, so
    ''' a document with no header has no Testata element, and a list that was never filled has no
    ''' wrapper element at all.
    ''' </summary>
    Private testataField As ProcessoDiFatturazioneTestata
    ''' <summary>
    ''' These arrays only change through AddItem, which appends at the end, or through their
    ''' setters, which replace them whole. Nothing here removes or reorders entries, so array order
    ''' is the order of the item children in the output.
    ''' </summary>
    Private posizioneFornitoreField() As ProcessoDiFatturazionePosizioneFornitore
    Private ritenutaField() As ProcessoDiFatturazioneRitenuta
    Private posizioneClienteField() As ProcessoDiFatturazioneCliente
    Private posizioneCogeField() As ProcessoDiFatturazioneCoge

    ''' <summary>
    ''' The DispId values are the dispatch IDs that late-bound COM callers use: 1 to 5 for the
    ''' properties and 201 to 204 for the add methods. Renumbering one changes which member an
    ''' existing compiled caller reaches.
    ''' </summary>
    <Runtime.InteropServices.DispId(1)> _
    Public Property Testata() As ProcessoDiFatturazioneTestata
        Get
            ' Returns the stored header object itself, not a copy, so a caller that edits the
            ' returned object edits the document.
            Return Me.testataField
        End Get
        Set(value As ProcessoDiFatturazioneTestata)
            ' Assigning Nothing removes the header element from the serialized output.
            Me.testataField = value
        End Set
    End Property

    ''' <summary>
    ''' The property becomes the wrapper element and each entry is written as an item child. For
    ''' example, two supplier lines give PosizioneFornitore containing two item elements, each
    ''' holding that line's properties as child elements.
    ''' </summary>
    <Runtime.InteropServices.DispId(2)> _
    <System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property PosizioneFornitore() As ProcessoDiFatturazionePosizioneFornitore()
        Get
            ' Hands back the array the field holds right now. A later AddPosizioneFornitoreItem
            ' stores a new, longer array in the field, so an array fetched earlier still holds
            ' only the old entries.
            Return Me.posizioneFornitoreField
        End Get
        Set(value As ProcessoDiFatturazionePosizioneFornitore())
            ' Replaces the whole list. Assigning Nothing drops every line and removes the wrapper
            ' from the output. Later Add calls append to whatever array was assigned here.
            Me.posizioneFornitoreField = value
        End Set
    End Property

    <Runtime.InteropServices.DispId(3)> _
    <System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property Ritenuta() As ProcessoDiFatturazioneRitenuta()
        Get
            Return Me.ritenutaField
        End Get
        Set(value As ProcessoDiFatturazioneRitenuta())
            Me.ritenutaField = value
        End Set
    End Property

    ''' <summary>
    ''' The element type is ProcessoDiFatturazioneCliente, without the Posizione prefix the supplier
    ''' type carries. The wrapper element still comes from the property name, PosizioneCliente.
    ''' </summary>
    <Runtime.InteropServices.DispId(4)> _
    <System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property PosizioneCliente() As ProcessoDiFatturazioneCliente()
        Get
            Return Me.posizioneClienteField
        End Get
        Set(value As ProcessoDiFatturazioneCliente())
            Me.posizioneClienteField = value
        End Set
    End Property

    ''' <summary>
    ''' Each entry is a ProcessoDiFatturazioneCoge line, the widest of the four line types with
    ''' sixteen string properties.
    ''' </summary>
    <Runtime.InteropServices.DispId(5)> _
    <System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property PosizioneCoge() As ProcessoDiFatturazioneCoge()
        Get
            Return Me.posizioneCogeField
        End Get
        Set(value As ProcessoDiFatturazioneCoge())
            Me.posizioneCogeField = value
        End Set
    End Property

    ''' <summary>
    ''' Appends one supplier line. The field is passed to AddItem by reference, so the new, larger
    ''' array AddItem builds is stored back into this field.
    ''' </summary>
    <Runtime.InteropServices.DispId(201)> _
    Public Sub AddPosizioneFornitoreItem(pItem As ProcessoDiFatturazionePosizioneFornitore)
        AddItem(Me.posizioneFornitoreField, pItem)
    End Sub

    <Runtime.InteropServices.DispId(202)> _
    Public Sub AddRitenutaItem(pItem As ProcessoDiFatturazioneRitenuta)
        ' Same append for withholding lines. A Nothing pItem is not rejected here and is stored as
        ' an entry.
        AddItem(Me.ritenutaField, pItem)
    End Sub

    <Runtime.InteropServices.DispId(203)> _
    Public Sub AddPosizioneClienteItem(pItem As ProcessoDiFatturazioneCliente)
        AddItem(Me.posizioneClienteField, pItem)
    End Sub

    <Runtime.InteropServices.DispId(204)> _
    Public Sub AddPosizioneCogeItem(pItem As ProcessoDiFatturazioneCoge)
        ' Same append as the other three methods. Each list grows on its own, and no count of
        ' supplier, withholding, customer or ledger lines is checked against another.
        AddItem(Me.posizioneCogeField, pItem)
    End Sub

    ''' <summary>
    ''' Appends pItem to the list, which grows by one (a list never filled is Nothing).
    ''' </summary>
    Private Shared Sub AddItem(Of T)(ByRef pList() As T, pItem As T)
        ' Treats a list that was never filled as empty: Nothing gives 0, an array of three entries
        ' gives 3. This count is also the index the new item will take.
        Dim lNumOld As Integer = If(pList Is Nothing, 0, pList.Length)
        ' ReDim takes the upper bound, not the length, so bound lNumOld yields lNumOld + 1 slots.
        ' From Nothing, bound 0 makes a one-slot array; from three entries, bound 3 makes four.
        ' Preserve copies the old entries into a newly allocated array, so every append copies the
        ' whole list, and n appends copy roughly n squared over two elements in all.
        ReDim Preserve pList(lNumOld)
        ' The free slot is always the last index, lNumOld, so entries keep the order in which they
        ' were added.
        pList(lNumOld) = pItem
    End Sub
End Class
#End Region

#Region "ProcessoDiFatturazioneTestata"
''' <summary>
''' Header of the document, written as the Testata element under the root. Its ten string properties
''' have no checks, so values go out exactly as the caller sets them, and any property left as
''' Nothing is omitted. Its GUIDs are written as literals both in the attribute and in the constants
''' below, so the two copies must be kept equal by hand.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
Microsoft.VisualBasic.ComClass("1DB29A83-A313-4ED0-B751-72B35FEC4C64", "6E20D861-06A3-420D-840D-55590CF44E8F", "E08C98AD-A56C-4103-95A1-49AC9E03AE92")> _
Public Class ProcessoDiFatturazioneTestata

    ''' <summary>
    ''' These three values must match the GUIDs in the ComClass attribute. Registered COM clients
    ''' find the class and its interfaces by these IDs, so changing any of them breaks clients built against the current IDs.
    ''' </summary>
    Public Const ClassId As String = "1DB29A83-A313-4ED0-B751-72B35FEC4C64"
    Public Const InterfaceId As String = "6E20D861-06A3-420D-840D-55590CF44E8F"
    Public Const EventsId As String = "E08C98AD-A56C-4103-95A1-49AC9E03AE92"

    ''' <summary>
    ''' Each private field backs the property of the same name. The serializer writes the public
    ''' properties, so elements take the property spelling, for example IdSyst, not idSystField.
    ''' </summary>
    Private idSystField As String

    Private idFlowField As String

    Private belnrField As String

    Private bukrsField As String

    Private blartField As String

    Private budatField As String

    Private bldatField As String

    Private bktxtField As String

    Private xblnrField As String

    Private waersField As String

    '''<remarks/>
    Public Property IdSyst As String
        Get
            Return Me.idSystField
        End Get
        Set(ByVal value As String)
            Me.idSystField = value
        End Set
    End Property

    '''<remarks/>
    Public Property IdFlow As String
        Get
            Return Me.idFlowField
        End Get
        Set(ByVal value As String)
            Me.idFlowField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Belnr As String
        Get
            Return Me.belnrField
        End Get
        Set(ByVal value As String)
            Me.belnrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Bukrs As String
        Get
            Return Me.bukrsField
        End Get
        Set(ByVal value As String)
            Me.bukrsField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Blart As String
        Get
            Return Me.blartField
        End Get
        Set(ByVal value As String)
            Me.blartField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Budat As String
        Get
            ' Like every property here, the value is stored as given: no trimming, length check,
            ' date parsing or conversion happens in this class.
            Return Me.budatField
        End Get
        Set(ByVal value As String)
            Me.budatField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Bldat As String
        Get
            Return Me.bldatField
        End Get
        Set(ByVal value As String)
            Me.bldatField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Bktxt As String
        Get
            Return Me.bktxtField
        End Get
        Set(ByVal value As String)
            Me.bktxtField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Xblnr As String
        Get
            Return Me.xblnrField
        End Get
        Set(ByVal value As String)
            Me.xblnrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Waers As String
        Get
            Return Me.waersField
        End Get
        Set(ByVal value As String)
            Me.waersField = value
        End Set
    End Property

End Class
#End Region

#Region "ProcessoDiFatturazionePosizioneFornitore"
''' <summary>
''' Supplier line, written as one item under PosizioneFornitore, with fourteen string properties. It
''' shares most names with the customer and ledger lines but alone has Zlspr. It also declares Dmbtr
''' before Wrbtr, while those two classes declare Wrbtr first.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
Microsoft.VisualBasic.ComClass("D2E91031-3A2A-4A55-8A07-652E124CFAF9", "6CDBB1B9-4F75-40E7-A044-1CC8BD8F35B4", "0D0A9996-9D6B-4D57-8DF8-F078FA6C0755")> _
Public Class ProcessoDiFatturazionePosizioneFornitore

    ''' <summary>
    ''' Same rule as the header IDs: these must match the ComClass attribute above.
    ''' </summary>
    Public Const ClassId As String = "D2E91031-3A2A-4A55-8A07-652E124CFAF9"
    Public Const InterfaceId As String = "6CDBB1B9-4F75-40E7-A044-1CC8BD8F35B4"
    Public Const EventsId As String = "0D0A9996-9D6B-4D57-8DF8-F078FA6C0755"

    ''' <summary>
    ''' Unset properties stay Nothing and are left out of the item, so a line carries only the
    ''' fields the caller filled in.
    ''' </summary>
    Private buzeiField As String

    Private newkoField As String

    Private sgtxtField As String

    Private dmbtrField As String

    Private wrbtrField As String

    Private prctrField As String

    Private ztermField As String

    Private zlschField As String

    Private hbkidField As String

    Private zfbdtField As String

    Private zlsprField As String

    Private newumField As String

    Private vbundField As String

    Private zuonrField As String

    '''<remarks/>
    Public Property Buzei As String
        Get
            Return Me.buzeiField
        End Get
        Set(ByVal value As String)
            Me.buzeiField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Newko As String
        Get
            Return Me.newkoField
        End Get
        Set(ByVal value As String)
            Me.newkoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Sgtxt As String
        Get
            Return Me.sgtxtField
        End Get
        Set(ByVal value As String)
            Me.sgtxtField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Dmbtr As String
        Get
            Return Me.dmbtrField
        End Get
        Set(ByVal value As String)
            ' No conversion takes place, so whatever text the caller supplies, including its
            ' separators, is written to the XML unchanged.
            Me.dmbtrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Wrbtr As String
        Get
            Return Me.wrbtrField
        End Get
        Set(ByVal value As String)
            Me.wrbtrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Prctr As String
        Get
            Return Me.prctrField
        End Get
        Set(ByVal value As String)
            Me.prctrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Zterm As String
        Get
            Return Me.ztermField
        End Get
        Set(ByVal value As String)
            Me.ztermField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Zlsch As String
        Get
            Return Me.zlschField
        End Get
        Set(ByVal value As String)
            Me.zlschField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Hbkid As String
        Get
            Return Me.hbkidField
        End Get
        Set(ByVal value As String)
            Me.hbkidField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Zfbdt As String
        Get
            Return Me.zfbdtField
        End Get
        Set(ByVal value As String)
            Me.zfbdtField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Zlspr As String
        Get
            Return Me.zlsprField
        End Get
        Set(ByVal value As String)
            Me.zlsprField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Newum As String
        Get
            Return Me.newumField
        End Get
        Set(ByVal value As String)
            Me.newumField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Vbund As String
        Get
            Return Me.vbundField
        End Get
        Set(ByVal value As String)
            Me.vbundField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Zuonr As String
        Get
            Return Me.zuonrField
        End Get
        Set(ByVal value As String)
            Me.zuonrField = value
        End Set
    End Property

End Class
#End Region

#Region "ProcessoDiFatturazioneRitenuta"
''' <summary>
''' Withholding line, written as one item under Ritenuta, with four string properties. Their
''' mixed-case spellings, WtType, WtCode, VasAmtTc and AwhAmtTc, become the element names exactly.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
Microsoft.VisualBasic.ComClass("E5C20968-F3FD-4143-86F2-8CDB37138291", "AD81E3D4-02E9-4CAF-870F-A3906DE55518", "B4E9AAE3-757C-45EA-94BD-4422FBB49683")> _
Public Class ProcessoDiFatturazioneRitenuta

    ''' <summary>
    ''' Must match the ComClass attribute of this class. Registered clients depend on
    ''' these IDs.
    ''' </summary>
    Public Const ClassId As String = "E5C20968-F3FD-4143-86F2-8CDB37138291"
    Public Const InterfaceId As String = "AD81E3D4-02E9-4CAF-870F-A3906DE55518"
    Public Const EventsId As String = "B4E9AAE3-757C-45EA-94BD-4422FBB49683"

    ''' <summary>
    ''' The four fields follow the same pattern as the other classes: each backs the property of the
    ''' same name and stays Nothing until set.
    ''' </summary>
    Private wtTypeField As String
    Private wtCodeField As String
    Private vasAmtTcField As String
    Private awhAmtTcField As String

    '''<remarks/>
    Public Property WtType As String
        Get
            Return Me.wtTypeField
        End Get
        Set(ByVal value As String)
            Me.wtTypeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property WtCode As String
        Get
            Return Me.wtCodeField
        End Get
        Set(ByVal value As String)
            Me.wtCodeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property VasAmtTc As String
        Get
            Return Me.vasAmtTcField
        End Get
        Set(ByVal value As String)
            Me.vasAmtTcField = value
        End Set
    End Property

    '''<remarks/>
    Public Property AwhAmtTc As String
        Get
            Return Me.awhAmtTcField
        End Get
        Set(ByVal value As String)
            ' An unset AwhAmtTc leaves no element in the item, the same as every other property in
            ' this file.
            Me.awhAmtTcField = value
        End Set
    End Property

End Class
#End Region

#Region "ProcessoDiFatturazioneCliente"
''' <summary>
''' Customer line, written as one item under PosizioneCliente, with thirteen string properties. It
''' has the supplier line's properties except Zlspr, and declares Vbund and Zuonr before Newum.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
Microsoft.VisualBasic.ComClass("DFBEA743-E7BE-4D1E-B00A-72F43FF01028", "3100A9AA-AAC0-4D85-A257-875D052502F6", "01762DB6-1DE5-401C-A02F-D93D207B96E4")> _
Public Class ProcessoDiFatturazioneCliente

    ''' <summary>
    ''' Must match the ComClass attribute of this class. Registered clients depend on
    ''' these IDs.
    ''' </summary>
    Public Const ClassId As String = "DFBEA743-E7BE-4D1E-B00A-72F43FF01028"
    Public Const InterfaceId As String = "3100A9AA-AAC0-4D85-A257-875D052502F6"
    Public Const EventsId As String = "01762DB6-1DE5-401C-A02F-D93D207B96E4"

    ''' <summary>
    ''' All thirteen fields start as Nothing. A customer line added with no properties set still
    ''' produces an item element, but an empty one.
    ''' </summary>
    Private buzeiField As String

    Private newkoField As String

    Private sgtxtField As String

    Private wrbtrField As String

    Private dmbtrField As String

    Private prctrField As String

    Private ztermField As String

    Private zlschField As String

    Private hbkidField As String

    Private zfbdtField As String

    Private vbundField As String

    Private zuonrField As String

    Private newumField As String

    '''<remarks/>
    Public Property Buzei As String
        Get
            Return Me.buzeiField
        End Get
        Set(ByVal value As String)
            Me.buzeiField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Newko As String
        Get
            Return Me.newkoField
        End Get
        Set(ByVal value As String)
            Me.newkoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Sgtxt As String
        Get
            Return Me.sgtxtField
        End Get
        Set(ByVal value As String)
            Me.sgtxtField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Wrbtr As String
        Get
            Return Me.wrbtrField
        End Get
        Set(ByVal value As String)
            ' Values copied from a supplier line map by property name, not by position, since the
            ' two classes declare their properties in different orders.
            Me.wrbtrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Dmbtr As String
        Get
            Return Me.dmbtrField
        End Get
        Set(ByVal value As String)
            Me.dmbtrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Prctr As String
        Get
            Return Me.prctrField
        End Get
        Set(ByVal value As String)
            Me.prctrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Zterm As String
        Get
            Return Me.ztermField
        End Get
        Set(ByVal value As String)
            Me.ztermField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Zlsch As String
        Get
            Return Me.zlschField
        End Get
        Set(ByVal value As String)
            Me.zlschField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Hbkid As String
        Get
            Return Me.hbkidField
        End Get
        Set(ByVal value As String)
            Me.hbkidField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Zfbdt As String
        Get
            Return Me.zfbdtField
        End Get
        Set(ByVal value As String)
            Me.zfbdtField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Vbund As String
        Get
            Return Me.vbundField
        End Get
        Set(ByVal value As String)
            Me.vbundField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Zuonr As String
        Get
            Return Me.zuonrField
        End Get
        Set(ByVal value As String)
            Me.zuonrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Newum As String
        Get
            Return Me.newumField
        End Get
        Set(ByVal value As String)
            Me.newumField = value
        End Set
    End Property

End Class
#End Region

#Region "ProcessoDiFatturazioneCoge"
''' <summary>
''' General ledger line, written as one item under PosizioneCoge, with sixteen string properties. It
''' has none of Zterm, Zlsch, Zlspr or Newum, and is the only line type with Aufnr, Kostl, Mwskz,
''' VatAmount, Valut and Bewar.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
Microsoft.VisualBasic.ComClass("A7D6E632-0EE5-4B1E-A90D-2BDCE7061512", "806C32DC-1073-4838-8BCB-C895415700E2", "18874F8B-85C7-450A-899C-C938CB3E1D68")> _
Public Class ProcessoDiFatturazioneCoge

    ''' <summary>
    ''' Must match the ComClass attribute of this class. Registered clients depend on
    ''' these IDs.
    ''' </summary>
    Public Const ClassId As String = "A7D6E632-0EE5-4B1E-A90D-2BDCE7061512"
    Public Const InterfaceId As String = "806C32DC-1073-4838-8BCB-C895415700E2"
    Public Const EventsId As String = "18874F8B-85C7-450A-899C-C938CB3E1D68"

    ''' <summary>
    ''' Fields are declared in the same order as their properties below and are only reached through
    ''' them.
    ''' </summary>
    Private buzeiField As String

    Private newkoField As String

    Private sgtxtField As String

    Private wrbtrField As String

    Private dmbtrField As String

    Private prctrField As String

    Private aufnrField As String

    Private kostlField As String

    Private mwskzField As String

    Private vatAmountField As String

    Private hbkidField As String

    Private valutField As String

    Private zfbdtField As String

    Private vbundField As String

    Private zuonrField As String

    Private bewarField As String

    '''<remarks/>
    Public Property Buzei As String
        Get
            Return Me.buzeiField
        End Get
        Set(ByVal value As String)
            Me.buzeiField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Newko As String
        Get
            Return Me.newkoField
        End Get
        Set(ByVal value As String)
            Me.newkoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Sgtxt As String
        Get
            Return Me.sgtxtField
        End Get
        Set(ByVal value As String)
            Me.sgtxtField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Wrbtr As String
        Get
            Return Me.wrbtrField
        End Get
        Set(ByVal value As String)
            Me.wrbtrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Dmbtr As String
        Get
            Return Me.dmbtrField
        End Get
        Set(ByVal value As String)
            Me.dmbtrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Prctr As String
        Get
            Return Me.prctrField
        End Get
        Set(ByVal value As String)
            Me.prctrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Aufnr As String
        Get
            Return Me.aufnrField
        End Get
        Set(ByVal value As String)
            Me.aufnrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Kostl As String
        Get
            Return Me.kostlField
        End Get
        Set(ByVal value As String)
            Me.kostlField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Mwskz As String
        Get
            Return Me.mwskzField
        End Get
        Set(ByVal value As String)
            Me.mwskzField = value
        End Set
    End Property

    '''<remarks/>
    Public Property VatAmount As String
        Get
            ' No attribute sets an element name on any property here, so renaming a property,
            ' VatAmount included, renames its XML element as well.
            Return Me.vatAmountField
        End Get
        Set(ByVal value As String)
            Me.vatAmountField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Hbkid As String
        Get
            Return Me.hbkidField
        End Get
        Set(ByVal value As String)
            Me.hbkidField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Valut As String
        Get
            Return Me.valutField
        End Get
        Set(ByVal value As String)
            Me.valutField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Zfbdt As String
        Get
            Return Me.zfbdtField
        End Get
        Set(ByVal value As String)
            Me.zfbdtField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Vbund As String
        Get
            Return Me.vbundField
        End Get
        Set(ByVal value As String)
            Me.vbundField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Zuonr As String
        Get
            Return Me.zuonrField
        End Get
        Set(ByVal value As String)
            Me.zuonrField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Bewar As String
        Get
            ' Last property of the last line type. As with the rest, a Nothing value leaves the
            ' Bewar element out of the item.
            Return Me.bewarField
        End Get
        Set(ByVal value As String)
            Me.bewarField = value
        End Set
    End Property

End Class
#End Region

End Namespace
