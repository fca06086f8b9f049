Imports System.ServiceModel

Namespace ObviDexVelvizoCaricaDoc
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ObviDexVelvizoCaricaDoc.ICaricaDocumenti")>  _
    Public Interface ICaricaDocumenti
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ICaricaDocumenti/CaricaQuoteIscrittiRiscossiEregistrati", ReplyAction:="http://tempuri.org/ICaricaDocumenti/CaricaQuoteIscrittiRiscossiEregistratiResponse")>  _
        Function CaricaQuoteIscrittiRiscossiEregistrati(ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal CodiceFiscale As String, ByVal DataVersamento As System.Nullable(Of Date), ByVal Importo As System.Nullable(Of Decimal), ByVal Anno As System.Nullable(Of Integer), ByVal DataScadenza As System.Nullable(Of Date), ByVal Causale As String) As Boolean
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ICaricaDocumenti/CaricaFileQuote", ReplyAction:="http://tempuri.org/ICaricaDocumenti/CaricaFileQuoteResponse")>  _
        Function CaricaFileQuote(ByRef errore As String, ByVal utente As String, ByVal password As String, ByVal codiceFiscale As String, ByVal nomeFile As String, ByVal bufferFile() As Byte) As Boolean
    End Interface
    
End Namespace
