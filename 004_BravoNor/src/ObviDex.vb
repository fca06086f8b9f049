' Exposes documents and their file contents from the VB56Webservice ObviDexPriveroScaricaDoc
' service to COM clients through two wrapper classes. Each class has an empty constructor for COM
' creation and one that copies fields from the matching service record. Its properties carry fixed
' dispatch ids that late-bound callers rely on.
Imports VB56Webservice.ObviDexPrivero
Imports i = VB56Webservice.ObviDexPriveroScaricaDoc
Imports System.Runtime.InteropServices

''' <summary>
''' ComClass registers the class for COM under the three GUID constants below; changing any of them
''' makes it a different class to clients already built against it.
''' </summary>
<ComClass(ObviDex_ScaricaDoc_Documento.ClassId, ObviDex_ScaricaDoc_Documento.InterfaceId, ObviDex_ScaricaDoc_Documento.EventsId)>
Public Class ObviDex_ScaricaDoc_Documento

    Public Const ClassId As String = "87E96BBE-3587-4F0C-B256-02DF0F4A5976"
    Public Const InterfaceId As String = "BE864446-685E-4AB8-B645-FFEA87A9C324"
    Public Const EventsId As String = "168C23E7-B250-4F3E-9C79-16E59D85065F"

    ''' <summary>
    ''' COM creates objects through a public parameterless constructor; objects made this way keep
    ''' type defaults (Nothing for strings, 0, and the zero Date) until a caller sets them.
    ''' </summary>
    Sub New()
    End Sub

    ''' <summary>
    ''' Copies each of the sixteen properties, passing a per-type fallback as the second argument:
    ''' "" for text, -1 for the two integer ids and 1/1/1900 for both dates; ImportoDellaFattura
    ''' also goes through NullToString, so the amount is held as text.
    ''' </summary>
    Sub New(p As i.Documento)
        Me.CodiceEntita = NullToString(p.CodiceEntita, "")
        Me.CodiceTipoDocumento = NullToString(p.CodiceTipoDocumento, "")
        Me.Descrizione = NullToString(p.Descrizione, "")
        Me.DescrizioneCartella = NullToString(p.DescrizioneCartella, "")
        Me.DescrizioneEntita = NullToString(p.DescrizioneEntita, "")
        Me.Entita = NullToInt(p.Entita, -1)
        Me.IdDocumentaleFile = NullToInt(p.IdDocumentaleFile, -1)
        Me.NomeFile = NullToString(p.NomeFile, "")
        Me.Protocollo = NullToString(p.Protocollo, "")
        Me.StatoDocumento = NullToString(p.StatoDocumento, "")
        Me.StatoMessaggioDocumento = NullToString(p.StatoMessaggioDocumento, "")
        Me.TipoDocumento = NullToString(p.TipoDocumento, "")
        Me.DataConsegnaDaSDI = NullToDate(p.DataConsegnaDaSDI, #1/1/1900#)
        Me.DataEmissioneDocumento = NullToDate(p.DataEmissioneDocumento, #1/1/1900#)
        Me.IdentificativoSDI = NullToString(p.IdentificativoSDI, "")
        Me.ImportoDellaFattura = NullToString(p.ImportoDellaFattura, "")
    End Sub


    ''' <summary>
    ''' DispId values 1 to 16 fix the dispatch numbers late-bound COM callers use, so renumbering
    ''' breaks clients compiled against them.
    ''' </summary>
    <DispId(1)>
    Public Property CodiceEntita As String

    <DispId(2)>
    Public Property CodiceTipoDocumento As String

    <DispId(3)>
    Public Property Descrizione As String

    <DispId(4)>
    Public Property DescrizioneCartella As String

    <DispId(5)>
    Public Property Entita As Int32

    <DispId(6)>
    Public Property IdDocumentaleFile As Int32

    <DispId(7)>
    Public Property NomeFile As String

    <DispId(8)>
    Public Property Protocollo As String

    <DispId(9)>
    Public Property TipoDocumento As String

    <DispId(10)>
    Public Property DescrizioneEntita As String

    <DispId(11)>
    Public Property StatoDocumento As String

    <DispId(12)>
    Public Property StatoMessaggioDocumento As String

    <DispId(13)>
    Public Property DataConsegnaDaSDI As Date

    <DispId(14)>
    Public Property DataEmissioneDocumento As Date

    <DispId(15)>
    Public Property IdentificativoSDI As String

    <DispId(16)>
    Public Property ImportoDellaFattura As String


End Class

<ComClass(ObviDex_ScaricaDoc_DocumentoFile.ClassId, ObviDex_ScaricaDoc_DocumentoFile.InterfaceId, ObviDex_ScaricaDoc_DocumentoFile.EventsId)>
Public Class ObviDex_ScaricaDoc_DocumentoFile

    Public Const ClassId As String = "B7E12F9F-945C-4590-97D2-7C3129CFAABE"
    Public Const InterfaceId As String = "9A2259EE-A873-47BE-8261-46FDDB2802DE"
    Public Const EventsId As String = "8C19E86C-DC1E-49B8-ABBC-65A24E3F4D89"

    Sub New()
    End Sub

    ''' <summary>
    ''' NomeFile gets a "" fallback, but ByteFile is assigned as given, with no fallback.
    ''' </summary>
    Sub New(p As i.DocumentoFile)
        Me.NomeFile = NullToString(p.NomeFile, "")
        Me.ByteFile = p.ByteFile
    End Sub


    <DispId(1)>
    Public Property ByteFile As Byte()

    <DispId(2)>
    Public Property NomeFile As String

End Class
