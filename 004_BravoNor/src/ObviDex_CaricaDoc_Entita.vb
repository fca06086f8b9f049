''' <summary>
''' Four integer entity codes, 0 to 3, hidden from COM clients.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Public Enum ObviDex_CaricaDoc_Entita
    ND = 0
    Quota = 1
    Fattura = 2
    Generico = 3
End Enum
