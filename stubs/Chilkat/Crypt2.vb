' Replacement of Chilkat.Crypt2 for the BravoNor wrappers: encryption, hashes, HMAC and encodings (System.Security.Cryptography, BouncyCastle). See Supporto.vb.
Public Class Crypt2
    Implements IDisposable

    Private ReadOnly es As New Esito()

    Public Property LastMethodSuccess As Boolean
        Get
            Return es.Successo
        End Get
        Set(value As Boolean)
            es.Successo = value
        End Set
    End Property

    Public ReadOnly Property LastErrorText As String
        Get
            Return es.Testo
        End Get
    End Property

    Public ReadOnly Property LastErrorHtml As String
        Get
            Return es.Html
        End Get
    End Property

    Public ReadOnly Property LastErrorXml As String
        Get
            Return es.Xml
        End Get
    End Property

    Public Property DebugLogFilePath As String
        Get
            Return es.DebugLogFilePath
        End Get
        Set(value As String)
            es.DebugLogFilePath = value
        End Set
    End Property

    Public Property VerboseLogging As Boolean
        Get
            Return es.VerboseLogging
        End Get
        Set(value As Boolean)
            es.VerboseLogging = value
        End Set
    End Property

    Public ReadOnly Property Version As String
        Get
            Return Esito.Versione
        End Get
    End Property

    Public Function SaveLastError(path As String) As Boolean
        Return es.SalvaErrore(path)
    End Function

    Public Function UnlockComponent(unlockCode As String) As Boolean
        Return es.Sblocca()
    End Function

    Public Function IsUnlocked() As Boolean
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Public Property AbortCurrent As Boolean  ' STORE 
    Public Property BCryptWorkFactor As Integer  ' REAL 
    Public ReadOnly Property BlockSize As Integer  ' STATUS 
        Get
            Return Nothing
        End Get
    End Property
    Public Property CadesEnabled As Boolean  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
    Public Property CadesSigPolicyHash As String  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
    Public Property CadesSigPolicyId As String  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
    Public Property CadesSigPolicyUri As String  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
    Public Property Charset As String  ' MAIN symmetric encrypt/decrypt
    Public Property CipherMode As String  ' MAIN symmetric encrypt/decrypt
    Public Property CompressionAlgorithm As String  ' REAL 
    Public Property CryptAlgorithm As String  ' MAIN symmetric encrypt/decrypt
    Public Property EnableEvents As Boolean  ' STORE 
    Public Property EncodingMode As String  ' MAIN symmetric encrypt/decrypt
    Public Property FirstChunk As Boolean  ' REAL 
    Public Property HashAlgorithm As String  ' MAIN hash
    Public Property HavalRounds As Integer  ' HEAVY HAVAL hash (no available implementation)
    Public Property HeartbeatMs As Integer  ' STORE 
    Public Property IncludeCertChain As Boolean  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
    Public Property InitialCount As Integer  ' REAL 
    Public Property IterationCount As Integer  ' REAL 
    Public Property IV As Byte()  ' MAIN symmetric encrypt/decrypt
    Public Property KeyLength As Integer  ' MAIN symmetric encrypt/decrypt
    Public Property LastChunk As Boolean  ' REAL 
    Public Property MacAlgorithm As String  ' REAL 
    Public ReadOnly Property NumSignerCerts As Integer  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Get
            Return Nothing
        End Get
    End Property
    Public Property OaepHash As String  ' HEAVY PKI (certificate) encryption
    Public Property OaepMgfHash As String  ' HEAVY PKI (certificate) encryption
    Public Property OaepPadding As Boolean  ' HEAVY PKI (certificate) encryption
    Public Property PaddingScheme As Integer  ' MAIN symmetric encrypt/decrypt
    Public Property PbesAlgorithm As String  ' REAL 
    Public Property PbesPassword As String  ' REAL 
    Public Property Pkcs7CryptAlg As String  ' HEAVY PKI (certificate) encryption
    Public Property Rc2EffectiveKeyLength As Integer  ' REAL 
    Public Property Salt As Byte()  ' REAL 
    Public Property SecretKey As Byte()  ' MAIN symmetric encrypt/decrypt
    Public Property SigningAlg As String  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
    Public Property UuFilename As String  ' REAL 
    Public Property UuMode As String  ' REAL 
    Public Function AddPfxSourceData(pfxBytes As Byte(), pfxPassword As String) As Boolean  ' HEAVY PKI (certificate) encryption
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AddPfxSourceFile(pfxFilePath As String, pfxPassword As String) As Boolean  ' HEAVY PKI (certificate) encryption
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function AesKeyUnwrap(kek As String, wrappedKeyData As String, encoding As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function AesKeyWrap(kek As String, keyData As String, encoding As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function BCryptHash(password As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function BCryptVerify(password As String, bcryptHash As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function BytesToString(inData As Byte(), charset As String) As String  ' MAIN encode/decode
        Return es.NonSupportato(Of String)()
    End Function
    Public Function ByteSwap4321(data As Byte()) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function CkDecryptFile(srcFile As String, destFile As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function CkEncryptFile(srcFile As String, destFile As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub ClearEncryptCerts()  ' HEAVY PKI (certificate) encryption
        es.Rifiuta()
    End Sub
    Public Function CompressBytes(data As Byte()) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function CompressBytesENC(data As Byte()) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function CompressString(str As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function CompressStringENC(str As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function CrcBytes(crcAlg As String, byteData As Byte()) As UInteger  ' REAL 
        Return es.NonSupportato(Of UInteger)()
    End Function
    Public Function CrcFile(crcAlg As String, path As String) As UInteger  ' REAL 
        Return es.NonSupportato(Of UInteger)()
    End Function
    Public Function CreateDetachedSignature(inFilePath As String, sigFilePath As String) As Boolean  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function CreateP7M(inFilename As String, p7mPath As String) As Boolean  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function CreateP7S(inFilename As String, p7sPath As String) As Boolean  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function Decode(str As String, encoding As String) As Byte()  ' MAIN encode/decode
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function DecodeString(inStr As String, charset As String, encoding As String) As String  ' MAIN encode/decode
        Return es.NonSupportato(Of String)()
    End Function
    Public Function DecryptBytes(data As Byte()) As Byte()  ' MAIN symmetric encrypt/decrypt
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function DecryptBytesENC(str As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function DecryptEncoded(encodedEncryptedData As String) As String  ' MAIN symmetric encrypt/decrypt
        Return es.NonSupportato(Of String)()
    End Function
    Public Function DecryptString(data As Byte()) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function DecryptStringENC(str As String) As String  ' MAIN symmetric encrypt/decrypt
        Return es.NonSupportato(Of String)()
    End Function
    Public Function Encode(byteData As Byte(), encoding As String) As String  ' MAIN encode/decode
        Return es.NonSupportato(Of String)()
    End Function
    Public Function EncodeString(strToEncode As String, charsetName As String, toEncodingName As String) As String  ' MAIN encode/decode
        Return es.NonSupportato(Of String)()
    End Function
    Public Function EncryptBytes(data As Byte()) As Byte()  ' MAIN symmetric encrypt/decrypt
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function EncryptBytesENC(data As Byte()) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function EncryptEncoded(str As String) As String  ' MAIN symmetric encrypt/decrypt
        Return es.NonSupportato(Of String)()
    End Function
    Public Function EncryptString(str As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function EncryptStringENC(str As String) As String  ' MAIN symmetric encrypt/decrypt
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GenEncodedSecretKey(password As String, encoding As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GenerateSecretKey(password As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function GenerateUuid() As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GenRandomBytesENC(numBytes As Integer) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetEncodedAad(encoding As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetEncodedAuthTag(encoding As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetEncodedIV(encoding As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetEncodedKey(encoding As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetEncodedSalt(encoding As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function GetSignatureSigningTime(index As Integer) As Date  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Date)()
    End Function
    Public Function GetSignatureSigningTimeStr(index As Integer) As String  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of String)()
    End Function
    Public Function HashBeginBytes(data As Byte()) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function HashBeginString(strData As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function HashBytes(data As Byte()) As Byte()  ' MAIN hash
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function HashBytesENC(data As Byte()) As String  ' MAIN hash
        Return es.NonSupportato(Of String)()
    End Function
    Public Function HashFile(path As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function HashFileENC(path As String) As String  ' MAIN hash
        Return es.NonSupportato(Of String)()
    End Function
    Public Function HashFinal() As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function HashFinalENC() As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function HashMoreBytes(data As Byte()) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function HashMoreString(strData As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function HashString(str As String) As Byte()  ' MAIN hash
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function HashStringENC(str As String) As String  ' MAIN hash
        Return es.NonSupportato(Of String)()
    End Function
    Public Function HasSignatureSigningTime(index As Integer) As Boolean  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function HmacBytes(inBytes As Byte()) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function HmacBytesENC(inBytes As Byte()) As String  ' MAIN HMAC
        Return es.NonSupportato(Of String)()
    End Function
    Public Function HmacString(inText As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function HmacStringENC(inText As String) As String  ' MAIN HMAC
        Return es.NonSupportato(Of String)()
    End Function
    Public Function InflateBytes(data As Byte()) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function InflateBytesENC(str As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function InflateString(data As Byte()) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function InflateStringENC(str As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function MacBytes(inBytes As Byte()) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function MacBytesENC(inBytes As Byte()) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function MacString(inText As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function MacStringENC(inText As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function MySqlAesDecrypt(strEncryptedHex As String, strPassword As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function MySqlAesEncrypt(strData As String, strPassword As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function OpaqueSignBytes(data As Byte()) As Byte()  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function OpaqueSignBytesENC(data As Byte()) As String  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of String)()
    End Function
    Public Function OpaqueSignString(str As String) As Byte()  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function OpaqueSignStringENC(str As String) As String  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of String)()
    End Function
    Public Function OpaqueVerifyBytes(p7s As Byte()) As Byte()  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function OpaqueVerifyBytesENC(p7s As String) As Byte()  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function OpaqueVerifyString(p7s As Byte()) As String  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of String)()
    End Function
    Public Function OpaqueVerifyStringENC(p7s As String) As String  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of String)()
    End Function
    Public Function Pbkdf1(password As String, charset As String, hashAlg As String, salt As String, iterationCount As Integer, outputKeyBitLen As Integer, encoding As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function Pbkdf2(password As String, charset As String, hashAlg As String, salt As String, iterationCount As Integer, outputKeyBitLen As Integer, encoding As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function Pkcs7ExtractDigest(signerIndex As Integer, pkcs7 As String) As String  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of String)()
    End Function
    Public Sub RandomizeIV()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub RandomizeKey()  ' REAL 
        es.Rifiuta()
    End Sub
    Public Function ReadFile(filename As String) As Byte()  ' REAL 
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function ReEncode(encodedData As String, fromEncoding As String, toEncoding As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function SetEncodedAad(aadStr As String, encoding As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetEncodedAuthTag(authTagStr As String, encoding As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub SetEncodedIV(ivStr As String, encoding As String)  ' MAIN symmetric encrypt/decrypt
        es.Rifiuta()
    End Sub
    Public Sub SetEncodedKey(keyStr As String, encoding As String)  ' MAIN symmetric encrypt/decrypt
        es.Rifiuta()
    End Sub
    Public Sub SetEncodedSalt(saltStr As String, encoding As String)  ' REAL 
        es.Rifiuta()
    End Sub
    Public Sub SetHmacKeyBytes(keyBytes As Byte())  ' MAIN HMAC
        es.Rifiuta()
    End Sub
    Public Sub SetHmacKeyEncoded(key As String, encoding As String)  ' MAIN HMAC
        es.Rifiuta()
    End Sub
    Public Sub SetHmacKeyString(key As String)  ' MAIN HMAC
        es.Rifiuta()
    End Sub
    Public Function SetMacKeyBytes(keyBytes As Byte()) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetMacKeyEncoded(key As String, encoding As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function SetMacKeyString(key As String) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Sub SetSecretKeyViaPassword(password As String)  ' MAIN symmetric encrypt/decrypt
        es.Rifiuta()
    End Sub
    Public Function SignBytes(data As Byte()) As Byte()  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function SignBytesENC(data As Byte()) As String  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of String)()
    End Function
    Public Function SignString(str As String) As Byte()  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function SignStringENC(str As String) As String  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of String)()
    End Function
    Public Function StringToBytes(inStr As String, charset As String) As Byte()  ' MAIN encode/decode
        Return es.NonSupportato(Of Byte())()
    End Function
    Public Function TrimEndingWith(inStr As String, ending As String) As String  ' REAL 
        Return es.NonSupportato(Of String)()
    End Function
    Public Function VerifyBytes(data As Byte(), sig As Byte()) As Boolean  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function VerifyBytesENC(data As Byte(), encodedSig As String) As Boolean  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function VerifyDetachedSignature(inFilename As String, p7sFilename As String) As Boolean  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function VerifyP7M(p7mPath As String, destPath As String) As Boolean  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function VerifyP7S(inFilename As String, p7sFilename As String) As Boolean  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function VerifyString(str As String, sig As Byte()) As Boolean  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function VerifyStringENC(str As String, encodedSig As String) As Boolean  ' HEAVY CMS/PKCS#7 sign/verify incl. CAdES
        Return es.NonSupportato(Of Boolean)()
    End Function
    Public Function WriteFile(filename As String, fileData As Byte()) As Boolean  ' REAL 
        Return es.NonSupportato(Of Boolean)()
    End Function

End Class
