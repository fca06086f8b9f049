' Stand-in services program (not the real services): runs every stand-in of StandInServices
' until an empty line (or the end of input). "paga <codice ente> <numero avviso o IUV>"
' marks a PagoPA position paid now, as the payment page of the real service would; "posizione <anno>
' <codice riferimento> <codice fiscale> <importo> <denominazione>" puts a debt position in the
' PagoDigitale register, as the real register holds its members' positions.
Imports System.Globalization
Imports VB56Webservice.JalriLio

Module Program
    Sub Main()
        StandInServices.Start()
        Console.WriteLine("Stand-in services on " & StandInServices.HttpsBase & ", " & StandInServices.HttpBase & ", " & StandInServices.SapBase & " and " & StandInServices.AlboSmartBase)
        Console.WriteLine("Press Enter to stop; paga <codice ente> <numero avviso o IUV> marks a PagoPA position paid; posizione <anno> <codice riferimento> <codice fiscale> <importo> <denominazione> puts a debt position in the register.")
        Dim riga As String = Console.ReadLine()
        Do While Not String.IsNullOrWhiteSpace(riga)
            ' at most six parts: the last one of "posizione" is the name, spaces and all
            Dim parti() As String = riga.Split(New Char() {" "c}, 6, StringSplitOptions.RemoveEmptyEntries)
            Try
                If parti.Length = 3 AndAlso parti(0) = "paga" Then
                    PlugAndPayArchivio.SegnaPagata(parti(1), parti(2), Now)
                    Console.WriteLine("Pagata: " & parti(2))
                ElseIf parti.Length > 0 AndAlso parti(0) = "posizione" Then
                    AggiungiPosizione(parti)
                Else
                    Console.WriteLine("Comando sconosciuto: " & riga)
                End If
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
            riga = Console.ReadLine()
        Loop
        StandInServices.StopAll()
    End Sub

    Private Sub AggiungiPosizione(ByVal parti() As String)
        Dim anno As Integer, importo As Decimal
        If parti.Length < 6 Then
            Console.WriteLine("Uso: posizione <anno> <codice riferimento> <codice fiscale> <importo> <denominazione>")
        ElseIf Not Integer.TryParse(parti(1), NumberStyles.Integer, CultureInfo.InvariantCulture, anno) Then
            Console.WriteLine("Anno non valido: " & parti(1))
        ElseIf Not Decimal.TryParse(parti(4), NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, importo) Then
            Console.WriteLine("Importo non valido: " & parti(4))
        Else
            Dim denominazione As String = parti(5).Trim()
            PagoDigitaleStandIn.AggiungiPosizione(New PosizioniDebitorie With {.Anno = anno, .CodiceRiferimento = parti(2),
                .CodiceFiscale = parti(3), .Importo = importo, .Denominazione = denominazione})
            Console.WriteLine("Posizione " & parti(2) & " messa nel registro " & anno & ": " & denominazione & ", " & importo.ToString(CultureInfo.InvariantCulture) & " euro")
        End If
    End Sub
End Module
