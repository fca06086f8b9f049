' Defines the XML message classes exchanged over the Pelbelix SOAP interface. ProtoIn nests lists
' of MittenteDestinatarioIn, which nest RecapitoIn lists, and lists of Allegato; the Array classes
' wrap one such list each, and ProtocolloOut carries an identifier, protocol number and date,
' message, error text and lists of RegistroOut and AllegatoInseritoOut. All classes are hidden
' from COM and consist of properties over private fields, with collection properties starting as
' empty lists. Only ProtocolloOut has its own serialization code: one cached XmlSerializer behind
' string and file round trips, each offered in a throwing form and in Boolean forms that catch the
' exception.
Namespace PelbelixSoap
#Region " Soap Pelbelix IN "
	#Region " Protocollo "
		''' <summary>
		''' ComVisible(False) keeps this class out of what COM clients see, unlike the ComClass
		''' types that are exposed; only .NET code can use it.
		''' </summary>
		<System.Runtime.InteropServices.ComVisible(false)>
	Public Class ProtoIn
		''' <summary>
		''' Every field is a String, dates, years and counts included, so values reach the XML
		''' exactly as the caller formats them and nothing here validates or parses them.
		''' </summary>
		Private dataField As String

		Private dataProtField As String

		Private numProtField As String

		Private classificaField As String

		Private tipoDocumentoField As String

		Private oggettoField As String

		Private oggettoBilingueField As String

		Private origineField As String

		Private mezzoInvioField As String

		Private mittenteInternoField As String

		Private mittentiDestinatariField As Collections.Generic.List(Of MittenteDestinatarioIn)

		Private aggiornaAnagraficheField As String

		Private inCaricoAField As String

		Private annoPraticaField As String

		Private numeroPraticaField As String

		Private dataDocumentoField As String

		Private numeroDocumentoField As String

		Private numeroAllegatiField As String

		Private dataEvidField As String

		Private oggettoStandardField As String

		Private utenteField As String

		Private ruoloField As String

		Private allegatiField As Collections.Generic.List(Of Allegato)

		Private livelloRiservatezzaField As String

		Private dataFineRiservatezzaField As String

		''' <summary>
		''' Both lists start empty so callers can Add senders and attachments right away; if a
		''' caller later sets either property to Nothing, the serializer writes no element for it.
		''' </summary>
		Public Sub New()
			MyBase.New()
			Me.allegatiField = New Collections.Generic.List(Of Allegato)
			Me.mittentiDestinatariField = New Collections.Generic.List(Of MittenteDestinatarioIn)
		End Sub

		Public Property Data() As String
			Get
				Return Me.dataField
			End Get
			Set(ByVal value As String)
				Me.dataField = value
			End Set
		End Property

		Public Property DataProt() As String
			Get
				Return Me.dataProtField
			End Get
			Set(ByVal value As String)
				Me.dataProtField = value
			End Set
		End Property

		Public Property NumProt() As String
			Get
				Return Me.numProtField
			End Get
			Set(ByVal value As String)
				Me.numProtField = value
			End Set
		End Property

		Public Property Classifica() As String
			Get
				Return Me.classificaField
			End Get
			Set(ByVal value As String)
				Me.classificaField = value
			End Set
		End Property

		Public Property TipoDocumento() As String
			Get
				Return Me.tipoDocumentoField
			End Get
			Set(ByVal value As String)
				Me.tipoDocumentoField = value
			End Set
		End Property

		Public Property Oggetto() As String
			Get
				Return Me.oggettoField
			End Get
			Set(ByVal value As String)
				Me.oggettoField = value
			End Set
		End Property

		Public Property OggettoBilingue() As String
			Get
				Return Me.oggettoBilingueField
			End Get
			Set(ByVal value As String)
				Me.oggettoBilingueField = value
			End Set
		End Property

		Public Property Origine() As String
			Get
				Return Me.origineField
			End Get
			Set(ByVal value As String)
				Me.origineField = value
			End Set
		End Property

		Public Property MezzoInvio() As String
			Get
				Return Me.mezzoInvioField
			End Get
			Set(ByVal value As String)
				Me.mezzoInvioField = value
			End Set
		End Property

		Public Property MittenteInterno() As String
			Get
				Return Me.mittenteInternoField
			End Get
			Set(ByVal value As String)
				Me.mittenteInternoField = value
			End Set
		End Property

		''' <summary>
		''' Each entry is written as a MittenteDestinatario element inside a MittentiDestinatari
		''' wrapper, instead of the default element named after the item type; with IsNullable False
		''' a Nothing entry produces no element rather than a nil one.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItem("MittenteDestinatario", IsNullable:=false)>
		Public Property MittentiDestinatari() As Collections.Generic.List(Of MittenteDestinatarioIn)
			Get
				Return Me.mittentiDestinatariField
			End Get
			Set(ByVal value As Collections.Generic.List(Of MittenteDestinatarioIn))
				Me.mittentiDestinatariField = value
			End Set
		End Property

		Public Property AggiornaAnagrafiche() As String
			Get
				Return Me.aggiornaAnagraficheField
			End Get
			Set(ByVal value As String)
				Me.aggiornaAnagraficheField = value
			End Set
		End Property

		Public Property InCaricoA() As String
			Get
				Return Me.inCaricoAField
			End Get
			Set(ByVal value As String)
				Me.inCaricoAField = value
			End Set
		End Property

		Public Property AnnoPratica() As String
			Get
				Return Me.annoPraticaField
			End Get
			Set(ByVal value As String)
				Me.annoPraticaField = value
			End Set
		End Property

		Public Property NumeroPratica() As String
			Get
				Return Me.numeroPraticaField
			End Get
			Set(ByVal value As String)
				Me.numeroPraticaField = value
			End Set
		End Property

		Public Property DataDocumento() As String
			Get
				Return Me.dataDocumentoField
			End Get
			Set(ByVal value As String)
				Me.dataDocumentoField = value
			End Set
		End Property

		Public Property NumeroDocumento() As String
			Get
				Return Me.numeroDocumentoField
			End Get
			Set(ByVal value As String)
				Me.numeroDocumentoField = value
			End Set
		End Property

		''' <summary>
		''' Kept apart from Allegati and never computed from it: whatever text the caller sets is
		''' sent, whatever the list holds.
		''' </summary>
		Public Property NumeroAllegati() As String
			Get
				Return Me.numeroAllegatiField
			End Get
			Set(ByVal value As String)
				Me.numeroAllegatiField = value
			End Set
		End Property

		Public Property DataEvid() As String
			Get
				Return Me.dataEvidField
			End Get
			Set(ByVal value As String)
				Me.dataEvidField = value
			End Set
		End Property

		Public Property OggettoStandard() As String
			Get
				Return Me.oggettoStandardField
			End Get
			Set(ByVal value As String)
				Me.oggettoStandardField = value
			End Set
		End Property

		Public Property Utente() As String
			Get
				Return Me.utenteField
			End Get
			Set(ByVal value As String)
				Me.utenteField = value
			End Set
		End Property

		Public Property Ruolo() As String
			Get
				Return Me.ruoloField
			End Get
			Set(ByVal value As String)
				Me.ruoloField = value
			End Set
		End Property

		''' <summary>
		''' Attachments are written as Allegato elements inside an Allegati wrapper, with Nothing
		''' entries left out; the list is the same instance the constructor created unless a caller
		''' replaces it.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItem("Allegato", IsNullable:=false)>
		Public Property Allegati() As Collections.Generic.List(Of Allegato)
			Get
				Return Me.allegatiField
			End Get
			Set(ByVal value As Collections.Generic.List(Of Allegato))
				Me.allegatiField = value
			End Set
		End Property

		Public Property LivelloRiservatezza() As String
			Get
				Return Me.livelloRiservatezzaField
			End Get
			Set(ByVal value As String)
				Me.livelloRiservatezzaField = value
			End Set
		End Property

		Public Property DataFineRiservatezza() As String
			Get
				Return Me.dataFineRiservatezzaField
			End Get
			Set(ByVal value As String)
				Me.dataFineRiservatezzaField = value
			End Set
		End Property
	End Class

