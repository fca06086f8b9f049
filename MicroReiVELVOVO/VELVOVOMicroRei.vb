''' <summary>
''' Protocollazione informatica e acquisizione dell'immagine del documento con lo scanner MicroRei,
''' pilotato attraverso il suo controllo (interop GarbeZo).
''' </summary>
Public Class VELVOVOMicroRei
	''' <summary>
	''' ProgID del controllo (coclass MicroREI della libreria GarbeZo): CreateObject lo crea per nome.
	''' </summary>
	Public Const ProgIdMicroREI As String = "GarbeZo.MicroREI"
	''' <summary>
	''' Il file di configurazione che il controllo legge con ReadXmlFile: MicroREI.xml nella cartella del programma.
	''' </summary>
	Public Shared ReadOnly FileConfigMicroREI As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MicroREI.xml")
	''' <summary>
	''' Elemento della configurazione con il testo che la stampante frontale scrive sul documento.
	''' </summary>
	Public Const ElementoTestoStampa As String = "FrontInkjetText"
	' I metodi del controllo rendono 0 quando riescono.
	Private Const EsitoOk As Integer = 0

	''' <summary>
	''' Metodo per effettuare la protocollazione informatica e l'acquisizione dell'immagine del documento:
	''' stampa parProtocolCode sul documento, lo acquisisce e ne salva l'immagine fronte in
	''' parPathToSave\parFileNameToSave (TIFF; con parAppendIfFileExist una pagina in piu' nel file esistente).
	''' Un esito o un errId diverso da 0 solleva un'eccezione con il testo di GetLastError.
	''' </summary>
	Public Shared Sub ProtocolAndAcquire(ByVal parProtocolCode As String, ByVal parFileConfig As String, ByVal parPathToSave As String, ByVal parFileNameToSave As String, ByVal parAppendIfFileExist As Boolean, ByVal parShowGui As Boolean)
		Dim scanner As GarbeZo.MicroREI = CType(CreateObject(ProgIdMicroREI), GarbeZo.MicroREI)
		Dim documento As New DocumentoAcquisito
		Dim frm As Form = Nothing
		Verifica(scanner, scanner.Open())
		Try
			' la configurazione del chiamante, con il protocollo come testo da stampare
			Dim cfg As XDocument = XDocument.Load(parFileConfig)
			cfg.Root.SetElementValue(ElementoTestoStampa, parProtocolCode)
			cfg.Save(FileConfigMicroREI)
			Verifica(scanner, scanner.ReadXmlFile())

			If parShowGui Then
				frm = FormAcquisizione(parProtocolCode)
				scanner.SetMainWindowHandle(frm.Handle.ToInt32())
			End If
			AddHandler scanner.DocumentAcquired, AddressOf documento.DocumentAcquired
			Try
				Verifica(scanner, scanner.AcquireSingle())
			Finally
				RemoveHandler scanner.DocumentAcquired, AddressOf documento.DocumentAcquired
			End Try
			Verifica(scanner, documento.ErrId)
			If String.IsNullOrEmpty(documento.FileFronte) Then Throw New Exception("Nessun documento acquisito")

			SalvaImmagine(documento.FileFronte, Path.Combine(parPathToSave, parFileNameToSave), parAppendIfFileExist)
			Verifica(scanner, scanner.Eject())
		Catch
			scanner.Close()
			Throw
		Finally
			If frm IsNot Nothing Then frm.Close()
		End Try
		Verifica(scanner, scanner.Close())
	End Sub

	Private Shared Sub Verifica(ByVal scanner As GarbeZo.MicroREI, ByVal esito As Integer)
		If esito <> EsitoOk Then Throw New Exception("MicroRei errore " & esito & ": " & scanner.GetLastError())
	End Sub

	''' <summary>
	''' Finestrella mostrata mentre il documento viene acquisito.
	''' </summary>
	Private Shared Function FormAcquisizione(ByVal parProtocolCode As String) As Form
		Dim frm As New Form With {.Text = "MicroRei", .FormBorderStyle = FormBorderStyle.FixedToolWindow, .ControlBox = False,
			.StartPosition = FormStartPosition.CenterScreen, .ClientSize = New Size(320, 80), .TopMost = True}
		frm.Controls.Add(New Label With {.Text = "Acquisizione del documento " & parProtocolCode & " in corso...",
			.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
		frm.Show()
		frm.Refresh()
		Return frm
	End Function

	''' <summary>
	''' Scrive l'immagine come pagina TIFF (RGB, LZW): in fondo a fileDestinazione se accoda e il file
	''' esiste, altrimenti in un file nuovo al suo posto.
	''' </summary>
	Private Shared Sub SalvaImmagine(ByVal fileImmagine As String, ByVal fileDestinazione As String, ByVal accoda As Boolean)
		Using bmp As New Bitmap(fileImmagine),
			tif As Tiff = Tiff.Open(fileDestinazione, If(accoda AndAlso File.Exists(fileDestinazione), "a", "w"))
			If tif Is Nothing Then Throw New IOException("Impossibile scrivere il file " & fileDestinazione)
			tif.SetField(TiffTag.SUBFILETYPE, FileType.PAGE)
			tif.SetField(TiffTag.IMAGEWIDTH, bmp.Width)
			tif.SetField(TiffTag.IMAGELENGTH, bmp.Height)
			tif.SetField(TiffTag.BITSPERSAMPLE, 8)
			tif.SetField(TiffTag.SAMPLESPERPIXEL, 3)
			tif.SetField(TiffTag.PHOTOMETRIC, Photometric.RGB)
			tif.SetField(TiffTag.PLANARCONFIG, PlanarConfig.CONTIG)
			tif.SetField(TiffTag.COMPRESSION, Compression.LZW)
			' la risoluzione della pagina acquisita, se il file la porta
			If bmp.HorizontalResolution > 0 AndAlso bmp.VerticalResolution > 0 Then
				tif.SetField(TiffTag.XRESOLUTION, bmp.HorizontalResolution)
				tif.SetField(TiffTag.YRESOLUTION, bmp.VerticalResolution)
				tif.SetField(TiffTag.RESOLUTIONUNIT, ResUnit.INCH)
			End If
			Dim dati As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
			Try
				Dim riga(bmp.Width * 3 - 1) As Byte
				For y As Integer = 0 To bmp.Height - 1
					Marshal.Copy(IntPtr.Add(dati.Scan0, y * dati.Stride), riga, 0, riga.Length)
					' da BGR (GDI+) a RGB
					For x As Integer = 0 To riga.Length - 1 Step 3
						Dim b As Byte = riga(x)
						riga(x) = riga(x + 2)
						riga(x + 2) = b
					Next
					tif.WriteScanline(riga, y)
				Next
			Finally
				bmp.UnlockBits(dati)
			End Try
			tif.WriteDirectory()
		End Using
	End Sub

	''' <summary>
	''' Raccoglie l'esito dell'evento DocumentAcquired del controllo.
	''' </summary>
	Private Class DocumentoAcquisito
		Public FileFronte As String
		Public ErrId As Integer

		Public Sub DocumentAcquired(ByVal imgFrontHGlobal As Integer, ByVal imgBackHGlobal As Integer, ByVal imgFrontFile As String, ByVal imgBackFile As String, ByVal micrFile As String, ByVal ocrFile As String, ByRef freeBitmapOnReturn As Integer, ByVal pageCount As Integer, ByVal errId As Integer)
			FileFronte = imgFrontFile
			Me.ErrId = errId
			' l'immagine si prende dal file: le bitmap in memoria le libera il controllo
			freeBitmapOnReturn = 1
		End Sub
	End Class
End Class
