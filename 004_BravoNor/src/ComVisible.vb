' Exposes payment data returned by a web service to COM clients through three wrapper classes: a
' daily payment record, a position with its debtor, creditor and service, and a key/value
' parameter used by both. Each wrapper has an empty constructor for COM creation and a second
' constructor that takes the matching service object and copies its members into private fields,
' many through NullTo* conversion helpers. Both record classes turn the service's parameter array
' into wrapper objects through the shared NewArray function, so that array must not be Nothing
' when either constructor runs. After construction the objects are plain property bags, and no
' member calls back into the service.
Imports System.Runtime.InteropServices
Imports VB56Webservice.LorlaVioDigitBusDeliver
Imports Microsoft.VisualBasic


' ######################################### LorlaVioPagoPa_PagamentoGiornalieroArricchito
<ComClass(LorlavioPagoPa_PagamentoGiornalieroArricchito.ClassId, LorlavioPagoPa_PagamentoGiornalieroArricchito.InterfaceId, LorlavioPagoPa_PagamentoGiornalieroArricchito.EventsId)>
Public Class LorlavioPagoPa_PagamentoGiornalieroArricchito
    ''' <summary>
    ''' The three GUIDs given to ComClass identify the class, its default interface and its event
    ''' interface to COM. Registered COM clients bind to these values, so they must stay fixed, and
    ''' each class needs its own set.
    ''' </summary>
    Public Const ClassId As String = "C3BC7CDE-68EB-48CC-9B46-CAB7663ADAB4"
    Public Const InterfaceId As String = "2F4BD7A8-6AE7-46DC-92CC-8DAD1E35F520"
    Public Const EventsId As String = "4BE4AD3F-1621-43F8-A437-D08292185AFE"

    Private m_CanaleDiPagamento As String
    Private m_Causale As String
    Private m_CodiceFiscalePartitaIva As String
    Private m_CodiceRiferimentoCreditore As String
    Private m_DataDiPagamento As String
    Private m_DataRegistrazionePagamento As String
    Private m_DataRegolamento As String
    ''' <summary>
    ''' m_Esito and m_EsitoDesc hold the same source member in numeric and text form. The
    ''' constructor fills both, but each has its own setter, so later assignments can make them
    ''' disagree.
    ''' </summary>
    Private m_Esito As Integer
    Private m_EsitoDesc As String
    Private m_IdCanaleDiPagamento As String
    Private m_IdFlussoRiversamento As String
    Private m_IdRiscossione As String
    Private m_IdentificativoPagamento As String
    Private m_ImportoPagato As Decimal
    Private m_ModalitaDiPagamento As String
    Private m_NominativoDebitore As String
    Private m_NumeroAvviso As String
    Private m_OraRegistrazionePagamento As String
    Private m_ParametriPosizione() As LorlavioPagoPa_ParametroPosizione
    ''' <summary>
    ''' Paired with m_TipoPagatoreDesc in the same way as m_Esito and m_EsitoDesc: one source
    ''' member, stored as a number and as text.
    ''' </summary>
    Private m_TipoPagatore As Integer
    Private m_TipoPagatoreDesc As String
    Private m_TipoRiferimentoCreditore As String

    ''' <summary>
    ''' ComClass needs a public parameterless constructor so COM clients can create the object. It
    ''' leaves the string and array fields Nothing and the numeric fields zero.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copies the service record member by member. String members go through NullToString, while
    ''' Esito, TipoPagatore and ImportoPagato go through NullToInt or NullToDecimal with -1 as the
    ''' second argument. p itself must not be Nothing, because every line dereferences it.
    ''' </summary>
    Public Sub New(ByVal p As PagamentoGiornalieroArricchito)
        m_CanaleDiPagamento = NullToString(p.CanaleDiPagamento, "")
        m_Causale = NullToString(p.Causale, "")
        m_CodiceFiscalePartitaIva = NullToString(p.CodiceFiscalePartitaIva, "")
        m_CodiceRiferimentoCreditore = NullToString(p.CodiceRiferimentoCreditore, "")
        m_DataDiPagamento = NullToString(p.DataDiPagamento, "")
        m_DataRegistrazionePagamento = NullToString(p.DataRegistrazionePagamento, "")
        m_DataRegolamento = NullToString(p.DataRegolamento, "")
        ' Esito is read twice, converted to Integer here and to text on the next line. EsitoDesc
        ' therefore starts as the text form of the same source value.
        m_Esito = NullToInt(p.Esito, -1)
        m_EsitoDesc = NullToString(p.Esito, "")
        m_IdCanaleDiPagamento = NullToString(p.IdCanaleDiPagamento, "")
        m_IdFlussoRiversamento = NullToString(p.IdFlussoRiversamento, "")
        m_IdRiscossione = NullToString(p.IdRiscossione, "")
        m_IdentificativoPagamento = NullToString(p.IdentificativoPagamento, "")
        m_ImportoPagato = NullToDecimal(p.ImportoPagato, -1)
        m_ModalitaDiPagamento = NullToString(p.ModalitaDiPagamento, "")
        m_NominativoDebitore = NullToString(p.NominativoDebitore, "")
        m_NumeroAvviso = NullToString(p.NumeroAvviso, "")
        m_OraRegistrazionePagamento = NullToString(p.OraRegistrazionePagamento, "")
        ' Unlike the scalar members, the parameter array has no NullTo* guard. NewArray reads its
        ' Length, so a Nothing array throws here and the object is not built.
        m_ParametriPosizione = LorlavioPagoPa_ParametroPosizione.NewArray(p.ParametriPosizione)
        ' Like Esito, TipoPagatore feeds both a numeric field and, two lines down, its text
        ' counterpart.
        m_TipoPagatore = NullToInt(p.TipoPagatore, -1)
        m_TipoPagatoreDesc = NullToString(p.TipoPagatore, "")
        m_TipoRiferimentoCreditore = NullToString(p.TipoRiferimentoCreditore, "")
    End Sub

    Public Property CanaleDiPagamento() As String
        Get
            Return m_CanaleDiPagamento
        End Get
        Set(ByVal value As String)
            ' ReferenceEquals tests identity, not content. An equal string held in a different
            ' instance is still assigned, so after the setter the field always refers to value.
            ' The other string, object and array setters use the same guard.
            If ReferenceEquals(m_CanaleDiPagamento, value) = False Then
                m_CanaleDiPagamento = value
            End If
        End Set
    End Property
    Public Property Causale() As String
        Get
            Return m_Causale
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_Causale, value) = False Then
                m_Causale = value
            End If
        End Set
    End Property
    Public Property CodiceFiscalePartitaIva() As String
        Get
            Return m_CodiceFiscalePartitaIva
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_CodiceFiscalePartitaIva, value) = False Then
                m_CodiceFiscalePartitaIva = value
            End If
        End Set
    End Property
    Public Property CodiceRiferimentoCreditore() As String
        Get
            Return m_CodiceRiferimentoCreditore
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_CodiceRiferimentoCreditore, value) = False Then
                m_CodiceRiferimentoCreditore = value
            End If
        End Set
    End Property
    Public Property DataDiPagamento() As String
        Get
            Return m_DataDiPagamento
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_DataDiPagamento, value) = False Then
                m_DataDiPagamento = value
            End If
        End Set
    End Property
    Public Property DataRegistrazionePagamento() As String
        Get
            Return m_DataRegistrazionePagamento
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_DataRegistrazionePagamento, value) = False Then
                m_DataRegistrazionePagamento = value
            End If
        End Set
    End Property
    Public Property DataRegolamento() As String
        Get
            Return m_DataRegolamento
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_DataRegolamento, value) = False Then
                m_DataRegolamento = value
            End If
        End Set
    End Property
    Public Property Esito() As Integer
        Get
            Return m_Esito
        End Get
        Set(ByVal value As Integer)
            ' Integer.Equals compares by value, so assigning the current number leaves the field
            ' untouched.
            If m_Esito.Equals(value) = False Then
                m_Esito = value
            End If
        End Set
    End Property
    Public Property EsitoDesc() As String
        Get
            Return m_EsitoDesc
        End Get
        Set(ByVal value As String)
            ' Unlike the neighbouring string setters, this one compares content with the shared
            ' String.Equals. That comparison is ordinal and treats two Nothing values as equal.
            If String.Equals(m_EsitoDesc, value) = False Then
                m_EsitoDesc = value
            End If
        End Set
    End Property
    Public Property IdCanaleDiPagamento() As String
        Get
            Return m_IdCanaleDiPagamento
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_IdCanaleDiPagamento, value) = False Then
                m_IdCanaleDiPagamento = value
            End If
        End Set
    End Property
    Public Property IdFlussoRiversamento() As String
        Get
            Return m_IdFlussoRiversamento
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_IdFlussoRiversamento, value) = False Then
                m_IdFlussoRiversamento = value
            End If
        End Set
    End Property
    Public Property IdRiscossione() As String
        Get
            Return m_IdRiscossione
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_IdRiscossione, value) = False Then
                m_IdRiscossione = value
            End If
        End Set
    End Property
    Public Property IdentificativoPagamento() As String
        Get
            Return m_IdentificativoPagamento
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_IdentificativoPagamento, value) = False Then
                m_IdentificativoPagamento = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' MarshalAs Currency makes COM callers see this Decimal as an OLE Currency value, a 64-bit
    ''' integer scaled by 10,000. For example, 12.34 travels as 123400, so precision is limited to
    ''' four decimal places and to that type's range.
    ''' </summary>
    Public Property ImportoPagato() As <MarshalAs(UnmanagedType.Currency)> Decimal
        Get
            Return m_ImportoPagato
        End Get
        Set(ByVal value As Decimal)
            If m_ImportoPagato.Equals(value) = False Then
                m_ImportoPagato = value
            End If
        End Set
    End Property
    Public Property ModalitaDiPagamento() As String
        Get
            Return m_ModalitaDiPagamento
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_ModalitaDiPagamento, value) = False Then
                m_ModalitaDiPagamento = value
            End If
        End Set
    End Property
    Public Property NominativoDebitore() As String
        Get
            Return m_NominativoDebitore
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_NominativoDebitore, value) = False Then
                m_NominativoDebitore = value
            End If
        End Set
    End Property
    Public Property NumeroAvviso() As String
        Get
            Return m_NumeroAvviso
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_NumeroAvviso, value) = False Then
                m_NumeroAvviso = value
            End If
        End Set
    End Property
    Public Property OraRegistrazionePagamento() As String
        Get
            Return m_OraRegistrazionePagamento
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_OraRegistrazionePagamento, value) = False Then
                m_OraRegistrazionePagamento = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The setter stores the caller's array itself, not a copy. Later changes to its elements are
    ''' therefore visible through this property as well.
    ''' </summary>
    Public Property ParametriPosizione() As LorlavioPagoPa_ParametroPosizione()
        Get
            Return m_ParametriPosizione
        End Get
        Set(ByVal value As LorlavioPagoPa_ParametroPosizione())
            If ReferenceEquals(m_ParametriPosizione, value) = False Then
                m_ParametriPosizione = value
            End If
        End Set
    End Property
    Public Property TipoPagatore() As Integer
        Get
            Return m_TipoPagatore
        End Get
        Set(ByVal value As Integer)
            If m_TipoPagatore.Equals(value) = False Then
                m_TipoPagatore = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Set by the constructor from the same source member as TipoPagatore, but in text form.
    ''' </summary>
    Public Property TipoPagatoreDesc() As String
        Get
            Return m_TipoPagatoreDesc
        End Get
        Set(ByVal value As String)
            If m_TipoPagatore.Equals(value) = False Then
                m_TipoPagatoreDesc = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Copied through NullToString in the constructor. Afterwards it changes only through this
    ''' setter.
    ''' </summary>
    Public Property TipoRiferimentoCreditore() As String
        Get
            Return m_TipoRiferimentoCreditore
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_TipoRiferimentoCreditore, value) = False Then
                m_TipoRiferimentoCreditore = value
            End If
        End Set
    End Property
