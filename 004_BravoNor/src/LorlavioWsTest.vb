' Click handlers that each build a LorlavioPagoPA or LorlavioWS object, set UsaServerDiTest and
' call one of its operations with hard-coded values, then show the outcome in a message box. Each
' LorlavioPagoPA gets the same setup before its call: a creditor code, a service code, an
' application ID, UsaServerDiTest, and LogXML and LogParams switched on. Only Button1 uses a
' different service code and application ID from the rest. Button4 and Button6 through Button9 all
' call RettificaPosizione with identical setup and differ only in the causale, due date and amount
' they pass. No state is shared between handlers, because every click creates fresh objects, so
' the buttons can be pressed in any order.
Imports DRAVIRIO.VB56Webservice

''' <summary>
''' ComVisible(False) keeps this form out of the COM type library even though its namespace is
''' BravoNor.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Public Class LorlavioWsTest
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim ws As New LorlavioWS()
        ws.UsaServerDiTest = True
        Dim ws2 As New LorlavioPagoPA()

        ws2.CodEnteCreditore = "0000076"
        ws2.CodServizioBase = "0000093"
        ws2.IDApplicazione = "00000000-0000-0000-0000-000000000001"
        ws2.UsaServerDiTest = True
        ws2.LogXML = True
        ws2.LogParams = True
        ' Both strings start empty and are passed as the last two arguments. errori is read again
        ' after the call, so any text the call leaves in it appears in the message.
        Dim identificativo As String = ""
        Dim errori As String = ""
        ' The arguments run in this order: an external key, a service label, an identifier, a
        ' description, the amount 1, a due date, an e-mail address, a Boolean flag, a tax code, a
        ' name, and then address fields (house number, street, city, province, postal code,
        ' country code, country name). After that come the two strings.
        Dim esito2 = ws2.CaricaPosizioneSpontanea("PortaleFpcTest--PagoPa1-306311", "IscrizioneEventoFPC", "001930074174174107", "Iscrizione all'evento formativo del 22/11/2019 'Test PagoPa 3'", 1, New Date(2024, 4, 4), "utente@test.example", False, "BNCLCU80A01H501Z", "Luca Bianchi", "11", "Via Garibaldi", "Brescia", "BS", "25100", "IT", "Italia", identificativo, errori)
        ' There is no Try block here, so an exception from the calls above leaves the click
        ' handler instead of being shown in a message box.
        MsgBox(esito2 & " " & errori)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim ws As New LorlavioWS()

            ws.UsaServerDiTest = True


            ' These are the same three codes set on LorlavioPagoPA in the other handlers, passed here
            ' as arguments; the PDF always goes to this fixed path.
            ws.CreatePdfAvviso("0000076", "0000060", "410034569875870", "00000000-0000-0000-0000-000000000002", "C:\_Instemp\lorlavio2.pdf")
        Catch ex As Exception
            ' ex.ToString is used instead of ex.Message so the message box also shows the
            ' exception type and stack trace.
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Dim ws2 As New LorlavioPagoPA()

            ws2.CodEnteCreditore = "0000076"
            ws2.CodServizioBase = "0000060"
            ws2.IDApplicazione = "00000000-0000-0000-0000-000000000002"
            ws2.UsaServerDiTest = True
            ws2.LogXML = True
            ws2.LogParams = True
            ' The chained .Causale.ToString throws if the search returns Nothing or Causale is
            ' Nothing. That exception is caught below and displayed.
            Dim esito3 = ws2.RicercaArricchitaPosizionePerIdentificativo("410000123456767").Causale.ToString

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            Dim ws2 As New LorlavioPagoPA()

            ws2.CodEnteCreditore = "0000076"
            ws2.CodServizioBase = "0000060"
            ws2.IDApplicazione = "00000000-0000-0000-0000-000000000002"
            ws2.UsaServerDiTest = True
            ws2.LogXML = True
            ws2.LogParams = True
            Dim errori As String = ""
            ' This call takes the same argument sequence as CaricaPosizioneSpontanea, minus the
            ' identificativo string. Here the first argument is empty and the due date is computed
            ' as three days after the current time.
            Dim esito5 = ws2.CaricaPosizionePredeterminata("", "PagQuotaAlboTest4424",
                                                          "001410155458790472",
                                                          "pagamento quota albo 20202",
                                                          123,
                                                          Now.AddDays(3),
                                                          "utente@test.example",
                                                          False,
                                                          "RSSMRA00A01A271U",
                                                          "mario rossi",
                                                          "123",
                                                          "Via Milano",
                                                          "Parma",
                                                          "PR",
                                                          "43100",
                                                          "IT",
                                                          "Italia", errori)
            ' The result and errori are joined with labels, so an empty errori still shows as
            ' "Error = " with nothing after it.
            MsgBox("esito = " & esito5 & " - Error = " & errori)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try

            Dim ws2 As New LorlavioPagoPA()

            ws2.CodEnteCreditore = "0000076"
            ws2.CodServizioBase = "0000060"
            ws2.IDApplicazione = "00000000-0000-0000-0000-000000000002"
            ws2.UsaServerDiTest = True
            ws2.LogXML = True
            ws2.LogParams = True


            Dim identificativo As String = "001410000012346334"
            Dim causale As String = "nuova causale"
            Dim scadenza As Date = Now.AddDays(10)
            Dim importo As Decimal = 57
            ' ripartizione is declared as an array but left Nothing, so RettificaPosizione gets no
            ' split of the amount.
            Dim ripartizione() As LorlavioPagoPa_RipartizioneDiImportoInAccertamento = Nothing
            ' The arguments go in order: identifier, new causale, new due date, new amount and
            ' split. Here all three changeable values are ordinary: a text, ten days from now, and
            ' 57.
            Dim esito = ws2.RettificaPosizione(identificativo, causale, scadenza, importo, ripartizione)
            MsgBox(esito)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Try
            Dim ws2 As New LorlavioPagoPA()

            ws2.CodEnteCreditore = "0000076"
            ws2.CodServizioBase = "0000060"
            ws2.IDApplicazione = "00000000-0000-0000-0000-000000000002"
            ws2.UsaServerDiTest = True
            ws2.LogXML = True
            ws2.LogParams = True
            Dim identificativo As String = "410000123456767"
            Dim causale As String = "cambio la causale"
            ' This call keeps the causale but passes the 1990 date literal together with importo
            ' -1 on the next line.
            Dim scadenza As Date = #1/1/1990#
            Dim importo As Decimal = -1
            Dim ripartizione() As LorlavioPagoPa_RipartizioneDiImportoInAccertamento = Nothing
            Dim esito = ws2.RettificaPosizione(identificativo, causale, scadenza, importo, ripartizione)
            MsgBox(esito)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Try

            Dim ws2 As New LorlavioPagoPA()

            ws2.CodEnteCreditore = "0000076"
            ws2.CodServizioBase = "0000060"
            ws2.IDApplicazione = "00000000-0000-0000-0000-000000000002"
            ws2.UsaServerDiTest = True
            ws2.LogXML = True
            ws2.LogParams = True
            Dim identificativo As String = "410000123456767"
            ' This call passes an empty causale and amount -1, and only the due date is an
            ' ordinary future value.
            Dim causale As String = ""
            Dim scadenza As Date = Now.AddDays(10)
            Dim importo As Decimal = -1
            Dim ripartizione() As LorlavioPagoPa_RipartizioneDiImportoInAccertamento = Nothing
            Dim esito = ws2.RettificaPosizione(identificativo, causale, scadenza, importo, ripartizione)
            MsgBox(esito)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Try

            Dim ws2 As New LorlavioPagoPA()

            ws2.CodEnteCreditore = "0000076"
            ws2.CodServizioBase = "0000060"
            ws2.IDApplicazione = "00000000-0000-0000-0000-000000000002"
            ws2.UsaServerDiTest = True
            ws2.LogXML = True
            ws2.LogParams = True

            Dim identificativo As String = "410000123456767"
            Dim causale As String = ""
            ' This call passes an empty causale and the 1990 date, and only the amount 234 is an
            ' ordinary value.
            Dim scadenza As Date = #1/1/1990#
            Dim importo As Decimal = 234
            Dim ripartizione() As LorlavioPagoPa_RipartizioneDiImportoInAccertamento = Nothing
            Dim esito = ws2.RettificaPosizione(identificativo, causale, scadenza, importo, ripartizione)
            MsgBox(esito)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Try
            Dim ws2 As New LorlavioPagoPA()

            ws2.CodEnteCreditore = "0000076"
            ws2.CodServizioBase = "0000060"
            ws2.IDApplicazione = "00000000-0000-0000-0000-000000000002"
            ws2.UsaServerDiTest = True
            ws2.LogXML = True
            ws2.LogParams = True

            Dim identificativo As String = "410000123456767"
            ' Unlike Button6 to Button8, this call sets causale, due date and amount all to
            ' ordinary values, on the same identifier "410000123456767".
            Dim causale As String = "cambio tutto assiemeeee"
            Dim scadenza As Date = Now.AddDays(20)
            Dim importo As Decimal = 345
            Dim ripartizione() As LorlavioPagoPa_RipartizioneDiImportoInAccertamento = Nothing
            Dim esito = ws2.RettificaPosizione(identificativo, causale, scadenza, importo, ripartizione)
            MsgBox(esito)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim ws2 As New LorlavioPagoPA()

        ws2.CodEnteCreditore = "0000076"
        ws2.CodServizioBase = "0000060"
        ws2.IDApplicazione = "00000000-0000-0000-0000-000000000002"
        ws2.UsaServerDiTest = True
        ws2.LogXML = True
        ws2.LogParams = True
        Dim errori As String = ""
        ' This repeats the Button1 data against CaricaPosizionePredeterminata, with the "0000060"
        ' service setup and a fixed date literal. As in Button1, there is no Try, so an exception
        ' propagates out of the handler.
        Dim esitoX = ws2.CaricaPosizionePredeterminata("-----PortaleFpcTest-PagoPa1-306311", "IscrizioneEventoFPC", "001410000003063116", "Iscrizione all'evento formativo del 22/11/2019 'Test PagoPa 3'", 1, New Date(2022, 1, 1), "utente@test.example", False, "BNCLCU80A01H501Z", "Luca Bianchi", "11", "Via Verdi", "Parma", "PR", "43100", "IT", "Italia", errori)
        MsgBox(esitoX & " " & errori)
    End Sub

End Class
