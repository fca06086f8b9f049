Imports VB56UtilsDotNet

<ComClass("72E372CE-FAC7-485E-8F8C-A76F446FDB93",
                                    "9D28AE99-129D-4611-8225-6A569CF4543C",
                                    "25DB2D05-4407-4799-B921-6ABB71C19D05")>
Public Class JalriLio_EsitoAvvisoPagamento

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "72E372CE-FAC7-485E-8F8C-A76F446FDB93"
    Public Const InterfaceId As String = "9D28AE99-129D-4611-8225-6A569CF4543C"
    Public Const EventsId As String = "25DB2D05-4407-4799-B921-6ABB71C19D05"
#End Region

    ' A creatable COM class must have a Public Sub New() 
    ' with no parameters, otherwise, the class will not be 
    ' registered in the COM registry and cannot be created 
    ' via CreateObject.
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(p As VB56Webservice.JalriLio.EsitoAvvisiPagamento)
        Me.MessaggioErrore = VeryCommonCommands.NullToString(p.MessaggioErrore, "")
        Me.StatoEsito = VeryCommonCommands.NullToBool(p.StatoEsito, False)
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
