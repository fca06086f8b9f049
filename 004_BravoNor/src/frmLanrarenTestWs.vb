''' <summary>
''' Test form whose button creates a LanrarenWs client set to use the test server and calls
''' InstanceMessageCreate. The call gets five locals still at their initial values (two empty
''' strings, False, an unset date and an empty error code) and fixed sample values for recipient,
''' address, invoice subject, file name, key and signed file path. Its return value is shown in a
''' message box, and any exception is shown in full through ToString rather than propagating.
''' </summary>
Public Class frmLanrarenTestWs
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim ws As New LanrarenWs
            ws.UsaServerDiTest = True
            Dim idMessaggio As String = ""
            Dim tracking As String = ""
            Dim utente1754registrato As Boolean = False
            Dim dataInvio As Date
            Dim codiceErrore As String = ""
            MsgBox(ws.InstanceMessageCreate(idMessaggio, tracking, utente1754registrato, dataInvio, codiceErrore,
                                            "IT PARTITA IVA", "NOME COGNOME O AZIENDA", "NOME@TEST.IT", "VIA ROMA 100", "00100 ROMA", "",
                                            "Fattura elettronica - documento n.1/PA del 2018-02-28 - CIG XXXXXX", "IT01234567890_404724.xml",
                                            "nomeChiaveVELVOVO", "vostra chiave....", "C:\Users\utente\Downloads\IT01234567890_404724.xml.p7m"))

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
