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

    ''' <summary>
    ''' Dispose releases nothing in this stub, whereas Chilkat's Dispose frees the native object
    ''' behind the .NET wrapper.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Friend ReadOnly Ids As New List(Of Integer)

    Public Property HasUids As Boolean

    Public ReadOnly Property Count As Integer
        Get
            Return Ids.Count
        End Get
    End Property

    Public Function ContainsId(msgId As Integer) As Boolean
        Return Ids.Contains(msgId)
    End Function

    ''' <summary>Reads an IMAP sequence set such as "1:4,7".</summary>
    Public Function FromCompactString(str As String) As Boolean
        Dim letti As New List(Of Integer)
        For Each parte In str.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
            Dim estremi = parte.Split(":"c)
            Dim da As Integer, a As Integer
            If Not Integer.TryParse(estremi(0).Trim(), da) OrElse Not Integer.TryParse(estremi(estremi.Length - 1).Trim(), a) OrElse estremi.Length > 2 Then
                es.Successo = False
                Return False
            End If
            For id = Math.Min(da, a) To Math.Max(da, a)
                letti.Add(id)
            Next
        Next
        Ids.Clear()
        For Each id In letti
            InsertId(id)
        Next
        es.Successo = True
        Return True
    End Function

    Public Function GetId(index As Integer) As Integer
        If index < 0 OrElse index >= Ids.Count Then Return -1
        Return Ids(index)
    End Function

    Public Sub InsertId(id As Integer)
        If Not Ids.Contains(id) Then Ids.Add(id)
    End Sub

    Public Sub RemoveId(id As Integer)
        Ids.Remove(id)
    End Sub

    Public Function ToCommaSeparatedStr() As String
        Return String.Join(",", Ids)
    End Function

    Public Function ToCompactString() As String
        Dim ordinati = Ids.Distinct().OrderBy(Function(i) i).ToList()
        Dim parti As New List(Of String)
        Dim k = 0
        While k < ordinati.Count
            Dim j = k
            While j + 1 < ordinati.Count AndAlso ordinati(j + 1) = ordinati(j) + 1
                j += 1
            End While
            parti.Add(If(j = k, ordinati(k).ToString(), ordinati(k) & ":" & ordinati(j)))
            k = j + 1
        End While
        Return String.Join(",", parti)
    End Function
End Class
