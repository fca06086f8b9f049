' Exposes PDF editing to COM clients through a class with no fields, each of whose methods
' forwards straight to a PDFUtilsNet2 routine. The text methods are variants of one
' PDFUtilsNet2.AddTextToPdfFile call. Each variant fills the arguments it doesn't take with fixed
' values: zero offsets, black text, white outline and opacity 1. Colours arrive as separate red,
' green and blue bytes and are turned into System.Drawing.Color values here before forwarding.
' Because nothing is stored between calls, the methods can be called in any order.
Imports VB56UtilsDotNet
<ComClass(PDFUtils.ClassId, PDFUtils.InterfaceId, PDFUtils.EventsId)>
Public Class PDFUtils

    ''' <summary>
    ''' These GUIDs are passed to the ComClass attribute and fix the COM identity of the class, its
    ''' interface and its events interface. Changing one breaks clients registered against the old
    ''' value.
    ''' </summary>
    Public Const ClassId As String = "BE8FD64A-CFBB-416D-A1F7-726111A2A204"
    Public Const InterfaceId As String = "D7104E7F-D890-44B6-BFAE-27EE9D9F2FFD"
    Public Const EventsId As String = "AE51218A-FE72-4D4C-B2EE-E78A5B0A16C9"

    ''' <summary>
    ''' COM can create the class only through a public parameterless constructor, so this must stay
    ''' even though it only calls the base.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Positions in centimetres and colour bytes go through untouched, since the annotation routine
    ''' takes byte components directly.
    ''' </summary>
    Sub AddAnnotationToFile(ByVal OriginalPdfFilename As String, ByVal SaveNewPdfToFilename As String, ByVal Xpos_cm As Double, ByVal Ypos_cm As Double, ByVal ColRed As Byte, ByVal ColGreen As Byte, ByVal colBlue As Byte, ByVal IconOpacity As Double, ByVal AnnotationOpened As Boolean, ByVal Titolo As String, ByVal Contenuto As String)
        PDFUtilsNet2.AddAnnotationToFile(OriginalPdfFilename, SaveNewPdfToFilename, Xpos_cm, Ypos_cm, ColRed, ColGreen, colBlue, IconOpacity, AnnotationOpened, Titolo, Contenuto)
    End Sub

    Sub AddTextToPdfFile(ByVal OriginalPdfFilename As String, ByVal SaveNewPdfToFilename As String, ByVal pText As String, ByVal pTextPosEnum As Integer, ByVal pFontSize As Double)
        ' Simplest form: zero offsets, black text, white outline, opacity 1. The background and
        ' font switches are omitted, so PDFUtilsNet2 uses its own values for them.
        PDFUtilsNet2.AddTextToPdfFile(OriginalPdfFilename, SaveNewPdfToFilename, pText, pTextPosEnum, 0, 0, System.Drawing.Color.Black, System.Drawing.Color.White, 1, pFontSize)
    End Sub

    Sub AddTextToPdfFile_Offset(ByVal OriginalPdfFilename As String, ByVal SaveNewPdfToFilename As String, ByVal pText As String, ByVal pTextPosEnum As Integer, ByVal pXoffsetCm As Double, ByVal pYoffsetCm As Double, ByVal pFontSize As Double)
        ' Adds only the two centimetre offsets to the plain variant. Colours and opacity keep the
        ' same fixed values.
        PDFUtilsNet2.AddTextToPdfFile(OriginalPdfFilename, SaveNewPdfToFilename, pText, pTextPosEnum, pXoffsetCm, pYoffsetCm, System.Drawing.Color.Black, System.Drawing.Color.White, 1, pFontSize)
    End Sub

    Sub AddTextToPdfFile_ColorOffset(ByVal OriginalPdfFilename As String, ByVal SaveNewPdfToFilename As String, ByVal pText As String, ByVal pTextPosEnum As Integer, ByVal pXoffsetCm As Double, ByVal pYoffsetCm As Double, ByVal pTextColorR As Byte, ByVal pTextColorG As Byte, ByVal pTextColorB As Byte, ByVal pTextOutlineColorR As Byte, ByVal pTextOutlineColorG As Byte, ByVal pTextOutlineColorB As Byte, ByVal pTextOpacity As Double, ByVal pFontSize As Double)
        ' FromArgb with three bytes gives an opaque colour with alpha 255, so 255,0,0 is solid
        ' red. Any transparency comes only from pTextOpacity.
        PDFUtilsNet2.AddTextToPdfFile(OriginalPdfFilename, SaveNewPdfToFilename, pText, pTextPosEnum, pXoffsetCm, pYoffsetCm, _
                                      System.Drawing.Color.FromArgb(pTextColorR, pTextColorG, pTextColorB), System.Drawing.Color.FromArgb(pTextOutlineColorR, pTextOutlineColorG, pTextOutlineColorB), pTextOpacity, pFontSize)
    End Sub

    Sub AddTextToPdfFile_RectBkg(ByVal OriginalPdfFilename As String, ByVal SaveNewPdfToFilename As String, ByVal pText As String, ByVal pTextPosEnum As Integer, ByVal pFontSize As Double, ByVal pUseRectangleBackground As Boolean, ByVal pUseMonotypeFont As Boolean)
        ' Passes the rectangle-background and pUseMonotypeFont switches, which the three variants
        ' above never set.
        PDFUtilsNet2.AddTextToPdfFile(OriginalPdfFilename, SaveNewPdfToFilename, pText, pTextPosEnum, 0, 0, System.Drawing.Color.Black, System.Drawing.Color.White, 1, pFontSize, pUseRectangleBackground, pUseMonotypeFont)
    End Sub

    Sub AddTextToPdfFile_RectBkgOffset(ByVal OriginalPdfFilename As String, ByVal SaveNewPdfToFilename As String, ByVal pText As String, ByVal pTextPosEnum As Integer, ByVal pXoffsetCm As Double, ByVal pYoffsetCm As Double, ByVal pFontSize As Double, ByVal pUseRectangleBackground As Boolean, ByVal pUseMonotypeFont As Boolean)
        PDFUtilsNet2.AddTextToPdfFile(OriginalPdfFilename, SaveNewPdfToFilename, pText, pTextPosEnum, pXoffsetCm, pYoffsetCm, System.Drawing.Color.Black, System.Drawing.Color.White, 1, pFontSize, pUseRectangleBackground, pUseMonotypeFont)
    End Sub

    Sub AddTextToPdfFile_RectBkgColorOffset(ByVal OriginalPdfFilename As String, ByVal SaveNewPdfToFilename As String, ByVal pText As String, ByVal pTextPosEnum As Integer, ByVal pXoffsetCm As Double, ByVal pYoffsetCm As Double, ByVal pTextColorR As Byte, ByVal pTextColorG As Byte, ByVal pTextColorB As Byte, ByVal pTextOutlineColorR As Byte, ByVal pTextOutlineColorG As Byte, ByVal pTextOutlineColorB As Byte, ByVal pTextOpacity As Double, ByVal pFontSize As Double, ByVal pUseRectangleBackground As Boolean, ByVal pUseMonotypeFont As Boolean)
        ' This is the fullest form, and each shorter method is this call with some arguments
        ' fixed. The distinct names keep every variant reachable from COM, which has no
        ' overloading.
        PDFUtilsNet2.AddTextToPdfFile(OriginalPdfFilename, SaveNewPdfToFilename, pText, pTextPosEnum, pXoffsetCm, pYoffsetCm, _
                                      System.Drawing.Color.FromArgb(pTextColorR, pTextColorG, pTextColorB), System.Drawing.Color.FromArgb(pTextOutlineColorR, pTextOutlineColorG, pTextOutlineColorB), pTextOpacity, pFontSize, pUseRectangleBackground, pUseMonotypeFont)
    End Sub

    ''' <summary>
    ''' The array goes on unchanged, so handling of an empty or Nothing list is left to
    ''' PDFUtilsNet2.MergePdfFiles.
    ''' </summary>
    Sub MergePdfFiles(ByRef pPdfFileArray() As String, ByVal pMergedPdfToFilename As String)
        PDFUtilsNet2.MergePdfFiles(pPdfFileArray, pMergedPdfToFilename)
    End Sub

End Class
