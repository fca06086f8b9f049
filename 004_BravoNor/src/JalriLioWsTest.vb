' Form handlers that each call GetAllPosizioniDebitorie for year 2022 on a newly built JalriLioWS
' and report its StatoEsito. Each click sets the credentials, XML logging and endpoint through an
' object initializer and then makes the call in the same expression, so no instance outlives the
' handler. The three buttons differ only in the endpoint's scheme and host. Any exception is
' caught and shown as a message box instead of escaping the click event.
Imports System.ServiceModel
''' <summary>
''' ComVisible(False) hides this form class from COM clients, even if the assembly exposes its other
''' types to COM.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class JalriLioWsTest

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' The initializer finishes before GetAllPosizioniDebitorie runs, so the call already
            ' sees SerialKey, User, Password, LogXML and UrlWS.
            Dim EsitoPosizioniDebitorie As JalriLio_EsitoPosizioniDebitorie = New JalriLioWS With {
            .SerialKey = "YOUR_JALRILIO_SERIAL_KEY",
            .User = "YOUR_JALRILIO_USER",
            .Password = "YOUR_JALRILIO_PASSWORD",
            .LogXML = True,
            .UrlWS = "http://albo.ipasvi.it/pagodigitale/PagoDigitaleService.svc"
            }.GetAllPosizioniDebitorie(2022)

            ' The outcome goes both to the user and to any configured trace listeners.
            MsgBox("Esito: " + EsitoPosizioniDebitorie.StatoEsito.ToString())
            Trace.WriteLine(EsitoPosizioniDebitorie.StatoEsito.ToString())


        Catch ex As Exception
            ' Joins the outer message with up to three levels of InnerException messages, checking
            ' each level before reading it; for example, one wrapped exception gives the outer and
            ' inner messages followed by two empty sections. Deeper levels are dropped.
            MsgBox(ex.Message + vbNewLine + vbNewLine + If(ex.InnerException IsNot Nothing, ex.InnerException.Message, "") + vbNewLine + vbNewLine + If(ex.InnerException IsNot Nothing AndAlso ex.InnerException.InnerException IsNot Nothing, ex.InnerException.InnerException.Message, "") + vbNewLine + vbNewLine + If(ex.InnerException IsNot Nothing AndAlso ex.InnerException.InnerException IsNot Nothing AndAlso ex.InnerException.InnerException.InnerException IsNot Nothing, ex.InnerException.InnerException.InnerException.Message, ""))
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' Same request as Button1, but over HTTPS on a different host.
            Dim EsitoPosizioniDebitorie As JalriLio_EsitoPosizioniDebitorie = New JalriLioWS With {
            .SerialKey = "YOUR_JALRILIO_SERIAL_KEY",
            .User = "YOUR_JALRILIO_USER",
            .Password = "YOUR_JALRILIO_PASSWORD",
            .LogXML = True,
            .UrlWS = "https://albo.fnopi.it/pagodigitale/PagoDigitaleService.svc"
            }.GetAllPosizioniDebitorie(2022)

            MsgBox("Esito: " + EsitoPosizioniDebitorie.StatoEsito.ToString())
            Trace.WriteLine(EsitoPosizioniDebitorie.StatoEsito.ToString())


        Catch ex As Exception
            MsgBox(ex.Message + vbNewLine + vbNewLine + If(ex.InnerException IsNot Nothing, ex.InnerException.Message, "") + vbNewLine + vbNewLine + If(ex.InnerException IsNot Nothing AndAlso ex.InnerException.InnerException IsNot Nothing, ex.InnerException.InnerException.Message, "") + vbNewLine + vbNewLine + If(ex.InnerException IsNot Nothing AndAlso ex.InnerException.InnerException IsNot Nothing AndAlso ex.InnerException.InnerException.InnerException IsNot Nothing, ex.InnerException.InnerException.InnerException.Message, ""))
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            ' Same host as Button2, but over plain HTTP, so these two handlers differ only in
            ' transport.
            Dim EsitoPosizioniDebitorie As JalriLio_EsitoPosizioniDebitorie = New JalriLioWS With {
            .SerialKey = "YOUR_JALRILIO_SERIAL_KEY",
            .User = "YOUR_JALRILIO_USER",
            .Password = "YOUR_JALRILIO_PASSWORD",
            .LogXML = True,
            .UrlWS = "http://albo.fnopi.it/pagodigitale/PagoDigitaleService.svc"
            }.GetAllPosizioniDebitorie(2022)

            MsgBox("Esito: " + EsitoPosizioniDebitorie.StatoEsito.ToString())
            Trace.WriteLine(EsitoPosizioniDebitorie.StatoEsito.ToString())


        Catch ex As Exception
            ' Same inner-exception display as the other two handlers.
            MsgBox(ex.Message + vbNewLine + vbNewLine + If(ex.InnerException IsNot Nothing, ex.InnerException.Message, "") + vbNewLine + vbNewLine + If(ex.InnerException IsNot Nothing AndAlso ex.InnerException.InnerException IsNot Nothing, ex.InnerException.InnerException.Message, "") + vbNewLine + vbNewLine + If(ex.InnerException IsNot Nothing AndAlso ex.InnerException.InnerException IsNot Nothing AndAlso ex.InnerException.InnerException.InnerException IsNot Nothing, ex.InnerException.InnerException.InnerException.Message, ""))
        End Try
    End Sub
End Class
