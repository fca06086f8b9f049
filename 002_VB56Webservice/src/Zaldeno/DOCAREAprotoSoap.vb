Option Strict Off
Option Explicit On

Namespace Zaldeno
    ''' <summary>
    ''' ConfigurationName must match the contract attribute of the endpoint in the config file.
    ''' Renaming the interface does not change it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="Zaldeno.DOCAREAprotoSoap")>  _
    Public Interface DOCAREAprotoSoap
        
        ''' <summary>
        ''' Action is the SOAP action sent for this operation, and ReplyAction "*" accepts a reply
        ''' with any action. XmlSerializerFormat serializes the messages with XmlSerializer and,
        ''' with SupportFaults, the fault details too. The same holds for every operation below.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetVersion", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetVersion() As String
        
        ''' <summary>
        ''' With XmlSerializerFormat, parameter names become the element names inside the request
        ''' wrapper. Renaming strCodEnte, strUserName or strPassword therefore changes the message,
        ''' not just the VB code.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/Login", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function Login(ByVal strCodEnte As String, ByVal strUserName As String, ByVal strPassword As String) As VB56Webservice.Zaldeno.LoginRet
        
        ''' <summary>
        ''' Same shape as Login, with strCodFiscale in place of strUserName; both return LoginRet.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LoginFedera", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function LoginFedera(ByVal strCodEnte As String, ByVal strCodFiscale As String, ByVal strPassword As String) As VB56Webservice.Zaldeno.LoginRet
        
        ''' <summary>
        ''' Almost every operation from here on takes strDST, and LogOut takes nothing else.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/Inserimento", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function Inserimento(ByVal strUserName As String, ByVal strDST As String) As VB56Webservice.Zaldeno.InserimentoRet
        
        ''' <summary>
        ''' Attachments travel as base64 strings, four characters for every three bytes: a
        ''' 3,000-byte file becomes 4,000 characters.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InserimentoBase64", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InserimentoBase64(ByVal strUserName As String, ByVal strDST As String, ByVal AttachmentBase64 As String) As VB56Webservice.Zaldeno.InserimentoRet
        
        ''' <summary>
        ''' segnaturaXMLbase64 is the XML encoded as base64, not raw XML text.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ProtocollazioneBase64", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ProtocollazioneBase64(ByVal strUserName As String, ByVal strDST As String, ByVal segnaturaXMLbase64 As String) As VB56Webservice.Zaldeno.ProtocollazioneRet
        
        ''' <summary>
        ''' Has the same parameters as ProtocollazioneBase64 minus segnaturaXMLbase64, and the same
        ''' return type, ProtocollazioneRet.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/Protocollazione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function Protocollazione(ByVal strUserName As String, ByVal strDST As String) As VB56Webservice.Zaldeno.ProtocollazioneRet
        
        ''' <summary>
        ''' Here strDST comes before CodiceRepertorio; in RegistrazioneRepertorio it comes after.
        ''' All are strings, so a swapped call still compiles.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RegistrazioneRepertorioBase64", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RegistrazioneRepertorioBase64(ByVal strUserName As String, ByVal strDST As String, ByVal CodiceRepertorio As String, ByVal segnaturaXMLbase64 As String) As VB56Webservice.Zaldeno.ProtocollazioneRet
        
        ''' <summary>
        ''' strDST is last here, after CodiceRepertorio. RegistrazioneRepertorioBase64 uses the
        ''' other order.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RegistrazioneRepertorio", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RegistrazioneRepertorio(ByVal strUserName As String, ByVal CodiceRepertorio As String, ByVal strDST As String) As VB56Webservice.Zaldeno.ProtocollazioneRet
        
        ''' <summary>
        ''' Like GetVersion, this takes no strDST and no other argument, so it can be called before
        ''' Login.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/TestOpenOffice", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function TestOpenOffice() As String
        
        ''' <summary>
        ''' The only operation in this contract that returns a Boolean. Anno and Numero are plain
        ''' Integers, so an unset value goes out as 0 rather than being left out.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/TestInvioSegnalazioni", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function TestInvioSegnalazioni(ByVal Anno As Integer, ByVal Numero As Integer, ByVal strDST As String) As Boolean
        
        ''' <summary>
        ''' strDST is fifth, just before AllegatoBase64. The attachment element is named
        ''' AllegatoBase64 here but AttachmentBase64 in InserimentoBase64, so the two messages
        ''' differ on the wire even though both carry base64 text.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AggiungiDocumentoBase64", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function AggiungiDocumentoBase64(ByVal AnnoReg As Integer, ByVal NumeroReg As Integer, ByVal NomeFile As String, ByVal Descrizione As String, ByVal strDST As String, ByVal AllegatoBase64 As String) As VB56Webservice.Zaldeno.InserimentoRet
        
        ''' <summary>
        ''' The same parameters as AggiungiDocumentoBase64 without AllegatoBase64, so no file
        ''' content travels in this request. Both return InserimentoRet.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AggiungiDocumento2", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function AggiungiDocumento2(ByVal AnnoReg As Integer, ByVal NumeroReg As Integer, ByVal NomeFile As String, ByVal Descrizione As String, ByVal strDST As String) As VB56Webservice.Zaldeno.InserimentoRet
        
        ''' <summary>
        ''' Takes and returns message objects instead of separate arguments. The request type fixes
        ''' what goes on the wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AggiungiDocumento", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function AggiungiDocumento(ByVal request As VB56Webservice.Zaldeno.AggiungiDocumentoRequest) As VB56Webservice.Zaldeno.AggiungiDocumentoResponse
        
        ''' <summary>
        ''' Like AggiungiDocumento, this takes a request object and returns a response object, so
        ''' results are read from the response's members rather than from a return type such as
        ''' InserimentoRet.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AggiornaDocumento", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function AggiornaDocumento(ByVal request As VB56Webservice.Zaldeno.AggiornaDocumentoRequest) As VB56Webservice.Zaldeno.AggiornaDocumentoResponse
        
        ''' <summary>
        ''' Takes idDoc as well as AnnoReg and NumeroReg, three Integers in a row, so a swapped call
        ''' still compiles. The name and description parameters are nomeDoc and DescDoc here but
        ''' NomeFile and Descrizione in AggiungiDocumentoBase64, so their element names differ.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AggiornaDocumentoBase64", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function AggiornaDocumentoBase64(ByVal AnnoReg As Integer, ByVal NumeroReg As Integer, ByVal idDoc As Integer, ByVal nomeDoc As String, ByVal DescDoc As String, ByVal strDST As String, ByVal AllegatoBase64 As String) As VB56Webservice.Zaldeno.InserimentoRet
        
        ''' <summary>
        ''' FiltroTitolario is an object and may be Nothing, while FiltroUO is a string.
        ''' GetFascicoli takes exactly the same parameters but returns FascicoliRet instead of
        ''' RegistrazioniRet.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetRegistrazioni", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetRegistrazioni(ByVal FiltroUO As String, ByVal FiltroTitolario As VB56Webservice.Zaldeno.VoceTitolario, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioniRet
        
        ''' <summary>
        ''' Takes all its search conditions in one CriteriRicerca object, whose fields decide what
        ''' is sent. It returns the same RegistrazioniRet as GetRegistrazioni, so callers can read
        ''' both results the same way.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CercaRegistrazioni", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CercaRegistrazioni(ByVal Criteri As VB56Webservice.Zaldeno.CriteriRicerca, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioniRet
        
        ''' <summary>
        ''' GetRegistrazione and GetRegistrazione2 have the same parameters and return type. Only
        ''' the Action decides which service operation runs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetRegistrazione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetRegistrazione(ByVal Anno As Integer, ByVal Numero As Integer, ByVal Accetta As Boolean, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet
        
        ''' <summary>
        ''' Accetta is a plain Boolean, so it is always sent as true or false, here and in
        ''' GetRegistrazione.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetRegistrazione2", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetRegistrazione2(ByVal Anno As Integer, ByVal Numero As Integer, ByVal Accetta As Boolean, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet
        
        ''' <summary>
        ''' Returns RegistrazioneRet, the same type as GetRegistrazione, so the caller gets a
        ''' registration result back rather than a bare success flag.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ModificaFascicoloRegistrazione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ModificaFascicoloRegistrazione(ByVal Anno As Integer, ByVal Numero As Integer, ByVal NuovoFascicolo As VB56Webservice.Zaldeno.FascicoloNet, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet
        
        ''' <summary>
        ''' Titolo and Classe are plain Integers, so this call cannot send them as absent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetVociTitolario", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetVociTitolario(ByVal Titolo As Integer, ByVal Classe As Integer, ByVal strDST As String) As VB56Webservice.Zaldeno.VociTitolarioRet
        
        ''' <summary>
        ''' CreaFascicolo below has identical parameters and the same InserimentoRet return. Only
        ''' the Action decides which of the two operations runs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/VerificaFascicolo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function VerificaFascicolo(ByVal DatiFascicolo As VB56Webservice.Zaldeno.FascicoloNet, ByVal strDST As String) As VB56Webservice.Zaldeno.InserimentoRet
        
        ''' <summary>
        ''' Takes the same three parameters as GetRegistrazioni, in the same order.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetFascicoli", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetFascicoli(ByVal FiltroUO As String, ByVal FiltroTitolario As VB56Webservice.Zaldeno.VoceTitolario, ByVal strDST As String) As VB56Webservice.Zaldeno.FascicoliRet
        
        ''' <summary>
        ''' Returns FascicoloRet, singular, unlike the FascicoliRet of GetFascicoli.
        ''' includiDocInformali is a plain Boolean and is always sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetFascicolo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetFascicolo(ByVal infoFasc As VB56Webservice.Zaldeno.FascicoloNet, ByVal includiDocInformali As Boolean, ByVal strDST As String) As VB56Webservice.Zaldeno.FascicoloRet
        
        ''' <summary>
        ''' Another request/response operation, like AggiungiDocumento and AggiornaDocumento. Its
        ''' arguments are set on FascicolaDocumentoRequest rather than passed one by one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/FascicolaDocumento", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function FascicolaDocumento(ByVal request As VB56Webservice.Zaldeno.FascicolaDocumentoRequest) As VB56Webservice.Zaldeno.FascicolaDocumentoResponse
        
        ''' <summary>
        ''' Identifies the document by the Integer IDDoc alone. FascDest carries the destination as
        ''' a FascicoloNet, the same type used by VerificaFascicolo and CreaFascicolo.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ModificaFascicoloDocumento", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ModificaFascicoloDocumento(ByVal IDDoc As Integer, ByVal FascDest As VB56Webservice.Zaldeno.FascicoloNet, ByVal strDST As String) As VB56Webservice.Zaldeno.InserimentoRet
        
        ''' <summary>
        ''' GetDocumento and GetDocumentoReg return DocumentoRet, while their Base64 forms return
        ''' DocumentoRetBase64. Callers read a different type for each.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDocumento", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDocumento(ByVal IDDoc As Integer, ByVal strDST As String) As VB56Webservice.Zaldeno.DocumentoRet
        
        ''' <summary>
        ''' Has the same parameters as GetDocumento; only the Action and the DocumentoRetBase64
        ''' return type differ.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDocumentoBase64", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDocumentoBase64(ByVal IDDoc As Integer, ByVal strDST As String) As VB56Webservice.Zaldeno.DocumentoRetBase64
        
        ''' <summary>
        ''' Has the same parameters and return type as GetDocumento, so a call sent to the wrong one
        ''' of the two still compiles and deserializes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDocumentoReg", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDocumentoReg(ByVal IDDoc As Integer, ByVal strDST As String) As VB56Webservice.Zaldeno.DocumentoRet
        
        ''' <summary>
        ''' Has the same parameters as GetDocumentoReg and returns DocumentoRetBase64.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDocumentoRegBase64", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDocumentoRegBase64(ByVal IDDoc As Integer, ByVal strDST As String) As VB56Webservice.Zaldeno.DocumentoRetBase64
        
        ''' <summary>
        ''' Uses a FascicoloNet as its filter and returns the plural DocumentiRet, as opposed to the
        ''' DocumentoRet of GetDocumento.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDocumenti", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDocumenti(ByVal FiltroFasc As VB56Webservice.Zaldeno.FascicoloNet, ByVal strDST As String) As VB56Webservice.Zaldeno.DocumentiRet
        
        ''' <summary>
        ''' Anno, NumeroGenerale and NumeroSettore are three adjacent Integers, and TipoAtto,
        ''' CodiceUO and strDST are all strings. Positional calls that swap any of them still
        ''' compile.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetAttoAmministrativo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetAttoAmministrativo(ByVal TipoAtto As String, ByVal Anno As Integer, ByVal NumeroGenerale As Integer, ByVal NumeroSettore As Integer, ByVal CodiceUO As String, ByVal strDST As String) As VB56Webservice.Zaldeno.AttoRet
        
        ''' <summary>
        ''' Has the same signature as VerificaFascicolo above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CreaFascicolo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CreaFascicolo(ByVal DatiFascicolo As VB56Webservice.Zaldeno.FascicoloNet, ByVal strDST As String) As VB56Webservice.Zaldeno.InserimentoRet
        
        ''' <summary>
        ''' InviaMail2 adds AccountMailMittente and InviaMail3 adds Destinatario, each placed just
        ''' before strDST. Positional calls must follow that order.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InviaMail", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InviaMail(ByVal Anno As Integer, ByVal Numero As Integer, ByVal Oggetto As String, ByVal TestoMail As String, ByVal WithSegnaturaXML As Boolean, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet
        
        ''' <summary>
        ''' Returns the same RegistrazioneRet as InviaMail and InviaMail3.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InviaMail2", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InviaMail2(ByVal Anno As Integer, ByVal Numero As Integer, ByVal Oggetto As String, ByVal TestoMail As String, ByVal WithSegnaturaXML As Boolean, ByVal AccountMailMittente As String, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet
        
        ''' <summary>
        ''' Its last three parameters, AccountMailMittente, Destinatario and strDST, are all
        ''' strings, so a call that swaps any two of them still compiles.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InviaMail3", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InviaMail3(ByVal Anno As Integer, ByVal Numero As Integer, ByVal Oggetto As String, ByVal TestoMail As String, ByVal WithSegnaturaXML As Boolean, ByVal AccountMailMittente As String, ByVal Destinatario As String, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet
        
        ''' <summary>
        ''' DataIniPub is a non-nullable Date, so an unset value is sent as Date.MinValue rather
        ''' than left out.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RichiediPubblicazione", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RichiediPubblicazione(ByVal Anno As Integer, ByVal Numero As Integer, ByVal DataIniPub As Date, ByVal GiorniPubb As Integer, ByVal TipoAtto As String, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet
        
        ''' <summary>
        ''' Has the same shape as RichiediPubblicazione. DataIniNot is also a non-nullable Date, and
        ''' GiorniScadenza stands where GiorniPubb stands there.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RichiediNotifica", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RichiediNotifica(ByVal Anno As Integer, ByVal Numero As Integer, ByVal DataIniNot As Date, ByVal GiorniScadenza As Integer, ByVal TipoAtto As String, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet
        
        ''' <summary>
        ''' A Sub, but not one-way: the call still waits for the service's reply and can fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LogOut", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub LogOut(ByVal strDST As String)
        
        ''' <summary>
        ''' Returns RegistrazioneRet, whereas RegistrazioneRepertorio and
        ''' RegistrazioneRepertorioBase64 return ProtocollazioneRet. Here CodiceRepertorio comes
        ''' first, before Anno and Numero.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetRepertorio", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetRepertorio(ByVal CodiceRepertorio As String, ByVal Anno As Integer, ByVal Numero As Integer, ByVal strDST As String) As VB56Webservice.Zaldeno.RegistrazioneRet
    End Interface
    
    ''' <summary>
    ''' XmlSerializer writes enum values by member name, so renaming Crescente or Decrescente
    ''' changes the text on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum enOrdinamento
        
        ''' <summary>
        ''' As the first member it has value 0, so a field of this type that is never set holds
        ''' Crescente and is written as Crescente.
        ''' </summary>
        Crescente
        
        ''' <summary>
        ''' Has value 1. Reordering the members changes the numeric values in VB but not the names
        ''' written to XML.
        ''' </summary>
        Decrescente
    End Enum
    
    ''' <summary>
    ''' NonDefinito comes first, so it has value 0 and is the default of any unset field of this
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum enFiltroFasc
        
        NonDefinito
        
        ''' <summary>
        ''' Has value 1.
        ''' </summary>
        SoloFascicolati
        
        ''' <summary>
        ''' Has value 2. Casting any Integer outside 0 to 2 into this type compiles, but
        ''' XmlSerializer throws when it meets that undefined value during serialization.
        ''' </summary>
        SoloNonFascicolati
    End Enum
End Namespace
