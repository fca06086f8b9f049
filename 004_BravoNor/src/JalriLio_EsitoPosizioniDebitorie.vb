Imports VB56UtilsDotNet

<ComClass("C4B37679-449F-4C75-8E61-3FB03C6DB70D",
                                    "D124309A-1F9A-4698-A1E7-2A5F43E9144F",
                                    "6D5BACFF-9C37-4B64-A847-96CBE2772557")>
Public Class JalriLio_EsitoPosizioniDebitorie

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "C4B37679-449F-4C75-8E61-3FB03C6DB70D"
    Public Const InterfaceId As String = "D124309A-1F9A-4698-A1E7-2A5F43E9144F"
    Public Const EventsId As String = "6D5BACFF-9C37-4B64-A847-96CBE2772557"
#End Region

    ' A creatable COM class must have a Public Sub New() 
    ' with no parameters, otherwise, the class will not be 
    ' registered in the COM registry and cannot be created 
    ' via CreateObject.
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(p As VB56Webservice.JalriLio.EsitoPosizioniDebitorie)
        Me.MessaggioErrore = VeryCommonCommands.NullToString(p.MessaggioErrore, "")
        Me.StatoEsito = VeryCommonCommands.NullToBool(p.StatoEsito, False)
        If p.ElencoPosizioniDebitorie IsNot Nothing AndAlso p.ElencoPosizioniDebitorie.Length > 0 Then
            Me.ElencoPosizioniDebitorie = New JalriLio_PosizioniDebitorie(p.ElencoPosizioniDebitorie.Length - 1) {}
            For i As Integer = 0 To p.ElencoPosizioniDebitorie.Length - 1
                Dim Item As VB56Webservice.JalriLio.PosizioniDebitorie = p.ElencoPosizioniDebitorie(i)
                Me.ElencoPosizioniDebitorie(i) = New JalriLio_PosizioniDebitorie(Item)
            Next
        End If
    End Sub

    Private ElencoPosizioniDebitorieField() As JalriLio_PosizioniDebitorie
    Public Property ElencoPosizioniDebitorie() As JalriLio_PosizioniDebitorie()
        Get
            Return Me.ElencoPosizioniDebitorieField
        End Get
        Set(ByVal value As JalriLio_PosizioniDebitorie())
            If (Object.ReferenceEquals(Me.ElencoPosizioniDebitorieField, value) <> True) Then
                Me.ElencoPosizioniDebitorieField = value
            End If
        End Set
    End Property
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
