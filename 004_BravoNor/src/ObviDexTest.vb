''' <summary>
''' Test form whose button points an ObviDexWS client at the production download and upload
''' endpoints, sets empty credentials with the test server turned off, and then calls
''' ListaQuoteIscritti with an empty string variable.
''' </summary>
Public Class ObviDexTest
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim ws As New ObviDexWS
        ws.UrlWsScaricaDocumenti_Produzione = "https://gestionedocumenti.example/WCFGestioneDocumenti/ScaricaDocumenti.svc"
        ws.UrlWsCaricaDocumenti_Produzione = "https://gestionedocumenti.example/WCFGestioneDocumenti/CaricaDocumenti.svc"
        ws.UsaServerDiTest = False
        ws.User = ""
        ws.Password = ""
        Dim lista As String = ""
        ws.ListaQuoteIscritti(lista)


    End Sub
End Class
