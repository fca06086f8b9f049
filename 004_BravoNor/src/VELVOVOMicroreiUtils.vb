''' <summary>
''' Classe utilitaria per chiamare le DLL dell'VELVOVO MicroRei
''' </summary>
<ComClass(VELVOVOMicroreiUtils.ClassId, VELVOVOMicroreiUtils.InterfaceId, VELVOVOMicroreiUtils.EventsId)> _
Public Class VELVOVOMicroreiUtils
	' ------------------------------------------------------------------
	Public Const ClassId As String = "AD15D554-007A-4BB9-A843-F972366D1C88"
	''' <summary>
	''' These GUIDs are this class's COM identity, so changing them breaks registered clients.
	''' </summary>
	Public Const InterfaceId As String = "D79487B9-E4DD-4F46-B4BE-6E834D5FA37A"
	Public Const EventsId As String = "69B6F34C-2F7C-4CA7-B263-38E119B89A35"
	' ------------------------------------------------------------------
	
	Public Sub New()
	End Sub
	
	''' <summary>
	''' Metodo per effettuare la protocollazione informatica e l'acquisizione dell'immagine del documento
	''' </summary>
	Public Sub ProtocolAndAcquire(ByVal parProtocolCode As String, ByVal parFileConfig As String, ByVal parPathToSave As String, ByVal parFileNameToSave As String, ByVal parAppendIfFileExist As Boolean, ByVal parShowGui As Boolean)
		' All arguments pass through unchanged, and no result comes back. Any failure reaches
		' the COM caller only as an exception, turned into an error code by interop.
		MicroReiVELVOVO.VELVOVOMicroRei.ProtocolAndAcquire(parProtocolCode, parFileConfig, parPathToSave, parFileNameToSave, parAppendIfFileExist, parShowGui)
	End Sub
	
End Class
