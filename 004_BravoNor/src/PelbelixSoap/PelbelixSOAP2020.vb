' Turns two record types, and list wrappers that hold those records, into XML strings and back,
' and saves or loads that XML through files. Each class uses the same pipeline: SaveToFile calls
' Serialize and writes the text out, and LoadFromFile reads the whole file into a string and
' passes it to Deserialize. Each class keeps its own shared XmlSerializer, built on first use and
' reused by later calls on that class. Each operation has a form that throws on failure. Boolean
' wrappers around that form catch any exception, return it through ByRef arguments, and return
' False.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Namespace PelbelixSoap

    ''' <summary>
    ''' ComVisible(False) keeps this type hidden from COM callers even when the assembly as a whole
    ''' is exposed to COM.
    ''' </summary>
    <ComVisible(False)> _
    Public Class RegistroOut

        ''' <summary>
        ''' These fields are private, so XmlSerializer does not write them directly. Their values
        ''' travel through the public read/write properties and appear in the XML under the property
        ''' names, such as TipoRegistro.
        ''' </summary>
        Private tipoRegistroField As String
        ''' <summary>
        ''' Short limits the year to -32768..32767. An XML value such as 40000 cannot be converted,
        ''' so Deserialize throws, and the Boolean overloads return False with that exception.
        ''' </summary>
        Private annoRegistroField As Short
        Private numeroRegistroField As Short
        ''' <summary>
        ''' Shared by every instance of the class and every call. It stays Nothing until the
        ''' Serializer property first creates it.
        ''' </summary>
        Private Shared sSerializer As XmlSerializer

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor to create the object before it
        ''' fills the properties. Without one, the serializer for this type cannot be built.
        ''' </summary>
        Public Sub New()
        End Sub

#Region "Properties"

        '''<summary>
        '''TipoRegistro
        '''</summary>
        Public Property TipoRegistro As String
            Get
                Return tipoRegistroField
            End Get
            Set(value As String)
                tipoRegistroField = value
            End Set
        End Property

        '''<summary>
        '''AnnoRegistro
        '''</summary>
        Public Property AnnoRegistro As Short
            Get
                Return annoRegistroField
            End Get
            Set(value As Short)
                annoRegistroField = value
            End Set
        End Property

        '''<summary>
        '''NumeroRegistro
        '''</summary>
        Public Property NumeroRegistro As Short
            Get
                Return numeroRegistroField
            End Get
            Set(value As Short)
                numeroRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Creates the serializer lazily on the first call from Serialize, Deserialize or the file
        ''' methods, and returns that same instance afterwards. Nothing resets it.
        ''' </summary>
        Private Shared ReadOnly Property Serializer As XmlSerializer
            Get
                If sSerializer Is Nothing Then
                    sSerializer = New XmlSerializer(GetType(RegistroOut))
                End If
                Return sSerializer
            End Get
        End Property

#End Region

