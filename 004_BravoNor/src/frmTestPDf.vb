''' <summary>
''' Test form whose button passes four fixed PDF paths and one output path to MergePdfFiles.
''' </summary>
Public Class frmTestPDf

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        VB56UtilsDotNet.PDFUtilsNet2.MergePdfFiles(New String() {"C:\_Instemp\p1.pdf", "C:\_Instemp\p2.pdf", "C:\_Instemp\p3.pdf", "C:\_Instemp\p4.pdf"}, "C:\_Instemp\mmm.pdf")
    End Sub
End Class
