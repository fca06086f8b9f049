' Wraps a creditor record from the LorlaVioDigitBusDeliver web service types as a COM-visible
' object. The constructor copies its four text fields, so COM clients read plain strings under
' fixed dispatch IDs.
Imports System.Runtime.InteropServices

<ComClass(LorlavioPagoPa_Creditore.ClassId, LorlavioPagoPa_Creditore.InterfaceId, LorlavioPagoPa_Creditore.EventsId)> _
Public Class LorlavioPagoPa_Creditore

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copies each field straight across with no checks, so p must not be Nothing.
    ''' </summary>
    Public Sub New(p As VB56Webservice.LorlaVioDigitBusDeliver.Creditore)
        CodiceEnte = p.CodiceEnte
        CodiceFiscalePartitaIva = p.CodiceFiscalePartitaIva
        IBAN = p.IBAN
        Intestazione = p.Intestazione
    End Sub

    Public Const ClassId As String = "4FA4E931-B0FE-47C3-9C86-5070B80B9914"
    Public Const InterfaceId As String = "76C1895F-35A6-4426-97CE-296141844F4A"
    Public Const EventsId As String = "F52C5CA9-358C-4244-BE1B-6905F0356359"

    <DispId(1)> _
    Public Property CodiceEnte() As String

    <DispId(2)> _
    Public Property CodiceFiscalePartitaIva() As String

    <DispId(3)> _
    Public Property IBAN() As String

    <DispId(4)> _
    Public Property Intestazione() As String

End Class
