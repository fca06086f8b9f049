' Replacement of Chilkat.Csv for the BravoNor wrappers: a CSV grid in memory (own code). See Supporto.vb.
Public Class Csv
    Inherits ChilkatInterno.Componente
    Implements IDisposable

    ''' <summary>
    ''' Dispose has an empty body in this stub, so nothing is released, unlike Chilkat's Csv, whose
    ''' Dispose frees the native object behind the wrapper; the grid here is ordinary managed lists
    ''' left to the garbage collector.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Private nomi As New List(Of String)
    Private righe As New List(Of List(Of String))

    Public Property AutoTrim As Boolean
    Public Property Crlf As Boolean = True
    Public Property Delimiter As String = ","
    Public Property EnableQuotes As Boolean = True
    Public Property EscapeBackslash As Boolean
    Public Property HasColumnNames As Boolean

    Public ReadOnly Property NumColumns As Integer
        Get
            Return Math.Max(nomi.Count, If(righe.Count = 0, 0, righe.Max(Function(r) r.Count)))
        End Get
    End Property

    Public ReadOnly Property NumRows As Integer
        Get
            Return righe.Count
        End Get
    End Property

    Private Function Riga(indice As Integer) As List(Of String)
        If indice < 0 OrElse indice >= righe.Count Then Throw New ArgumentOutOfRangeException("row", "row " & indice & " does not exist (" & righe.Count & " rows).")
        Return righe(indice)
    End Function

    Public Function DeleteColumn(index As Integer) As Boolean
        Return es.Fai(Sub()
                          If index < 0 OrElse index >= NumColumns Then Throw New ArgumentOutOfRangeException("index")
                          If index < nomi.Count Then nomi.RemoveAt(index)
                          For Each r In righe
                              If index < r.Count Then r.RemoveAt(index)
                          Next
                      End Sub)
    End Function

    Public Function DeleteColumnByName(columnName As String) As Boolean
        Dim i = GetIndex(columnName)
        If i < 0 Then Return es.Fallito("no column named " & columnName)
        Return DeleteColumn(i)
    End Function

    Public Function DeleteRow(index As Integer) As Boolean
        Return es.Fai(Sub() righe.Remove(Riga(index)))
    End Function

    Public Function GetCell(row As Integer, col As Integer) As String
        Return es.Fai(Function()
                          Dim r = Riga(row)
                          If col < 0 OrElse col >= NumColumns Then Throw New ArgumentOutOfRangeException("col", "column " & col & " does not exist.")
                          Return If(col < r.Count, r(col), "")
                      End Function)
    End Function

    Public Function GetCellByName(rowIndex As Integer, columnName As String) As String
        Dim i = GetIndex(columnName)
        If i < 0 Then Return es.Errore(Of String)("no column named " & columnName)
        Return GetCell(rowIndex, i)
    End Function

    Public Function GetColumnName(index As Integer) As String
        If index < 0 OrElse index >= nomi.Count Then Return es.Errore(Of String)("no column name at index " & index)
        es.Ok()
        Return nomi(index)
    End Function

    Public Function GetIndex(columnName As String) As Integer
        Return nomi.FindIndex(Function(n) String.Equals(n, columnName, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Function GetNumCols(row As Integer) As Integer
        Return es.Fai(Function() Riga(row).Count, -1)
    End Function

    Public Function LoadFile(path As String) As Boolean
        Return LoadFile2(path, "utf-8")
    End Function

    Public Function LoadFile2(filename As String, charset As String) As Boolean
        Return es.Fai(Sub() Carica(File.ReadAllText(filename, Encoding.GetEncoding(charset))))
    End Function

    Public Function LoadFromString(csvData As String) As Boolean
        Return es.Fai(Sub() Carica(csvData))
    End Function

    ''' <summary>Reads the text into rows: quoted fields may hold the delimiter, "" and line breaks.</summary>
    Private Sub Carica(testo As String)
        Dim tutte As New List(Of List(Of String))
        Dim campi As New List(Of String)
        Dim campo As New StringBuilder()
        Dim tra As Boolean, citato As Boolean
        Dim delim = If(String.IsNullOrEmpty(Delimiter), ","c, Delimiter(0))
        Dim chiudiCampo = Sub()
                              Dim v = campo.ToString()
                              campi.Add(If(AutoTrim AndAlso Not citato, v.Trim(), v))
                              campo.Clear()
                              citato = False
                          End Sub
        Dim i = 0
        While i < testo.Length
            Dim c = testo(i)
            If EscapeBackslash AndAlso c = "\"c AndAlso i + 1 < testo.Length Then
                campo.Append(testo(i + 1))
                i += 1
            ElseIf tra Then
                If c = """"c AndAlso i + 1 < testo.Length AndAlso testo(i + 1) = """"c Then
                    campo.Append(c)
                    i += 1
                ElseIf c = """"c Then
                    tra = False
                Else
                    campo.Append(c)
                End If
            ElseIf c = """"c AndAlso EnableQuotes AndAlso campo.ToString().Trim() = "" Then
                campo.Clear()
                tra = True
                citato = True
            ElseIf c = delim Then
                chiudiCampo()
            ElseIf c = vbCr OrElse c = vbLf Then
                If c = vbCr AndAlso i + 1 < testo.Length AndAlso testo(i + 1) = vbLf Then i += 1
                chiudiCampo()
                tutte.Add(campi)
                campi = New List(Of String)
            Else
                campo.Append(c)
            End If
            i += 1
        End While
        If campo.Length > 0 OrElse campi.Count > 0 Then
            chiudiCampo()
            tutte.Add(campi)
        End If
        nomi = New List(Of String)
        If HasColumnNames AndAlso tutte.Count > 0 Then
            nomi = tutte(0)
            tutte.RemoveAt(0)
        End If
        righe = tutte
    End Sub

    Public Function RowMatches(rowIndex As Integer, matchPattern As String, caseSensitive As Boolean) As Boolean
        Dim r = es.Fai(Function() Riga(rowIndex))
        If r Is Nothing Then Return False
        Dim confronto = If(caseSensitive, CompareMethod.Binary, CompareMethod.Text)
        Return r.Any(Function(v) Microsoft.VisualBasic.CompilerServices.LikeOperator.LikeString(v, matchPattern, confronto))
    End Function

    Public Function SaveFile(path As String) As Boolean
        Return SaveFile2(path, "utf-8")
    End Function

    Public Function SaveFile2(filename As String, charset As String) As Boolean
        Dim codifica = If(charset.Replace("-", "").ToLowerInvariant() = "utf8", New UTF8Encoding(False), Encoding.GetEncoding(charset))
        Return es.Fai(Sub() File.WriteAllText(filename, SaveToString(), codifica))
    End Function

    Public Function SaveToString() As String
        es.Ok()
        Dim a = If(Crlf, vbCrLf, vbLf)
        Dim testo As New StringBuilder()
        For Each r In If(HasColumnNames, {nomi}.Concat(righe), righe)
            testo.Append(String.Join(Delimiter, r.Select(AddressOf Campo))).Append(a)
        Next
        Return testo.ToString()
    End Function

    Private Function Campo(v As String) As String
        If EscapeBackslash Then v = v.Replace("\", "\\")
        If EnableQuotes AndAlso (v.Contains(Delimiter) OrElse v.Contains("""") OrElse v.Contains(vbCr) OrElse v.Contains(vbLf)) Then
            Return """" & v.Replace("""", """""") & """"
        End If
        Return v
    End Function

    Public Function SetCell(row As Integer, col As Integer, content As String) As Boolean
        Return es.Fai(Sub()
                          If row < 0 OrElse col < 0 Then Throw New ArgumentOutOfRangeException("row/col")
                          While righe.Count <= row
                              righe.Add(New List(Of String))
                          End While
                          Dim r = righe(row)
                          While r.Count <= col
                              r.Add("")
                          End While
                          r(col) = content
                      End Sub)
    End Function

    Public Function SetCellByName(rowIndex As Integer, columnName As String, contentStr As String) As Boolean
        Dim i = GetIndex(columnName)
        If i < 0 Then Return es.Fallito("no column named " & columnName)
        Return SetCell(rowIndex, i, contentStr)
    End Function

    Public Function SetColumnName(index As Integer, columnName As String) As Boolean
        Return es.Fai(Sub()
                          If index < 0 Then Throw New ArgumentOutOfRangeException("index")
                          While nomi.Count <= index
                              nomi.Add("")
                          End While
                          nomi(index) = columnName
                      End Sub)
    End Function

    Public Function SortByColumn(columnName As String, ascending As Boolean, caseSensitive As Boolean) As Boolean
        Dim i = GetIndex(columnName)
        If i < 0 Then Return es.Fallito("no column named " & columnName)
        Dim confronto = If(caseSensitive, StringComparer.Ordinal, StringComparer.OrdinalIgnoreCase)
        Dim chiave = Function(r As List(Of String)) If(i < r.Count, r(i), "")
        righe = If(ascending, righe.OrderBy(chiave, confronto), righe.OrderByDescending(chiave, confronto)).ToList()
        es.Ok()
        Return True
    End Function
End Class
