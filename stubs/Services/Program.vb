' Stand-in services program (not the real services): runs every stand-in of StandInServices on
' loopback until Enter is pressed.
Module Program
    Sub Main()
        StandInServices.Start()
        Console.WriteLine("Stand-in services on " & StandInServices.HttpsBase & ", " & StandInServices.HttpBase & ", " & StandInServices.SapBase & " and " & StandInServices.AlboSmartBase)
        Console.WriteLine("Press Enter to stop.")
        Console.ReadLine()
        StandInServices.StopAll()
    End Sub
End Module