End Class

' ######################################### LorlaVioPagoPa_ParametroPosizione
<ComClass(LorlavioPagoPa_ParametroPosizione.ClassId, LorlavioPagoPa_ParametroPosizione.InterfaceId, LorlavioPagoPa_ParametroPosizione.EventsId)>
Public Class LorlavioPagoPa_ParametroPosizione
    ''' <summary>
    ''' These GUIDs differ from those of the other two classes, as COM requires one set per class.
    ''' </summary>
    Public Const ClassId As String = "7AFCBA48-1759-421C-B3BC-58AEA3FC974A"
    Public Const InterfaceId As String = "BCBA42A8-FB8F-4E13-8089-FF297C5F05B7"
    Public Const EventsId As String = "0B137A52-218B-4052-A33E-FB35CE1B3C8A"

    Private m_Chiave As String
    Private m_Valore As String

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Both strings are copied directly, with no NullTo* helper, so a Nothing key or value stays
    ''' Nothing. p must not be Nothing.
    ''' </summary>
    Public Sub New(ByVal p As ParametroPosizione)
        m_Chiave = p.Chiave
        m_Valore = p.Valore
    End Sub

    ''' <summary>
    ''' ComVisible(False) keeps this helper out of the generated COM interface. It is called by the
    ''' constructors of both record classes in this file to convert their parameter arrays.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)>
    Friend Shared Function NewArray(ByVal p() As ParametroPosizione) As LorlavioPagoPa_ParametroPosizione()
        ' VB array declarations give the upper index, so p.Length - 1 yields an array as long as
        ' p. Three input elements give lRet(2), with indices 0 to 2. An empty input gives
        ' lRet(-1), a zero-length array, and the loop body never runs.
        Dim lRet(p.Length - 1) As LorlavioPagoPa_ParametroPosizione
        For a As Integer = 0 To lRet.Length - 1
            ' Each element becomes a new wrapper through the copying constructor. A Nothing
            ' element makes that constructor throw on p.Chiave, which aborts the whole conversion.
            lRet(a) = New LorlavioPagoPa_ParametroPosizione(p(a))
        Next
        Return lRet
    End Function

    ''' <summary>
    ''' Key half of the pair; no uniqueness across an array is checked here.
    ''' </summary>
    Public Property Chiave() As String
        Get
            Return m_Chiave
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_Chiave, value) = False Then
                m_Chiave = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Value half of the pair, stored and returned exactly as given.
    ''' </summary>
    Public Property Valore() As String
        Get
            Return m_Valore
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_Valore, value) = False Then
                m_Valore = value
            End If
        End Set
    End Property