#End Region

#Region " Mittente Destinatario "
	<System.Runtime.InteropServices.ComVisible(false)>
	Public Class MittenteDestinatarioIn
		Private codiceFiscaleField As String

		Private cognomeNomeField As String

		Private nomeField As String

		Private indirizzoField As String

		Private localitaField As String

		Private codiceComuneResidenzaField As String

		Private dataNascitaField As String

		Private codiceComuneNascitaField As String

		Private nazionalitaField As String

		Private dataInvio_DataProtField As String

		Private spese_NProtField As String

		Private mezzoField As String

		Private dataRicevimentoField As String

		Private tipoSoggField As String

		Private tipoPersonaField As String

		Private recapitiField As Collections.Generic.List(Of RecapitoIn)

		''' <summary>
		''' The Recapiti list starts empty so contacts can be added without creating it first.
		''' </summary>
		Public Sub New()
			MyBase.New()
			Me.recapitiField = New Collections.Generic.List(Of RecapitoIn)
		End Sub

		Public Property CodiceFiscale() As String
			Get
				Return Me.codiceFiscaleField
			End Get
			Set(ByVal value As String)
				Me.codiceFiscaleField = value
			End Set
		End Property

		Public Property CognomeNome() As String
			Get
				Return Me.cognomeNomeField
			End Get
			Set(ByVal value As String)
				Me.cognomeNomeField = value
			End Set
		End Property

		Public Property Nome() As String
			Get
				Return Me.nomeField
			End Get
			Set(ByVal value As String)
				Me.nomeField = value
			End Set
		End Property

		Public Property Indirizzo() As String
			Get
				Return Me.indirizzoField
			End Get
			Set(ByVal value As String)
				Me.indirizzoField = value
			End Set
		End Property

		Public Property Localita() As String
			Get
				Return Me.localitaField
			End Get
			Set(ByVal value As String)
				Me.localitaField = value
			End Set
		End Property

		Public Property CodiceComuneResidenza() As String
			Get
				Return Me.codiceComuneResidenzaField
			End Get
			Set(ByVal value As String)
				Me.codiceComuneResidenzaField = value
			End Set
		End Property

		Public Property DataNascita() As String
			Get
				Return Me.dataNascitaField
			End Get
			Set(ByVal value As String)
				Me.dataNascitaField = value
			End Set
		End Property

		Public Property CodiceComuneNascita() As String
			Get
				Return Me.codiceComuneNascitaField
			End Get
			Set(ByVal value As String)
				Me.codiceComuneNascitaField = value
			End Set
		End Property

		Public Property Nazionalita() As String
			Get
				Return Me.nazionalitaField
			End Get
			Set(ByVal value As String)
				Me.nazionalitaField = value
			End Set
		End Property

		Public Property DataInvio_DataProt() As String
			Get
				Return Me.dataInvio_DataProtField
			End Get
			Set(ByVal value As String)
				Me.dataInvio_DataProtField = value
			End Set
		End Property

		Public Property Spese_NProt() As String
			Get
				Return Me.spese_NProtField
			End Get
			Set(ByVal value As String)
				Me.spese_NProtField = value
			End Set
		End Property

		Public Property Mezzo() As String
			Get
				Return Me.mezzoField
			End Get
			Set(ByVal value As String)
				Me.mezzoField = value
			End Set
		End Property

		Public Property DataRicevimento() As String
			Get
				Return Me.dataRicevimentoField
			End Get
			Set(ByVal value As String)
				Me.dataRicevimentoField = value
			End Set
		End Property

		Public Property TipoSogg() As String
			Get
				Return Me.tipoSoggField
			End Get
			Set(ByVal value As String)
				Me.tipoSoggField = value
			End Set
		End Property

		Public Property TipoPersona() As String
			Get
				Return Me.tipoPersonaField
			End Get
			Set(ByVal value As String)
				Me.tipoPersonaField = value
			End Set
		End Property

		''' <summary>
		''' Each contact is written as a Recapito element inside a Recapiti wrapper, and a Nothing
		''' entry is left out.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItem("Recapito", IsNullable:=false)>
		Public Property Recapiti() As Collections.Generic.List(Of RecapitoIn)
			Get
				Return Me.recapitiField
			End Get
			Set(ByVal value As Collections.Generic.List(Of RecapitoIn))
				Me.recapitiField = value
			End Set
		End Property
	End Class

