' Converts one daily payment record from the web service types into a COM-visible object whose
' eighteen properties carry fixed dispatch IDs 1 to 18. The constructor is the only place values
' are filled. Each source field goes through a VeryCommonCommands helper that is given a fallback
' value. Dates and times are carried as text and are not converted.
Imports System.Runtime.InteropServices

<ComClass(LorlavioPagoPa_PagamentoGiornaliero.ClassId, LorlavioPagoPa_PagamentoGiornaliero.InterfaceId, LorlavioPagoPa_PagamentoGiornaliero.EventsId)> _
Public Class LorlavioPagoPa_PagamentoGiornaliero

    ''' <summary>
    ''' This parameterless constructor lets COM clients create an empty instance, and all properties
    ''' then stay at their defaults.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(p As VB56Webservice.LorlaVioDigitBusDeliver.PagamentoGiornaliero)
        CanaleDiPagamento = VeryCommonCommands.NullToString(p.CanaleDiPagamento, "")
        Causale = VeryCommonCommands.NullToString(p.Causale, "")
        CodiceFiscalePartitaIva = VeryCommonCommands.NullToString(p.CodiceFiscalePartitaIva, "")
        CodiceRiferimentoCreditore = VeryCommonCommands.NullToString(p.CodiceRiferimentoCreditore, "")
        DataDiPagamento = VeryCommonCommands.NullToString(p.DataDiPagamento, "")
        DataRegistrazionePagamento = VeryCommonCommands.NullToString(p.DataRegistrazionePagamento, "")
        DataRegolamento = VeryCommonCommands.NullToString(p.DataRegolamento, "")
        ' Esito and EsitoDesc both read p.Esito, one as an integer with fallback -1 and one as
        ' text, so callers get the code and its text form.
        Esito = VeryCommonCommands.NullToInt(p.Esito, -1)
        EsitoDesc = VeryCommonCommands.NullToString(p.Esito, "")
        IdCanaleDiPagamento = VeryCommonCommands.NullToString(p.IdCanaleDiPagamento, "")
        IdFlussoRiversamento = VeryCommonCommands.NullToString(p.IdFlussoRiversamento, "")
        IdRiscossione = VeryCommonCommands.NullToString(p.IdRiscossione, "")
        IdentificativoPagamento = VeryCommonCommands.NullToString(p.IdentificativoPagamento, "")
        ImportoPagato = VeryCommonCommands.NullToDecimal(p.ImportoPagato, -1D)
        ModalitaDiPagamento = VeryCommonCommands.NullToString(p.ModalitaDiPagamento, "")
        NominativoDebitore = VeryCommonCommands.NullToString(p.NominativoDebitore, "")
        OraRegistrazionePagamento = VeryCommonCommands.NullToString(p.OraRegistrazionePagamento, "")
        TipoRiferimentoCreditore = VeryCommonCommands.NullToString(p.TipoRiferimentoCreditore, "")
    End Sub

    Public Const ClassId As String = "418F54B1-3A7D-4A97-8C56-A2C2265313B0"
    Public Const InterfaceId As String = "A8233902-1896-4ED2-BF23-9101BFFCB244"
    Public Const EventsId As String = "ECC06D21-2913-44DF-877E-8D77E479084B"

    <DispId(1)> _
    Public Property CanaleDiPagamento() As String

    <DispId(2)> _
    Public Property Causale() As String

    <DispId(3)> _
    Public Property CodiceFiscalePartitaIva() As String

    <DispId(4)> _
    Public Property CodiceRiferimentoCreditore() As String

    <DispId(5)> _
    Public Property DataDiPagamento() As String

    <DispId(6)> _
    Public Property DataRegistrazionePagamento() As String

    <DispId(7)> _
    Public Property DataRegolamento() As String

    <DispId(8)> _
    Public Property Esito() As Int32

    <DispId(9)> _
    Public Property EsitoDesc() As String

    <DispId(10)> _
    Public Property IdCanaleDiPagamento() As String

    <DispId(11)> _
    Public Property IdFlussoRiversamento() As String

    <DispId(12)> _
    Public Property IdRiscossione() As String

    <DispId(13)> _
    Public Property IdentificativoPagamento() As String

    ''' <summary>
    ''' Marshalled as COM CURRENCY, a 64-bit integer scaled by 10,000, so only four decimal places
    ''' survive and values beyond about ±922 trillion cannot be passed; for example, 12.34567
    ''' reaches the client as 12.3457.
    ''' </summary>
    <DispId(14)> _
    Public Property ImportoPagato() As <MarshalAs(UnmanagedType.Currency)> Decimal

    <DispId(15)> _
    Public Property ModalitaDiPagamento() As String

    <DispId(16)> _
    Public Property NominativoDebitore() As String

    <DispId(17)> _
    Public Property OraRegistrazionePagamento() As String

    <DispId(18)> _
    Public Property TipoRiferimentoCreditore() As String

End Class
