Imports VB56UtilsDotNet

<ComClass("28AC69B4-39F9-4E02-83F0-E840DA8587BB",
                                    "323F6635-D578-49BC-8F2F-2538FE66095F",
                                    "23F2A2D7-BBF8-44FE-B1E4-15EB9C37F721")>
Public Class JalriLio_EsitoSituazioneContributiva

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "28AC69B4-39F9-4E02-83F0-E840DA8587BB"
    Public Const InterfaceId As String = "323F6635-D578-49BC-8F2F-2538FE66095F"
    Public Const EventsId As String = "23F2A2D7-BBF8-44FE-B1E4-15EB9C37F721"
#End Region

    ' A creatable COM class must have a Public Sub New() 
    ' with no parameters, otherwise, the class will not be 
    ' registered in the COM registry and cannot be created 
    ' via CreateObject.
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(p As VB56Webservice.JalriLio.EsitoSituazioneContributiva)
        Me.MessaggioErrore = VeryCommonCommands.NullToString(p.MessaggioErrore, "")
        Me.StatoEsito = p.StatoEsito
    End Sub

    Private MessaggioErroreField As String
    Public Property MessaggioErrore() As String
        Get
            Return Me.MessaggioErroreField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.MessaggioErroreField, value) <> True) Then
                Me.MessaggioErroreField = value
            End If
        End Set
    End Property
    Private StatoEsitoField As Boolean
    Public Property StatoEsito() As Boolean
        Get
            Return Me.StatoEsitoField
        End Get
        Set(ByVal value As Boolean)
            If (Me.StatoEsitoField.Equals(value) <> True) Then
                Me.StatoEsitoField = value
            End If
        End Set
    End Property

End Class
