' Replacement of Chilkat.Crypt2 for the BravoNor wrappers: encryption, hashes, HMAC and encodings (System.Security.Cryptography, BouncyCastle). See Supporto.vb.
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.Crypto.Generators
Imports Org.BouncyCastle.Crypto.Macs
Imports Org.BouncyCastle.Crypto.Parameters
Imports Org.BouncyCastle.Security

Public Class Crypt2
    Inherits ChilkatInterno.Componente
    Implements IDisposable

    Public Function UnlockComponent(unlockCode As String) As Boolean
        Return es.Sblocca()
    End Function

    Public Function IsUnlocked() As Boolean
        ' Always False in this stub, even after UnlockComponent succeeds, unlike Chilkat, where
        ' IsUnlocked reports True once the component has been unlocked.
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Private _secretKey As Byte() = {}
    Private _iv As Byte() = {}
    Private _salt As Byte() = {}
    Private aad As Byte() = {}
    Private authTag As Byte() = {}
    Private chiaveHmac As Byte() = {}
    Private chiaveMac As Byte() = {}
    Private hashInCorso As IDigest
    Private cifraInCorso As IBufferedCipher
    Private ReadOnly casuale As New SecureRandom()

    ''' <summary>
    ''' Stored but read by no method of this stub, so setting it stops nothing; in Chilkat, setting
    ''' AbortCurrent to True asks a running method to abort.
    ''' </summary>
    Public Property AbortCurrent As Boolean
    Public Property BCryptWorkFactor As Integer = 10

    Public ReadOnly Property BlockSize As Integer
        Get
            Select Case CryptAlgorithm.ToLowerInvariant()
                Case "aes", "twofish" : Return 16
                Case "des", "3des", "rc2", "blowfish", "blowfish2" : Return 8
                Case Else : Return 1
            End Select
        End Get
    End Property

    ''' <summary>
    ''' The CAdES settings are held but never read here, because every signing method of this stub
    ''' goes to es.NonSupportato; in Chilkat they shape the signatures it creates.
    ''' </summary>
    Public Property CadesEnabled As Boolean
    Public Property CadesSigPolicyHash As String = ""
    Public Property CadesSigPolicyId As String = ""
    Public Property CadesSigPolicyUri As String = ""
    Public Property Charset As String = "utf-8"
    Public Property CipherMode As String = "cbc"
    Public Property CompressionAlgorithm As String = "deflate"
    Public Property CryptAlgorithm As String = "aes"
    ''' <summary>
    ''' EnableEvents and HeartbeatMs are kept but nothing reads them, since this stub raises no
    ''' events, unlike Chilkat, which uses them for its progress and heartbeat events.
    ''' </summary>
    Public Property EnableEvents As Boolean
    Public Property EncodingMode As String = "base64"
    Public Property FirstChunk As Boolean = True
    Public Property HashAlgorithm As String = "sha1"
    Public Property HavalRounds As Integer = 3
    Public Property HeartbeatMs As Integer
    Public Property IncludeCertChain As Boolean = True
    Public Property InitialCount As Integer

    Public Property IterationCount As Integer = 1024

    Public Property IV As Byte()
        Get
            Return _iv
        End Get
        Set(value As Byte())
            _iv = If(value, {})
        End Set
    End Property

    Public Property KeyLength As Integer = 256
    Public Property LastChunk As Boolean = True
    Public Property MacAlgorithm As String = "hmac"

    Public ReadOnly Property NumSignerCerts As Integer
        Get
            ' Fixed at 0 here, since no signature is ever verified; in Chilkat it gives the number
            ' of signer certificates found by the last signature verification.
            Return 0
        End Get
    End Property

    Public Property OaepHash As String = "sha256"
    Public Property OaepMgfHash As String = "sha256"
    Public Property OaepPadding As Boolean
    Public Property PaddingScheme As Integer
    Public Property PbesAlgorithm As String = "aes"
    Public Property PbesPassword As String = ""
    Public Property Pkcs7CryptAlg As String = "aes"
    Public Property Rc2EffectiveKeyLength As Integer = 128

    Public Property Salt As Byte()
        Get
            Return _salt
        End Get
        Set(value As Byte())
            _salt = If(value, {})
        End Set
    End Property

    Public Property SecretKey As Byte()
        Get
            Return _secretKey
        End Get
        Set(value As Byte())
            _secretKey = If(value, {})
        End Set
    End Property

    Public Property SigningAlg As String = "pkcs1-v1_5"
    Public Property UuFilename As String = "file.dat"
    Public Property UuMode As String = "644"