#End Region

#Region " Recapito "
	''' <summary>
	''' No constructor sets anything, so all three fields start as Nothing, and the serializer omits
	''' the element for any of them not assigned.
	''' </summary>
	<System.Runtime.InteropServices.ComVisible(false)>
	Public Class RecapitoIn
		Private tipoRecapitoField As String

		Private valoreRecapitoField As String

		Private swapField As String

		Public Property TipoRecapito() As String
			Get
				Return Me.tipoRecapitoField
			End Get
			Set(ByVal value As String)
				Me.tipoRecapitoField = value
			End Set
		End Property

		Public Property ValoreRecapito() As String
			Get
				Return Me.valoreRecapitoField
			End Get
			Set(ByVal value As String)
				Me.valoreRecapitoField = value
			End Set
		End Property

		Public Property Swap() As String
			Get
				Return Me.swapField
			End Get
			Set(ByVal value As String)
				Me.swapField = value
			End Set
		End Property
	End Class

#End Region

#Region " Allegato "
	''' <summary>
	''' Like RecapitoIn, every field starts as Nothing and is omitted from the XML until set; none
	''' is filled in from another, so ContentType, TipoFile and NomeAllegato are independent of
	''' Image.
	''' </summary>
	<System.Runtime.InteropServices.ComVisible(false)>
	Public Class Allegato
		Private tipoFileField As String

		Private contentTypeField As String

		''' <summary>
		''' The serializer writes a Byte array as base64 text, so the content grows by about four
		''' characters for every three bytes; a Nothing array produces no element.
		''' </summary>
		Private imageField() As Byte

		Private commentoField As String

		Private idAllegatoPrincipaleField As String

		Private schemaField As String

		Private nomeAllegatoField As String
		Private tipoAllegatoField As String

		Private uRIField As String
		Private hashField As String

		Public Property TipoFile() As String
			Get
				Return Me.tipoFileField
			End Get
			Set(ByVal value As String)
				Me.tipoFileField = value
			End Set
		End Property

		Public Property ContentType() As String
			Get
				Return Me.contentTypeField
			End Get
			Set(ByVal value As String)
				Me.contentTypeField = value
			End Set
		End Property

		Public Property Image() As Byte()
			Get
				Return Me.imageField
			End Get
			Set(ByVal value() As Byte)
				Me.imageField = value
			End Set
		End Property

		Public Property Commento() As String
			Get
				Return Me.commentoField
			End Get
			Set(ByVal value As String)
				Me.commentoField = value
			End Set
		End Property

		Public Property IdAllegatoPrincipale() As String
			Get
				Return Me.idAllegatoPrincipaleField
			End Get
			Set(ByVal value As String)
				Me.idAllegatoPrincipaleField = value
			End Set
		End Property

		Public Property Schema() As String
			Get
				Return Me.schemaField
			End Get
			Set(ByVal value As String)
				Me.schemaField = value
			End Set
		End Property

		Public Property NomeAllegato() As String
			Get
				Return Me.nomeAllegatoField
			End Get
			Set(ByVal value As String)
				Me.nomeAllegatoField = value
			End Set
		End Property

		Public Property TipoAllegato() As String
			Get
				Return Me.tipoAllegatoField
			End Get
			Set(ByVal value As String)
				Me.tipoAllegatoField = value
			End Set
		End Property

		Public Property URI() As String
			Get
				Return Me.uRIField
			End Get
			Set(ByVal value As String)
				Me.uRIField = value
			End Set
		End Property

		Public Property Hash() As String
			Get
				Return Me.hashField
			End Get
			Set(ByVal value As String)
				Me.hashField = value
			End Set
		End Property
	End Class

#End Region

#Region " Array Classes "
    ''' <summary>
    ''' Each wrapper holds one list created empty in its constructor. With no XmlArrayItem
    ''' attribute, the serializer writes entries in an element named after the property and names
    ''' each entry after its item type, for example MittenteDestinatarioIn inside
    ''' MittenteDestinatario, which differs from the element names ProtoIn uses for its own lists.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(false)>
    Public Class ArrayOfMittenteDestinatarioIn
		Private mittenteDestinatarioField As Collections.Generic.List(Of MittenteDestinatarioIn)

		Public Sub New()
			MyBase.New()
			Me.mittenteDestinatarioField = New Collections.Generic.List(Of MittenteDestinatarioIn)
		End Sub

		Public Property MittenteDestinatario() As Collections.Generic.List(Of MittenteDestinatarioIn)
			Get
				Return Me.mittenteDestinatarioField
			End Get
			Set(ByVal value As Collections.Generic.List(Of MittenteDestinatarioIn))
				Me.mittenteDestinatarioField = value
			End Set
		End Property
	End Class

    <System.Runtime.InteropServices.ComVisible(false)>
    Public Class ArrayOfAllegatoIn
		Private allegatoField As Collections.Generic.List(Of Allegato)

		Public Sub New()
			MyBase.New()
			Me.allegatoField = New Collections.Generic.List(Of Allegato)
		End Sub

		Public Property Allegato() As Collections.Generic.List(Of Allegato)
			Get
				Return Me.allegatoField
			End Get
			Set(ByVal value As Collections.Generic.List(Of Allegato))
				Me.allegatoField = value
			End Set
		End Property
	End Class

    <System.Runtime.InteropServices.ComVisible(false)>
    Public Class ArrayOfRecapitoIn
		Private recapitoField As Collections.Generic.List(Of RecapitoIn)

		Public Sub New()
			MyBase.New()
			Me.recapitoField = New Collections.Generic.List(Of RecapitoIn)
		End Sub

		Public Property Recapito() As Collections.Generic.List(Of RecapitoIn)
			Get
				Return Me.recapitoField
			End Get
			Set(ByVal value As Collections.Generic.List(Of RecapitoIn))
				Me.recapitoField = value
			End Set
		End Property
	End Class

