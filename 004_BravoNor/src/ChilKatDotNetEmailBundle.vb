' Exposes a Chilkat EmailBundle to COM clients through a thin wrapper in which every property and
' method forwards to the single wrapped pBase instance. Results that are Chilkat.Email objects are
' wrapped in ChilkatDotNetEmail before they are returned, and ChilkatDotNetEmail arguments are
' unwrapped through their Base member. The instance comes either from the public constructor,
' which creates a new bundle, or from the Friend constructor, which adopts one made elsewhere in
' the assembly. LastMethodSuccess and the LastError texts are read from the wrapped bundle, so
' nothing about status is cached in this class.
Imports System.Runtime.InteropServices

Imports Chilkat

''' <summary>
''' ComClass registers the class for COM with the three GUID constants below as its class, interface
''' and events identifiers; COM clients bind to these values, so changing them breaks existing
''' registrations.
''' </summary>
<ComClass(ChilKatDotNetEmailBundle.ClassId, ChilKatDotNetEmailBundle.InterfaceId, ChilKatDotNetEmailBundle.EventsId)> _
Public Class ChilKatDotNetEmailBundle
    Implements IDisposable

    ''' <summary>
    ''' A class-level Dim makes this field private, and it is the one object that every member
    ''' forwards to.
    ''' </summary>
    Dim WithEvents pBase As Chilkat.EmailBundle

    ''' <summary>
    ''' COM creation needs a public parameterless constructor, and this one starts the wrapper with
    ''' a newly created bundle.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        pBase = New EmailBundle()
    End Sub

    ''' <summary>
    ''' Adopts an existing bundle by reference instead of copying it, so this wrapper and whoever
    ''' supplied it share one object, and disposing either side affects both.
    ''' </summary>
    Friend Sub New(ByVal base As Chilkat.EmailBundle)
        MyBase.New()
        Me.pBase = base
    End Sub

    Public Const ClassId As String = "D54C1354-C6A7-4DDF-9161-84272D467903"
    Public Const InterfaceId As String = "EC158AF3-9CE0-4ADE-9BA6-628F800A61C6"
    Public Const EventsId As String = "EEFA2DD7-942F-4076-A9BC-11A00C1C9FDA"

    Public ReadOnly Property Version() As System.String
        Get
            Return Me.pBase.Version
        End Get
    End Property

    Public Property VerboseLogging() As System.Boolean
        Get
            Return Me.pBase.VerboseLogging
        End Get
        Set(ByVal value As System.Boolean)
            Me.pBase.VerboseLogging = value
        End Set
    End Property

    Public ReadOnly Property MessageCount() As System.Int32
        Get
            Return Me.pBase.MessageCount
        End Get
    End Property

    ''' <summary>
    ''' The setter writes straight to the wrapped bundle, because the flag lives there and not in
    ''' this class.
    ''' </summary>
    Public Property LastMethodSuccess() As System.Boolean
        Get
            Return Me.pBase.LastMethodSuccess
        End Get
        Set(ByVal value As System.Boolean)
            Me.pBase.LastMethodSuccess = value
        End Set
    End Property

    Public ReadOnly Property LastErrorXml() As System.String
        Get
            Return Me.pBase.LastErrorXml
        End Get
    End Property

    Public ReadOnly Property LastErrorText() As System.String
        Get
            Return Me.pBase.LastErrorText
        End Get
    End Property

    Public ReadOnly Property LastErrorHtml() As System.String
        Get
            Return Me.pBase.LastErrorHtml
        End Get
    End Property

    Public Property DebugLogFilePath() As System.String
        Get
            Return Me.pBase.DebugLogFilePath
        End Get
        Set(ByVal value As System.String)
            Me.pBase.DebugLogFilePath = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return pBase.ToString()
    End Function

    ''' <summary>
    ''' The argument is unwrapped through Base, so passing Nothing raises a NullReferenceException
    ''' here before the library is called; the Boolean result comes back from the library unchanged.
    ''' </summary>
    Public Function AddEmail(ByVal email As ChilkatDotNetEmail) As System.Boolean
        Return Me.pBase.AddEmail(email.Base)
    End Function

    Public Function FindByHeader(ByVal headerFieldName As System.String, ByVal headerFieldValue As System.String) As ChilkatDotNetEmail
        ' When the library returns Nothing for a header that is not found, the caller gets
        ' Nothing as well; otherwise the result is wrapped.
        Dim found As Chilkat.Email = Me.pBase.FindByHeader(headerFieldName, headerFieldValue)
        If found Is Nothing Then Return Nothing
        Return New ChilkatDotNetEmail(found)
    End Function

    ''' <summary>
    ''' Unlike FindByHeader, this wraps the library result without a Nothing check, so the caller
    ''' always receives a ChilkatDotNetEmail object.
    ''' </summary>
    Public Function GetEmail(ByVal index As System.Int32) As ChilkatDotNetEmail
        Return New ChilkatDotNetEmail(Me.pBase.GetEmail(index))
    End Function

    Public Function GetXml() As System.String
        Return Me.pBase.GetXml()
    End Function

    Public Function LoadXml(ByVal filename As System.String) As System.Boolean
        Return Me.pBase.LoadXml(filename)
    End Function

    Public Function LoadXmlString(ByVal xmlStr As System.String) As System.Boolean
        Return Me.pBase.LoadXmlString(xmlStr)
    End Function

    ''' <summary>
    ''' As with AddEmail, the argument is unwrapped through Base, and the library decides which
    ''' stored message matches it.
    ''' </summary>
    Public Function RemoveEmail(ByVal email As ChilkatDotNetEmail) As System.Boolean
        Return Me.pBase.RemoveEmail(email.Base)
    End Function

    Public Function RemoveEmailByIndex(ByVal index As System.Int32) As System.Boolean
        Return Me.pBase.RemoveEmailByIndex(index)
    End Function

    Public Function SaveLastError(ByVal path As System.String) As System.Boolean
        Return Me.pBase.SaveLastError(path)
    End Function

    Public Function SaveXml(ByVal filename As System.String) As System.Boolean
        Return Me.pBase.SaveXml(filename)
    End Function

    ''' <summary>
    ''' The Sort methods return nothing, and any reordering happens inside the wrapped bundle, so
    ''' positions used with GetEmail or RemoveEmailByIndex should be read again after a sort.
    ''' </summary>
    Public Sub SortByDate(ByVal ascending As System.Boolean)
        Me.pBase.SortByDate(ascending)
    End Sub

    Public Sub SortByRecipient(ByVal ascending As System.Boolean)
        Me.pBase.SortByRecipient(ascending)
    End Sub

    Public Sub SortBySender(ByVal ascending As System.Boolean)
        Me.pBase.SortBySender(ascending)
    End Sub

    Public Sub SortBySubject(ByVal ascending As System.Boolean)
        Me.pBase.SortBySubject(ascending)
    End Sub

    ''' <summary>
    ''' Disposes the wrapped bundle through its IDisposable interface. A bundle adopted through the
    ''' Friend constructor is disposed as well, even though it was created elsewhere.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CType(pBase, IDisposable).Dispose()
    End Sub
End Class
