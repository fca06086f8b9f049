' ADODB stand-in (not Microsoft ADO): a disconnected Recordset held in memory, with only the
' members that VB56UtilsDotNet.DatatableToRecordset and a VB6 reader of its result use: fields
' and their values, AddNew/Update, MoveFirst/MoveNext, BOF/EOF and RecordCount.

''' <summary>
''' Field types, with ADO's numbers.
''' </summary>
Public Enum DataTypeEnum
    adSmallInt = 2
    adInteger = 3
    adSingle = 4
    adDouble = 5
    adCurrency = 6
    adDate = 7
    adBoolean = 11
    adVariant = 12
    adDecimal = 14
    adUnsignedTinyInt = 17
    adBigInt = 20
    adGUID = 72
    adVarWChar = 202
    adLongVarBinary = 205
End Enum

Public Class Field
    Private ReadOnly mRs As Recordset
    Friend ReadOnly Index As Integer

    Friend Sub New(ByVal pRs As Recordset, ByVal pIndex As Integer, ByVal pName As String, ByVal pType As DataTypeEnum, ByVal pDefinedSize As Integer)
        mRs = pRs
        Index = pIndex
        Name = pName
        Type = pType
        DefinedSize = pDefinedSize
    End Sub

    Public ReadOnly Property Name As String
    Public ReadOnly Property Type As DataTypeEnum
    Public ReadOnly Property DefinedSize As Integer

    ''' <summary>
    ''' Value in the current record (or in the record being edited); a Null is DBNull.
    ''' </summary>
    Public Property Value As Object
        Get
            Return mRs.GetValue(Index)
        End Get
        Set(value As Object)
            mRs.SetValue(Index, value)
        End Set
    End Property
End Class

Public Class Fields
    Implements IEnumerable

    Private ReadOnly mRs As Recordset
    Private ReadOnly mList As New List(Of Field)

    Friend Sub New(ByVal pRs As Recordset)
        mRs = pRs
    End Sub

    Public Sub Append(ByVal Name As String, ByVal Type As DataTypeEnum, Optional ByVal DefinedSize As Integer = 0)
        mList.Add(New Field(mRs, mList.Count, Name, Type, DefinedSize))
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return mList.Count
        End Get
    End Property

    ''' <summary>
    ''' A field by position (from 0) or by name (case ignored).
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Object) As Field
        Get
            If TypeOf Index Is String Then
                Dim f As Field = mList.Find(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal: " & CStr(Index))
                Return f
            End If
            Return mList(CInt(Index))
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mList.GetEnumerator()
    End Function
End Class

Public Class Recordset
    Private ReadOnly mRows As New List(Of Object())
    Private mPos As Integer = -1
    ' The record being added or changed, written to mRows by Update (or by a move).
    Private mEdit As Object()
    Private mAdding As Boolean

    Public Sub New()
        Fields = New Fields(Me)
    End Sub

    Public ReadOnly Property Fields As Fields

    ''' <summary>
    ''' Opens the recordset on the fields appended so far, with no records.
    ''' </summary>
    Public Sub Open()
        mRows.Clear()
        mPos = 0
        mEdit = Nothing
    End Sub

    Public Sub AddNew()
        Update()
        mEdit = New Object(Fields.Count - 1) {}
        For i As Integer = 0 To mEdit.Length - 1
            mEdit(i) = DBNull.Value
        Next
        mAdding = True
    End Sub

    Public Sub Update()
        If mEdit Is Nothing Then Return
        If mAdding Then
            mRows.Add(mEdit)
            mPos = mRows.Count - 1
        Else
            mRows(mPos) = mEdit
        End If
        mEdit = Nothing
        mAdding = False
    End Sub

    Public ReadOnly Property RecordCount As Integer
        Get
            Return mRows.Count
        End Get
    End Property

    Public ReadOnly Property BOF As Boolean
        Get
            Return mEdit Is Nothing AndAlso (mPos < 0 OrElse mRows.Count = 0)
        End Get
    End Property

    Public ReadOnly Property EOF As Boolean
        Get
            Return mEdit Is Nothing AndAlso mPos >= mRows.Count
        End Get
    End Property

    Public Sub MoveFirst()
        Update()
        mPos = 0
    End Sub

    Public Sub MoveNext()
        Update()
        If EOF Then Throw New InvalidOperationException("EOF is True")
        mPos += 1
    End Sub

    Friend Function GetValue(ByVal pIndex As Integer) As Object
        If mEdit IsNot Nothing Then Return mEdit(pIndex)
        Return CurrentRow()(pIndex)
    End Function

    Friend Sub SetValue(ByVal pIndex As Integer, ByVal pValue As Object)
        If mEdit Is Nothing Then mEdit = CType(CurrentRow().Clone(), Object())
        mEdit(pIndex) = If(pValue, DBNull.Value)
    End Sub

    Private Function CurrentRow() As Object()
        If BOF OrElse EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
        Return mRows(mPos)
    End Function
End Class