#End Region
#End Region

#Region " Soap Pelbelix OUT "

''' <summary>
''' Reply record that can round-trip through XML by itself: the instance methods write it to a
''' string or a file and the shared methods rebuild it, all through the one cached serializer
''' declared below.
''' </summary>
<System.Runtime.InteropServices.ComVisible(false)>
Public Class ProtocolloOut

	''' <summary>
	''' Numeric fields keep 0 when the XML has no element for them, so after deserializing, a zero
	''' cannot be told apart from an absent value.
	''' </summary>
	Private idDocumentoField As Integer

	Private annoProtocolloField As Short

	Private numeroProtocolloField As Integer

	Private dataProtocolloField As String

	Private messaggioField As String

	Private registriField As Collections.Generic.List(Of RegistroOut)

	Private allegatiField As Collections.Generic.List(Of AllegatoInseritoOut)

	Private erroreField As String

	''' <summary>
	''' Both lists start empty, so a reply with no Registro or Allegato elements still leaves
	''' usable, empty lists.
	''' </summary>
	Public Sub New()
		MyBase.New()
		Me.allegatiField = New Collections.Generic.List(Of AllegatoInseritoOut)
		Me.registriField = New Collections.Generic.List(Of RegistroOut)
	End Sub

	Public Property IdDocumento() As Integer
		Get
			Return Me.idDocumentoField
		End Get
		Set(ByVal value As Integer)
			Me.idDocumentoField = value
		End Set
	End Property

	Public Property AnnoProtocollo() As Short
		Get
			Return Me.annoProtocolloField
		End Get
		Set(ByVal value As Short)
			Me.annoProtocolloField = value
		End Set
	End Property

	Public Property NumeroProtocollo() As Integer
		Get
			Return Me.numeroProtocolloField
		End Get
		Set(ByVal value As Integer)
			Me.numeroProtocolloField = value
		End Set
	End Property

	''' <summary>
	''' Converts DataProtocollo with CDate on every read, using the current culture, so day-first
	''' and month-first settings can read the same text differently, and text that is not a date
	''' throws InvalidCastException. Being read-only, it is skipped by the serializer and never
	''' written to the XML.
	''' </summary>
	Public ReadOnly Property DataProtocolloOk As Date
		Get
			Return CDate(DataProtocollo)
		End Get
	End Property

	Public Property DataProtocollo() As String
		Get
			Return Me.dataProtocolloField
		End Get
		Set(ByVal value As String)
			Me.dataProtocolloField = value
		End Set
	End Property

	Public Property Messaggio() As String
		Get
			Return Me.messaggioField
		End Get
		Set(ByVal value As String)
			Me.messaggioField = value
		End Set
	End Property


	<System.Xml.Serialization.XmlArrayItemAttribute("Registro", IsNullable:=false)>
	Public Property Registri() As Collections.Generic.List(Of RegistroOut)
		Get
			Return Me.registriField
		End Get
		Set(ByVal value As Collections.Generic.List(Of RegistroOut))
			Me.registriField = value
		End Set
	End Property

	<System.Xml.Serialization.XmlArrayItemAttribute("Allegato", IsNullable:=false)>
	Public Property Allegati() As Collections.Generic.List(Of AllegatoInseritoOut)
		Get
			Return Me.allegatiField
		End Get
		Set(ByVal value As Collections.Generic.List(Of AllegatoInseritoOut))
			Me.allegatiField = value
		End Set
	End Property

	Public Property Errore() As String
		Get
			Return Me.erroreField
		End Get
		Set(ByVal value As String)
			Me.erroreField = value
		End Set
	End Property

	''' <summary>
	''' Shared by all instances and by the shared methods; it stays Nothing until Serializer is
	''' first read.
	''' </summary>
	Private Shared sSerializer As System.Xml.Serialization.XmlSerializer

	''' <summary>
	''' Builds the serializer for ProtocolloOut on first use and returns that one afterwards, since
	''' creating an XmlSerializer generates serialization code and is costly to repeat on each call.
	''' </summary>
	Private Shared ReadOnly Property Serializer() As System.Xml.Serialization.XmlSerializer
		Get
			If (sSerializer Is Nothing) Then
				sSerializer = New System.Xml.Serialization.XmlSerializer(GetType(ProtocolloOut))
			End If
			Return sSerializer
		End Get
	End Property

	''' <summary>
	'''   Crea un documento xml che rappresenta lo stato corrente dell'oggetto
	''' </summary>
	''' <returns>
	'''   Una stringa XML object.
	''' </returns>
	Public Overridable Function Serialize() As String
		' Serializes into a memory stream and reads the bytes back as text, rather than writing to
		' a string directly.
		Dim reader As System.IO.StreamReader = Nothing
		Dim memoryStream As System.IO.MemoryStream = Nothing
		Try
			memoryStream = New System.IO.MemoryStream
			Serializer.Serialize(memoryStream, Me)

			' Serializing leaves the position at the end of the stream; without rewinding,
			' ReadToEnd would find nothing and return an empty string.
			memoryStream.Seek(0, System.IO.SeekOrigin.Begin)

			' The serializer writes UTF-8 by default and StreamReader reads UTF-8 by default, also
			' honoring a byte order mark, so the text decodes as written.
			reader = New System.IO.StreamReader(memoryStream)
			Return reader.ReadToEnd
		Finally
			' Disposing the reader also closes the stream; the later Dispose on the stream then
			' has no further effect, and it covers the case where Serialize threw before the
			' reader existed.
			If (Not (reader) Is Nothing) Then
				reader.Dispose()
			End If
			If (Not (memoryStream) Is Nothing) Then
				memoryStream.Dispose()
			End If
		End Try
	End Function

	''' <summary>
	'''   Restituisce un oggetto deserializzato read xml: una stringa XML (XML Document) oggetto 
	'''   
	''' </summary>
	Public Shared Function Deserialize(ByVal xml As String, ByRef obj As ProtocolloOut, ByRef exception As System.Exception) As Boolean
		' obj and exception are cleared first so that on failure obj is Nothing and exception
		' holds the cause, and on success exception stays Nothing.
		exception = Nothing
		obj = Nothing
		Try
			obj = Deserialize(xml)
			Return True
		Catch ex As System.Exception
			exception = ex
		End Try
		Return False
	End Function

	''' <summary>
	''' Same as the three-argument overload but drops the exception, so the caller learns only
	''' success or failure.
	''' </summary>
	Public Shared Function Deserialize(ByVal xml As String, ByRef obj As ProtocolloOut) As Boolean
		Dim exception As System.Exception = Nothing
		Return Deserialize(xml, obj, exception)
	End Function

	''' <summary>
	''' Throwing form behind the Boolean overloads and LoadFromFile. Malformed XML or a root element
	''' that does not match ProtocolloOut makes the serializer throw InvalidOperationException, and
	''' a Nothing string makes the StringReader constructor throw ArgumentNullException.
	''' </summary>
	Public Shared Function Deserialize(ByVal xml As String) As ProtocolloOut
		Dim stringReader As System.IO.StringReader = Nothing
		Try
			stringReader = New System.IO.StringReader(xml)

			Dim xmlReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(stringReader)

			Dim obj As ProtocolloOut = CType(Serializer.Deserialize(xmlReader), ProtocolloOut)

			Return obj

		Finally
			If (Not (stringReader) Is Nothing) Then
				stringReader.Dispose()
			End If
		End Try
	End Function

	''' <summary>
	'''   Salva l'oggetto corrente in un file XML
	''' </summary>
	Public Overridable Function SaveToFile(ByVal fileName As String, ByRef exception As System.Exception) As Boolean
		' Catches any failure of the throwing SaveToFile and reports it through exception and a
		' False result instead of letting it propagate.
		exception = Nothing

		Try
			Me.SaveToFile(fileName)
			Return True
		Catch ex As System.Exception
			exception = ex
		End Try
		Return False
	End Function

	''' <summary>
	'''   Salva l'oggetto corrente in un file XML
	''' </summary>
	Public Overridable Sub SaveToFile(ByVal fileName As String)
		Dim writer As System.IO.StreamWriter = Nothing

		Try
			' Serializing comes first, so a serialization failure throws before the target file is
			' created or overwritten.
			Dim xmlString As String = Me.Serialize

			Dim file As New System.IO.FileInfo(fileName)

			' CreateText creates the file or truncates an existing one and writes UTF-8; WriteLine
			' adds a line break after the XML, so the file ends with one more newline than
			' Serialize returns.
			writer = file.CreateText
			writer.WriteLine(xmlString)
			writer.Close()
		Finally
			' Dispose after Close has no further effect; the Finally matters when WriteLine throws
			' and Close is never reached.
			If (Not (writer) Is Nothing) Then
				writer.Dispose()
			End If
		End Try
	End Sub

	''' <summary>
	'''   Carica e regenera un oggetto ProtocolloOut da un file XML 
	''' </summary>
	''' <param name="fileName">XML file name.</param>
	Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As ProtocolloOut, ByRef exception As System.Exception) As Boolean
		' Same contract as the Boolean Deserialize: obj is Nothing and exception is set on any
		' failure, whether opening, reading or parsing the file.
		exception = Nothing
		obj = Nothing
		Try
			obj = LoadFromFile(fileName)
			Return True
		Catch ex As System.Exception
			exception = ex
		End Try
		Return False
	End Function

	''' <summary>
	''' Drops the exception from the three-argument overload and returns only success or failure.
	''' </summary>
	Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As ProtocolloOut) As Boolean
		Dim exception As System.Exception = Nothing
		Return LoadFromFile(fileName, obj, exception)
	End Function

	Public Shared Function LoadFromFile(ByVal fileName As String) As ProtocolloOut
		Dim file As System.IO.FileStream = Nothing
		Dim stringReader As System.IO.StreamReader = Nothing
		Try
			' FileMode.Open requires the file to exist; otherwise FileNotFoundException reaches
			' the caller, or the exception argument of the Boolean overload.
			file = New System.IO.FileStream(fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
			stringReader = New System.IO.StreamReader(file)

			Dim xmlString As String = stringReader.ReadToEnd()
			' The reader and file are closed before parsing, so the file is released while the XML
			' is deserialized; the Finally disposes them again only to cover an exception thrown
			' before these lines.
			stringReader.Close()

			file.Close()

			Return ProtocolloOut.Deserialize(xmlString)
		Finally
			If (Not (file) Is Nothing) Then
				file.Dispose()
			End If

			If (Not (stringReader) Is Nothing) Then
				stringReader.Dispose()
			End If
		End Try
	End Function
End Class

#End Region
End Namespace