#Region "Serialize/Deserialize"

        ''' <summary>
        ''' Writes the object into an in-memory stream through the shared serializer, then reads
        ''' those bytes back as text. The root element of the result is named RegistroOut.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim streamReader As StreamReader = Nothing
            Dim memoryStream As MemoryStream = Nothing
            Try
                memoryStream = New MemoryStream()
                Serializer.Serialize(memoryStream, Me)
                ' After Serialize, the stream position sits at the end of the data. Without
                ' rewinding to 0, ReadToEnd would find no bytes and return no text.
                memoryStream.Seek(0, SeekOrigin.Begin)
                streamReader = New StreamReader(memoryStream)
                Return streamReader.ReadToEnd()
            Finally
                ' Disposing the reader also closes the memory stream under it, so the Dispose on
                ' the stream that follows repeats the close harmlessly. Finally runs after the
                ' Return value is computed, so the string has already been read.
                If streamReader IsNot Nothing Then
                    streamReader.Dispose()
                End If
                If memoryStream IsNot Nothing Then
                    memoryStream.Dispose()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Both ByRef outputs are cleared first. On failure obj is Nothing and exception holds the
        ''' error; on success exception is Nothing. Parse errors, conversion errors and a Nothing
        ''' xml all end up here.
        ''' </summary>
        Public Overloads Shared Function Deserialize(ByVal xml As String, ByRef obj As RegistroOut, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            obj = Nothing
            Try
                obj = Deserialize(xml)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Works like the three-argument form but discards the exception, so the caller learns only
        ''' success or failure from the return value.
        ''' </summary>
        Public Overloads Shared Function Deserialize(ByVal xml As String, ByRef obj As RegistroOut) As Boolean
            Dim exception As System.Exception = Nothing
            Return Deserialize(xml, obj, exception)
        End Function

        ''' <summary>
        ''' The throwing form, used by both Boolean overloads and by LoadFromFile. A Nothing string
        ''' fails in the StringReader constructor. Malformed XML, or a root element other than
        ''' RegistroOut, makes the serializer throw.
        ''' </summary>
        Public Overloads Shared Function Deserialize(ByVal xml As String) As RegistroOut
            Dim stringReader As StringReader = Nothing
            Try
                stringReader = New StringReader(xml)
                ' CType is needed because XmlSerializer.Deserialize returns Object. The serializer
                ' was built for RegistroOut, so a successful read yields that type.
                Return CType(Serializer.Deserialize(XmlReader.Create(stringReader)), RegistroOut)
            Finally
                If stringReader IsNot Nothing Then
                    stringReader.Dispose()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Calls the one-argument SaveToFile through virtual dispatch. A subclass that overrides
        ''' that overload still gets this error capture.
        ''' </summary>
        Public Overridable Function SaveToFile(ByVal fileName As String, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            Try
                SaveToFile(fileName)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Serialize runs before the file is touched, so a serialization error leaves an existing
        ''' file unchanged. A missing directory or denied access throws to the caller.
        ''' </summary>
        Public Overridable Sub SaveToFile(ByVal fileName As String)
            Dim streamWriter As StreamWriter = Nothing
            Try
                Dim xmlString As String = Serialize()
                Dim xmlFile As FileInfo = New FileInfo(fileName)
                streamWriter = xmlFile.CreateText()
                ' WriteLine adds a line terminator after the XML. LoadFromFile accepts it, because
                ' whitespace after the root element is allowed.
                streamWriter.WriteLine(xmlString)
                ' Close flushes the buffered text to disk. The Dispose in Finally repeats it
                ' harmlessly and also releases the file when WriteLine throws.
                streamWriter.Close()
            Finally
                If streamWriter IsNot Nothing Then
                    streamWriter.Dispose()
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Resets obj and exception first. A missing file, denied access or unreadable XML all come
        ''' back as False with the exception set.
        ''' </summary>
        Public Overloads Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As RegistroOut, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            obj = Nothing
            Try
                obj = LoadFromFile(fileName)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        Public Overloads Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As RegistroOut) As Boolean
            Dim exception As System.Exception = Nothing
            Return LoadFromFile(fileName, obj, exception)
        End Function

        ''' <summary>
        ''' FileMode.Open never creates a file, so a missing path throws here. The whole content is
        ''' read into memory before any parsing starts.
        ''' </summary>
        Public Overloads Shared Function LoadFromFile(ByVal fileName As String) As RegistroOut
            Dim file As FileStream = Nothing
            Dim sr As StreamReader = Nothing
            Try
                file = New FileStream(fileName, FileMode.Open, FileAccess.Read)
                sr = New StreamReader(file)
                Dim xmlString As String = sr.ReadToEnd()
                ' Both are closed before parsing, so the file is already released while
                ' Deserialize runs. The Finally disposals matter only when opening or reading
                ' throws.
                sr.Close()
                file.Close()
                Return Deserialize(xmlString)
            Finally
                If file IsNot Nothing Then
                    file.Dispose()
                End If
                If sr IsNot Nothing Then
                    sr.Dispose()
                End If
            End Try
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Uses the same XML pipeline as RegistroOut, for a record of three numbers. Its cached
    ''' serializer is separate, because each class declares its own shared field.
    ''' </summary>
    <ComVisible(False)> _
    Public Class AllegatoInseritoOut

        ''' <summary>
        ''' Long, Integer and Short give these values 64-, 32- and 16-bit ranges in the XML. Text
        ''' outside a field's range, such as a Versione of 70000, fails deserialization.
        ''' </summary>
        Private serialField As Long
        Private iDBaseField As Integer
        Private versioneField As Short
        Private Shared sSerializer As XmlSerializer

        Public Sub New()
        End Sub

#Region "Properties"

        '''<summary>
        '''Serial
        '''</summary>
        Public Property Serial As Long
            Get
                Return serialField
            End Get
            Set(value As Long)
                serialField = value
            End Set
        End Property

        '''<summary>
        '''IDBase
        '''</summary>
        Public Property IDBase As Integer
            Get
                Return iDBaseField
            End Get
            Set(value As Integer)
                iDBaseField = value
            End Set
        End Property

        '''<summary>
        '''Versione
        '''</summary>
        Public Property Versione As Short
            Get
                Return versioneField
            End Get
            Set(value As Short)
                versioneField = value
            End Set
        End Property

        ''' <summary>
        ''' The first use creates a serializer for AllegatoInseritoOut. Later calls from any
        ''' instance get the cached one.
        ''' </summary>
        Private Shared ReadOnly Property Serializer As XmlSerializer
            Get
                If sSerializer Is Nothing Then
                    sSerializer = New XmlSerializer(GetType(AllegatoInseritoOut))
                End If
                Return sSerializer
            End Get
        End Property

#End Region

#Region "Serialize/Deserialize"

        ''' <summary>
        ''' For example, an object with Serial 5, IDBase 7 and Versione 1 produces an
        ''' AllegatoInseritoOut root element with Serial, IDBase and Versione child elements holding
        ''' those numbers.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim streamReader As StreamReader = Nothing
            Dim memoryStream As MemoryStream = Nothing
            Try
                memoryStream = New MemoryStream()
                Serializer.Serialize(memoryStream, Me)
                ' The reader starts wherever the stream position is, so the position has to go
                ' back to the first written byte before reading.
                memoryStream.Seek(0, SeekOrigin.Begin)
                streamReader = New StreamReader(memoryStream)
                Return streamReader.ReadToEnd()
            Finally
                If streamReader IsNot Nothing Then
                    streamReader.Dispose()
                End If
                If memoryStream IsNot Nothing Then
                    memoryStream.Dispose()
                End If
            End Try
        End Function

        ''' <summary>
        ''' obj is assigned only after Deserialize returns. A failed parse therefore leaves the
        ''' caller with Nothing, never a half-filled object.
        ''' </summary>
        Public Overloads Shared Function Deserialize(ByVal xml As String, ByRef obj As AllegatoInseritoOut, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            obj = Nothing
            Try
                obj = Deserialize(xml)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' For callers that need only the outcome, not the reason for a failure.
        ''' </summary>
        Public Overloads Shared Function Deserialize(ByVal xml As String, ByRef obj As AllegatoInseritoOut) As Boolean
            Dim exception As System.Exception = Nothing
            Return Deserialize(xml, obj, exception)
        End Function

        ''' <summary>
        ''' Parses through an XmlReader over the string. The text must be a complete document whose
        ''' root element is AllegatoInseritoOut.
        ''' </summary>
        Public Overloads Shared Function Deserialize(ByVal xml As String) As AllegatoInseritoOut
            Dim stringReader As StringReader = Nothing
            Try
                stringReader = New StringReader(xml)
                Return CType(Serializer.Deserialize(XmlReader.Create(stringReader)), AllegatoInseritoOut)
            Finally
                If stringReader IsNot Nothing Then
                    stringReader.Dispose()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Reports a failed save as False plus the caught exception instead of throwing.
        ''' </summary>
        Public Overridable Function SaveToFile(ByVal fileName As String, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            Try
                SaveToFile(fileName)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        Public Overridable Sub SaveToFile(ByVal fileName As String)
            Dim streamWriter As StreamWriter = Nothing
            Try
                Dim xmlString As String = Serialize()
                Dim xmlFile As FileInfo = New FileInfo(fileName)
                ' CreateText truncates an existing file. Once this line runs, the old content is
                ' gone, even if the write that follows fails.
                streamWriter = xmlFile.CreateText()
                streamWriter.WriteLine(xmlString)
                streamWriter.Close()
            Finally
                If streamWriter IsNot Nothing Then
                    streamWriter.Dispose()
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Returns True only when the file was both read and parsed. A failure in either step gives
        ''' False.
        ''' </summary>
        Public Overloads Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As AllegatoInseritoOut, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            obj = Nothing
            Try
                obj = LoadFromFile(fileName)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        Public Overloads Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As AllegatoInseritoOut) As Boolean
            Dim exception As System.Exception = Nothing
            Return LoadFromFile(fileName, obj, exception)
        End Function

        ''' <summary>
        ''' StreamReader reads the bytes as UTF-8 unless a byte order mark says otherwise. All
        ''' parsing is left to Deserialize.
        ''' </summary>
        Public Overloads Shared Function LoadFromFile(ByVal fileName As String) As AllegatoInseritoOut
            Dim file As FileStream = Nothing
            Dim sr As StreamReader = Nothing
            Try
                file = New FileStream(fileName, FileMode.Open, FileAccess.Read)
                sr = New StreamReader(file)
                Dim xmlString As String = sr.ReadToEnd()
                sr.Close()
                file.Close()
                Return Deserialize(xmlString)
            Finally
                ' On the normal path both objects are already closed. These disposals only release
                ' the handle after an open or read error, and the order between them does not
                ' matter.
                If file IsNot Nothing Then
                    file.Dispose()
                End If
                If sr IsNot Nothing Then
                    sr.Dispose()
                End If
            End Try
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Wraps a list of RegistroOut records so a whole set can make the same string and file round
    ''' trip. Each item is written with the same element layout RegistroOut uses on its own.
    ''' </summary>
    <ComVisible(False)> _
    Public Class ArrayOfRegistroOut

        ''' <summary>
        ''' The constructor fills this field, so Registro is not Nothing on a new object. The setter
        ''' can still replace it with another list, or with Nothing.
        ''' </summary>
        Private registroField As List(Of RegistroOut)
        Private Shared sSerializer As XmlSerializer

        Public Sub New()
            ' Starting with an empty list lets callers add records right away without creating a
            ' list first.
            registroField = New List(Of RegistroOut)()
        End Sub

#Region "Properties"

        '''<summary>
        '''Registro
        '''</summary>
        Public Property Registro As List(Of RegistroOut)
            Get
                ' Returns the stored list itself, not a copy. Items added or removed through it
                ' show up in the next Serialize.
                Return registroField
            End Get
            Set(value As List(Of RegistroOut))
                registroField = value
            End Set
        End Property

        ''' <summary>
        ''' This serializer handles the RegistroOut items as part of the wrapper. RegistroOut's own
        ''' cached serializer is not used here.
        ''' </summary>
        Private Shared ReadOnly Property Serializer As XmlSerializer
            Get
                If sSerializer Is Nothing Then
                    sSerializer = New XmlSerializer(GetType(ArrayOfRegistroOut))
                End If
                Return sSerializer
            End Get
        End Property

#End Region

#Region "Serialize/Deserialize"

        ''' <summary>
        ''' Produces an ArrayOfRegistroOut root element with a Registro element inside it. Registro
        ''' holds one RegistroOut element per list item, in list order, so two records give two
        ''' RegistroOut children.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim streamReader As StreamReader = Nothing
            Dim memoryStream As MemoryStream = Nothing
            Try
                memoryStream = New MemoryStream()
                Serializer.Serialize(memoryStream, Me)
                memoryStream.Seek(0, SeekOrigin.Begin)
                streamReader = New StreamReader(memoryStream)
                Return streamReader.ReadToEnd()
            Finally
                If streamReader IsNot Nothing Then
                    streamReader.Dispose()
                End If
                If memoryStream IsNot Nothing Then
                    memoryStream.Dispose()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Follows the same contract as the single-record wrapper: outputs are reset, then filled
        ''' either with the list object or with the error.
        ''' </summary>
        Public Overloads Shared Function Deserialize(ByVal xml As String, ByRef obj As ArrayOfRegistroOut, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            obj = Nothing
            Try
                obj = Deserialize(xml)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        Public Overloads Shared Function Deserialize(ByVal xml As String, ByRef obj As ArrayOfRegistroOut) As Boolean
            Dim exception As System.Exception = Nothing
            Return Deserialize(xml, obj, exception)
        End Function

        ''' <summary>
        ''' A document whose root is RegistroOut, not ArrayOfRegistroOut, is rejected. A single
        ''' record and a list cannot be read in place of each other.
        ''' </summary>
        Public Overloads Shared Function Deserialize(ByVal xml As String) As ArrayOfRegistroOut
            Dim stringReader As StringReader = Nothing
            Try
                stringReader = New StringReader(xml)
                Return CType(Serializer.Deserialize(XmlReader.Create(stringReader)), ArrayOfRegistroOut)
            Finally
                If stringReader IsNot Nothing Then
                    stringReader.Dispose()
                End If
            End Try
        End Function

        Public Overridable Function SaveToFile(ByVal fileName As String, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            Try
                SaveToFile(fileName)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' The whole list is serialized into one string before the file is created, so the memory
        ''' used grows with the number of records.
        ''' </summary>
        Public Overridable Sub SaveToFile(ByVal fileName As String)
            Dim streamWriter As StreamWriter = Nothing
            Try
                Dim xmlString As String = Serialize()
                Dim xmlFile As FileInfo = New FileInfo(fileName)
                streamWriter = xmlFile.CreateText()
                streamWriter.WriteLine(xmlString)
                streamWriter.Close()
            Finally
                If streamWriter IsNot Nothing Then
                    streamWriter.Dispose()
                End If
            End Try
        End Sub

        ''' <summary>
        ''' A parse failure on any single item fails the whole load. No partial list is returned.
        ''' </summary>
        Public Overloads Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As ArrayOfRegistroOut, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            obj = Nothing
            Try
                obj = LoadFromFile(fileName)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        Public Overloads Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As ArrayOfRegistroOut) As Boolean
            Dim exception As System.Exception = Nothing
            Return LoadFromFile(fileName, obj, exception)
        End Function

        ''' <summary>
        ''' On success, returns a new wrapper whose list holds the records in the order they appear
        ''' in the document.
        ''' </summary>
        Public Overloads Shared Function LoadFromFile(ByVal fileName As String) As ArrayOfRegistroOut
            Dim file As FileStream = Nothing
            Dim sr As StreamReader = Nothing
            Try
                file = New FileStream(fileName, FileMode.Open, FileAccess.Read)
                sr = New StreamReader(file)
                Dim xmlString As String = sr.ReadToEnd()
                sr.Close()
                file.Close()
                Return Deserialize(xmlString)
            Finally
                If file IsNot Nothing Then
                    file.Dispose()
                End If
                If sr IsNot Nothing Then
                    sr.Dispose()
                End If
            End Try
        End Function

#End Region

    End Class

    ''' <summary>
    ''' The same list wrapper as ArrayOfRegistroOut, for AllegatoInseritoOut items. The items are
    ''' grouped under an Allegato element inside an ArrayOfAllegatoInseritoOut root.
    ''' </summary>
    <ComVisible(False)> _
    Public Class ArrayOfAllegatoInseritoOut

        ''' <summary>
        ''' Holds the items in insertion order. That order is kept in the XML, and a later load
        ''' restores it.
        ''' </summary>
        Private allegatoField As List(Of AllegatoInseritoOut)
        Private Shared sSerializer As XmlSerializer

        Public Sub New()
            ' Created empty, so Allegato can be used with Add immediately after construction.
            allegatoField = New List(Of AllegatoInseritoOut)()
        End Sub

#Region "Properties"

        '''<summary>
        '''Allegato
        '''</summary>
        Public Property Allegato As List(Of AllegatoInseritoOut)
            Get
                ' Callers get the stored list by reference. Changes made through it affect this
                ' object directly.
                Return allegatoField
            End Get
            Set(value As List(Of AllegatoInseritoOut))
                allegatoField = value
            End Set
        End Property

        Private Shared ReadOnly Property Serializer As XmlSerializer
            Get
                If sSerializer Is Nothing Then
                    ' Built for the wrapper type, and covers the nested AllegatoInseritoOut items
                    ' as well.
                    sSerializer = New XmlSerializer(GetType(ArrayOfAllegatoInseritoOut))
                End If
                Return sSerializer
            End Get
        End Property

#End Region

#Region "Serialize/Deserialize"

        ''' <summary>
        ''' Serializes the wrapper together with every item in the list in one pass, into a single
        ''' in-memory stream.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim streamReader As StreamReader = Nothing
            Dim memoryStream As MemoryStream = Nothing
            Try
                memoryStream = New MemoryStream()
                Serializer.Serialize(memoryStream, Me)
                memoryStream.Seek(0, SeekOrigin.Begin)
                streamReader = New StreamReader(memoryStream)
                Return streamReader.ReadToEnd()
            Finally
                If streamReader IsNot Nothing Then
                    streamReader.Dispose()
                End If
                If memoryStream IsNot Nothing Then
                    memoryStream.Dispose()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Returns False, with the exception set, for malformed XML, a wrong root element or any
        ''' item value outside its numeric range.
        ''' </summary>
        Public Overloads Shared Function Deserialize(ByVal xml As String, ByRef obj As ArrayOfAllegatoInseritoOut, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            obj = Nothing
            Try
                obj = Deserialize(xml)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        Public Overloads Shared Function Deserialize(ByVal xml As String, ByRef obj As ArrayOfAllegatoInseritoOut) As Boolean
            Dim exception As System.Exception = Nothing
            Return Deserialize(xml, obj, exception)
        End Function

        ''' <summary>
        ''' The throwing form behind both Boolean overloads and LoadFromFile. Errors from the
        ''' serializer reach the caller unchanged.
        ''' </summary>
        Public Overloads Shared Function Deserialize(ByVal xml As String) As ArrayOfAllegatoInseritoOut
            Dim stringReader As StringReader = Nothing
            Try
                stringReader = New StringReader(xml)
                Return CType(Serializer.Deserialize(XmlReader.Create(stringReader)), ArrayOfAllegatoInseritoOut)
            Finally
                If stringReader IsNot Nothing Then
                    stringReader.Dispose()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Calls the overridable one-argument SaveToFile, so an override of that method is what
        ''' actually runs inside this try block.
        ''' </summary>
        Public Overridable Function SaveToFile(ByVal fileName As String, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            Try
                SaveToFile(fileName)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Builds the full XML text first, then replaces the file's content with that text and a
        ''' trailing line break.
        ''' </summary>
        Public Overridable Sub SaveToFile(ByVal fileName As String)
            Dim streamWriter As StreamWriter = Nothing
            Try
                Dim xmlString As String = Serialize()
                Dim xmlFile As FileInfo = New FileInfo(fileName)
                streamWriter = xmlFile.CreateText()
                streamWriter.WriteLine(xmlString)
                streamWriter.Close()
            Finally
                If streamWriter IsNot Nothing Then
                    streamWriter.Dispose()
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Clears both outputs before trying, so stale values from an earlier call never survive a
        ''' failure.
        ''' </summary>
        Public Overloads Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As ArrayOfAllegatoInseritoOut, ByRef exception As System.Exception) As Boolean
            exception = Nothing
            obj = Nothing
            Try
                obj = LoadFromFile(fileName)
                Return True
            Catch ex As System.Exception
                exception = ex
                Return False
            End Try
        End Function

        Public Overloads Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As ArrayOfAllegatoInseritoOut) As Boolean
            Dim exception As System.Exception = Nothing
            Return LoadFromFile(fileName, obj, exception)
        End Function

        ''' <summary>
        ''' Reads the whole file, then hands the text to Deserialize. The result reflects the file's
        ''' content at the moment it was read.
        ''' </summary>
        Public Overloads Shared Function LoadFromFile(ByVal fileName As String) As ArrayOfAllegatoInseritoOut
            Dim file As FileStream = Nothing
            Dim sr As StreamReader = Nothing
            Try
                file = New FileStream(fileName, FileMode.Open, FileAccess.Read)
                sr = New StreamReader(file)
                Dim xmlString As String = sr.ReadToEnd()
                ' Closing here releases the file before parsing begins. Parsing errors then
                ' propagate while no handle is held.
                sr.Close()
                file.Close()
                Return Deserialize(xmlString)
            Finally
                If file IsNot Nothing Then
                    file.Dispose()
                End If
                If sr IsNot Nothing Then
                    sr.Dispose()
                End If
            End Try
        End Function

#End Region

    End Class

End Namespace 'BravoNor.PelbelixSoap
