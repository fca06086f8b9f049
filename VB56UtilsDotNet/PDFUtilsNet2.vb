Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.Annotations
Imports PdfSharp.Pdf.IO

''' <summary>
''' Posizione del testo sulla pagina (pTextPosEnum): riga per 3 + colonna, a 1 cm dai bordi.
''' </summary>
Public Enum enPdfTextPosition
    TopLeft = 0
    TopCenter = 1
    TopRight = 2
    MiddleLeft = 3
    MiddleCenter = 4
    MiddleRight = 5
    BottomLeft = 6
    BottomCenter = 7
    BottomRight = 8
End Enum

''' <summary>
''' Lavori sui file PDF (timbro di testo, annotazione, unione), fatti con PDFsharp. Testo e
''' annotazione vanno sulla prima pagina; posizioni e scostamenti in cm dall'angolo in alto a
''' sinistra, y verso il basso. Il file d'origine è letto tutto prima di scrivere, quindi può
''' essere anche quello di destinazione.
''' </summary>
Public Class PDFUtilsNet2
    Private Const PtPerCm As Double = 72 / 2.54
    Private Const MarginCm As Double = 1

    Public Shared Sub MergePdfFiles(ByVal pPdfFileArray() As String, ByVal pMergedPdfToFilename As String)
        Using merged As New PdfDocument
            For Each f As String In pPdfFileArray
                Using src As PdfDocument = OpenPdf(f, PdfDocumentOpenMode.Import)
                    For Each p As PdfPage In src.Pages
                        merged.AddPage(p)
                    Next
                End Using
            Next
            merged.Save(pMergedPdfToFilename)
        End Using
    End Sub

    ''' <summary>
    ''' Scrive pText nella posizione pTextPosEnum (enPdfTextPosition) spostata di pXoffsetCm,
    ''' pYoffsetCm. Il contorno è il testo ripetuto nel colore pTextOutlineColor attorno a quello
    ''' vero; con pUseRectangleBackground un rettangolo di quel colore sta invece sotto il testo.
    ''' </summary>
    Public Shared Sub AddTextToPdfFile(ByVal OriginalPdfFilename As String, ByVal SaveNewPdfToFilename As String, ByVal pText As String, ByVal pTextPosEnum As Integer,
                                       ByVal pXoffsetCm As Double, ByVal pYoffsetCm As Double, ByVal pTextColor As System.Drawing.Color, ByVal pTextOutlineColor As System.Drawing.Color,
                                       ByVal pTextOpacity As Double, ByVal pFontSize As Double,
                                       Optional ByVal pUseRectangleBackground As Boolean = False, Optional ByVal pUseMonotypeFont As Boolean = False)
        If pTextPosEnum < enPdfTextPosition.TopLeft OrElse pTextPosEnum > enPdfTextPosition.BottomRight Then
            Throw New ArgumentOutOfRangeException("pTextPosEnum", pTextPosEnum, "Posizione del testo non valida (0-8)")
        End If
        DejaVuFontResolver.Register()
        Using doc As PdfDocument = OpenPdf(OriginalPdfFilename, PdfDocumentOpenMode.Modify)
            Dim page As PdfPage = doc.Pages(0)
            Using gfx As XGraphics = XGraphics.FromPdfPage(page, XGraphicsPdfPageOptions.Append)
                Dim font As New XFont(If(pUseMonotypeFont, "Courier New", "Arial"), pFontSize)
                Dim size As XSize = gfx.MeasureString(pText, font)
                Dim margin As Double = MarginCm * PtPerCm
                Dim col As Integer = pTextPosEnum Mod 3
                Dim row As Integer = pTextPosEnum \ 3
                Dim x As Double = Choose(col + 1, margin, (page.Width.Point - size.Width) / 2, page.Width.Point - margin - size.Width) + pXoffsetCm * PtPerCm
                Dim y As Double = Choose(row + 1, margin, (page.Height.Point - size.Height) / 2, page.Height.Point - margin - size.Height) + pYoffsetCm * PtPerCm
                Dim back As New XSolidBrush(ToXColor(pTextOutlineColor, pTextOpacity))
                If pUseRectangleBackground Then
                    gfx.DrawRectangle(back, x - 2, y - 2, size.Width + 4, size.Height + 4)
                ElseIf pTextOutlineColor <> pTextColor Then
                    For Each d As Double() In {New Double() {-0.6, 0}, New Double() {0.6, 0}, New Double() {0, -0.6}, New Double() {0, 0.6}}
                        gfx.DrawString(pText, font, back, x + d(0), y + d(1), XStringFormats.TopLeft)
                    Next
                End If
                gfx.DrawString(pText, font, New XSolidBrush(ToXColor(pTextColor, pTextOpacity)), x, y, XStringFormats.TopLeft)
            End Using
            doc.Save(SaveNewPdfToFilename)
        End Using
    End Sub

    ''' <summary>
    ''' Aggiunge una nota (icona aperta o chiusa, con titolo e contenuto) nel punto Xpos_cm, Ypos_cm.
    ''' </summary>
    Public Shared Sub AddAnnotationToFile(ByVal OriginalPdfFilename As String, ByVal SaveNewPdfToFilename As String, ByVal Xpos_cm As Double, ByVal Ypos_cm As Double,
                                          ByVal ColRed As Byte, ByVal ColGreen As Byte, ByVal colBlue As Byte, ByVal IconOpacity As Double, ByVal AnnotationOpened As Boolean,
                                          ByVal Titolo As String, ByVal Contenuto As String)
        Using doc As PdfDocument = OpenPdf(OriginalPdfFilename, PdfDocumentOpenMode.Modify)
            Dim page As PdfPage = doc.Pages(0)
            Dim note As New PdfTextAnnotation(doc)
            note.Title = Titolo
            note.Contents = Contenuto
            note.Icon = PdfTextAnnotationIcon.Note
            note.Color = XColor.FromArgb(ColRed, ColGreen, colBlue)
            note.Opacity = IconOpacity
            note.Open = AnnotationOpened
            ' Le coordinate PDF partono dal basso: l'icona (20 pt) ha l'angolo in alto a sinistra nel punto dato.
            Dim x As Double = Xpos_cm * PtPerCm
            Dim y As Double = page.Height.Point - Ypos_cm * PtPerCm
            note.Rectangle = New PdfRectangle(New XPoint(x, y - 20), New XPoint(x + 20, y))
            page.Annotations.Add(note)
            doc.Save(SaveNewPdfToFilename)
        End Using
    End Sub

    Private Shared Function OpenPdf(ByVal pFilename As String, ByVal pMode As PdfDocumentOpenMode) As PdfDocument
        Return PdfReader.Open(New MemoryStream(File.ReadAllBytes(pFilename)), pMode)
    End Function

    Private Shared Function ToXColor(ByVal pColor As System.Drawing.Color, ByVal pOpacity As Double) As XColor
        Return XColor.FromArgb(CInt(Math.Round(Math.Max(0, Math.Min(1, pOpacity)) * 255)), pColor.R, pColor.G, pColor.B)
    End Function
End Class

''' <summary>
''' Font per PDFsharp: sotto Windows quelli di sistema; altrove i DejaVu di Debian (fonts-dejavu-core),
''' Sans per ogni famiglia e Sans Mono per quelle a spaziatura fissa (Courier, Mono).
''' </summary>
Public Class DejaVuFontResolver
    Implements IFontResolver

    Private Const FontDir As String = "/usr/share/fonts/truetype/dejavu/"
    Private Shared ReadOnly mLock As New Object

    Public Shared Sub Register()
        SyncLock mLock
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                GlobalFontSettings.UseWindowsFontsUnderWindows = True
            ElseIf GlobalFontSettings.FontResolver Is Nothing Then
                GlobalFontSettings.FontResolver = New DejaVuFontResolver
            End If
        End SyncLock
    End Sub

    Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        Dim mono As Boolean = familyName.IndexOf("Courier", StringComparison.OrdinalIgnoreCase) >= 0 OrElse familyName.IndexOf("Mono", StringComparison.OrdinalIgnoreCase) >= 0
        ' fonts-dejavu-core ha il grassetto ma non il corsivo, che PDFsharp simula.
        Return New FontResolverInfo(If(mono, "DejaVuSansMono", "DejaVuSans") & If(bold, "-Bold", ""), False, italic)
    End Function

    Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
        Return File.ReadAllBytes(FontDir & faceName & ".ttf")
    End Function
End Class