End Class

' ######################################### LorlaVioPagoPa_PosizioneArricchita
<ComClass(LorlavioPagoPa_PosizioneArricchita.ClassId, LorlavioPagoPa_PosizioneArricchita.InterfaceId, LorlavioPagoPa_PosizioneArricchita.EventsId)>
Public Class LorlavioPagoPa_PosizioneArricchita
    ''' <summary>
    ''' Third GUID set in this file, again distinct from the others.
    ''' </summary>
    Public Const ClassId As String = "70B784AF-5B03-453A-912E-2E2412472821"
    Public Const InterfaceId As String = "B014AB32-72C1-4C3E-A6F1-14E6B53E739B"
    Public Const EventsId As String = "01B48BAA-97C3-4F2B-8FC4-68CE87EAA449"

    Private m_Causale As String
    Private m_CodiceRiferimentoCreditore As String
    Private m_Creditore As LorlavioPagoPa_Creditore
    ''' <summary>
    ''' Dates are held as Date here, unlike the String dates of the daily payment class, so COM
    ''' clients receive them as DATE values.
    ''' </summary>
    Private m_DataPagamento As Date
    Private m_DataScadenza As Date
    Private m_Debitore As LorlavioPagoPa_Debitore
    Private m_IdentificativoFlusso As String
    Private m_IdentificativoPosizione As String
    ''' <summary>
    ''' Despite the name, this class does no scaling to or from cents. The value is stored and
    ''' exposed exactly as received.
    ''' </summary>
    Private m_ImportoInCentesimi As Decimal
    Private m_NumeroAvviso As String
    Private m_ParametriPosizione() As LorlavioPagoPa_ParametroPosizione
    Private m_Servizio As LorlavioPagoPa_Servizio
    Private m_StatoPosizione As Integer
    Private m_StatoPosizioneDesc As String
    Private m_TipoRiferimentoCreditore As String

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Unlike the daily payment constructor, most string members are copied without NullToString,
    ''' so Nothing values pass through unchanged. Creditore, Debitore and Servizio are each wrapped
    ''' in a new object built from the service's nested member, and the parameter array is converted
    ''' by NewArray.
    ''' </summary>
    Public Sub New(ByVal p As PosizioneArricchita)
        m_Causale = p.Causale
        m_CodiceRiferimentoCreditore = p.CodiceRiferimentoCreditore
        m_Creditore = New LorlavioPagoPa_Creditore(p.Creditore)
        ' Now is evaluated as the second argument on every construction, whether or not the source
        ' date is present. It is read separately here and on the next line.
        m_DataPagamento = NullToDate(p.DataPagamento, Now)
        m_DataScadenza = NullToDate(p.DataScadenza, Now)
        m_Debitore = New LorlavioPagoPa_Debitore(p.Debitore)
        m_IdentificativoFlusso = p.IdentificativoFlusso
        m_IdentificativoPosizione = p.IdentificativoPosizione
        m_ImportoInCentesimi = NullToDecimal(p.ImportoInCentesimi, -1)
        m_NumeroAvviso = p.NumeroAvviso
        m_ParametriPosizione = LorlavioPagoPa_ParametroPosizione.NewArray(p.ParametriPosizione)
        m_Servizio = New LorlavioPagoPa_Servizio(p.Servizio)
        ' StatoPosizione is copied twice, as a number here and through ToString on the next line.
        ' The two fields have separate setters afterwards.
        m_StatoPosizione = p.StatoPosizione
        m_StatoPosizioneDesc = p.StatoPosizione.ToString
        m_TipoRiferimentoCreditore = p.TipoRiferimentoCreditore
    End Sub
   
    Public Property Causale() As String
        Get
            Return m_Causale
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_Causale, value) = False Then
                m_Causale = value
            End If
        End Set
    End Property

    Public Property CodiceRiferimentoCreditore() As String
        Get
            Return m_CodiceRiferimentoCreditore
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_CodiceRiferimentoCreditore, value) = False Then
                m_CodiceRiferimentoCreditore = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The nested wrapper is shared by reference: the setter stores the given object and the getter
    ''' returns it, so edits made through either holder show in both.
    ''' </summary>
    Public Property Creditore() As LorlavioPagoPa_Creditore
        Get
            Return m_Creditore
        End Get
        Set(ByVal value As LorlavioPagoPa_Creditore)
            If ReferenceEquals(m_Creditore, value) = False Then
                m_Creditore = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date.Equals compares ticks only. A new value that differs just in Kind counts as equal and
    ''' is skipped, so the stored value keeps its original Kind.
    ''' </summary>
    Public Property DataPagamento() As Date
        Get
            Return m_DataPagamento
        End Get
        Set(ByVal value As Date)
            If m_DataPagamento.Equals(value) = False Then
                m_DataPagamento = value
            End If
        End Set
    End Property

    Public Property DataScadenza() As Date
        Get
            Return m_DataScadenza
        End Get
        Set(ByVal value As Date)
            If m_DataScadenza.Equals(value) = False Then
                m_DataScadenza = value
            End If
        End Set
    End Property

    Public Property Debitore() As LorlavioPagoPa_Debitore
        Get
            Return m_Debitore
        End Get
        Set(ByVal value As LorlavioPagoPa_Debitore)
            If ReferenceEquals(m_Debitore, value) = False Then
                m_Debitore = value
            End If
        End Set
    End Property

    Public Property IdentificativoFlusso() As String
        Get
            Return m_IdentificativoFlusso
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_IdentificativoFlusso, value) = False Then
                m_IdentificativoFlusso = value
            End If
        End Set
    End Property

    Public Property IdentificativoPosizione() As String
        Get
            Return m_IdentificativoPosizione
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_IdentificativoPosizione, value) = False Then
                m_IdentificativoPosizione = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Marshalled as OLE Currency like ImportoPagato. For example, 1500 reaches COM as 1500.0000,
    ''' with at most four decimal places kept.
    ''' </summary>
    Public Property ImportoInCentesimi() As <MarshalAs(UnmanagedType.Currency)> Decimal
        Get
            Return m_ImportoInCentesimi
        End Get
        Set(ByVal value As Decimal)
            If m_ImportoInCentesimi.Equals(value) = False Then
                m_ImportoInCentesimi = value
            End If
        End Set
    End Property

    Public Property NumeroAvviso() As String
        Get
            Return m_NumeroAvviso
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_NumeroAvviso, value) = False Then
                m_NumeroAvviso = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like the daily payment class, this stores and returns the same array instance rather than a
    ''' copy.
    ''' </summary>
    Public Property ParametriPosizione() As LorlavioPagoPa_ParametroPosizione()
        Get
            Return m_ParametriPosizione
        End Get
        Set(ByVal value As LorlavioPagoPa_ParametroPosizione())
            If ReferenceEquals(m_ParametriPosizione, value) = False Then
                m_ParametriPosizione = value
            End If
        End Set
    End Property

    Public Property Servizio() As LorlavioPagoPa_Servizio
        Get
            Return m_Servizio
        End Get
        Set(ByVal value As LorlavioPagoPa_Servizio)
            If ReferenceEquals(m_Servizio, value) = False Then
                m_Servizio = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer comparison by value, so reassigning the current state is a no-op.
    ''' </summary>
    Public Property StatoPosizione() As Integer
        Get
            Return m_StatoPosizione
        End Get
        Set(ByVal value As Integer)
            If m_StatoPosizione.Equals(value) = False Then
                m_StatoPosizione = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text form of the state, filled by the constructor through ToString on the same source
    ''' member.
    ''' </summary>
    Public Property StatoPosizioneDesc() As String
        Get
            Return m_StatoPosizioneDesc
        End Get
        Set(ByVal value As String)
            ' Content comparison with the shared String.Equals, as in EsitoDesc, rather than the
            ' identity check used elsewhere.
            If String.Equals(m_StatoPosizioneDesc, value) = False Then
                m_StatoPosizioneDesc = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Copied straight from the service object in the constructor, with no NullTo* helper, so it
    ''' may be Nothing.
    ''' </summary>
    Public Property TipoRiferimentoCreditore() As String
        Get
            Return m_TipoRiferimentoCreditore
        End Get
        Set(ByVal value As String)
            If ReferenceEquals(m_TipoRiferimentoCreditore, value) = False Then
                m_TipoRiferimentoCreditore = value
            End If
        End Set
    End Property

End Class
