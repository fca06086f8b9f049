' Test handler that makes one InserisciProtocolloEAnagraficheString call on a new PelbelixWS,
' passing fixed sample inputs and the path of a request XML file. Local variables follow the
' inputs in the argument list, and none of them is read after the call.
Option Explicit On
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class PelbelixTest
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim PelbelixWSMgr As New PelbelixWS
        Dim errMsg As String = ""
        Dim ErrCode As Integer, anno As Integer, numero As Integer
        Dim dataRegistrazione As Date, IdProtocollo As String = ""
        Dim riga As Integer, col As Integer
        ' The path is absolute, so this call depends on that file's location on the machine
        ' running the test.
        PelbelixWSMgr.InserisciProtocolloEAnagraficheString(Now(), "", "", "GEN", "aaa", "P", _
                                              "SEGRETERIA", "", "Cartaceo", _
                                              "10000000000", "test nome 1", False, "C:\_Data\_ElteTo\Sviluppo.Net4\VB56Utils\VB56Webservice\Documentazione\Pelbelix\InserisciProtocolloEAnagraficheString request corretta.xml", _
                                              errMsg, ErrCode, anno, numero, dataRegistrazione, IdProtocollo, riga, col)
    End Sub
End Class
