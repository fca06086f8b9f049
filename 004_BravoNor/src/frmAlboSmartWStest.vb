''' <summary>
''' Test form whose button configures an AlboSmartWS client with endpoint URLs, a client id and
''' agency identifiers, then calls four of its methods in turn and writes each outcome to the trace
''' output. Each call takes errorNumber, errorDescr and json as its last three arguments, and the
''' same three variables serve every call.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Public Class frmAlboSmartWStest

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            Dim t As New AlboSmartWS()

            t.KeyCloakUrl = "https://keycloak.example"
            t.BackEndUrl = "https://backend.example"
            t.ClientId = "albosmart-integration-COM-Demo"

            t.AgencyCF = "00000000000"
            t.AgencyID = "11"

            Dim json As String = ""
            Dim errorNumber As Int32 = -1
            Dim errorDescr As String = ""

            t.GetJsonAnagrafiche(100, 1, "", "", "", "", errorNumber, errorDescr, json)
            ' Each trace line prints the error number, its description and the JSON on a new line.
            Trace.WriteLine(errorNumber & " - " & errorDescr & vbCrLf & json)

            t.GetJsonAnagrafica(1399, errorNumber, errorDescr, json)
            Trace.WriteLine(errorNumber & " - " & errorDescr & vbCrLf & json)

            t.GetJsonQuotePaymentId(266, errorNumber, errorDescr, json)
            Trace.WriteLine(errorNumber & " - " & errorDescr & vbCrLf & json)

            ' The delete uses the same id, 266, as the read just before it.
            t.DeleteQuotaPaymentId(266, errorNumber, errorDescr, json)
            Trace.WriteLine(errorNumber & " - " & errorDescr & vbCrLf & json)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
