''' <summary>
''' Log degli errori e dei messaggi: ogni voce, aggiunta al file LogFile (VB56UtilsDotNet.log nella
''' cartella temporanea), comincia con data e ora; quella di un errore occupa piu' righe (descrizione,
''' messaggio e, se chiesto, eccezioni interne e stack).
''' </summary>
Public Class ErrorLog
    Public Shared ReadOnly LogFile As String = Path.Combine(Path.GetTempPath(), "VB56UtilsDotNet.log")
    Private Shared ReadOnly mLock As New Object

    ''' <summary>
    ''' Nome del metodo pFrames livelli sopra il chiamante (2, da ManageError, il metodo pubblico che ha fallito).
    ''' </summary>
    Public Shared Function GetMethodName(ByVal pFrames As Integer) As String
        Dim frame As New Diagnostics.StackFrame(pFrames, False)
        Dim method As Reflection.MethodBase = frame.GetMethod()
        If method Is Nothing Then Return ""
        Return method.Name
    End Function

    ''' <summary>
    ''' Testo completo dell'eccezione, delle eccezioni interne e dei loro stack.
    ''' </summary>
    Public Shared Function GetFullExceptionErrorDump(ByVal ex As Exception) As String
        Dim sb As New StringBuilder
        Dim level As Integer = 0
        Do While ex IsNot Nothing
            sb.AppendLine(New String(">"c, level) & ex.GetType().FullName & ": " & ex.Message)
            If ex.StackTrace IsNot Nothing Then sb.AppendLine(ex.StackTrace)
            ex = ex.InnerException
            level += 1
        Loop
        Return sb.ToString()
    End Function

    Public Shared Sub Log(ByVal ex As Exception, ByVal pDescription As String, ByVal pLogAllStack As Boolean)
        Dim text As String = If(pLogAllStack, GetFullExceptionErrorDump(ex), ex.Message)
        If pDescription <> "" Then text = pDescription & Environment.NewLine & text
        LogMessage2("ERROR " & text, True)
    End Sub

    Public Shared Sub LogMessage(ByVal pTitle As String, ByVal pDescription As String)
        LogMessage2(pTitle & If(pDescription <> "", " - " & pDescription, ""), True)
    End Sub

    Public Shared Sub LogMessage2(ByVal pText As String, ByVal pIncludeDateTime As Boolean)
        If pIncludeDateTime Then pText = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & pText
        SyncLock mLock
            File.AppendAllText(LogFile, pText & Environment.NewLine)
        End SyncLock
    End Sub
End Class
