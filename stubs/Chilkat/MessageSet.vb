' Replacement of Chilkat.MessageSet for the BravoNor wrappers: a set of IMAP message numbers or UIDs. See Supporto.vb.
Public Class MessageSet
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

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Public ReadOnly Property Count As Integer  ' MAIN search/fetch/move/delete over IMAP (result container)
        Get
            Return Nothing
        End Get
    End Property
    Public Property HasUids As Boolean  ' MAIN search/fetch/move/delete over IMAP (result container)
    Public Function ContainsId(msgId As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function FromCompactString(str As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function GetId(index As Integer) As Integer  ' MAIN search/fetch/move/delete over IMAP (result container)
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Sub InsertId(id As Integer)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub RemoveId(id As Integer)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function ToCommaSeparatedStr() As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function ToCompactString() As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function

End Class
