Imports PdfSharp.Pdf
Imports UglyToad.PdfPig.Annotations
Imports UglyToad.PdfPig.Geometry
Imports PigDocument = UglyToad.PdfPig.PdfDocument

''' <summary>
''' The PDF jobs through BravoNor.PDFUtils, created by ProgID as a VB6 program does, on PDFs made
''' here; the results are read back with PdfPig.
''' </summary>
Public Class PdfTests
    ''' <summary>
    ''' Temporary folder for the input and output PDFs. The constructor creates it before each test.
    ''' </summary>
    Private ReadOnly mDir As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "BravoNorPdfTests")

    Public Sub New()
        System.IO.Directory.CreateDirectory(mDir)
    End Sub

    ''' <summary>
    ''' A PDF of A4 pages, or of pages whose widths (in points) tell them apart.
    ''' </summary>
    Private Function MakePdf(ByVal pName As String, ParamArray pWidths() As Integer) As String
        Dim file As String = System.IO.Path.Combine(mDir, pName)
        Using doc As New PdfDocument
            ' With no widths, one page of 595 × 842 points is made. Otherwise there is one page
            ' per width, all 842 points high.
            For Each w As Integer In If(pWidths.Length = 0, {595}, pWidths)
                Dim page As PdfPage = doc.AddPage()
                page.Width = PdfSharp.Drawing.XUnit.FromPoint(w)
                page.Height = PdfSharp.Drawing.XUnit.FromPoint(842)
            Next
            doc.Save(file)
        End Using
        Return file
    End Function

    <Fact>
    Public Sub MergeKeepsEveryPageInOrder()
        ' Each page has its own width, so reading the widths back in order shows both the page
        ' count and the page order after the merge.
        Dim files() As String = {MakePdf("m1.pdf", 301), MakePdf("m2.pdf", 302, 303), MakePdf("m3.pdf", 304)}
        Dim merged As String = System.IO.Path.Combine(mDir, "merged.pdf")
        Dim pdf As Object = CreateObject("BravoNor.PDFUtils")
        pdf.MergePdfFiles(files, merged)
        Using doc As PigDocument = PigDocument.Open(merged)
            ' CInt turns the double width reported by PdfPig into a whole number for the
            ' comparison.
            Assert.Equal({301, 302, 303, 304}, doc.GetPages().Select(Function(p) CInt(p.Width)).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub TextIsStampedInTheGivenPosition()
        Dim stamped As String = System.IO.Path.Combine(mDir, "stamped.pdf")
        Dim pdf As Object = CreateObject("BravoNor.PDFUtils")
        ' 8: bottom right.
        pdf.AddTextToPdfFile(MakePdf("s.pdf"), stamped, "Prot. 123/2024", 8, 12.0)
        Using doc As PigDocument = PigDocument.Open(stamped)
            Dim page = doc.GetPage(1)
            Assert.Contains("Prot. 123/2024", page.Text)
            Assert.All(page.Letters, Sub(l)
                                         ' PDF coordinates grow upward from the bottom-left
                                         ' corner. A Left beyond half the width and a Top below
                                         ' half the height put each letter in the bottom-right
                                         ' quarter.
                                         Assert.True(l.BoundingBox.Left > page.Width / 2 AndAlso l.BoundingBox.Top < page.Height / 2)
                                         Assert.True(l.BoundingBox.Right < page.Width)
                                     End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TextOnABackgroundRectangle()
        Dim stamped As String = System.IO.Path.Combine(mDir, "rect.pdf")
        Dim pdf As Object = CreateObject("BravoNor.PDFUtils")
        ' 0: top left, 2 cm right of it; monospace font.
        pdf.AddTextToPdfFile_RectBkgColorOffset(MakePdf("r.pdf"), stamped, "COPIA", 0, 2.0, 0.0, CByte(255), CByte(0), CByte(0), CByte(255), CByte(255), CByte(0), 1.0, 20.0, True, True)
        Using doc As PigDocument = PigDocument.Open(stamped)
            Dim page = doc.GetPage(1)
            Assert.Equal("COPIA", page.Text)
            Assert.Contains("Mono", page.Letters(0).FontName)
            ' Exactly one filled path must exist: the background rectangle.
            Dim rect = Assert.Single(page.Paths.Where(Function(p) p.IsFilled))
            Dim box = rect.GetBoundingRectangle().Value
            ' Behind the text, which starts 3 cm (1 margin + 2 offset) from the left edge.
            Assert.InRange(box.Left, 3 * 72 / 2.54 - 3, 3 * 72 / 2.54)
            Assert.All(page.Letters, Sub(l) Assert.True(box.Contains(l.BoundingBox.Centroid)))
        End Using
    End Sub

    <Fact>
    Public Sub AnnotationIsAdded()
        Dim annotated As String = System.IO.Path.Combine(mDir, "annotated.pdf")
        Dim pdf As Object = CreateObject("BravoNor.PDFUtils")
        pdf.AddAnnotationToFile(MakePdf("a.pdf"), annotated, 2.0, 3.0, CByte(255), CByte(0), CByte(0), 0.5, True, "Protocollo", "Registrato al n. 123")
        Using doc As PigDocument = PigDocument.Open(annotated)
            Dim note As Annotation = Assert.Single(doc.GetPage(1).GetAnnotations())
            Assert.Equal(AnnotationType.Text, note.Type)
            Assert.Equal("Registrato al n. 123", note.Content)
            ' 2 cm from the left, 3 cm from the top of an 842 pt page.
            Assert.Equal(2 * 72 / 2.54, note.Rectangle.Left, 1)
            Assert.Equal(842 - 3 * 72 / 2.54, note.Rectangle.Top, 1)
        End Using
    End Sub
End Class
