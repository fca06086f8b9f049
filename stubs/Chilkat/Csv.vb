' Replacement of Chilkat.Csv for the BravoNor wrappers: a CSV grid in memory (own code). See Supporto.vb.
Public Class Csv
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

    Public Property AutoTrim As Boolean  ' REAL 
    Public Property Crlf As Boolean  ' REAL 
    Public Property Delimiter As String  ' MAIN CSV load/edit/save
    Public Property EnableQuotes As Boolean  ' REAL 
    Public Property EscapeBackslash As Boolean  ' REAL 
    Public Property HasColumnNames As Boolean  ' MAIN CSV load/edit/save
    Public ReadOnly Property NumColumns As Integer  ' MAIN CSV load/edit/save
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property NumRows As Integer  ' MAIN CSV load/edit/save
        Get
            Return Nothing
        End Get
    End Property
    Public Function DeleteColumn(index As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function DeleteColumnByName(columnName As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function DeleteRow(index As Integer) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function GetCell(row As Integer, col As Integer) As String  ' MAIN CSV load/edit/save
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetCellByName(rowIndex As Integer, columnName As String) As String  ' MAIN CSV load/edit/save
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetColumnName(index As Integer) As String  ' MAIN CSV load/edit/save
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetIndex(columnName As String) As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function GetNumCols(row As Integer) As Integer  ' REAL 
        Return es.NonSupportato(Of Integer)()
    End Function
    Public Function LoadFile(path As String) As Boolean  ' MAIN CSV load/edit/save
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function LoadFile2(filename As String, charset As String) As Boolean  ' MAIN CSV load/edit/save
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function LoadFromString(csvData As String) As Boolean  ' MAIN CSV load/edit/save
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function RowMatches(rowIndex As Integer, matchPattern As String, caseSensitive As Boolean) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SaveFile(path As String) As Boolean  ' MAIN CSV load/edit/save
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SaveFile2(filename As String, charset As String) As Boolean  ' MAIN CSV load/edit/save
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SaveToString() As String  ' MAIN CSV load/edit/save
        Return es.NonSupportato(Of String)()
    End Function
    Public Function SetCell(row As Integer, col As Integer, content As String) As Boolean  ' MAIN CSV load/edit/save
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetCellByName(rowIndex As Integer, columnName As String, contentStr As String) As Boolean  ' MAIN CSV load/edit/save
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetColumnName(index As Integer, columnName As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SortByColumn(columnName As String, ascending As Boolean, caseSensitive As Boolean) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function

End Class
