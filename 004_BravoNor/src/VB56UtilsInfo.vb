''' <summary>
''' Info sulle versioni dll
''' </summary>
<ComClass(VB56UtilsInfo.ClassId, VB56UtilsInfo.InterfaceId, VB56UtilsInfo.EventsId)> _
Public Class VB56UtilsInfo
	' ------------------------------------------------------------------
	Public Const ClassId As String = "3A4D66D7-0236-48E4-90F2-D73C62475BAD"
	''' <summary>
	''' These GUIDs are this class's COM identity, so changing them breaks registered clients.
	''' </summary>
	Public Const InterfaceId As String = "68445321-AAD7-4AAC-B552-800333300A22"
	Public Const EventsId As String = "9536CCF5-6CDB-4058-9025-A5AE88CC0683"
	' ------------------------------------------------------------------
	
	Public Sub New()
	End Sub
	
	''' <summary>
	''' Ritorna la versione corrente della dll
	''' </summary>
	Public Function GetVersion() As String
		' This is a fixed literal, not read from assembly metadata. It must be edited by hand
		' on each release.
		Return "1.0.2.1"
	End Function
	
	''' <summary>
	''' Ritorna la versione corrente della dll VB56Webservice
	''' </summary>
	Public Function GetVersionVB56Webservice() As String
		' A new info object is created on each call, and nothing is cached.
		Return (New VB56Webservice.VB56WebserviceInfo).GetVersion()
	End Function
	
	''' <summary>
	''' Ritorna la versione corrente della dll VB56UtilsDotNet
	''' </summary>
	Public Function GetVersionVB56UtilsDotNet() As String
		' This version comes through VB56Webservice, not from this assembly.
		Return (New VB56Webservice.VB56WebserviceInfo).GetVersionVB56UtilsDotNet()
	End Function
	
End Class
