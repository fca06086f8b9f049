' Exposes a debt position record to COM clients as a class with sixteen properties, each backed by
' a private field. An instance comes either empty from the parameterless constructor or filled
' from a VB56Webservice.JalriLio.PosizioniDebitorie object, whose values pass through
' VeryCommonCommands helpers with a fixed fallback for each type. After construction the object
' only stores values: no member checks, converts or reacts to what a caller sets, and the setters
' end with the field equal to the value given.
Imports System.Runtime.InteropServices

''' <summary>
''' The three GUID constants give the COM class, its dispatch interface and its events interface
''' fixed identities, so clients registered against them keep finding the class; changing any of
''' them changes the identity COM clients see.
''' </summary>
<ComClass(JalriLio_PosizioniDebitorie.ClassId, JalriLio_PosizioniDebitorie.InterfaceId, JalriLio_PosizioniDebitorie.EventsId)>
Public Class JalriLio_PosizioniDebitorie

	Public Const ClassId As String = "F96F349C-CAF8-440F-9D89-03DBD3C33E93"
	Public Const InterfaceId As String = "0159CCE2-3149-4243-8E25-C60342831FE2"
	Public Const EventsId As String = "D146B297-681B-4BBB-8E75-7AEA95EF087F"

	''' <summary>
	''' With the parameterless constructor these fields keep their type defaults: Nothing for
	''' strings, 0 for Anno and Importo, Date.MinValue for DataScadenza. These differ from the
	''' fallbacks written by the copying constructor, so callers cannot treat both starting states
	''' alike.
	''' </summary>
	Private AnnoField As Integer
	Private CAPField As String
	Private CausaleField As String
	Private CodiceFiscaleField As String
	Private CodiceRiferimentoField As String
	Private DataScadenzaField As Date
	Private DenominazioneField As String
	Private EmailField As String
	Private ImportoField As Decimal
	Private IndirizzoField As String
	Private LocalitaField As String
	Private NazioneField As String
	Private PECField As String
	Private ProvinciaField As String
	Private TelefonoField As String
	Private TipoDebitoreField As String

	''' <summary>
	''' COM clients create the object through this constructor, so it has to stay public and
	''' parameterless; it leaves every field at its type default.
	''' </summary>
	Public Sub New()
		MyBase.New()
	End Sub

	''' <summary>
	''' Copies each property of p into the matching field, passing a fallback as the helper's second
	''' argument: -1 for the year, the date literal in the call for the due date, 0D for the amount
	''' and an empty string for each text field. p itself must not be Nothing, since every line
	''' reads a member of it.
	''' </summary>
	Public Sub New(ByVal p As VB56Webservice.JalriLio.PosizioniDebitorie)
		MyBase.New()
		AnnoField = VeryCommonCommands.NullToInt(p.Anno, -1)
		CAPField = VeryCommonCommands.NullToString(p.CAP, "")
		CausaleField = VeryCommonCommands.NullToString(p.Causale, "")
		CodiceFiscaleField = VeryCommonCommands.NullToString(p.CodiceFiscale, "")
		CodiceRiferimentoField = VeryCommonCommands.NullToString(p.CodiceRiferimento, "")
		DataScadenzaField = VeryCommonCommands.NullToDate(p.DataScadenza, #1/1/1900#)
		DenominazioneField = VeryCommonCommands.NullToString(p.Denominazione, "")
		EmailField = VeryCommonCommands.NullToString(p.Email, "")
		ImportoField = VeryCommonCommands.NullToDecimal(p.Importo, 0D)
		IndirizzoField = VeryCommonCommands.NullToString(p.Indirizzo, "")
		LocalitaField = VeryCommonCommands.NullToString(p.Localita, "")
		NazioneField = VeryCommonCommands.NullToString(p.Nazione, "")
		PECField = VeryCommonCommands.NullToString(p.PEC, "")
		ProvinciaField = VeryCommonCommands.NullToString(p.Provincia, "")
		TelefonoField = VeryCommonCommands.NullToString(p.Telefono, "")
		TipoDebitoreField = VeryCommonCommands.NullToString(p.TipoDebitore, "")
	End Sub

	''' <summary>
	''' Dispatch IDs 1 to 16 are fixed on the properties so clients that bind by number keep
	''' reaching the same member; renumbering or reusing an ID sends those calls to a different
	''' property.
	''' </summary>
	<DispId(1)>
	Public Property Anno() As Integer
		Get
			Return AnnoField
		End Get
		Set(ByVal value As Integer)
			' Value comparison on the Integer; the assignment is skipped only when the value is
			' already stored, so the outcome is the same as a plain assignment.
			If Not AnnoField.Equals(value) Then
				AnnoField = value
			End If
		End Set
	End Property

	<DispId(2)>
	Public Property CAP() As String
		Get
			Return CAPField
		End Get
		Set(ByVal value As String)
			' Compares references, not text: an equal string held in another instance is still
			' assigned, and Nothing replaces a stored string, so after the setter the field always
			' holds value.
			If Not Object.ReferenceEquals(CAPField, value) Then
				CAPField = value
			End If
		End Set
	End Property

	<DispId(3)>
	Public Property Causale() As String
		Get
			Return CausaleField
		End Get
		Set(ByVal value As String)
			If Not Object.ReferenceEquals(CausaleField, value) Then
				CausaleField = value
			End If
		End Set
	End Property

	<DispId(4)>
	Public Property CodiceFiscale() As String
		Get
			Return CodiceFiscaleField
		End Get
		Set(ByVal value As String)
			If Not Object.ReferenceEquals(CodiceFiscaleField, value) Then
				CodiceFiscaleField = value
			End If
		End Set
	End Property

	<DispId(5)>
	Public Property CodiceRiferimento() As String
		Get
			Return CodiceRiferimentoField
		End Get
		Set(ByVal value As String)
			If Not Object.ReferenceEquals(CodiceRiferimentoField, value) Then
				CodiceRiferimentoField = value
			End If
		End Set
	End Property

	<DispId(6)>
	Public Property DataScadenza() As Date
		Get
			Return DataScadenzaField
		End Get
		Set(ByVal value As Date)
			If Not DataScadenzaField.Equals(value) Then
				DataScadenzaField = value
			End If
		End Set
	End Property

	<DispId(7)>
	Public Property Denominazione() As String
		Get
			Return DenominazioneField
		End Get
		Set(ByVal value As String)
			If Not Object.ReferenceEquals(DenominazioneField, value) Then
				DenominazioneField = value
			End If
		End Set
	End Property

	<DispId(8)>
	Public Property Email() As String
		Get
			Return EmailField
		End Get
		Set(ByVal value As String)
			If Not Object.ReferenceEquals(EmailField, value) Then
				EmailField = value
			End If
		End Set
	End Property

	''' <summary>
	''' The amount is marshaled to COM as Currency, a fixed-point type with four decimal places, so
	''' COM clients receive that type instead of a Decimal; a value with more decimal places or
	''' outside Currency's range cannot cross unchanged.
	''' </summary>
	<DispId(9)>
	Public Property Importo() As <MarshalAs(UnmanagedType.Currency)> Decimal
		Get
			Return ImportoField
		End Get
		Set(ByVal value As Decimal)
			If Not ImportoField.Equals(value) Then
				ImportoField = value
			End If
		End Set
	End Property

	<DispId(10)>
	Public Property Indirizzo() As String
		Get
			Return IndirizzoField
		End Get
		Set(ByVal value As String)
			If Not Object.ReferenceEquals(IndirizzoField, value) Then
				IndirizzoField = value
			End If
		End Set
	End Property

	<DispId(11)>
	Public Property Localita() As String
		Get
			Return LocalitaField
		End Get
		Set(ByVal value As String)
			If Not Object.ReferenceEquals(LocalitaField, value) Then
				LocalitaField = value
			End If
		End Set
	End Property

	<DispId(12)>
	Public Property Nazione() As String
		Get
			Return NazioneField
		End Get
		Set(ByVal value As String)
			If Not Object.ReferenceEquals(NazioneField, value) Then
				NazioneField = value
			End If
		End Set
	End Property

	<DispId(13)>
	Public Property PEC() As String
		Get
			Return PECField
		End Get
		Set(ByVal value As String)
			If Not Object.ReferenceEquals(PECField, value) Then
				PECField = value
			End If
		End Set
	End Property

	<DispId(14)>
	Public Property Provincia() As String
		Get
			Return ProvinciaField
		End Get
		Set(ByVal value As String)
			If Not Object.ReferenceEquals(ProvinciaField, value) Then
				ProvinciaField = value
			End If
		End Set
	End Property

	<DispId(15)>
	Public Property Telefono() As String
		Get
			Return TelefonoField
		End Get
		Set(ByVal value As String)
			If Not Object.ReferenceEquals(TelefonoField, value) Then
				TelefonoField = value
			End If
		End Set
	End Property

	<DispId(16)>
	Public Property TipoDebitore() As String
		Get
			Return TipoDebitoreField
		End Get
		Set(ByVal value As String)
			If Not Object.ReferenceEquals(TipoDebitoreField, value) Then
				TipoDebitoreField = value
			End If
		End Set
	End Property
End Class
