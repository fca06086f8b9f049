' Replacement of Chilkat.EmailBundle for the BravoNor wrappers: a list of emails. See Supporto.vb.
Public Class EmailBundle
    Inherits ChilkatInterno.Componente
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Friend ReadOnly Emails As New List(Of Email)

    Public ReadOnly Property MessageCount As Integer
        Get
            Return Emails.Count
        End Get
    End Property

    Public Function AddEmail(email As Email) As Boolean
        If email Is Nothing Then Return es.Fallito("no email given.")
        Emails.Add(email)
        es.Ok()
        Return True
    End Function

    Public Function FindByHeader(headerFieldName As String, headerFieldValue As String) As Email
        Dim trovata = Emails.FirstOrDefault(Function(e) String.Equals(e.msg.Headers(headerFieldName)?.Trim(), headerFieldValue, StringComparison.OrdinalIgnoreCase))
        If trovata Is Nothing Then Return es.Errore(Of Email)("no email with " & headerFieldName & ": " & headerFieldValue)
        es.Ok()
        Return trovata
    End Function

    Public Function GetEmail(index As Integer) As Email
        If index < 0 OrElse index >= Emails.Count Then Return es.Errore(Of Email)("index " & index & " out of range (" & Emails.Count & " emails).")
        es.Ok()
        Return Emails(index)
    End Function

    Public Function RemoveEmail(email As Email) As Boolean
        If Not Emails.Remove(email) Then Return es.Fallito("the email is not in the bundle.")
        es.Ok()
        Return True
    End Function

    Public Function RemoveEmailByIndex(index As Integer) As Boolean
        If index < 0 OrElse index >= Emails.Count Then Return es.Fallito("index " & index & " out of range (" & Emails.Count & " emails).")
        Emails.RemoveAt(index)
        es.Ok()
        Return True
    End Function

    Private Sub Ordina(Of T)(chiave As Func(Of Email, T), ascending As Boolean)
        Dim ordinate = If(ascending, Emails.OrderBy(chiave), Emails.OrderByDescending(chiave)).ToList()
        Emails.Clear()
        Emails.AddRange(ordinate)
    End Sub

    Public Sub SortByDate(ascending As Boolean)
        Ordina(Function(e) e.EmailDate, ascending)
    End Sub

    Public Sub SortByRecipient(ascending As Boolean)
        Ordina(Function(e) If(e.NumTo > 0, e.GetToAddr(0), ""), ascending)
    End Sub

    Public Sub SortBySender(ascending As Boolean)
        Ordina(Function(e) e.FromAddress, ascending)
    End Sub

    Public Sub SortBySubject(ascending As Boolean)
        Ordina(Function(e) e.Subject, ascending)
    End Sub

    ''' <summary>
    ''' The bundle's XML form is neither built nor read here, unlike Chilkat, whose EmailBundle
    ''' saves its emails to XML and loads them back from it.
    ''' </summary>
    Public Function GetXml() As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function LoadXml(filename As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function LoadXmlString(xmlStr As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function SaveXml(filename As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function
End Class
