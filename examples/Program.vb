' What a VB6 client does: create the library's classes by ProgID and call them.
Module Program
    Sub Main()
        Dim info As Object = CreateObject("BravoNor.VB56UtilsInfo")
        Console.WriteLine("BravoNor:        " & info.GetVersion())
        Console.WriteLine("VB56Webservice:  " & info.GetVersionVB56Webservice())
        Console.WriteLine("VB56UtilsDotNet: " & info.GetVersionVB56UtilsDotNet())
    End Sub
End Module
