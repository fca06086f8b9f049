' Reports a fixed version string for this library and, through a new VB56UtilsDotNet instance,
' that library's own version.
Imports VB56UtilsDotNet
Public Class VB56WebserviceInfo
    Public Function GetVersion() As String
        Return "1.0.0.0"
    End Function
    Public Function GetVersionVB56UtilsDotNet() As String
        Dim oVB56UtilsDotNet As VB56UtilsDotNet.VB56UtilsDotNet = New VB56UtilsDotNet.VB56UtilsDotNet
        Return oVB56UtilsDotNet.GetVersion()
    End Function
End Class
