''' <summary>
''' Test form whose button logs in to ZaldenoWS on its test server, inserts a local PDF and then
''' calls Protocollazione with a local XML file. The sid variable given to Login is passed to both
''' later calls, so Login must come first.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Public Class frmZaldeno

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            Dim o As New BravoNor.ZaldenoWS()
            o.UsaServerDiTest = True

            o.Username = "DOCAREA_USERNAME"
            o.Password = "DOCAREA_PASSWORD"
            o.CodEnte = "AOO-DG"

            ' Assigning Nothing to a Decimal sets it to 0.
            Dim retCode As Decimal = Nothing
            Dim retMessage As String = ""
            Dim sid As String = ""

            o.Login(sid, retCode, retMessage)

            Dim idDocument As Decimal = Nothing
            o.Inserimento(sid, "c:\_instemp\paginaprova.pdf", idDocument, retCode, retMessage)

            Dim reg As Decimal = Nothing
            Dim anno As Decimal = Nothing
            Dim ext_uid As String = ""
            ' idDocument from Inserimento is not passed here; Protocollazione gets only the sid
            ' and the XML path.
            o.Protocollazione(sid, "c:\_instemp\sign2.XML", reg, anno, ext_uid, retCode, retMessage)


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
