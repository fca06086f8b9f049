' Copies one debt-position record from the web service proxy into a COM-visible class, so COM
' callers can read it through plain properties. The constructor that takes a proxy object does all
' the conversion. The proxy's nullable payment outcome is split into two values: an integer, which
' falls back to -1 when there is no value, and a text form, which is empty in that case. Every
' other property is a simple get/set over a private field, and nothing in the class checks or
' validates values.
Imports VB56UtilsDotNet.clsVarie
<ComClass(LorlavioPagoPa_PosizioneDebitoria.ClassId, LorlavioPagoPa_PosizioneDebitoria.InterfaceId, LorlavioPagoPa_PosizioneDebitoria.EventsId)> _
Public Class LorlavioPagoPa_PosizioneDebitoria

#Region "COM GUIDs"
    ''' <summary>
    ''' The ComClass attribute registers the class, its interface and its events under these GUIDs,
    ''' so COM clients that are already bound to them stop resolving if they change.
    ''' </summary>
    Public Const ClassId As String = "789453DA-5237-430D-B237-F54BE34809CE"
    Public Const InterfaceId As String = "F0D154B2-B950-4B81-BED0-A94E9F3A0B53"
    Public Const EventsId As String = "EEC26A11-4DD3-4CAD-9EA6-BC5A5E6B73D9"
#End Region

#Region "Proprietà"
    'VB.Net Class properties
    Private CanaleDiPagamentoField As String
    Private CodiceIdentificativoUnivocoPSPField As String
    Private DataEsitoSingoloPagamentoField As String
    Private DataRegolamentoField As String
    ''' <summary>
    ''' Holds -1 when the source outcome is missing and the proxy constructor was used, but holds 0
    ''' after the parameterless constructor.
    ''' </summary>
    Private EsitoSingoloPagamentoField As Integer
    ''' <summary>
    ''' Text form of the outcome, kept apart from the integer so callers can tell a missing outcome
    ''' (empty string) from a real one such as 3 ("3").
    ''' </summary>
    Private EsitoSingoloPagamentoFieldDesc As String
    Private IdentificativoFlussoRiversamentoField As String
    Private IdentificativoUnivocoRiscossioneField As String
#End Region

    ''' <summary>
    ''' COM creation needs a public parameterless constructor; it leaves the strings as Nothing and
    ''' the outcome as 0.
    ''' </summary>
    Sub New()
    End Sub

    Sub New(p As VB56Webservice.LorlaVioDigitBusDeliver.PosizioneDebitoria)
        With p
            CanaleDiPagamentoField = .CanaleDiPagamento
            CodiceIdentificativoUnivocoPSPField = .CodiceIdentificativoUnivocoPSP
            DataEsitoSingoloPagamentoField = .DataEsitoSingoloPagamento
            DataRegolamentoField = .DataRegolamento
            ' The source value is nullable and -1 is passed as the fallback for a missing value,
            ' so an outcome of 3 gives 3 here and a missing one gives -1.
            EsitoSingoloPagamentoField = VeryCommonCommands.NullToInt(.EsitoSingoloPagamento, -1)
            ' The description is built with a separate check, so a missing outcome becomes an
            ' empty string rather than the text of the -1 fallback.
            If .EsitoSingoloPagamento.HasValue Then
                EsitoSingoloPagamentoFieldDesc = .EsitoSingoloPagamento.ToString
            Else
                EsitoSingoloPagamentoFieldDesc = ""
            End If
            IdentificativoFlussoRiversamentoField = .IdentificativoFlussoRiversamento
            IdentificativoUnivocoRiscossioneField = .IdentificativoUnivocoRiscossione
        End With
    End Sub

    '
    '   Proprietà
    '
    Public Property CanaleDiPagamento As String
        Get
            Return CanaleDiPagamentoField
        End Get
        Set(ByVal value As String)
            ' ReferenceEquals compares string instances, not content, so equal text held in a
            ' different instance is still assigned; the stored value ends up the same either way.
            If Not Object.ReferenceEquals(CanaleDiPagamentoField, value) Then
                CanaleDiPagamentoField = value
            End If
        End Set
    End Property

    Public Property CodiceIdentificativoUnivocoPSP As String
        Get
            Return CodiceIdentificativoUnivocoPSPField
        End Get
        Set(ByVal value As String)
            If Not Object.ReferenceEquals(CodiceIdentificativoUnivocoPSPField, value) Then
                CodiceIdentificativoUnivocoPSPField = value
            End If
        End Set
    End Property
    Public Property DataEsitoSingoloPagamento As String
        Get
            Return DataEsitoSingoloPagamentoField
        End Get
        Set(ByVal value As String)
            If Not Object.ReferenceEquals(DataEsitoSingoloPagamentoField, value) Then
                DataEsitoSingoloPagamentoField = value
            End If
        End Set
    End Property

    Public Property DataRegolamento As String
        Get
            Return DataRegolamentoField
        End Get
        Set(ByVal value As String)
            If Not Object.ReferenceEquals(DataRegolamentoField, value) Then
                DataRegolamentoField = value
            End If
        End Set
    End Property

    Public Property EsitoSingoloPagamento As Integer
        Get
            Return EsitoSingoloPagamentoField
        End Get
        Set(ByVal value As Integer)
            ' Integer Equals compares by value, so assigning the current value leaves the field
            ' untouched.
            If Not EsitoSingoloPagamentoField.Equals(value) Then
                EsitoSingoloPagamentoField = value
            End If
        End Set
    End Property
    Public Property EsitoSingoloPagamentoDesc As String
        Get
            Return EsitoSingoloPagamentoFieldDesc
        End Get
        Set(ByVal value As String)
            If Not Object.ReferenceEquals(EsitoSingoloPagamentoFieldDesc, value) Then
                EsitoSingoloPagamentoFieldDesc = value
            End If
        End Set
    End Property
    Public Property IdentificativoFlussoRiversamento As String
        Get
            Return IdentificativoFlussoRiversamentoField
        End Get
        Set(ByVal value As String)
            If Not Object.ReferenceEquals(IdentificativoFlussoRiversamentoField, value) Then
                IdentificativoFlussoRiversamentoField = value
            End If
        End Set
    End Property

    Public Property IdentificativoUnivocoRiscossione As String
        Get
            Return IdentificativoUnivocoRiscossioneField
        End Get
        Set(ByVal value As String)
            If Not Object.ReferenceEquals(IdentificativoUnivocoRiscossioneField, value) Then
                IdentificativoUnivocoRiscossioneField = value
            End If
        End Set
    End Property

End Class
