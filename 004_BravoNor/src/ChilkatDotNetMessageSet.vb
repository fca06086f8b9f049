' Wraps a Chilkat MessageSet, a collection of Int32 message ids, for COM clients, and all members
' forward to pBase. Ids go in through InsertId or FromCompactString. They come out through GetId
' by position, through ContainsId, or through the two string forms, with ToCompactString paired
' with FromCompactString. HasUids is a flag kept on the wrapped set alongside the ids.
Imports System.Runtime.InteropServices

Imports Chilkat

<ComClass(ChilkatDotNetMessageSet.ClassId, ChilkatDotNetMessageSet.InterfaceId, ChilkatDotNetMessageSet.EventsId)> _
Public Class ChilkatDotNetMessageSet
    Implements IDisposable

    ''' <summary>
    ''' This field is Friend, unlike the private fields of the other two wrappers, so code elsewhere
    ''' in the assembly can pass the underlying Chilkat.MessageSet directly to library calls.
    ''' </summary>
    Friend WithEvents pBase As Chilkat.MessageSet

    Public Sub New()
        MyBase.New()
        pBase = New MessageSet()
    End Sub

    Friend Sub New(ByVal base As Chilkat.MessageSet)
        MyBase.New()
        Me.pBase = base
    End Sub

    Public Const ClassId As String = "06541489-CD81-4444-B499-0A18201E49A7"
    Public Const InterfaceId As String = "FD8D4E8D-D9E2-45D4-BEE8-489CFF9D6CA2"
    Public Const EventsId As String = "7F18F3F4-5031-4612-81F4-6605DB2DCF76"

    Public Property LastMethodSuccess() As System.Boolean
        Get
            Return Me.pBase.LastMethodSuccess
        End Get
        Set(ByVal value As System.Boolean)
            Me.pBase.LastMethodSuccess = value
        End Set
    End Property

    Public Property HasUids() As System.Boolean
        Get
            Return Me.pBase.HasUids
        End Get
        Set(ByVal value As System.Boolean)
            Me.pBase.HasUids = value
        End Set
    End Property

    Public ReadOnly Property Count() As System.Int32
        Get
            Return Me.pBase.Count
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return pBase.ToString()
    End Function

    Public Function ContainsId(ByVal msgId As System.Int32) As System.Boolean
        Return Me.pBase.ContainsId(msgId)
    End Function

    Public Function FromCompactString(ByVal str As System.String) As System.Boolean
        Return Me.pBase.FromCompactString(str)
    End Function

    Public Function GetId(ByVal index As System.Int32) As System.Int32
        Return Me.pBase.GetId(index)
    End Function

    Public Sub InsertId(ByVal id As System.Int32)
        Me.pBase.InsertId(id)
    End Sub

    Public Sub RemoveId(ByVal id As System.Int32)
        Me.pBase.RemoveId(id)
    End Sub

    Public Function ToCommaSeparatedStr() As System.String
        Return Me.pBase.ToCommaSeparatedStr()
    End Function

    Public Function ToCompactString() As System.String
        Return Me.pBase.ToCompactString()
    End Function

    ''' <summary>
    ''' Disposes the wrapped set; any code in the assembly that still holds pBase, or the object
    ''' given to the Friend constructor, then refers to a disposed object.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CType(pBase, IDisposable).Dispose()
    End Sub
End Class
