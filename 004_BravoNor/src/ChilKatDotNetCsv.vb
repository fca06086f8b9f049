' Exposes Chilkat's Csv component to COM clients by wrapping one Csv instance and passing every
' property and method through to it unchanged. The instance is created in the constructor, lives
' in a single private field, and holds all of the state, including the options and the cell data.
' Calls validate nothing and convert nothing, so each return value, Boolean status and error text
' comes straight from the library. Dispose releases the wrapped instance and ends the wrapper's
' useful life.
Option Explicit On

Imports System
Imports System.Runtime.InteropServices
Imports Chilkat

''' <summary>
''' ComClass binds the COM class, its default interface and its events interface to the three GUID
''' constants below, so changing any constant changes the identity that registered COM clients bind
''' to.
''' </summary>
<ComClass(ChilKatDotNetCsv.ClassId, ChilKatDotNetCsv.InterfaceId, ChilKatDotNetCsv.EventsId)> _
Public Class ChilKatDotNetCsv
 Implements IDisposable

    Public Const ClassId As String = "76C04B5C-60C0-46BE-A08C-6BE767322FED"
    Public Const InterfaceId As String = "1A478DE3-DFC9-4B2E-AA5D-A6B58E007467"
    Public Const EventsId As String = "26FFBADB-6DDA-44EA-BFF0-29BF99B0E8C3"

    ''' <summary>
    ''' The only Csv instance every member forwards to. WithEvents allows its events to be handled
    ''' in this class.
    ''' </summary>
    Private WithEvents pBase As Csv
    ''' <summary>
    ''' Private accessor over the same field. Setting it would swap the object behind every public
    ''' member at once.
    ''' </summary>
    Private Property Base() As Csv
        Get
            Return pBase
        End Get
        Set(ByVal value As Csv)
            pBase = value
        End Set
    End Property

    ''' <summary>
    ''' COM activation needs a public parameterless constructor. Creating the Csv here means pBase
    ''' is set before any member can be called.
    ''' </summary>
    Public Sub New()
        MyBase.New
        pBase = New Csv()
    End Sub

    ''' <summary>
    ''' Each member carries a fixed DispId that late-bound COM callers dispatch by, so renumbering
    ''' or reusing an ID would send existing callers to a different member.
    ''' </summary>
    <DispId(1)> _
    Public ReadOnly Property Version() As String
        Get
            Return pBase.Version()
        End Get
    End Property

    <DispId(2)> _
    Public Property VerboseLogging() As Boolean
        Get
            Return pBase.VerboseLogging
        End Get
        Set(ByVal value As Boolean)
            pBase.VerboseLogging = value
        End Set
    End Property

    <DispId(3)> _
    Public ReadOnly Property NumRows() As Integer
        Get
            Return pBase.NumRows()
        End Get
    End Property

    <DispId(4)> _
    Public ReadOnly Property NumColumns() As Integer
        Get
            Return pBase.NumColumns()
        End Get
    End Property

    ''' <summary>
    ''' The setter is passed through as well, so a caller can clear the flag on the wrapped object
    ''' before a call and read it afterwards.
    ''' </summary>
    <DispId(5)> _
    Public Property LastMethodSuccess() As Boolean
        Get
            Return pBase.LastMethodSuccess()
        End Get
        Set(ByVal value As Boolean)
            pBase.LastMethodSuccess = value
        End Set
    End Property

    <DispId(6)> _
    Public ReadOnly Property LastErrorXml() As String
        Get
            Return pBase.LastErrorXml()
        End Get
    End Property

    <DispId(7)> _
    Public ReadOnly Property LastErrorText() As String
        Get
            Return pBase.LastErrorText()
        End Get
    End Property

    <DispId(8)> _
    Public ReadOnly Property LastErrorHtml() As String
        Get
            Return pBase.LastErrorHtml()
        End Get
    End Property

    <DispId(9)> _
    Public Property HasColumnNames() As Boolean
        Get
            Return pBase.HasColumnNames
        End Get
        Set(ByVal value As Boolean)
            pBase.HasColumnNames = value
        End Set
    End Property

    <DispId(10)> _
    Public Property EscapeBackslash() As Boolean
        Get
            Return pBase.EscapeBackslash
        End Get
        Set(ByVal value As Boolean)
            pBase.EscapeBackslash = value
        End Set
    End Property

    <DispId(11)> _
    Public Property EnableQuotes() As Boolean
        Get
            Return pBase.EnableQuotes
        End Get
        Set(ByVal value As Boolean)
            pBase.EnableQuotes = value
        End Set
    End Property

    <DispId(12)> _
    Public Property Delimiter() As String
        Get
            Return pBase.Delimiter
        End Get
        Set(ByVal value As String)
            pBase.Delimiter = value
        End Set
    End Property

    <DispId(13)> _
    Public Property DebugLogFilePath() As String
        Get
            Return pBase.DebugLogFilePath
        End Get
        Set(ByVal value As String)
            pBase.DebugLogFilePath = value
        End Set
    End Property

    <DispId(14)> _
    Public Property Crlf() As Boolean
        Get
            Return pBase.Crlf
        End Get
        Set(ByVal value As Boolean)
            pBase.Crlf = value
        End Set
    End Property

    <DispId(15)> _
    Public Property AutoTrim() As Boolean
        Get
            Return pBase.AutoTrim
        End Get
        Set(ByVal value As Boolean)
            pBase.AutoTrim = value
        End Set
    End Property

    ''' <summary>
    ''' Overrides Object.ToString, so converting the wrapper to a string in .NET returns whatever
    ''' the wrapped Csv's ToString returns, and COM also sees it as DispId 17.
    ''' </summary>
    <DispId(17)> _
    Public Overrides Function ToString() As String
        Return pBase.ToString()
    End Function

    ''' <summary>
    ''' Row and column indexes are passed through without range checks. An out-of-range index is
    ''' handled entirely by the library and reported through the Boolean result or its error
    ''' properties.
    ''' </summary>
    <DispId(18)> _
    Public Function DeleteColumn(ByVal index As Integer) As Boolean
        Return pBase.DeleteColumn(index)
    End Function

    <DispId(19)> _
    Public Function DeleteColumnByName(ByVal columnName As String) As Boolean
        Return pBase.DeleteColumnByName(columnName)
    End Function

    <DispId(20)> _
    Public Function DeleteRow(ByVal index As Integer) As Boolean
        Return pBase.DeleteRow(index)
    End Function

    <DispId(21)> _
    Public Function GetCell(ByVal row As Integer, ByVal col As Integer) As String
        Return pBase.GetCell(row, col)
    End Function

    <DispId(22)> _
    Public Function GetCellByName(ByVal rowIndex As Integer, ByVal columnName As String) As String
        Return pBase.GetCellByName(rowIndex, columnName)
    End Function

    <DispId(23)> _
    Public Function GetColumnName(ByVal index As Integer) As String
        Return pBase.GetColumnName(index)
    End Function

    ''' <summary>
    ''' The library's return value is passed through unchanged, including whatever it returns for a
    ''' column name it cannot find.
    ''' </summary>
    <DispId(24)> _
    Public Function GetIndex(ByVal columnName As String) As Integer
        Return pBase.GetIndex(columnName)
    End Function

    <DispId(25)> _
    Public Function GetNumCols(ByVal row As Integer) As Integer
        Return pBase.GetNumCols(row)
    End Function

    ''' <summary>
    ''' Load and save failures arrive as a False result rather than an exception, and the details
    ''' are read from LastErrorText, LastErrorXml or LastErrorHtml on this same object.
    ''' </summary>
    <DispId(26)> _
    Public Function LoadFile(ByVal path As String) As Boolean
        Return pBase.LoadFile(path)
    End Function

    <DispId(27)> _
    Public Function LoadFile2(ByVal filename As String, ByVal charset As String) As Boolean
        Return pBase.LoadFile2(filename, charset)
    End Function

    <DispId(28)> _
    Public Function LoadFromString(ByVal csvData As String) As Boolean
        Return pBase.LoadFromString(csvData)
    End Function

    <DispId(29)> _
    Public Function RowMatches(ByVal rowIndex As Integer, ByVal matchPattern As String, ByVal caseSensitive As Boolean) As Boolean
        Return pBase.RowMatches(rowIndex, matchPattern, caseSensitive)
    End Function

    <DispId(30)> _
    Public Function SaveFile(ByVal path As String) As Boolean
        Return pBase.SaveFile(path)
    End Function

    <DispId(31)> _
    Public Function SaveFile2(ByVal filename As String, ByVal charset As String) As Boolean
        Return pBase.SaveFile2(filename, charset)
    End Function

    <DispId(32)> _
    Public Function SaveLastError(ByVal path As String) As Boolean
        Return pBase.SaveLastError(path)
    End Function

    <DispId(33)> _
    Public Function SaveToString() As String
        Return pBase.SaveToString()
    End Function

    ''' <summary>
    ''' Writes go straight into the wrapped instance's data. SaveFile or SaveToString later
    ''' serializes that same data.
    ''' </summary>
    <DispId(34)> _
    Public Function SetCell(ByVal row As Integer, ByVal col As Integer, ByVal content As String) As Boolean
        Return pBase.SetCell(row, col, content)
    End Function

    <DispId(35)> _
    Public Function SetCellByName(ByVal rowIndex As Integer, ByVal columnName As String, ByVal contentStr As String) As Boolean
        Return pBase.SetCellByName(rowIndex, columnName, contentStr)
    End Function

    <DispId(36)> _
    Public Function SetColumnName(ByVal index As Integer, ByVal columnName As String) As Boolean
        Return pBase.SetColumnName(index, columnName)
    End Function

    <DispId(37)> _
    Public Function SortByColumn(ByVal columnName As String, ByVal ascending As Boolean, ByVal caseSensitive As Boolean) As Boolean
        Return pBase.SortByColumn(columnName, ascending, caseSensitive)
    End Function

    ''' <summary>
    ''' Casts the field to IDisposable and disposes it. pBase is not cleared afterwards, so any
    ''' member called after Dispose still forwards to the disposed instance.
    ''' </summary>
    <DispId(38)> _
    Public Sub Dispose() Implements IDisposable.Dispose
        CType(pBase, IDisposable).Dispose()
    End Sub
End Class
