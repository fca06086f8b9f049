' Holds the token response of an OAuth 2.0 token request. The property names match the JSON keys,
' so Json.NET fills them by name without attributes.
Imports VB = Microsoft.VisualBasic

Imports System.io
Imports Newtonsoft.Json

<System.Runtime.InteropServices.ComVisible(False)>
Public Class Json_AlboSmart_AuthInfo

    ' {
    '      "access_token": "eyJhbGciOi...",
    '      "expires_in": 600,
    '      "refresh_expires_in": 1800,
    '      "token_type": "Bearer",
    '      "notbeforepolicy": 0,
    '      "scope": "cosmoo_pa_api cosmoo_client"
    '  }

    Public Property access_token As String
    ''' <summary>
    ''' The value is in seconds, as OAuth 2.0 token responses define it, so the sample's 600 means
    ''' ten minutes.
    ''' </summary>
    Public Property expires_in As Integer
    Public Property refresh_expires_in As Integer
    Public Property token_type As String
    Public Property notbeforepolicy As Integer
    Public Property scope As String

End Class
