' Replacement of the commercial Chilkat .NET library (no registry serves it), written for the ten
' types that the BravoNor wrappers (004_BravoNor/src/ChilKatDotNet*.vb, ChilkatDotNet*.vb) call, with
' only the members they call. The work is handed on to MailKit/MimeKit (SMTP, POP3, IMAP, MIME),
' FluentFTP (FTP), System.Security.Cryptography and BouncyCastle (crypto) and HtmlAgilityPack (MHT).
' What would outgrow its callers (S/MIME and CMS signing, SSH tunnels, asynchronous transfers, tree
' synchronisation, MODE Z and the like) fails honestly: False or Nothing, LastMethodSuccess False and
' LastErrorText saying that this replacement does not support it. UnlockComponent accepts no code.
' This file holds the helpers the ten types share; they live outside namespace Chilkat.
Imports System.Runtime.CompilerServices

Namespace Global.ChilkatInterno

    ''' <summary>Outcome of the last call of one object: LastMethodSuccess, LastErrorText, debug log.</summary>
    Friend Class Esito
        Public Successo As Boolean = True
        Public Testo As String = ""
        Public DebugLogFilePath As String = ""
        Public VerboseLogging As Boolean

        Public ReadOnly Property Html As String
            Get
                Return "<html><body><pre>" & Net.WebUtility.HtmlEncode(Testo) & "</pre></body></html>"
            End Get
        End Property

        Public ReadOnly Property Xml As String
            Get
                Return "<ChilkatLog>" & Security.SecurityElement.Escape(Testo) & "</ChilkatLog>"
            End Get
        End Property

        Public Sub Ok()
            Successo = True
            Testo = ""
        End Sub

        Public Function Errore(Of T)(testoErrore As String, Optional valore As T = Nothing, <CallerMemberName> Optional metodo As String = "") As T
            Successo = False
            Testo = metodo & ": " & testoErrore
            If VerboseLogging AndAlso DebugLogFilePath <> "" Then File.AppendAllText(DebugLogFilePath, Testo & vbCrLf)
            Return valore
        End Function

        Public Function Fallito(testoErrore As String, <CallerMemberName> Optional metodo As String = "") As Boolean
            Return Errore(Of Boolean)(testoErrore, False, metodo)
        End Function

        Public Function NonSupportato(Of T)(Optional valore As T = Nothing, <CallerMemberName> Optional metodo As String = "") As T
            Return Errore(Of T)("not supported by this replacement of the Chilkat library.", valore, metodo)
        End Function

        Public Sub Rifiuta(<CallerMemberName> Optional metodo As String = "")
            NonSupportato(Of Boolean)(False, metodo)
        End Sub

        ''' <summary>Runs one call: success when it returns, the exception's messages in LastErrorText when it throws.</summary>
        Public Function Fai(Of T)(azione As Func(Of T), Optional seErrore As T = Nothing, <CallerMemberName> Optional metodo As String = "") As T
            Try
                Ok()
                Return azione()
            Catch ex As Exception
                Dim testoErrore = ex.Message
                Dim interna = ex.InnerException
                While interna IsNot Nothing
                    testoErrore &= " " & interna.Message
                    interna = interna.InnerException
                End While
                Return Errore(Of T)(testoErrore, seErrore, metodo)
            End Try
        End Function

        Public Function Fai(azione As Action, <CallerMemberName> Optional metodo As String = "") As Boolean
            Return Fai(Function()
                           azione()
                           Return True
                       End Function, False, metodo)
        End Function

        Public Function SalvaErrore(percorso As String) As Boolean
            Try
                File.WriteAllText(percorso, Testo)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>The licence check stays in force: no code is accepted and none is made.</summary>
        Public Function Sblocca() As Boolean
            Return Fallito("this replacement of the Chilkat library accepts no unlock code; the other members work without it.", "UnlockComponent")
        End Function

        Public Shared ReadOnly Property Versione As String
            Get
                Return GetType(Esito).Assembly.GetName().Version.ToString()
            End Get
        End Property
    End Class

End Namespace
