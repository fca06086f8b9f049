' Stand-in services program (not the real services): runs every stand-in of StandInServices on
' loopback until an empty line (or the end of input). "paga <codice ente> <numero avviso o IUV>"
' marks a PagoPA position paid now, as the payment page of the real service would.
Module Program
    Sub Main()
        StandInServices.Start()
        Console.WriteLine("Stand-in services on " & StandInServices.HttpsBase & ", " & StandInServices.HttpBase & ", " & StandInServices.SapBase & " and " & StandInServices.AlboSmartBase)
        Console.WriteLine("Press Enter to stop; paga <codice ente> <numero avviso o IUV> marks a PagoPA position paid.")
        Dim riga As String = Console.ReadLine()
        Do While Not String.IsNullOrWhiteSpace(riga)
            Dim parti() As String = riga.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Try
                If parti.Length = 3 AndAlso parti(0) = "paga" Then
                    PlugAndPayArchivio.SegnaPagata(parti(1), parti(2), Now)
                    Console.WriteLine("Pagata: " & parti(2))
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
End Module
