''' <summary>
''' Info sulla versione della dll VB56UtilsDotNet
''' </summary>
Public Class VB56UtilsDotNet
    ''' <summary>
    ''' A fixed literal, as in the other parts; change it by hand.
    ''' </summary>
    Public Function GetVersion() As String
        Return "1.0.0.0"
    End Function
End Class
