' SAP integration stand-in (not the real SAP service): takes the bare XML POSTs of SapWS under
' <base>AnagraficheClienti (INT01, customer master) and <base>ProcessoDiFatturazione (INT03,
' invoice posting) with Basic authentication over a table of users. Customers are kept in memory
' by business partner number; an invoice is booked only when its lines balance. Refusals are a
' non-2xx status with the reason as plain text, as SapWS reports them.
Imports System.Globalization
Imports System.Net
Imports System.Text

Public Class SapStandIn
    Inherits HttpStandIn

    ''' <summary>User name and password of each account the service accepts.</summary>
    Public ReadOnly Utenti As New Dictionary(Of String, String) From {{"sapuser", "sappassword"}}

    Private ReadOnly mClienti As New Dictionary(Of String, XElement)
    Private ReadOnly mBpPerCodiceEsterno As New Dictionary(Of String, String)
    Private ReadOnly mDocumenti As New Dictionary(Of String, XElement)
    Private mUltimoBp As Long = 2000000
    Private mUltimoDocumento As Long = 1900000000

    ''' <summary>The stored AnagraficaClienti of a business partner, Nothing if none.</summary>
    Public Function Cliente(ByVal pBusinessPartner As String) As XElement
        SyncLock mClienti
            Return If(mClienti.ContainsKey(pBusinessPartner), mClienti(pBusinessPartner), Nothing)
        End SyncLock
    End Function

    Protected Overrides Sub Handle(ByVal pCtx As HttpListenerContext)
        If Not Autenticato(pCtx.Request.Headers("Authorization")) Then
            pCtx.Response.AddHeader("WWW-Authenticate", "Basic realm=""SAP""")
            Reply(pCtx, 401, "text/plain", "Utente o password non validi")
            Return
        End If
        Dim servizio As String = pCtx.Request.Url.AbsolutePath.TrimEnd("/"c)
        servizio = servizio.Substring(servizio.LastIndexOf("/"c) + 1)
        If pCtx.Request.HttpMethod <> "POST" OrElse (servizio <> "AnagraficheClienti" AndAlso servizio <> "ProcessoDiFatturazione") Then
            Reply(pCtx, 404, "text/plain", "Servizio inesistente: " & pCtx.Request.HttpMethod & " " & pCtx.Request.Url.AbsolutePath)
            Return
        End If

        Dim int01 As Boolean = (servizio = "AnagraficheClienti")
        Dim radice As XElement = XDocument.Parse(ReadBody(pCtx)).Root
        If radice.Name.LocalName <> If(int01, "AnagraficaClienti", servizio) Then
            Reply(pCtx, 500, "text/plain", "Messaggio non valido: radice " & radice.Name.LocalName)
            Return
        End If
        Dim esito As String() = If(int01, Anagrafica(radice), Fattura(radice))
        If esito(0) <> "S" Then
            Reply(pCtx, 500, "text/plain", esito(1))
            Return
        End If
        Dim item As New XElement("item", New XElement("ReturnCode", esito(0)), New XElement("ReturnMessage", esito(1)))
        If int01 Then
            item.Add(New XElement("BusinessPartner", esito(2)), New XElement("CodiceEsterno", esito(3)))
        Else
            item.Add(New XElement("Document", esito(2)))
        End If
        Dim risposta As New XElement(radice.Name.LocalName & "_Response", item)
        Reply(pCtx, 200, "text/xml", "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf & risposta.ToString())
    End Sub

    Private Function Autenticato(ByVal pHeader As String) As Boolean
        If pHeader Is Nothing OrElse Not pHeader.StartsWith("Basic ", StringComparison.OrdinalIgnoreCase) Then Return False
        Dim credenziali As String
        Try
            credenziali = Encoding.UTF8.GetString(Convert.FromBase64String(pHeader.Substring(6).Trim()))
        Catch ex As FormatException
            Return False
        End Try
        Dim i As Integer = credenziali.IndexOf(":"c)
        If i < 0 Then Return False
        Dim utente As String = credenziali.Substring(0, i)
        Return Utenti.ContainsKey(utente) AndAlso Utenti(utente) = credenziali.Substring(i + 1)
    End Function

    ''' <summary>
    ''' INT01: an empty CodiceBp with TipoOperazione "C" creates a customer under a new business
    ''' partner number; a CodiceBp updates that customer. Returns {code, message, BP, CodcliEsterno}.
    ''' </summary>
    Private Function Anagrafica(ByVal pRadice As XElement) As String()
        Dim dg As XElement = pRadice.Element("DatiGeneraliObbligatori")
        If dg Is Nothing Then Return {"E", "DatiGeneraliObbligatori mancanti"}
        Dim mancanti As String = String.Join(", ", {"CategBp", "GruppoBp", "Name1", "Country"}.Where(Function(n) Trim(dg.Element(n)?.Value) = ""))
        If mancanti <> "" Then Return {"E", "Campi obbligatori mancanti: " & mancanti}
        Dim bp As String = Trim(dg.Element("CodiceBp")?.Value)
        Dim codEsterno As String = Trim(dg.Element("CodcliEsterno")?.Value)
        Dim messaggio As String
        SyncLock mClienti
            If bp <> "" Then
                If Not mClienti.ContainsKey(bp) Then Return {"E", "Business partner " & bp & " inesistente"}
                messaggio = "Business partner " & bp & " aggiornato"
            ElseIf Trim(dg.Element("TipoOperazione")?.Value) = "C" Then
                If codEsterno <> "" AndAlso mBpPerCodiceEsterno.ContainsKey(codEsterno) Then
                    Return {"E", "Cliente " & codEsterno & " gia' presente con business partner " & mBpPerCodiceEsterno(codEsterno)}
                End If
                mUltimoBp += 1
                bp = mUltimoBp.ToString()
                messaggio = "Business partner " & bp & " creato"
            Else
                Return {"E", "TipoOperazione '" & dg.Element("TipoOperazione")?.Value & "' non gestita senza CodiceBp"}
            End If
            mClienti(bp) = pRadice
            If codEsterno <> "" Then mBpPerCodiceEsterno(codEsterno) = bp
        End SyncLock
        Return {"S", messaggio, bp, codEsterno}
    End Function

    ''' <summary>
    ''' INT03: every line (an element with a Wrbtr child) adds its Wrbtr and VatAmount, amounts with
    ''' SAP's trailing minus; the document is booked only when the total is zero. Returns {code,
    ''' message, document number}.
    ''' </summary>
    Private Function Fattura(ByVal pRadice As XElement) As String()
        If pRadice.Element("Testata") Is Nothing Then Return {"E", "Testata mancante"}
        Dim righe As List(Of XElement) = pRadice.Descendants().Where(Function(e) e.Element("Wrbtr") IsNot Nothing).ToList()
        If righe.Count = 0 Then Return {"E", "Documento senza posizioni"}
        Dim saldo As Decimal = righe.Sum(Function(r) Importo(r.Element("Wrbtr").Value) + Importo(r.Element("VatAmount")?.Value))
        If saldo <> 0 Then Return {"E", "Documento non bilanciato: saldo " & saldo.ToString(CultureInfo.InvariantCulture)}
        SyncLock mDocumenti
            mUltimoDocumento += 1
            mDocumenti(mUltimoDocumento.ToString()) = pRadice
            Return {"S", "Documento registrato", mUltimoDocumento.ToString()}
        End SyncLock
    End Function

    ''' <summary>"100.00-" is -100; an empty amount is zero; a comma counts as the decimal point.</summary>
    Private Shared Function Importo(ByVal pTesto As String) As Decimal
        Dim t As String = Trim(pTesto).Replace(",", ".")
        If t = "" Then Return 0
        Dim negativo As Boolean = t.EndsWith("-")
        Dim valore As Decimal
        If Not Decimal.TryParse(t.TrimEnd("-"c), NumberStyles.Number, CultureInfo.InvariantCulture, valore) Then
            Throw New FormatException("Importo non valido: " & pTesto)
        End If
        Return If(negativo, -valore, valore)
    End Function
End Class
