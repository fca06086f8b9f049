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

    Friend ReadOnly Nomi As New List(Of String)
    Friend ReadOnly Flags As New List(Of List(Of String))

    Public ReadOnly Property Count As Integer
        Get
            Return Nomi.Count
        End Get
    End Property

    Private Function FlagsDi(index As Integer) As List(Of String)
        Return If(index >= 0 AndAlso index < Flags.Count, Flags(index), New List(Of String))
    End Function

    Public Function GetFlags(index As Integer) As String
        Return String.Join(" ", FlagsDi(index))
    End Function

    Public Function GetMailboxIndex(mbxName As String) As Integer
        Return Nomi.IndexOf(mbxName)
    End Function

    Public Function GetName(index As Integer) As String
        es.Successo = index >= 0 AndAlso index < Nomi.Count
        Return If(es.Successo, Nomi(index), Nothing)
    End Function

    ''' <summary>
    ''' GetNthFlag gives Nothing for an index out of range but, like GetFlags, leaves
    ''' LastMethodSuccess as it was; only GetName sets it here, whereas Chilkat sets it after each
    ''' method returning a string.
    ''' </summary>
    Public Function GetNthFlag(index As Integer, flagIndex As Integer) As String
        Dim f = FlagsDi(index)
        Return If(flagIndex >= 0 AndAlso flagIndex < f.Count, f(flagIndex), Nothing)
    End Function

    Public Function GetNumFlags(index As Integer) As Integer
        Return FlagsDi(index).Count
    End Function

    Public Function HasFlag(index As Integer, flagName As String) As Boolean
        Return FlagsDi(index).Any(Function(f) String.Equals(f.TrimStart("\"c), flagName.TrimStart("\"c), StringComparison.OrdinalIgnoreCase))
    End Function

    Public Function HasInferiors(index As Integer) As Boolean
        Return Not HasFlag(index, "\Noinferiors")
    End Function

    Public Function IsMarked(index As Integer) As Boolean
        Return HasFlag(index, "\Marked")
    End Function

    Public Function IsSelectable(index As Integer) As Boolean
        Return Not HasFlag(index, "\Noselect") AndAlso Not HasFlag(index, "\NonExistent")
    End Function
End Class
