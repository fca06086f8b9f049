' Wraps a Chilkat Mailboxes list for COM clients and forwards every member to the single private
' pBase instance. Mailboxes are addressed by position: GetMailboxIndex turns a name into the index
' that the other lookups take. Per-mailbox flags can be read three ways: as one string through
' GetFlags, one at a time through GetNumFlags and GetNthFlag, or by name through HasFlag. The
' object comes from the public constructor or is adopted by reference through the Friend
' constructor.
Imports System.Runtime.InteropServices

Imports Chilkat

<ComClass(ChilkatDotNetMailboxes.ClassId, ChilkatDotNetMailboxes.InterfaceId, ChilkatDotNetMailboxes.EventsId)> _
Public Class ChilkatDotNetMailboxes
    Implements IDisposable

    Dim WithEvents pBase As Chilkat.Mailboxes

    Public Sub New()
        MyBase.New()
        pBase = New Mailboxes()
    End Sub

    ''' <summary>
    ''' Shares the given object instead of copying it, so calling Dispose on this wrapper also
    ''' disposes that object.
    ''' </summary>
    Friend Sub New(ByVal base As Chilkat.Mailboxes)
        MyBase.New()
        Me.pBase = base
    End Sub

    Public Const ClassId As String = "4CD5CF0C-6301-43E4-A673-9C95885EDFC8"
    Public Const InterfaceId As String = "32D05304-B778-45DB-8D8D-F8147619851F"
    Public Const EventsId As String = "4F053BD6-8814-4AD8-9984-4A347A0AC4DE"

    Public Property LastMethodSuccess() As System.Boolean
        Get
            Return Me.pBase.LastMethodSuccess
        End Get
        Set(ByVal value As System.Boolean)
            Me.pBase.LastMethodSuccess = value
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

    Public Function GetFlags(ByVal index As System.Int32) As System.String
        Return Me.pBase.GetFlags(index)
    End Function

    Public Function GetMailboxIndex(ByVal mbxName As System.String) As System.Int32
        Return Me.pBase.GetMailboxIndex(mbxName)
    End Function

    Public Function GetName(ByVal index As System.Int32) As System.String
        Return Me.pBase.GetName(index)
    End Function

    ''' <summary>
    ''' flagIndex counts within the mailbox chosen by index, and GetNumFlags on that same index
    ''' gives how many flags there are to step through.
    ''' </summary>
    Public Function GetNthFlag(ByVal index As System.Int32, ByVal flagIndex As System.Int32) As System.String
        Return Me.pBase.GetNthFlag(index, flagIndex)
    End Function

    Public Function GetNumFlags(ByVal index As System.Int32) As System.Int32
        Return Me.pBase.GetNumFlags(index)
    End Function

    Public Function HasFlag(ByVal index As System.Int32, ByVal flagName As System.String) As System.Boolean
        Return Me.pBase.HasFlag(index, flagName)
    End Function

    Public Function HasInferiors(ByVal index As System.Int32) As System.Boolean
        Return Me.pBase.HasInferiors(index)
    End Function

    Public Function IsMarked(ByVal index As System.Int32) As System.Boolean
        Return Me.pBase.IsMarked(index)
    End Function

    Public Function IsSelectable(ByVal index As System.Int32) As System.Boolean
        Return Me.pBase.IsSelectable(index)
    End Function

    ''' <summary>
    ''' Disposal goes to the wrapped object, including one adopted from elsewhere in the assembly.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CType(pBase, IDisposable).Dispose()
    End Sub
End Class