#Region "Symmetric encryption (BouncyCastle ciphers)"

    ''' <summary>A cipher for CryptAlgorithm, CipherMode, KeyLength, PaddingScheme, SecretKey and IV.</summary>
    Private Function Cifrario(cifra As Boolean) As IBufferedCipher
        Dim alg = CryptAlgorithm.ToLowerInvariant()
        If alg = "pki" OrElse alg.StartsWith("pbes") Then Throw New NotSupportedException("CryptAlgorithm " & CryptAlgorithm & " is not supported by this replacement of the Chilkat library.")
        Dim nomi As New Dictionary(Of String, String) From {{"aes", "AES"}, {"des", "DES"}, {"3des", "DESEDE"}, {"rc2", "RC2"}, {"blowfish", "BLOWFISH"}, {"blowfish2", "BLOWFISH"}, {"twofish", "TWOFISH"}, {"arc4", "RC4"}, {"chacha20", "CHACHA7539"}}
        If Not nomi.ContainsKey(alg) Then Throw New NotSupportedException("unknown CryptAlgorithm " & CryptAlgorithm)
        Dim chiave = Adatta(_secretKey, KeyLength \ 8)
        Dim parametri As ICipherParameters = If(alg = "rc2", New RC2Parameters(chiave, Rc2EffectiveKeyLength), New KeyParameter(chiave))
        Dim nome = nomi(alg)
        If BlockSize > 1 Then
            Dim modo = CipherMode.ToUpperInvariant()
            If modo = "GCM" Then
                Dim c = CipherUtilities.GetCipher(nome & "/GCM/NOPADDING")
                c.Init(cifra, New AeadParameters(DirectCast(parametri, KeyParameter), 128, If(_iv.Length = 0, New Byte(11) {}, _iv), aad))
                Return c
            End If
            Dim riempimento = If(modo = "ECB" OrElse modo = "CBC", If(PaddingScheme = 0, "PKCS7PADDING", If(PaddingScheme = 3, "ZEROBYTEPADDING", Nothing)), "NOPADDING")
            If riempimento Is Nothing Then Throw New NotSupportedException("PaddingScheme " & PaddingScheme & " is not supported by this replacement of the Chilkat library (0 and 3 are).")
            nome &= "/" & modo & "/" & riempimento
            If modo <> "ECB" Then parametri = New ParametersWithIV(parametri, Adatta(_iv, BlockSize))
        ElseIf alg = "chacha20" Then
            parametri = New ParametersWithIV(parametri, Adatta(_iv, 12))
        End If
        Dim risultato = CipherUtilities.GetCipher(nome)
        risultato.Init(cifra, parametri)
        Return risultato
    End Function

    Private Shared Function Adatta(dati As Byte(), lunghezza As Integer) As Byte()
        Dim r(lunghezza - 1) As Byte
        Array.Copy(dati, r, Math.Min(dati.Length, lunghezza))
        Return r
    End Function

    ''' <summary>Encrypts or decrypts; FirstChunk/LastChunk let a caller pass the data in pieces.</summary>
    Private Function Elabora(dati As Byte(), cifra As Boolean) As Byte()
        If CryptAlgorithm.Equals("none", StringComparison.OrdinalIgnoreCase) Then Return dati
        Dim gcm = CipherMode.Equals("gcm", StringComparison.OrdinalIgnoreCase) AndAlso BlockSize > 1
        If FirstChunk OrElse cifraInCorso Is Nothing Then cifraInCorso = Cifrario(cifra)
        If gcm AndAlso Not cifra AndAlso LastChunk Then dati = dati.Concat(authTag).ToArray()
        Dim uscita = If(LastChunk, cifraInCorso.DoFinal(dati), If(cifraInCorso.ProcessBytes(dati), {}))
        If LastChunk Then cifraInCorso = Nothing
        If gcm AndAlso cifra AndAlso LastChunk Then
            authTag = uscita.Skip(uscita.Length - 16).ToArray()
            uscita = uscita.Take(uscita.Length - 16).ToArray()
        End If
        Return uscita
    End Function

    Private Function Testo(s As String) As Byte()
        Return Codifica.Charset(Charset).GetBytes(s)
    End Function

    Public Function EncryptBytes(data As Byte()) As Byte()
        Return es.Fai(Function() Elabora(data, True))
    End Function

    Public Function EncryptBytesENC(data As Byte()) As String
        Return es.Fai(Function() Codifica.Codifica(Elabora(data, True), EncodingMode))
    End Function

    Public Function EncryptString(str As String) As Byte()
        Return es.Fai(Function() Elabora(Testo(str), True))
    End Function

    Public Function EncryptStringENC(str As String) As String
        Return es.Fai(Function() Codifica.Codifica(Elabora(Testo(str), True), EncodingMode))
    End Function

    Public Function EncryptEncoded(str As String) As String
        Return es.Fai(Function() Codifica.Codifica(Elabora(Codifica.Decodifica(str, EncodingMode), True), EncodingMode))
    End Function

    Public Function DecryptBytes(data As Byte()) As Byte()
        Return es.Fai(Function() Elabora(data, False))
    End Function

    Public Function DecryptBytesENC(str As String) As Byte()
        Return es.Fai(Function() Elabora(Codifica.Decodifica(str, EncodingMode), False))
    End Function

    Public Function DecryptString(data As Byte()) As String
        Return es.Fai(Function() Codifica.Charset(Charset).GetString(Elabora(data, False)))
    End Function

    Public Function DecryptStringENC(str As String) As String
        Return es.Fai(Function() Codifica.Charset(Charset).GetString(Elabora(Codifica.Decodifica(str, EncodingMode), False)))
    End Function

    Public Function DecryptEncoded(encodedEncryptedData As String) As String
        Return es.Fai(Function() Codifica.Codifica(Elabora(Codifica.Decodifica(encodedEncryptedData, EncodingMode), False), EncodingMode))
    End Function

    Public Function CkEncryptFile(srcFile As String, destFile As String) As Boolean
        Return es.Fai(Sub() File.WriteAllBytes(destFile, Elabora(File.ReadAllBytes(srcFile), True)))
    End Function

    Public Function CkDecryptFile(srcFile As String, destFile As String) As Boolean
        Return es.Fai(Sub() File.WriteAllBytes(destFile, Elabora(File.ReadAllBytes(srcFile), False)))
    End Function

    Public Sub SetEncodedKey(keyStr As String, encoding As String)
        es.Fai(Sub() _secretKey = Codifica.Decodifica(keyStr, encoding))
    End Sub

    Public Sub SetEncodedIV(ivStr As String, encoding As String)
        es.Fai(Sub() _iv = Codifica.Decodifica(ivStr, encoding))
    End Sub

    Public Sub SetEncodedSalt(saltStr As String, encoding As String)
        es.Fai(Sub() _salt = Codifica.Decodifica(saltStr, encoding))
    End Sub

    Public Function SetEncodedAad(aadStr As String, encoding As String) As Boolean
        Return es.Fai(Sub() aad = Codifica.Decodifica(aadStr, encoding))
    End Function

    Public Function SetEncodedAuthTag(authTagStr As String, encoding As String) As Boolean
        Return es.Fai(Sub() authTag = Codifica.Decodifica(authTagStr, encoding))
    End Function

    Public Function GetEncodedKey(encoding As String) As String
        Return es.Fai(Function() Codifica.Codifica(_secretKey, encoding))
    End Function

    Public Function GetEncodedIV(encoding As String) As String
        Return es.Fai(Function() Codifica.Codifica(_iv, encoding))
    End Function

    Public Function GetEncodedSalt(encoding As String) As String
        Return es.Fai(Function() Codifica.Codifica(_salt, encoding))
    End Function

    Public Function GetEncodedAad(encoding As String) As String
        Return es.Fai(Function() Codifica.Codifica(aad, encoding))
    End Function

    Public Function GetEncodedAuthTag(encoding As String) As String
        Return es.Fai(Function() Codifica.Codifica(authTag, encoding))
    End Function

    Private Function Casuali(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        casuale.NextBytes(b)
        Return b
    End Function

    Public Sub RandomizeIV()
        _iv = Casuali(Math.Max(BlockSize, If(CipherMode.Equals("gcm", StringComparison.OrdinalIgnoreCase), 12, 8)))
    End Sub

    Public Sub RandomizeKey()
        _secretKey = Casuali(KeyLength \ 8)
    End Sub

    Public Function GenRandomBytesENC(numBytes As Integer) As String
        Return es.Fai(Function() Codifica.Codifica(Casuali(numBytes), EncodingMode))
    End Function

    Public Function GenerateUuid() As String
        Return Guid.NewGuid().ToString()
    End Function

    ''' <summary>This replacement's own plain derivation: SHA-256 of the password (in Charset), repeated to KeyLength bits.</summary>
    Public Function GenerateSecretKey(password As String) As Byte()
        Dim h = Digest("sha256", Testo(password))
        Return Enumerable.Range(0, KeyLength \ 8).Select(Function(i) h(i Mod h.Length)).ToArray()
    End Function

    Public Function GenEncodedSecretKey(password As String, encoding As String) As String
        Return es.Fai(Function() Codifica.Codifica(GenerateSecretKey(password), encoding))
    End Function

    Public Sub SetSecretKeyViaPassword(password As String)
        _secretKey = GenerateSecretKey(password)
    End Sub

    Public Function AesKeyWrap(kek As String, keyData As String, encoding As String) As String
        Return es.Fai(Function()
                          Dim w As New Org.BouncyCastle.Crypto.Engines.AesWrapEngine()
                          w.Init(True, New KeyParameter(Codifica.Decodifica(kek, encoding)))
                          Dim k = Codifica.Decodifica(keyData, encoding)
                          Return Codifica.Codifica(w.Wrap(k, 0, k.Length), encoding)
                      End Function)
    End Function

    Public Function AesKeyUnwrap(kek As String, wrappedKeyData As String, encoding As String) As String
        Return es.Fai(Function()
                          Dim w As New Org.BouncyCastle.Crypto.Engines.AesWrapEngine()
                          w.Init(False, New KeyParameter(Codifica.Decodifica(kek, encoding)))
                          Dim k = Codifica.Decodifica(wrappedKeyData, encoding)
                          Return Codifica.Codifica(w.Unwrap(k, 0, k.Length), encoding)
                      End Function)
    End Function

    ''' <summary>MySQL's AES_ENCRYPT: the password folded by XOR into 16 bytes, AES-128-ECB, hex.</summary>
    Private Shared Function ChiaveMySql(password As String) As Byte()
        Dim k(15) As Byte
        Dim p = Encoding.UTF8.GetBytes(password)
        For i = 0 To p.Length - 1
            k(i Mod 16) = k(i Mod 16) Xor p(i)
        Next
        Return k
    End Function

    Public Function MySqlAesEncrypt(strData As String, strPassword As String) As String
        Return es.Fai(Function()
                          Dim c = CipherUtilities.GetCipher("AES/ECB/PKCS7PADDING")
                          c.Init(True, New KeyParameter(ChiaveMySql(strPassword)))
                          Return Codifica.Codifica(c.DoFinal(Encoding.UTF8.GetBytes(strData)), "hex")
                      End Function)
    End Function

    Public Function MySqlAesDecrypt(strEncryptedHex As String, strPassword As String) As String
        Return es.Fai(Function()
                          Dim c = CipherUtilities.GetCipher("AES/ECB/PKCS7PADDING")
                          c.Init(False, New KeyParameter(ChiaveMySql(strPassword)))
                          Return Encoding.UTF8.GetString(c.DoFinal(Codifica.Decodifica(strEncryptedHex, "hex")))
                      End Function)
    End Function

#End Region

#Region "Hash, HMAC, MAC, key derivation, BCrypt"

    Private Shared Function NomeDigest(nome As String) As String
        Dim n = nome.Trim().ToLowerInvariant()
        If n.StartsWith("haval") Then Throw New NotSupportedException("HAVAL is not supported by this replacement of the Chilkat library.")
        Dim m = System.Text.RegularExpressions.Regex.Match(n, "^sha-?(1|224|256|384|512)$")
        If m.Success Then Return "SHA-" & m.Groups(1).Value
        Return n.ToUpperInvariant()
    End Function

    Private Shared Function Digest(nome As String, dati As Byte()) As Byte()
        Return DigestUtilities.CalculateDigest(NomeDigest(nome), dati)
    End Function

    Public Function HashBytes(data As Byte()) As Byte()
        Return es.Fai(Function() Digest(HashAlgorithm, data))
    End Function

    Public Function HashBytesENC(data As Byte()) As String
        Return es.Fai(Function() Codifica.Codifica(Digest(HashAlgorithm, data), EncodingMode))
    End Function

    Public Function HashString(str As String) As Byte()
        Return es.Fai(Function() Digest(HashAlgorithm, Testo(str)))
    End Function

    Public Function HashStringENC(str As String) As String
        Return es.Fai(Function() Codifica.Codifica(Digest(HashAlgorithm, Testo(str)), EncodingMode))
    End Function

    Public Function HashFile(path As String) As Byte()
        Return es.Fai(Function() Digest(HashAlgorithm, File.ReadAllBytes(path)))
    End Function

    Public Function HashFileENC(path As String) As String
        Return es.Fai(Function() Codifica.Codifica(Digest(HashAlgorithm, File.ReadAllBytes(path)), EncodingMode))
    End Function

    Public Function HashBeginBytes(data As Byte()) As Boolean
        Return es.Fai(Sub()
                          hashInCorso = DigestUtilities.GetDigest(NomeDigest(HashAlgorithm))
                          hashInCorso.BlockUpdate(data, 0, data.Length)
                      End Sub)
    End Function

    Public Function HashBeginString(strData As String) As Boolean
        Return HashBeginBytes(Testo(strData))
    End Function

    Public Function HashMoreBytes(data As Byte()) As Boolean
        If hashInCorso Is Nothing Then Return es.Fallito("no hash begun (HashBeginBytes).")
        hashInCorso.BlockUpdate(data, 0, data.Length)
        es.Ok()
        Return True
    End Function

    Public Function HashMoreString(strData As String) As Boolean
        Return HashMoreBytes(Testo(strData))
    End Function

    Public Function HashFinal() As Byte()
        If hashInCorso Is Nothing Then Return es.Errore(Of Byte())("no hash begun (HashBeginBytes).")
        Dim r = DigestUtilities.DoFinal(hashInCorso)
        hashInCorso = Nothing
        es.Ok()
        Return r
    End Function

    Public Function HashFinalENC() As String
        Dim r = HashFinal()
        Return If(r Is Nothing, Nothing, Codifica.Codifica(r, EncodingMode))
    End Function

    Private Function Hmac(dati As Byte()) As Byte()
        Dim h As New HMac(DigestUtilities.GetDigest(NomeDigest(HashAlgorithm)))
        h.Init(New KeyParameter(chiaveHmac))
        h.BlockUpdate(dati, 0, dati.Length)
        Dim r(h.GetMacSize() - 1) As Byte
        h.DoFinal(r, 0)
        Return r
    End Function

    Public Sub SetHmacKeyBytes(keyBytes As Byte())
        chiaveHmac = keyBytes
    End Sub

    Public Sub SetHmacKeyEncoded(key As String, encoding As String)
        es.Fai(Sub() chiaveHmac = Codifica.Decodifica(key, encoding))
    End Sub

    Public Sub SetHmacKeyString(key As String)
        chiaveHmac = Testo(key)
    End Sub

    Public Function HmacBytes(inBytes As Byte()) As Byte()
        Return es.Fai(Function() Hmac(inBytes))
    End Function

    Public Function HmacBytesENC(inBytes As Byte()) As String
        Return es.Fai(Function() Codifica.Codifica(Hmac(inBytes), EncodingMode))
    End Function

    Public Function HmacString(inText As String) As Byte()
        Return es.Fai(Function() Hmac(Testo(inText)))
    End Function

    Public Function HmacStringENC(inText As String) As String
        Return es.Fai(Function() Codifica.Codifica(Hmac(Testo(inText)), EncodingMode))
    End Function

    ''' <summary>MacAlgorithm "hmac" (with the MAC key and HashAlgorithm) or "poly1305".</summary>
    Private Function Mac(dati As Byte()) As Byte()
        Dim m As IMac
        If MacAlgorithm.Equals("poly1305", StringComparison.OrdinalIgnoreCase) Then
            m = New Poly1305()
        ElseIf MacAlgorithm.Equals("hmac", StringComparison.OrdinalIgnoreCase) Then
            m = New HMac(DigestUtilities.GetDigest(NomeDigest(HashAlgorithm)))
        Else
            Throw New NotSupportedException("MacAlgorithm " & MacAlgorithm & " is not supported by this replacement of the Chilkat library.")
        End If
        m.Init(New KeyParameter(chiaveMac))
        m.BlockUpdate(dati, 0, dati.Length)
        Dim r(m.GetMacSize() - 1) As Byte
        m.DoFinal(r, 0)
        Return r
    End Function

    Public Function SetMacKeyBytes(keyBytes As Byte()) As Boolean
        chiaveMac = keyBytes
        es.Ok()
        Return True
    End Function

    Public Function SetMacKeyEncoded(key As String, encoding As String) As Boolean
        Return es.Fai(Sub() chiaveMac = Codifica.Decodifica(key, encoding))
    End Function

    Public Function SetMacKeyString(key As String) As Boolean
        Return SetMacKeyBytes(Testo(key))
    End Function

    Public Function MacBytes(inBytes As Byte()) As Byte()
        Return es.Fai(Function() Mac(inBytes))
    End Function

    Public Function MacBytesENC(inBytes As Byte()) As String
        Return es.Fai(Function() Codifica.Codifica(Mac(inBytes), EncodingMode))
    End Function

    Public Function MacString(inText As String) As Byte()
        Return es.Fai(Function() Mac(Testo(inText)))
    End Function

    Public Function MacStringENC(inText As String) As String
        Return es.Fai(Function() Codifica.Codifica(Mac(Testo(inText)), EncodingMode))
    End Function

    Private Function Pbkdf(generatore As PbeParametersGenerator, password As String, charset As String, salt As String, iterationCount As Integer, outputKeyBitLen As Integer, encoding As String) As String
        generatore.Init(Codifica.Charset(charset).GetBytes(password), Codifica.Decodifica(salt, encoding), iterationCount)
        Return Codifica.Codifica(DirectCast(generatore.GenerateDerivedMacParameters(outputKeyBitLen), KeyParameter).GetKey(), encoding)
    End Function

    Public Function Pbkdf1(password As String, charset As String, hashAlg As String, salt As String, iterationCount As Integer, outputKeyBitLen As Integer, encoding As String) As String
        Return es.Fai(Function() Pbkdf(New Pkcs5S1ParametersGenerator(DigestUtilities.GetDigest(NomeDigest(hashAlg))), password, charset, salt, iterationCount, outputKeyBitLen, encoding))
    End Function

    Public Function Pbkdf2(password As String, charset As String, hashAlg As String, salt As String, iterationCount As Integer, outputKeyBitLen As Integer, encoding As String) As String
        Return es.Fai(Function() Pbkdf(New Pkcs5S2ParametersGenerator(DigestUtilities.GetDigest(NomeDigest(hashAlg))), password, charset, salt, iterationCount, outputKeyBitLen, encoding))
    End Function

    Public Function BCryptHash(password As String) As String
        Return es.Fai(Function() OpenBsdBCrypt.Generate("2b", password.ToCharArray(), Casuali(16), BCryptWorkFactor))
    End Function

    Public Function BCryptVerify(password As String, bcryptHash As String) As Boolean
        Return es.Fai(Function() OpenBsdBCrypt.CheckPassword(bcryptHash, password.ToCharArray()))
    End Function

    Public Function CrcBytes(crcAlg As String, byteData As Byte()) As UInteger
        Return es.Fai(Function()
                          If Not crcAlg.Equals("crc32", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException("CRC " & crcAlg & " is not supported by this replacement of the Chilkat library (crc32 is).")
                          Dim crc = &HFFFFFFFFUI
                          For Each b In byteData
                              crc = crc Xor b
                              For k = 1 To 8
                                  crc = If((crc And 1UI) <> 0, (crc >> 1) Xor &HEDB88320UI, crc >> 1)
                              Next
                          Next
                          Return Not crc
                      End Function)
    End Function

    Public Function CrcFile(crcAlg As String, path As String) As UInteger
        Dim dati = es.Fai(Function() File.ReadAllBytes(path))
        Return If(dati Is Nothing, 0UI, CrcBytes(crcAlg, dati))
    End Function

#End Region

#Region "Encodings, compression, files"

    Public Function Encode(byteData As Byte(), encoding As String) As String
        Return es.Fai(Function() Codifica.Codifica(byteData, encoding))
    End Function

    Public Function Decode(str As String, encoding As String) As Byte()
        Return es.Fai(Function() Codifica.Decodifica(str, encoding))
    End Function

    Public Function EncodeString(strToEncode As String, charsetName As String, toEncodingName As String) As String
        Return es.Fai(Function() Codifica.Codifica(Codifica.Charset(charsetName).GetBytes(strToEncode), toEncodingName))
    End Function

    Public Function DecodeString(inStr As String, charset As String, encoding As String) As String
        Return es.Fai(Function() Codifica.Charset(charset).GetString(Codifica.Decodifica(inStr, encoding)))
    End Function

    Public Function ReEncode(encodedData As String, fromEncoding As String, toEncoding As String) As String
        Return es.Fai(Function() Codifica.Codifica(Codifica.Decodifica(encodedData, fromEncoding), toEncoding))
    End Function

    Public Function StringToBytes(inStr As String, charset As String) As Byte()
        Return es.Fai(Function() Codifica.Charset(charset).GetBytes(inStr))
    End Function

    Public Function BytesToString(inData As Byte(), charset As String) As String
        Return es.Fai(Function() Codifica.Charset(charset).GetString(inData))
    End Function

    Public Function ByteSwap4321(data As Byte()) As Byte()
        Return Enumerable.Range(0, data.Length).Select(Function(i) If(i - i Mod 4 + 3 < data.Length, data(i - i Mod 4 + 3 - i Mod 4), data(i))).ToArray()
    End Function

    Public Function TrimEndingWith(inStr As String, ending As String) As String
        Return If(inStr.EndsWith(ending), inStr.Substring(0, inStr.Length - ending.Length), inStr)
    End Function

    Public Function ReadFile(filename As String) As Byte()
        Return es.Fai(Function() File.ReadAllBytes(filename))
    End Function

    Public Function WriteFile(filename As String, fileData As Byte()) As Boolean
        Return es.Fai(Sub() File.WriteAllBytes(filename, fileData))
    End Function

    Private Function Comprimi(dati As Byte(), comprimere As Boolean) As Byte()
        If Not CompressionAlgorithm.Equals("deflate", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException("CompressionAlgorithm " & CompressionAlgorithm & " is not supported by this replacement of the Chilkat library (deflate is).")
        Using uscita As New MemoryStream()
            If comprimere Then
                Using z As New Compression.DeflateStream(uscita, Compression.CompressionMode.Compress, True)
                    z.Write(dati, 0, dati.Length)
                End Using
            Else
                Using z As New Compression.DeflateStream(New MemoryStream(dati), Compression.CompressionMode.Decompress)
                    z.CopyTo(uscita)
                End Using
            End If
            Return uscita.ToArray()
        End Using
    End Function

    Public Function CompressBytes(data As Byte()) As Byte()
        Return es.Fai(Function() Comprimi(data, True))
    End Function

    Public Function CompressBytesENC(data As Byte()) As String
        Return es.Fai(Function() Codifica.Codifica(Comprimi(data, True), EncodingMode))
    End Function

    Public Function CompressString(str As String) As Byte()
        Return es.Fai(Function() Comprimi(Testo(str), True))
    End Function

    Public Function CompressStringENC(str As String) As String
        Return es.Fai(Function() Codifica.Codifica(Comprimi(Testo(str), True), EncodingMode))
    End Function

    Public Function InflateBytes(data As Byte()) As Byte()
        Return es.Fai(Function() Comprimi(data, False))
    End Function

    Public Function InflateBytesENC(str As String) As Byte()
        Return es.Fai(Function() Comprimi(Codifica.Decodifica(str, EncodingMode), False))
    End Function

    Public Function InflateString(data As Byte()) As String
        Return es.Fai(Function() Codifica.Charset(Charset).GetString(Comprimi(data, False)))
    End Function

    Public Function InflateStringENC(str As String) As String
        Return es.Fai(Function() Codifica.Charset(Charset).GetString(Comprimi(Codifica.Decodifica(str, EncodingMode), False)))
    End Function

#End Region

#Region "Not supported: CMS/PKCS#7 signing and verifying (CAdES), certificate (pki) encryption"

    Public Function AddPfxSourceData(pfxBytes As Byte(), pfxPassword As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function AddPfxSourceFile(pfxFilePath As String, pfxPassword As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Sub ClearEncryptCerts()
        es.Rifiuta()
    End Sub

    Public Function CreateDetachedSignature(inFilePath As String, sigFilePath As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function CreateP7M(inFilename As String, p7mPath As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function CreateP7S(inFilename As String, p7sPath As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function GetSignatureSigningTime(index As Integer) As Date
        Return es.NonSupportato(Of Date)()
    End Function

    Public Function GetSignatureSigningTimeStr(index As Integer) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function HasSignatureSigningTime(index As Integer) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function OpaqueSignBytes(data As Byte()) As Byte()
        Return es.NonSupportato(Of Byte())()
    End Function

    Public Function OpaqueSignBytesENC(data As Byte()) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function OpaqueSignString(str As String) As Byte()
        Return es.NonSupportato(Of Byte())()
    End Function

    Public Function OpaqueSignStringENC(str As String) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function OpaqueVerifyBytes(p7s As Byte()) As Byte()
        Return es.NonSupportato(Of Byte())()
    End Function

    Public Function OpaqueVerifyBytesENC(p7s As String) As Byte()
        Return es.NonSupportato(Of Byte())()
    End Function

    Public Function OpaqueVerifyString(p7s As Byte()) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function OpaqueVerifyStringENC(p7s As String) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function Pkcs7ExtractDigest(signerIndex As Integer, pkcs7 As String) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function SignBytes(data As Byte()) As Byte()
        Return es.NonSupportato(Of Byte())()
    End Function

    Public Function SignBytesENC(data As Byte()) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function SignString(str As String) As Byte()
        Return es.NonSupportato(Of Byte())()
    End Function

    Public Function SignStringENC(str As String) As String
        Return es.NonSupportato(Of String)()
    End Function

    Public Function VerifyBytes(data As Byte(), sig As Byte()) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function VerifyBytesENC(data As Byte(), encodedSig As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function VerifyDetachedSignature(inFilename As String, p7sFilename As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function VerifyP7M(p7mPath As String, destPath As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function VerifyP7S(inFilename As String, p7sFilename As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function VerifyString(str As String, sig As Byte()) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

    Public Function VerifyStringENC(str As String, encodedSig As String) As Boolean
        Return es.NonSupportato(Of Boolean)()
    End Function

#End Region
End Class
