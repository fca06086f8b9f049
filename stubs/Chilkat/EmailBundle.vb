' Replacement of Chilkat.EmailBundle for the BravoNor wrappers: a list of emails. See Supporto.vb.
Public Class EmailBundle
    Implements IDisposable

    Private ReadOnly es As New Esito()

    Public Property LastMethodSuccess As Boolean
        Get
            Return es.Successo
        End Get
        Set(value As Boolean)
            es.Successo = value
        End Set
    End Property

    Public ReadOnly Property LastErrorText As String
        Get
            Return es.Testo
        End Get
    End Property

    Public ReadOnly Property LastErrorHtml As String
        Get
            Return es.Html
        End Get
    End Property

    Public ReadOnly Property LastErrorXml As String
        Get
            Return es.Xml
        End Get
    End Property

    Public Property DebugLogFilePath As String
        Get
            Return es.DebugLogFilePath
        End Get
        Set(value As String)
            es.DebugLogFilePath = value
        End Set
    End Property

    Public Property VerboseLogging As Boolean
        Get
            Return es.VerboseLogging
        End Get
        Set(value As Boolean)
            es.VerboseLogging = value
        End Set
    End Property

    Public ReadOnly Property Version As String
        Get
            Return Esito.Versione
        End Get
    End Property

    Public Function SaveLastError(path As String) As Boolean
        Return es.SalvaErrore(path)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Public ReadOnly Property MessageCount As Integer  ' MAIN read mailbox over IMAP (result container)
        Get
            Return Nothing
        End Get
    End Property
    Public Function AddEmail(email As Email) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function FindByHeader(headerFieldName As String, headerFieldValue As String) As Email  ' REAL 
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function GetEmail(index As Integer) As Email  ' MAIN read mailbox over IMAP (result container)
        Return es.NonSupportato(Of Email)()
    End Function
    Public Function GetXml() As String  ' PROP Chilkat XML email format
        Return es.NonSupportato(Of String)()
    End Function
    Public Function LoadXml(filename As String) As Boolean  ' PROP Chilkat XML email format
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function LoadXmlString(xmlStr As String) As Boolean  ' PROP Chilkat XML email format
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function RemoveEmail(email As Email) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function RemoveEmailByIndex(index As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SaveXml(filename As String) As Boolean  ' PROP Chilkat XML email format
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub SortByDate(ascending As Boolean)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub SortByRecipient(ascending As Boolean)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub SortBySender(ascending As Boolean)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub SortBySubject(ascending As Boolean)  ' REAL 
        es.Rifiuta()
    End Sub

End Class
