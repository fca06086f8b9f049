Imports SharpDoc = PdfSharp.Pdf.PdfDocument
Imports PdfSharp.Pdf.IO

' Gnostice.PDFOne stand-in (not the Gnostice library): the PDFDocument members that LorlavioWS
' calls (New(key), Load, ExtractPagesTo, Close), doing the work with PDFsharp. The licence key is
' neither checked nor made: it is taken and ignored, so nothing here is licensed.

Public Class PDFDocument
    Implements IDisposable

    Private mDoc As SharpDoc

    Public Sub New(ByVal pLicenseKey As String)
    End Sub

    Public Sub Load(ByVal pFilename As String)
        Close()
        mDoc = PdfReader.Open(New MemoryStream(File.ReadAllBytes(pFilename)), PdfDocumentOpenMode.Import)
    End Sub

    ''' <summary>
    ''' Writes the pages of pPageRange (e.g. "2", "1-3", "1,4-5"; numbers from 1) to a new file.
    ''' </summary>
    Public Sub ExtractPagesTo(ByVal pFilename As String, ByVal pPageRange As String)
        Using outDoc As New SharpDoc
            For Each part As String In pPageRange.Split(","c)
                Dim bounds() As String = part.Split("-"c)
                For n As Integer = CInt(bounds(0).Trim()) To CInt(bounds(bounds.Length - 1).Trim())
                    If n < 1 OrElse n > mDoc.PageCount Then Throw New ArgumentOutOfRangeException("pPageRange", pPageRange, "Page " & n & " not in a document of " & mDoc.PageCount & " pages")
                    outDoc.AddPage(mDoc.Pages(n - 1))
                Next
            Next
            outDoc.Save(pFilename)
        End Using
    End Sub

    Public Sub Close()
        If mDoc IsNot Nothing Then mDoc.Dispose()
        mDoc = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Close()
    End Sub
End Class
