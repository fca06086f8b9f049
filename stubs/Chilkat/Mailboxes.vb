' Replacement of Chilkat.Mailboxes for the BravoNor wrappers: a list of IMAP mailboxes. See Supporto.vb.
Public Class Mailboxes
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

    Public ReadOnly Property Count As Integer  ' MAIN list IMAP folders (result container)
        Get
            Return Nothing
        End Get
    End Property
    Public Function GetFlags(index As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetMailboxIndex(mbxName As String) As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function GetName(index As Integer) As String  ' MAIN list IMAP folders (result container)
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetNthFlag(index As Integer, flagIndex As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetNumFlags(index As Integer) As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function HasFlag(index As Integer, flagName As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function HasInferiors(index As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function IsMarked(index As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function IsSelectable(index As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function

End Class
