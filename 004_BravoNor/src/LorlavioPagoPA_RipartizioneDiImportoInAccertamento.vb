Imports System.Runtime.InteropServices

''' <summary>
''' COM-visible copy of the service's payment-allocation record. The amount is exposed as Currency
''' so COM clients can read it.
''' </summary>
<Microsoft.VisualBasic.ComClass("46976E20-AD4E-4B88-A97E-D06CCE6E1F15", "9F11F2ED-2799-4E1E-9291-755618CCB0A0", "A8850A0B-8146-4EF0-BF44-3B0D2030FCF8")>
Public Class LorlavioPagoPa_RipartizioneDiImportoInAccertamento

    ''' <summary>
    ''' These three values repeat the GUIDs given to the ComClass attribute, so a change to one must
    ''' be made in both places to keep the COM registration consistent.
    ''' </summary>
    Public Const ClassId As String = "46976E20-AD4E-4B88-A97E-D06CCE6E1F15"
    Public Const InterfaceId As String = "9F11F2ED-2799-4E1E-9291-755618CCB0A0"
    Public Const EventsId As String = "A8850A0B-8146-4EF0-BF44-3B0D2030FCF8"

    Private CodiceField As String
    Private DescrizioneField As String
    Private ImportoInCentesimiField As Decimal
    Private PeriodoDiRiferimentoField As String

    ''' <summary>
    ''' This empty constructor lets COM clients create the object; all fields then stay at their
    ''' defaults, with the amount at 0 rather than -1.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Copies each of the four values from the service record; a Nothing argument fails on the
    ''' first member read.
    ''' </summary>
    Public Sub New(p As VB56Webservice.LorlaVioDigitBusFeed.RipartizioneDiImportoInAccertamento)

        Me.CodiceField = p.Codice
        Me.DescrizioneField = p.Descrizione
        ' -1 is passed as the fallback for a missing amount, so callers may see -1 rather than an
        ' empty value.
        Me.ImportoInCentesimiField = VeryCommonCommands.NullToDecimal(p.ImportoInCentesimi, -1)
        Me.PeriodoDiRiferimentoField = p.PeriodoDiRiferimento

    End Sub

    ''' <summary>
    ''' This is hidden from COM because its parameter and return types are service types; it
    ''' reverses the copying constructor.
    ''' </summary>
    <ComVisible(False)>
    Public Shared Function GetNew_RipartizioneDiImportoInAccertamento(pRipImp As LorlavioPagoPa_RipartizioneDiImportoInAccertamento) As VB56Webservice.LorlaVioDigitBusFeed.RipartizioneDiImportoInAccertamento

        ' Convert.ToInt64 rounds to the nearest whole number with ties to even, so 12.5 becomes 12
        ' and 13.5 becomes 14, and the -1 fallback goes back to the service as -1.
        Return New VB56Webservice.LorlaVioDigitBusFeed.RipartizioneDiImportoInAccertamento() With {.Codice = pRipImp.Codice,
                                                                                       .Descrizione = pRipImp.Descrizione,
                                                                                       .ImportoInCentesimi = Convert.ToInt64(pRipImp.ImportoInCentesimi),
                                                                                       .PeriodoDiRiferimento = pRipImp.PeriodoDiRiferimento}
    End Function


    Public Property Codice As String
        Get
            Return Me.CodiceField
        End Get
        Set(value As String)
            ' The reference check compares string instances, not their text, so an equal string
            ' held in another instance is still assigned.
            If Not Object.ReferenceEquals(Me.CodiceField, value) Then
                Me.CodiceField = value
            End If
        End Set
    End Property

    Public Property Descrizione As String
        Get
            Return Me.DescrizioneField
        End Get
        Set(value As String)
            If Not Object.ReferenceEquals(Me.DescrizioneField, value) Then
                Me.DescrizioneField = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Currency marshaling holds at most four decimal places, so any finer fraction cannot reach a
    ''' COM client unchanged.
    ''' </summary>
    Public Property ImportoInCentesimi As <MarshalAs(UnmanagedType.Currency)> Decimal
        Get
            Return Me.ImportoInCentesimiField
        End Get
        Set(<MarshalAs(UnmanagedType.Currency)> value As Decimal)
            ' Decimal.Equals compares numeric value, so setting 5.00 over 5 keeps the stored value
            ' with its original scale.
            If Not Me.ImportoInCentesimiField.Equals(value) Then
                Me.ImportoInCentesimiField = value
            End If
        End Set
    End Property

    Public Property PeriodoDiRiferimento As String
        Get
            Return Me.PeriodoDiRiferimentoField
        End Get
        Set(value As String)
            If Not Object.ReferenceEquals(Me.PeriodoDiRiferimentoField, value) Then
                Me.PeriodoDiRiferimentoField = value
            End If
        End Set
    End Property

End Class
