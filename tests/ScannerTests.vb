Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' Scanner: protocollazione e acquisizione attraverso BravoNor.VELVOVOMicroreiUtils, come la chiama un
''' programma VB6, con lo stand-in dello scanner (stubs/MicroREI) al posto del controllo.
''' </summary>
Public Class ScannerTests
    Implements IDisposable

    Private ReadOnly mCartella As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ScannerTests_" & Guid.NewGuid().ToString("N"))).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(mCartella, True)
    End Sub

    Private Shared Function Pagine(ByVal file As String) As Integer
        Using img As Image = Image.FromFile(file)
            Return img.GetFrameCount(FrameDimension.Page)
        End Using
    End Function

    <Fact>
    Public Sub DueAcquisizioniAccodateEPoiUnaCheSostituisceIlFile()
        Dim cfg As String = Path.Combine(mCartella, "config.xml")
        File.WriteAllText(cfg, "<MicroREI />")
        Dim doc As String = Path.Combine(mCartella, "doc.tif")
        Dim utils As Object = CreateObject("BravoNor.VELVOVOMicroreiUtils")

        utils.ProtocolAndAcquire("PROT 2026/000001", cfg, mCartella, "doc.tif", True, False)
        utils.ProtocolAndAcquire("PROT 2026/000002", cfg, mCartella, "doc.tif", True, True)
        Assert.Equal(2, Pagine(doc))

        utils.ProtocolAndAcquire("PROT 2026/000003", cfg, mCartella, "doc.tif", False, False)
        Assert.Equal(1, Pagine(doc))
        ' la pagina salvata porta la risoluzione di quella acquisita (100 dpi dallo stand-in)
        Using img As Image = Image.FromFile(doc)
            Assert.Equal(100.0F, img.HorizontalResolution)
            Assert.Equal(100.0F, img.VerticalResolution)
        End Using
        ' il protocollo e' il testo che lo scanner stampa sul documento
        Assert.Equal("PROT 2026/000003", XDocument.Load(MicroReiVELVOVO.VELVOVOMicroRei.FileConfigMicroREI).Root.Element("FrontInkjetText").Value)
    End Sub

    <Fact>
    Public Sub ConfigurazioneInesistenteSollevaUnEccezioneConIlNomeDelFile()
        Dim cfg As String = Path.Combine(mCartella, "inesistente.xml")
        Dim utils As Object = CreateObject("BravoNor.VELVOVOMicroreiUtils")

        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() utils.ProtocolAndAcquire("PROT 2026/000004", cfg, mCartella, "doc.tif", True, False))
        Assert.Contains("inesistente.xml", ex.Message)
        Assert.False(File.Exists(Path.Combine(mCartella, "doc.tif")))
    End Sub
End Class
