' Exposes a debtor record from the web service types to COM clients. The second constructor copies
' every field once, and the object keeps no reference to the source afterwards.
Imports System.Runtime.InteropServices

<ComClass(LorlavioPagoPa_Debitore.ClassId, LorlavioPagoPa_Debitore.InterfaceId, LorlavioPagoPa_Debitore.EventsId)> _
Public Class LorlavioPagoPa_Debitore

    Public Sub New()
    End Sub

    ''' <summary>
    ''' No field is checked for Nothing here, unlike the daily-payment wrapper, so null strings pass
    ''' through unchanged.
    ''' </summary>
    Public Sub New(p As VB56Webservice.LorlaVioDigitBusDeliver.Debitore)
        Civico = p.Civico
        CodiceAvviamentoPostale = p.CodiceAvviamentoPostale
        CodiceFiscalePartitaIva = p.CodiceFiscalePartitaIva
        Email = p.Email
        Indirizzo = p.Indirizzo
        Localita = p.Localita
        Nominativo = p.Nominativo
        Provincia = p.Provincia
        TipoPagatore = p.TipoPagatore
        ' Both the integer TipoPagatore and its ToString text are kept, giving COM callers the
        ' code and a readable form of the same value.
        TipoPagatoreDesc = p.TipoPagatore.ToString
    End Sub

    Public Const ClassId As String = "15E4817D-6839-4E63-A23F-7947F1E7BB5F"
    Public Const InterfaceId As String = "B8B8AB22-7A26-430E-926F-4D8F789E77CA"
    Public Const EventsId As String = "7E2E2980-FD9B-400D-9CE4-CC92677CB030"

    <DispId(1)> _
    Public Property Civico() As String

    <DispId(2)> _
    Public Property CodiceAvviamentoPostale() As String

    <DispId(3)> _
    Public Property CodiceFiscalePartitaIva() As String

    <DispId(4)> _
    Public Property Email() As String

    <DispId(5)> _
    Public Property Indirizzo() As String

    <DispId(6)> _
    Public Property Localita() As String

    <DispId(7)> _
    Public Property Nominativo() As String

    <DispId(8)> _
    Public Property Provincia() As String

    <DispId(9)> _
    Public Property TipoPagatore() As Int32

    <DispId(10)> _
    Public Property TipoPagatoreDesc() As String

End Class
