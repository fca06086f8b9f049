Option Strict Off
Option Explicit On


Namespace ObviDexVelvizoCaricaDoc
    
    ''' <summary>
    ''' Proxy for ICaricaDocumenti of this service, which holds only the 9-argument
    ''' CaricaQuoteIscrittiRiscossiEregistrati and CaricaFileQuote.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CaricaDocumentiClient
        Inherits System.ServiceModel.ClientBase(Of VB56Webservice.ObviDexVelvizoCaricaDoc.ICaricaDocumenti)
        Implements VB56Webservice.ObviDexVelvizoCaricaDoc.ICaricaDocumenti
        
        ''' <summary>
        ''' Uses the single endpoint in the config file whose contract matches this client. WCF
        ''' throws InvalidOperationException if the config holds no such endpoint or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the endpoint element by its name attribute. Several endpoints for the same
        ''' contract can then live in the config, and each caller chooses one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding and behaviors of the named endpoint but replaces its address. The
        ''' string is turned into an EndpointAddress, so a malformed address throws while the client
        ''' is being constructed.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the caller builds the EndpointAddress, so it can also
        ''' carry an identity or headers that a bare string cannot.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the endpoint entirely in code, with nothing read from the config file. Limits
        ''' such as the maximum message size therefore come only from the binding passed in.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' DataScadenza and Causale follow Anno, in that order.
        ''' </summary>
        Public Function CaricaQuoteIscrittiRiscossiEregistrati(<System.Runtime.InteropServices.OutAttribute()> ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal CodiceFiscale As String, ByVal DataVersamento As System.Nullable(Of Date), ByVal Importo As System.Nullable(Of Decimal), ByVal Anno As System.Nullable(Of Integer), ByVal DataScadenza As System.Nullable(Of Date), ByVal Causale As String) As Boolean Implements VB56Webservice.ObviDexVelvizoCaricaDoc.ICaricaDocumenti.CaricaQuoteIscrittiRiscossiEregistrati
            ' Forwards the arguments to the channel in contract order and returns its Boolean
            ' unchanged. Because errore is passed ByRef, the value the channel writes comes back
            ' to the caller. Exceptions from the channel are not caught here.
            Return MyBase.Channel.CaricaQuoteIscrittiRiscossiEregistrati(errore, utente, password, CodiceFiscale, DataVersamento, Importo, Anno, DataScadenza, Causale)
        End Function
        
        ''' <summary>
        ''' The whole file goes in one message as a byte array. Its size is limited by what the
        ''' binding and the service accept.
        ''' </summary>
        Public Function CaricaFileQuote(<System.Runtime.InteropServices.OutAttribute()> ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal codiceFiscale As String, ByVal nomeFile As String, ByVal bufferFile() As Byte) As Boolean Implements VB56Webservice.ObviDexVelvizoCaricaDoc.ICaricaDocumenti.CaricaFileQuote
            ' Adds nothing of its own over the channel call. Any check on nomeFile, or on an empty
            ' or Nothing bufferFile, happens at the service if it happens anywhere, and the
            ' outcome comes back through the Boolean and errore.
            Return MyBase.Channel.CaricaFileQuote(errore, utente, password, codiceFiscale, nomeFile, bufferFile)
        End Function
    End Class
End Namespace
