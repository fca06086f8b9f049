' Defines the object that an OpenID Connect discovery document is read into, and it keeps only the
' token endpoint. Json.NET matches JSON keys to property names by default, so token_endpoint is
' filled and every other key in the sample below is ignored. A new discovery field can be read by
' adding a property named exactly like its key.
Imports VB = Microsoft.VisualBasic

Imports System.io
Imports Newtonsoft.Json

''' <summary>
''' ComVisible(False) keeps this class out of the COM type library, so COM callers cannot create or
''' see it, unlike ZaldenoWS, which is exposed through ComClass.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Public Class Json_AlboSmart_OIDCconfig_Redux

    ' {
    '  "authorization_endpoint": "https://cosmoa.cosmoo.it/realms/global/protocol/openid-connect/auth",
    '  "device_authorization_endpoint": "https://cosmoa.cosmoo.it/realms/global/protocol/openid-connect/auth/device",
    '  "token_endpoint": "https://cosmoa.cosmoo.it/realms/global/protocol/openid-connect/token",
    '  "userinfo_endpoint": "https://cosmoa.cosmoo.it/realms/global/protocol/openid-connect/userinfo",
    '  "introspection_endpoint": "https://cosmoa.cosmoo.it/realms/global/protocol/openid-connect/token/introspect",
    '  "end_session_endpoint": "https://cosmoa.cosmoo.it/realms/global/protocol/openid-connect/logout",
    '  "jwks_uri": "https://cosmoa.cosmoo.it/realms/global/protocol/openid-connect/certs",
    '  "check_session_iframe": "https://cosmoa.cosmoo.it/realms/global/protocol/openid-connect/login-status-iframe.html",
    '  "grant_types_supported": [
    '      "authorization_code",
    '      "implicit",
    '      "refresh_token",
    '      "password",
    '      "client_credentials",
    '      "urn:ietf:params:oauth:grant-type:device_code"
    '  ],
    '  ....
    '}

    Public Property token_endpoint As String

End Class
