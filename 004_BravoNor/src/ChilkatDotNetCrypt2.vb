Imports System.Runtime.InteropServices
Imports Chilkat


''' <summary>
''' Exposes Chilkat.Crypt2 to COM with one forwarding member per feature. The wrapper holds no state
''' besides pBase, so every property set here stays on that one wrapped object and shapes every
''' later call on the same instance. Set the algorithm, key, IV, charset and encoding before
''' encrypting, hashing or signing. No argument is checked here: values reach the wrapped component
''' unchanged, and an exception it throws reaches the COM caller as a failed HRESULT.
''' </summary>
<ComClass(ChilkatDotNetCrypt2.ClassId, ChilkatDotNetCrypt2.InterfaceId, ChilkatDotNetCrypt2.EventsId)> _
Public Class ChilkatDotNetCrypt2
    Implements IDisposable

#Region "COM GUIDs"
    ''' <summary>
    ''' These three GUIDs are the COM identity of this class. ClassId is the CLSID that clients
    ''' create, InterfaceId names the class interface and EventsId names the event interface.
    ''' Registered clients find the class through them, so changing any one turns it into a new,
    ''' unregistered component for every existing caller.
    ''' </summary>
    Public Const ClassId As String = "3CF92B5D-94DA-40BE-B43F-4B9886D815EF"
    ''' <summary>
    ''' The interface behind this GUID is generated from the public members below, in declaration
    ''' order. Adding, removing or reordering public members changes its layout while the GUID stays
    ''' the same, and early-bound clients cannot detect that.
    ''' </summary>
    Public Const InterfaceId As String = "5D78AE47-B14B-4965-B0CC-45DCDA627E89"
    ''' <summary>
    ''' Part of the same COM contract as ClassId and InterfaceId, so keep it unchanged across
    ''' builds.
    ''' </summary>
    Public Const EventsId As String = "D43E3EFE-69D0-4959-96CB-F98B4AF20310"
#End Region

    ''' <summary>
    ''' This is the single wrapped instance. The public constructor creates it and Dispose releases
    ''' it. Every member dereferences it without a null check, so it must not be Nothing while the
    ''' wrapper is in use.
    ''' </summary>
    Private WithEvents pBase As Chilkat.Crypt2
    Private Property Base As Chilkat.Crypt2
        Get
            Return pBase
        End Get
        Set(ByVal value As Chilkat.Crypt2)
            pBase = value
        End Set
    End Property

    ''' <summary>
    ''' COM creation needs a public parameterless constructor. Each object created this way gets its
    ''' own Crypt2, so two such wrappers never share keys, IVs or settings.
    ''' </summary>
    Public Sub New()
        pBase = New Chilkat.Crypt2
    End Sub


    ''' <summary>
    ''' Not visible to COM. The wrapper takes over the given object: Dispose disposes it, so the
    ''' caller must not keep using it or dispose it separately. If Nothing is passed, every member
    ''' fails with NullReferenceException.
    ''' </summary>
    Private Sub New(ByVal baseObject As Chilkat.Crypt2)
        pBase = baseObject
    End Sub

#Region "Crypt2 methods & properties"
    ''' <summary>
    ''' NonUsato1 through NonUsato6 have empty bodies and hold DispIds 1 to 6, so a COM call to any
    ''' of them does nothing. Removing them would shift the generated interface layout for
    ''' early-bound clients.
    ''' </summary>
    <DispId(1)> _
    Public Sub NonUsato1()

    End Sub
    <DispId(2)> _
    Public Sub NonUsato2()

    End Sub
    <DispId(3)> _
    Public Sub NonUsato3()

    End Sub
    <DispId(4)> _
    Public Sub NonUsato4()

    End Sub
    <DispId(5)> _
    Public Sub NonUsato5()

    End Sub
    <DispId(6)> _
    Public Sub NonUsato6()

    End Sub

    ''' <summary>
    ''' Version of the component/library, such as "6.5.0"
    ''' </summary>
    <DispId(7)> _
    Public ReadOnly Property Version As String
        Get
            Return pBase.Version
        End Get
    End Property

    ''' <summary>
    ''' When VerboseLogging is turned on, the component accumulates verbose information into the Chilkat log, which can be sent to Chilkat for debugging purposes.
    ''' </summary>
    <DispId(8)> _
    Public Property VerboseLogging As Boolean
        Get
            Return pBase.VerboseLogging
        End Get
        Set(value As Boolean)
            pBase.VerboseLogging = value
        End Set
    End Property

    ''' <summary>
    ''' DispIds are what late-bound clients call by. Keep each number on its member and give a new
    ''' member a number not already used in this class. The numbering has gaps, for example 52, 53
    ''' and 59, and a gap number may already belong to a member in a client's cached type
    ''' information.
    ''' </summary>
    <DispId(9)> _
    Public Property UuMode As String
        Get
            Return pBase.UuMode
        End Get
        Set(value As String)
            pBase.UuMode = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies the filename to put in the UUEncode header.
    ''' </summary>
    <DispId(10)> _
    Public Property UuFilename As String
        Get
            Return pBase.UuFilename
        End Get
        Set(value As String)
            pBase.UuFilename = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies the signing algorithm.
    ''' </summary>
    <DispId(11)> _
    Public Property SigningAlg As String
        Get
            Return pBase.SigningAlg
        End Get
        Set(value As String)
            pBase.SigningAlg = value
        End Set
    End Property

    ''' <summary>
    ''' Applies to all Conventional-type encryption schemes (AES, Triple DES, RC2, etc.). The secret key as a series of raw bytes.
    ''' </summary>
    <DispId(12)> _
    Public Property SecretKey As Byte()
        Get
            Return pBase.SecretKey
        End Get
        Set(value As Byte())
            pBase.SecretKey = value
        End Set
    End Property

    ''' <summary>
    ''' This is the salt passed in, or the salt returned via PBES encryption.
    ''' </summary>
    <DispId(13)> _
    Public Property Salt As Byte()
        Get
            Return pBase.Salt
        End Get
        Set(value As Byte())
            pBase.Salt = value
        End Set
    End Property

    ''' <summary>
    ''' Controls the effective key length in bits during RC2 encryption or decryption.
    ''' </summary>
    <DispId(14)> _
    Public Property Rc2EffectiveKeyLength As Integer
        Get
            Return pBase.Rc2EffectiveKeyLength
        End Get
        Set(value As Integer)
            pBase.Rc2EffectiveKeyLength = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies the encryption algorithm used for PKCS7 encryption.
    ''' 
    ''' Valid values are:
    ''' 
    ''' aes128
    ''' aes192
    ''' aes256
    ''' des
    ''' 3des (triple-DES)
    ''' rc2
    ''' </summary>
    <DispId(15)> _
    Public Property Pkcs7CryptAlg As String
        Get
            Return pBase.Pkcs7CryptAlg
        End Get
        Set(value As String)
            pBase.Pkcs7CryptAlg = value
        End Set
    End Property

    ''' <summary>
    ''' The password to use when using password base encryption schemes (PBES).
    ''' </summary>
    <DispId(16)> _
    Public Property PbesPassword As String
        Get
            Return pBase.PbesPassword
        End Get
        Set(value As String)
            pBase.PbesPassword = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies the password base encryption scheme algorithm.
    ''' </summary>
    <DispId(17)> _
    Public Property PbesAlgorithm As String
        Get
            Return pBase.PbesAlgorithm
        End Get
        Set(value As String)
            pBase.PbesAlgorithm = value
        End Set
    End Property

    ''' <summary>
    ''' Any Integer is passed through here without a range check.
    ''' </summary>
    <DispId(18)> _
    Public Property PaddingScheme As Integer
        Get
            Return pBase.PaddingScheme
        End Get
        Set(value As Integer)
            pBase.PaddingScheme = value
        End Set
    End Property

    ''' <summary>
    ''' Used when encrypting or decrypting using RSA public key encryption. When false, the Pkcs 1.5 standard is used for padding. When true, the Optimal Asymmetric Encryption Padding (OAEP) padding scheme is used.
    ''' </summary>
    <DispId(19)> _
    Public Property OaepPadding As Boolean
        Get
            Return pBase.OaepPadding
        End Get
        Set(value As Boolean)
            pBase.OaepPadding = value
        End Set
    End Property

    ''' <summary>
    ''' When using RSA-OAEP for encrypting or decrypting, set this to one of the hash algorithms mentioned in the HashAlgorithm property.
    ''' </summary>
    <DispId(20)> _
    Public Property OaepMgfHash As String
        Get
            Return pBase.OaepMgfHash
        End Get
        Set(value As String)
            pBase.OaepMgfHash = value
        End Set
    End Property

    ''' <summary>
    ''' When using RSA-OAEP for encrypting or decrypting, set this to one of the hash algorithms mentioned in the HashAlgorithm property.
    ''' </summary>
    <DispId(21)> _
    Public Property OaepHash As String
        Get
            Return pBase.OaepHash
        End Get
        Set(value As String)
            pBase.OaepHash = value
        End Set
    End Property

    ''' <summary>
    ''' This member is valid after verifying a PKCS#7 digital signature. It returns the number of signer certs.
    ''' </summary>
    <DispId(22)> _
    Public ReadOnly Property NumSignerCerts As Integer
        Get
            Return pBase.NumSignerCerts
        End Get
    End Property

    ''' <summary>
    ''' Set to either "HMAC" or "NMAC".
    ''' </summary>
    <DispId(23)> _
    Public Property MacAlgorithm As String
        Get
            Return pBase.MacAlgorithm
        End Get
        Set(value As String)
            pBase.MacAlgorithm = value
        End Set
    End Property

    ''' <summary>
    ''' Indicates the success or failure of the last method called.
    ''' </summary>
    <DispId(24)> _
    Public Property LastMethodSuccess As Boolean
        Get
            ' Read this right after the call it describes, because any later call on the same
            ' instance can change it.
            Return pBase.LastMethodSuccess
        End Get
        Set(value As Boolean)
            ' Writing only changes the flag stored in the wrapped object; it does not undo or
            ' repeat the last call.
            pBase.LastMethodSuccess = value
        End Set
    End Property

    ''' <summary>
    ''' XML representation of the last error information.
    ''' </summary>
    <DispId(25)> _
    Public ReadOnly Property LastErrorXml As String
        Get
            Return pBase.LastErrorXml
        End Get
    End Property

    ''' <summary>
    ''' Some methods set the object's last-error information. This property contains the text for the last error which occurred.
    ''' </summary>
    <DispId(26)> _
    Public ReadOnly Property LastErrorText As String
        Get
            Return pBase.LastErrorText
        End Get
    End Property

    ''' <summary>
    ''' Provides the last error information in HTML format.
    ''' </summary>
    <DispId(27)> _
    Public ReadOnly Property LastErrorHtml As String
        Get
            Return pBase.LastErrorHtml
        End Get
    End Property

    ''' <summary>
    ''' Marks the last chunk of a chunked operation.
    ''' </summary>
    <DispId(28)> _
    Public Property LastChunk As Boolean
        Get
            Return pBase.LastChunk
        End Get
        Set(value As Boolean)
            pBase.LastChunk = value
        End Set
    End Property

    ''' <summary>
    ''' For block ciphers only. Specifies the key size in bits.
    ''' </summary>
    <DispId(29)> _
    Public Property KeyLength As Integer
        Get
            ' Given in bits, not bytes. For example, 256 means a 32-byte SecretKey, which is 64
            ' characters when passed to SetEncodedKey as "hex".
            Return pBase.KeyLength
        End Get
        Set(value As Integer)
            pBase.KeyLength = value
        End Set
    End Property

    ''' <summary>
    ''' The IV (initialization vector) represented as a series of raw bytes.
    ''' </summary>
    <DispId(30)> _
    Public Property IV As Byte()
        Get
            ' In CBC mode the IV is one cipher block long: 16 bytes for AES, or 32 hex characters
            ' through SetEncodedIV. Decryption needs the same IV that was used to encrypt.
            Return pBase.IV
        End Get
        Set(value As Byte())
            pBase.IV = value
        End Set
    End Property

    ''' <summary>
    ''' The number of password iterations to perform when using a password-based encryption scheme.
    ''' </summary>
    <DispId(31)> _
    Public Property IterationCount As Integer
        Get
            ' Work grows in proportion to this count, so 2000 iterations take about twice as long
            ' as 1000 for the same password.
            Return pBase.IterationCount
        End Get
        Set(value As Integer)
            pBase.IterationCount = value
        End Set
    End Property

    <DispId(32)> _
    Public Property InitialCount As Integer
        Get
            Return pBase.InitialCount
        End Get
        Set(value As Integer)
            pBase.InitialCount = value
        End Set
    End Property

    ''' <summary>
    ''' Controls whether the certificate chain is included when signing.
    ''' </summary>
    <DispId(33)> _
    Public Property IncludeCertChain As Boolean
        Get
            Return pBase.IncludeCertChain
        End Get
        Set(value As Boolean)
            pBase.IncludeCertChain = value
        End Set
    End Property

    ''' <summary>
    ''' The number of millseconds between AbortCheck callbacks.
    ''' </summary>
    <DispId(34)> _
    Public Property HeartbeatMs As Integer
        Get
            Return pBase.HeartbeatMs
        End Get
        Set(value As Integer)
            pBase.HeartbeatMs = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies the number of rounds when using the HAVAL hash algorithm. Can be 3, 4, or 5.
    ''' </summary>
    <DispId(35)> _
    Public Property HavalRounds As Integer
        Get
            Return pBase.HavalRounds
        End Get
        Set(value As Integer)
            pBase.HavalRounds = value
        End Set
    End Property

    ''' <summary>
    ''' The hash algorithm used by the hashing methods.
    ''' </summary>
    <DispId(36)> _
    Public Property HashAlgorithm As String
        Get
            Return pBase.HashAlgorithm
        End Get
        Set(value As String)
            pBase.HashAlgorithm = value
        End Set
    End Property

    ''' <summary>
    ''' Marks the first chunk of a chunked operation.
    ''' </summary>
    <DispId(37)> _
    Public Property FirstChunk As Boolean
        Get
            Return pBase.FirstChunk
        End Get
        Set(value As Boolean)
            pBase.FirstChunk = value
        End Set
    End Property

    ''' <summary>
    ''' Determines the encoding to be used for encoded strings, such as "base64" or "hex".
    ''' </summary>
    <DispId(38)> _
    Public Property EncodingMode As String
        Get
            Return pBase.EncodingMode
        End Get
        Set(value As String)
            pBase.EncodingMode = value
        End Set
    End Property

    ''' <summary>
    ''' (optional) This member should only be used for debugging purposes. When set to some path on the filesystem, a report will be written to this path.
    ''' </summary>
    <DispId(39)> _
    Public Property DebugLogFilePath As String
        Get
            Return pBase.DebugLogFilePath
        End Get
        Set(value As String)
            pBase.DebugLogFilePath = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies the encryption algorithm.
    ''' </summary>
    <DispId(40)> _
    Public Property CryptAlgorithm As String
        Get
            Return pBase.CryptAlgorithm
        End Get
        Set(value As String)
            pBase.CryptAlgorithm = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies the compression algorithm.
    ''' </summary>
    <DispId(41)> _
    Public Property CompressionAlgorithm As String
        Get
            Return pBase.CompressionAlgorithm
        End Get
        Set(value As String)
            pBase.CompressionAlgorithm = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies the cipher mode, such as "ecb", "cbc", "ofb", "cfb", "gcm".
    ''' </summary>
    <DispId(42)> _
    Public Property CipherMode As String
        Get
            Return pBase.CipherMode
        End Get
        Set(value As String)
            pBase.CipherMode = value
        End Set
    End Property

    ''' <summary>
    ''' The charset to use when hashing strings or encryption/decrypting strings.
    ''' </summary>
    <DispId(43)> _
    Public Property Charset As String
        Get
            Return pBase.Charset
        End Get
        Set(value As String)
            pBase.Charset = value
        End Set
    End Property

    ''' <summary>
    ''' See the CadesEnabled property.
    ''' </summary>
    <DispId(44)> _
    Public Property CadesSigPolicyUri As String
        Get
            Return pBase.CadesSigPolicyUri
        End Get
        Set(value As String)
            pBase.CadesSigPolicyUri = value
        End Set
    End Property

    ''' <summary>
    ''' See the CadesEnabled property.
    ''' </summary>
    <DispId(45)> _
    Public Property CadesSigPolicyId As String
        Get
            Return pBase.CadesSigPolicyId
        End Get
        Set(value As String)
            pBase.CadesSigPolicyId = value
        End Set
    End Property

    ''' <summary>
    ''' See the CadesEnabled property.
    ''' </summary>
    <DispId(46)> _
    Public Property CadesSigPolicyHash As String
        Get
            Return pBase.CadesSigPolicyHash
        End Get
        Set(value As String)
            pBase.CadesSigPolicyHash = value
        End Set
    End Property

    ''' <summary>
    ''' Controls the creation and verification of CAdES compliant signatures in conjunction with the configuration properties: CadesSigPolicyId, CadesSigPolicyUri, and CadesSigPolicyHash.
    ''' </summary>
    <DispId(47)> _
    Public Property CadesEnabled As Boolean
        Get
            Return pBase.CadesEnabled
        End Get
        Set(value As Boolean)
            pBase.CadesEnabled = value
        End Set
    End Property

    ''' <summary>
    ''' Specifies the block size for block ciphers.
    ''' </summary>
    <DispId(48)> _
    Public ReadOnly Property BlockSize As Integer
        Get
            Return pBase.BlockSize
        End Get
    End Property

    ''' <summary>
    ''' The approximate number of rounds to use with the BCrypt algorithm.
    ''' </summary>
    <DispId(49)> _
    Public Property BCryptWorkFactor As Integer
        Get
            ' The bcrypt cost is an exponent: 10 means 2^10 = 1024 key-setup rounds, and each step
            ' up doubles the time BCryptHash takes. BCryptVerify instead uses the cost stored
            ' inside the hash string it is given.
            Return pBase.BCryptWorkFactor
        End Get
        Set(value As Integer)
            pBase.BCryptWorkFactor = value
        End Set
    End Property

    ''' <summary>
    ''' Provides a way to abort a method call in progress.
    ''' </summary>
    <DispId(50)> _
    Public Property AbortCurrent As Boolean
        Get
            Return pBase.AbortCurrent
        End Get
        Set(value As Boolean)
            pBase.AbortCurrent = value
        End Set
    End Property

    ''' <summary>
    ''' Enables or disables the component's events.
    ''' </summary>
    <DispId(51)> _
    Public Property EnableEvents As Boolean
        Get
            Return pBase.EnableEvents
        End Get
        Set(value As Boolean)
            pBase.EnableEvents = value
        End Set
    End Property

    ''' <summary>
    ''' Verifies (validates) a signature from a set of bytes. Returns true if the signature is successfully verified, and returns false otherwise.
    ''' </summary>
    <DispId(54)> _
    Public Function VerifyBytes(ByVal data() As Byte, ByVal sig() As Byte ) As Boolean
        Return pBase.VerifyBytes(data,sig)
    End Function
    ''' <summary>
    ''' Verifies (validates) an encoded signature for a set of bytes. Returns true if the signature is successfully verified, and returns false otherwise.
    ''' </summary>
    <DispId(55)> _
    Public Function VerifyBytesENC(ByVal data() As Byte, ByVal encodedSig As String ) As Boolean
        Return pBase.VerifyBytesENC(data,encodedSig)
    End Function
    ''' <summary>
    ''' Verifies a detached signature file against the original file. Returns true if the file is successfully verified, and returns false otherwise.
    ''' </summary>
    <DispId(56)> _
    Public Function VerifyDetachedSignature( ByVal inFilename As String, ByVal p7sFilename As String ) As Boolean
        Return pBase.VerifyDetachedSignature(inFilename,p7sFilename)
    End Function
    ''' <summary>
    ''' Verifies a .p7m file and writes the original data to destPath.
    ''' 
    ''' Returns true if the file is successfully verified, and returns false otherwise.
    ''' </summary>
    <DispId(57)> _
    Public Function VerifyP7M( ByVal p7mPath As String, ByVal destPath As String ) As Boolean
        Return pBase.VerifyP7M(p7mPath,destPath)
    End Function
    ''' <summary>
    ''' Verifies a .p7s file.
    ''' 
    ''' Returns true if the file is successfully verified, and returns false otherwise.
    ''' </summary>
    <DispId(58)> _
    Public Function VerifyP7S( ByVal inFilename As String, ByVal p7sFilename As String ) As Boolean
        Return pBase.VerifyP7S(inFilename,p7sFilename)
    End Function
    ''' <summary>
    ''' Verifies (validates) a signature from a string.
    ''' 
    ''' Returns true if the data is successfully verified, and returns false otherwise.
    ''' 
    ''' VerifyString and VerifyBytes are identical except the input data is provided as a string (as opposed to a byte array). When verifying the signature, the input data is first converted to bytes using the Charset property setting.
    ''' </summary>
    <DispId(60)> _
    Public Function VerifyString(ByVal str As String, ByVal sig() As Byte ) As Boolean
        Return pBase.VerifyString(str,sig)
    End Function
    ''' <summary>
    ''' Verifies (validates) an encoded signature from a string.
    ''' 
    ''' Returns true if the data is successfully verified, and returns false otherwise.
    ''' </summary>
    <DispId(61)> _
    Public Function VerifyStringENC(ByVal str As String, ByVal encodedSig As String ) As Boolean
        Return pBase.VerifyStringENC(str,encodedSig)
    End Function
    ''' <summary>
    ''' Writes a byte array to a file. Returns true if successful, false otherwise.
    ''' </summary>
    <DispId(62)> _
    Public Function WriteFile( ByVal filename As String, ByVal fileData() As Byte ) As Boolean
        Return pBase.WriteFile(filename,fileData)
    End Function
    ''' <summary>
    ''' This should be called when the object is no longer needed -- it frees memory and other system resources.
    ''' </summary>
    <DispId(63)> _
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Releases the wrapped component. The wrapper itself stays reachable from COM, but any
        ' later member call goes to the disposed object, and a second Dispose is passed straight
        ' through. Dispose has a DispId so COM clients can release the component at a chosen point
        ' instead of waiting for the .NET garbage collector.
        CType(pBase, IDisposable).Dispose()
    End Sub
    ''' <summary>
    ''' Returns the salt as an encoded string.
    ''' </summary>
    <DispId(64)> _
    Public Function GetEncodedSalt( ByVal encoding As String ) As String
        Return pBase.GetEncodedSalt(encoding)
    End Function
    ''' <summary>
    ''' Return the signing time from the index-th signature (the first signature is at index= 0).
    ''' </summary>
    <DispId(66)> _
    Public Function GetSignatureSigningTime(ByVal index As Integer) As Date
        ' Date crosses COM as an Automation DATE. Check HasSignatureSigningTime first, because a
        ' signature may carry no signing time.
        Return pBase.GetSignatureSigningTime(index)
    End Function
    ''' <summary>
    ''' The text version of the signing time. See the GetSignatureSigningTime method.
    ''' </summary>
    <DispId(67)> _
    Public Function GetSignatureSigningTimeStr(ByVal index As Integer) As String
        Return pBase.GetSignatureSigningTimeStr(index)
    End Function
    ''' <summary>
    ''' Begins a streaming hash with the given bytes. Continue with HashMoreBytes or HashMoreString and finish with HashFinal.
    ''' </summary>
    <DispId(71)> _
    Public Function HashBeginBytes(ByVal data() As Byte) As Boolean
        ' The running hash lives in the wrapped object, not in the wrapper, so the Begin, More and
        ' Final calls of one stream must all run on the same instance.
        Return pBase.HashBeginBytes(data)
    End Function
    ''' <summary>
    ''' Begins a streaming hash with the given string. Continue with HashMoreBytes or HashMoreString and finish with HashFinal.
    ''' </summary>
    <DispId(72)> _
    Public Function HashBeginString(ByVal strData As String) As Boolean
        Return pBase.HashBeginString(strData)
    End Function
    ''' <summary>
    ''' Hashes the data using the HashAlgorithm property.
    ''' </summary>
    <DispId(73)> _
    Public Function HashBytes(ByVal data() As Byte) As Byte ()
        Return pBase.HashBytes(data)
    End Function
    ''' <summary>
    ''' Hashes the data using the HashAlgorithm property and returns the encoded hash.
    ''' </summary>
    <DispId(74)> _
    Public Function HashBytesENC( ByVal data() As Byte ) As String
        Return pBase.HashBytesENC(data)
    End Function
    ''' <summary>
    ''' Hashes the file at the specified path.
    ''' </summary>
    <DispId(75)> _
    Public Function HashFile(ByVal path As String ) As Byte ()
        Return pBase.HashFile(path)
    End Function
    ''' <summary>
    ''' Hashes the file at the specified path and returns the encoded hash.
    ''' </summary>
    <DispId(77)> _
    Public Function HashFileENC(ByVal path As String ) As String
        Return pBase.HashFileENC(path)
    End Function
    ''' <summary>
    ''' Finishes a streaming hash and returns the hash bytes.
    ''' </summary>
    <DispId(79)> _
    Public Function HashFinal() As Byte()
        Return pBase.HashFinal()
    End Function
    ''' <summary>
    ''' Finishes a streaming hash and returns the encoded hash.
    ''' </summary>
    <DispId(80)> _
    Public Function HashFinalENC() As String
        Return pBase.HashFinalENC()
    End Function
    ''' <summary>
    ''' Adds bytes to a streaming hash.
    ''' </summary>
    <DispId(81)> _
    Public Function HashMoreBytes(ByVal data() As Byte) As Boolean
        Return pBase.HashMoreBytes(data)
    End Function
    ''' <summary>
    ''' Adds a string to a streaming hash.
    ''' </summary>
    <DispId(82)> _
    Public Function HashMoreString(ByVal strData As String) As Boolean
        Return pBase.HashMoreString(strData)
    End Function
    ''' <summary>
    ''' Hashes a string using the HashAlgorithm property.
    ''' </summary>
    <DispId(83)> _
    Public Function HashString(ByVal str As String) As Byte ()
        Return pBase.HashString(str)
    End Function
    ''' <summary>
    ''' Hash a string and returns the encoded hash. Input data is first converted to a byte array according to the Charset property.
    ''' </summary>
    <DispId(84)> _
    Public Function HashStringENC(ByVal str As String) As String
        Return pBase.HashStringENC(str)
    End Function
    ''' <summary>
    ''' Returns true if the index-th signature has a signing time, false otherwise.
    ''' </summary>
    <DispId(85)> _
    Public Function HasSignatureSigningTime(ByVal index As Integer) As Boolean
        Return pBase.HasSignatureSigningTime(index)
    End Function
    ''' <summary>
    ''' Creates an HMAC of bytes using the shared secret key.
    ''' </summary>
    <DispId(86)> _
    Public Function HmacBytes(ByVal inBytes() As Byte) As Byte ()
        Return pBase.HmacBytes(inBytes)
    End Function
    ''' <summary>
    ''' Creates an HMAC of bytes using the shared secret key and returns it encoded.
    ''' </summary>
    <DispId(87)> _
    Public Function HmacBytesENC(ByVal inBytes() As Byte) As String
        Return pBase.HmacBytesENC(inBytes)
    End Function
    ''' <summary>
    ''' Creates an HMAC of a string using the shared secret key and using the HashAlgorithm property for the hash algorithm. Returns the binary hash (as raw bytes).
    ''' </summary>
    <DispId(88)> _
    Public Function HmacString(ByVal inText As String) As Byte ()
        Return pBase.HmacString(inText)
    End Function
    ''' <summary>
    ''' Creates an HMAC of a string using the shared secret key and using the HashAlgorithm property for the hash algorithm. Returns the encoded hash.
    ''' </summary>
    <DispId(89)> _
    Public Function HmacStringENC(ByVal inText As String) As String
        Return pBase.HmacStringENC(inText)
    End Function
    ''' <summary>
    ''' Decompresses binary data.
    ''' </summary>
    <DispId(90)> _
    Public Function InflateBytes( ByVal data() As Byte ) As Byte ()
        Return pBase.InflateBytes(data)
    End Function
    ''' <summary>
    ''' Decompresses encoded data and returns the inflated data in a binary array.
    ''' </summary>
    <DispId(91)> _
    Public Function InflateBytesENC(ByVal str As String ) As Byte ()
        Return pBase.InflateBytesENC(str)
    End Function
    ''' <summary>
    ''' Decompresses binary data and returns the inflated data as a string.
    ''' </summary>
    <DispId(92)> _
    Public Function InflateString( ByVal data() As Byte ) As String
        Return pBase.InflateString(data)
    End Function
    ''' <summary>
    ''' Decompresses encoded data and returns the inflated data as a string.
    ''' </summary>
    <DispId(93)> _
    Public Function InflateStringENC(ByVal str As String ) As String
        Return pBase.InflateStringENC(str)
    End Function
    ''' <summary>
    ''' Returns true if the component is already unlocked, false otherwise.
    ''' </summary>
    <DispId(94)> _
    Public Function IsUnlocked() As Boolean
        Return pBase.IsUnlocked()
    End Function
    ''' <summary>
    ''' Computes a MAC of bytes using the MacAlgorithm property.
    ''' </summary>
    <DispId(97)> _
    Public Function MacBytes(ByVal inBytes() As Byte) As Byte ()
        Return pBase.MacBytes(inBytes)
    End Function
    ''' <summary>
    ''' Computes a MAC of bytes using the MacAlgorithm property and returns it encoded.
    ''' </summary>
    <DispId(98)> _
    Public Function MacBytesENC(ByVal inBytes() As Byte) As String
        Return pBase.MacBytesENC(inBytes)
    End Function
    ''' <summary>
    ''' Computes a MAC of a string using the MacAlgorithm property.
    ''' </summary>
    <DispId(99)> _
    Public Function MacString(ByVal inText As String) As Byte ()
        Return pBase.MacString(inText)
    End Function
    ''' <summary>
    ''' Computes a MAC of a string using the MacAlgorithm property and returns it encoded.
    ''' </summary>
    <DispId(100)> _
    Public Function MacStringENC(ByVal inText As String) As String
        Return pBase.MacStringENC(inText)
    End Function
    ''' <summary>
    ''' Decrypts hex data in the manner of MySQL's AES_DECRYPT.
    ''' </summary>
    <DispId(101)> _
    Public Function MySqlAesDecrypt(ByVal strEncryptedHex As String, ByVal strPassword As String ) As String
        ' Expects hex text like MySqlAesEncrypt's output, whose length is a multiple of 32
        ' characters.
        Return pBase.MySqlAesDecrypt(strEncryptedHex,strPassword)
    End Function
    ''' <summary>
    ''' Encrypts a string in the manner of MySQL's AES_ENCRYPT and returns hex data.
    ''' </summary>
    <DispId(102)> _
    Public Function MySqlAesEncrypt(ByVal strData As String, ByVal strPassword As String ) As String
        ' The output is hex, two characters per byte, and AES pads to whole 16-byte blocks. A
        ' 5-byte string becomes 16 bytes (32 hex characters), and a 16-byte string becomes 32
        ' bytes (64 characters).
        Return pBase.MySqlAesEncrypt(strData,strPassword)
    End Function
    ''' <summary>
    ''' Returns an opaque PKCS#7 signature, in which the signed data is nested within the signature.
    ''' </summary>
    <DispId(104)> _
    Public Function OpaqueSignBytes(ByVal data() As Byte) As Byte ()
        Return pBase.OpaqueSignBytes(data)
    End Function
    ''' <summary>
    ''' Returns an encoded opaque PKCS#7 signature, in which the signed data is nested within the signature.
    ''' </summary>
    <DispId(105)> _
    Public Function OpaqueSignBytesENC(ByVal data() As Byte) As String
        Return pBase.OpaqueSignBytesENC(data)
    End Function
    ''' <summary>
    ''' Returns an opaque PKCS#7 signature of a string.
    ''' </summary>
    <DispId(106)> _
    Public Function OpaqueSignString(ByVal str As String) As Byte ()
        Return pBase.OpaqueSignString(str)
    End Function
    ''' <summary>
    ''' Returns an encoded opaque PKCS#7 signature of a string.
    ''' </summary>
    <DispId(107)> _
    Public Function OpaqueSignStringENC(ByVal str As String) As String
        Return pBase.OpaqueSignStringENC(str)
    End Function
    ''' <summary>
    ''' This returns the verified, unenveloped data from a PKCS7 opaque signature.
    ''' </summary>
    <DispId(109)> _
    Public Function OpaqueVerifyBytes(ByVal p7s() As Byte) As Byte ()
        Return pBase.OpaqueVerifyBytes(p7s)
    End Function
    ''' <summary>
    ''' This returns the verified, unenveloped data from a PKCS7 opaque signature.
    ''' </summary>
    <DispId(110)> _
    Public Function OpaqueVerifyBytesENC(ByVal p7s As String ) As Byte ()
        Return pBase.OpaqueVerifyBytesENC(p7s)
    End Function
    ''' <summary>
    ''' Verifies an opaque p7s signature and returns the verified, unenveloped data as a string.
    ''' </summary>
    <DispId(111)> _
    Public Function OpaqueVerifyString(ByVal p7s() As Byte) As String
        Return pBase.OpaqueVerifyString(p7s)
    End Function
    ''' <summary>
    ''' Verifies an opaque p7s signature and returns the verified, unenveloped data as a string.
    ''' </summary>
    <DispId(112)> _
    Public Function OpaqueVerifyStringENC(ByVal p7s As String ) As String
        Return pBase.OpaqueVerifyStringENC(p7s)
    End Function
    ''' <summary>
    ''' Derives key bytes from a password and salt (PBKDF1).
    ''' 
    ''' The charset is the charset used to encode the password to bytes.
    ''' salt is an encoded string.
    ''' encoding identifies the encoding of the output and may be "base64", "hex", etc.
    ''' </summary>
    <DispId(113)> _
    Public Function Pbkdf1(ByVal password As String, ByVal charset As String, ByVal hashAlg As String, ByVal salt As String, ByVal iterationCount As Integer, ByVal outputKeyBitLen As Integer, ByVal encoding As String) As String
        ' outputKeyBitLen is in bits. For example, 128 gives 16 key bytes, returned as 32 hex or
        ' 24 base64 characters. PBKDF1 cannot produce more bytes than one hash output, for example
        ' 20 for SHA-1.
        Return pBase.Pbkdf1(password,charset,hashAlg,salt,iterationCount,outputKeyBitLen,encoding)
    End Function
    ''' <summary>
    ''' Derives key bytes from a password and salt (PBKDF2).
    ''' 
    ''' The charset is the charset used to encode the password to bytes.
    ''' salt is an encoded string.
    ''' encoding identifies the encoding of the output and may be "base64", "hex", etc.
    ''' </summary>
    <DispId(114)> _
    Public Function Pbkdf2(ByVal password As String, ByVal charset As String, ByVal hashAlg As String, ByVal salt As String, ByVal iterationCount As Integer, ByVal outputKeyBitLen As Integer, ByVal encoding As String) As String
        ' outputKeyBitLen is in bits. For example, 256 gives 32 key bytes, returned as 64 hex or
        ' 44 base64 characters. Unlike PBKDF1, PBKDF2 can produce more than one hash output's
        ' worth of bytes by chaining blocks.
        Return pBase.Pbkdf2(password,charset,hashAlg,salt,iterationCount,outputKeyBitLen,encoding)
    End Function
    ''' <summary>
    ''' Extracts the hash digest from the index-th signer's SignerInfo.
    ''' </summary>
    <DispId(115)> _
    Public Function Pkcs7ExtractDigest( ByVal signerIndex As Integer, ByVal pkcs7 As String ) As String
        Return pBase.Pkcs7ExtractDigest(signerIndex,pkcs7)
    End Function
    ''' <summary>
    ''' Generates a random initialization vector (IV) for a symmetric block cipher.
    ''' </summary>
    <DispId(116)> _
    Public Sub RandomizeIV()
        ' Replaces the current IV. Read it back with IV or GetEncodedIV before encrypting, because
        ' decryption needs the same IV.
        pBase.RandomizeIV()
    End Sub
    ''' <summary>
    ''' Generates a random encryption key.
    ''' </summary>
    <DispId(117)> _
    Public Sub RandomizeKey()
        ' Replaces SecretKey. Decryption needs this exact key, so read it back with SecretKey or
        ' GetEncodedKey and store it before the object is disposed.
        pBase.RandomizeKey()
    End Sub
    ''' <summary>
    ''' Reads a file entirely into a byte array and returns it.
    ''' </summary>
    <DispId(118)> _
    Public Function ReadFile( ByVal filename As String ) As Byte ()
        Return pBase.ReadFile(filename)
    End Function
    ''' <summary>
    ''' Re-encodes a string from one encoding to another.
    ''' </summary>
    <DispId(119)> _
    Public Function ReEncode(ByVal encodedData As String, ByVal fromEncoding As String, ByVal toEncoding As String) As String
        Return pBase.ReEncode(encodedData,fromEncoding,toEncoding)
    End Function
    ''' <summary>
    ''' Saves the verbose information about the last method call to a file.
    ''' </summary>
    <DispId(120)> _
    Public Function SaveLastError( ByVal path As String ) As Boolean
        Return pBase.SaveLastError(path)
    End Function
    ''' <summary>
    ''' Sets the AAD (Associated Authenticated Data) from an encoded string.
    ''' </summary>
    <DispId(124)> _
    Public Function SetEncodedAad(ByVal aadStr As String, ByVal encoding As String) As Boolean
        Return pBase.SetEncodedAad(aadStr,encoding)
    End Function
    ''' <summary>
    ''' Sets an AuthTag (Authentication Tag) that already exists in encoded format.
    ''' </summary>
    <DispId(125)> _
    Public Function SetEncodedAuthTag(ByVal authTagStr As String, ByVal encoding As String) As Boolean
        Return pBase.SetEncodedAuthTag(authTagStr,encoding)
    End Function
    ''' <summary>
    ''' Sets the IV (initialization vector) from an encoded representation.
    ''' </summary>
    <DispId(126)> _
    Public Sub SetEncodedIV(ByVal ivStr As String, ByVal encoding As String)
        ' This is a Sub, so a malformed ivStr gives the COM caller no return value to check.
        ' SetEncodedAad and SetEncodedAuthTag, by contrast, return Boolean.
        pBase.SetEncodedIV(ivStr,encoding)
    End Sub
    ''' <summary>
    ''' Sets the secret key from an encoded representation.
    ''' </summary>
    <DispId(127)> _
    Public Sub SetEncodedKey(ByVal keyStr As String, ByVal encoding As String)
        pBase.SetEncodedKey(keyStr,encoding)
    End Sub
    ''' <summary>
    ''' Sets the salt from an encoded representation.
    ''' </summary>
    <DispId(128)> _
    Public Sub SetEncodedSalt(ByVal saltStr As String, ByVal encoding As String)
        pBase.SetEncodedSalt(saltStr,encoding)
    End Sub
    ''' <summary>
    ''' Sets the shared secret key for subsequent HMAC calls.
    ''' </summary>
    <DispId(130)> _
    Public Sub SetHmacKeyBytes(ByVal keyBytes() As Byte)
        ' The HMAC key setters are Subs, while the MAC key setters below return Boolean. Only the
        ' MAC setters report success to the caller.
        pBase.SetHmacKeyBytes(keyBytes)
    End Sub
    ''' <summary>
    ''' Sets the shared secret key for subsequent HMAC calls.
    ''' </summary>
    <DispId(131)> _
    Public Sub SetHmacKeyEncoded(ByVal key As String, ByVal encoding As String)
        pBase.SetHmacKeyEncoded(key,encoding)
    End Sub
    ''' <summary>
    ''' Sets the shared secret key for subsequent HMAC calls.
    ''' </summary>
    <DispId(132)> _
    Public Sub SetHmacKeyString(ByVal key As String)
        pBase.SetHmacKeyString(key)
    End Sub
    ''' <summary>
    ''' Sets the shared secret key for subsequent MAC calls.
    ''' </summary>
    <DispId(133)> _
    Public Function SetMacKeyBytes(ByVal keyBytes() As Byte) As Boolean
        Return pBase.SetMacKeyBytes(keyBytes)
    End Function
    ''' <summary>
    ''' Sets the shared secret key for subsequent MAC calls.
    ''' </summary>
    <DispId(134)> _
    Public Function SetMacKeyEncoded(ByVal key As String, ByVal encoding As String) As Boolean
        Return pBase.SetMacKeyEncoded(key,encoding)
    End Function
    ''' <summary>
    ''' Sets the shared secret key for subsequent MAC calls.
    ''' </summary>
    <DispId(135)> _
    Public Function SetMacKeyString(ByVal key As String) As Boolean
        Return pBase.SetMacKeyString(key)
    End Function
    ''' <summary>
    ''' Derives and sets the secret key from a password.
    ''' </summary>
    <DispId(136)> _
    Public Sub SetSecretKeyViaPassword( ByVal password As String )
        pBase.SetSecretKeyViaPassword(password)
    End Sub
    ''' <summary>
    ''' Signs the data and returns the signature bytes.
    ''' </summary>
    <DispId(141)> _
    Public Function SignBytes(ByVal data() As Byte) As Byte ()
        Return pBase.SignBytes(data)
    End Function
    ''' <summary>
    ''' Signs the data and returns the signature as an encoded string.
    ''' </summary>
    <DispId(142)> _
    Public Function SignBytesENC(ByVal data() As Byte) As String
        Return pBase.SignBytesENC(data)
    End Function
    ''' <summary>
    ''' Signs a string and returns the raw signature bytes.
    ''' </summary>
    <DispId(144)> _
    Public Function SignString(ByVal str As String) As Byte ()
        Return pBase.SignString(str)
    End Function
    ''' <summary>
    ''' Signs a string and returns the encoded signature.
    ''' </summary>
    <DispId(145)> _
    Public Function SignStringENC(ByVal str As String) As String
        Return pBase.SignStringENC(str)
    End Function
    ''' <summary>
    ''' Converts a string to a byte array according to the specified charset.
    ''' </summary>
    <DispId(146)> _
    Public Function StringToBytes(ByVal inStr As String, ByVal charset As String) As Byte ()
        Return pBase.StringToBytes(inStr,charset)
    End Function
    ''' <summary>
    ''' Trims all occurences of an ending from the end of a string, returning the result.
    ''' </summary>
    <DispId(147)> _
    Public Function TrimEndingWith(ByVal inStr As String, ByVal ending As String) As String
        Return pBase.TrimEndingWith(inStr,ending)
    End Function
    ''' <summary>
    ''' Unlocks the component with the given unlock code.
    ''' </summary>
    <DispId(148)> _
    Public Function UnlockComponent( ByVal unlockCode As String ) As Boolean
        ' IsUnlocked reports the current state, so callers can check it before unlocking again.
        Return pBase.UnlockComponent(unlockCode)
    End Function
    ''' <summary>
    ''' Reads a PFX from in-memory data and adds its certificates (and private keys) to the list of certificates that may be used to find a decryption certificate.
    ''' </summary>
    <DispId(150)> _
    Public Function AddPfxSourceData(ByVal pfxBytes() As Byte, ByVal pfxPassword As String) As Boolean
        Return pBase.AddPfxSourceData(pfxBytes,pfxPassword)
    End Function
    ''' <summary>
    ''' Reads a PFX file and adds its certificates (and private keys) to the list of certificates that may be used to find a decryption certificate or signing certificate.
    ''' </summary>
    <DispId(151)> _
    Public Function AddPfxSourceFile(ByVal pfxFilePath As String, ByVal pfxPassword As String) As Boolean
        Return pBase.AddPfxSourceFile(pfxFilePath,pfxPassword)
    End Function
    ''' <summary>
    ''' Unwraps an encrypted key using the AES key unwrap algorithm.
    ''' The encoding is the encoding of the wrappedKeyData and of the unwrapped key data.
    ''' </summary>
    <DispId(152)> _
    Public Function AesKeyUnwrap(ByVal kek As String, ByVal wrappedKeyData As String, ByVal encoding As String) As String
        ' The unwrapped key is 8 bytes shorter than the wrapped data, so 24 wrapped bytes yield a
        ' 16-byte key. Key unwrap also checks an integrity value, so a wrong kek is detected
        ' instead of yielding different key bytes.
        Return pBase.AesKeyUnwrap(kek,wrappedKeyData,encoding)
    End Function
    ''' <summary>
    ''' Wraps key data using the AES key wrap algorithm.
    ''' The encoding is the encoding of the keyData and the resulting wrapped key data.
    ''' </summary>
    <DispId(153)> _
    Public Function AesKeyWrap(ByVal kek As String, ByVal keyData As String, ByVal encoding As String) As String
        ' AES key wrap works on 8-byte blocks and adds one block, so a 16-byte key becomes 24
        ' wrapped bytes, or 48 hex characters. keyData must be a multiple of 8 bytes and at least
        ' 16 bytes long.
        Return pBase.AesKeyWrap(kek,keyData,encoding)
    End Function
    ''' <summary>
    ''' Creates a bcrypt hash from a password, using the BCryptWorkFactor property.
    ''' </summary>
    <DispId(154)> _
    Public Function BCryptHash(ByVal password As String) As String
        Return pBase.BCryptHash(password)
    End Function
    ''' <summary>
    ''' Verifies a bcrypt hash against a plaintext password. For more information, see the BCryptHash method.
    ''' </summary>
    <DispId(155)> _
    Public Function BCryptVerify(ByVal password As String, ByVal bcryptHash As String) As Boolean
        Return pBase.BCryptVerify(password,bcryptHash)
    End Function
    ''' <summary>
    ''' Converts an array of bytes to a string using the specified charset.
    ''' </summary>
    <DispId(156)> _
    Public Function BytesToString(ByVal inData() As Byte, ByVal charset As String) As String
        Return pBase.BytesToString(inData,charset)
    End Function
    ''' <summary>
    ''' Byte-swaps the data in groups of 4 bytes. For advanced usage only.
    ''' </summary>
    <DispId(157)> _
    Public Function ByteSwap4321(ByVal data() As Byte) As Byte ()
        Return pBase.ByteSwap4321(data)
    End Function
    ''' <summary>
    ''' Decrypts a file according to the encryption algorithm and cipher mode selected previously.
    ''' </summary>
    <DispId(158)> _
    Public Function CkDecryptFile(ByVal srcFile As String, ByVal destFile As String) As Boolean
        Return pBase.CkDecryptFile(srcFile,destFile)
    End Function
    ''' <summary>
    ''' Encrypts a file according to the encryption algorithm and cipher mode selected previously.
    ''' </summary>
    <DispId(160)> _
    Public Function CkEncryptFile(ByVal srcFile As String, ByVal destFile As String) As Boolean
        Return pBase.CkEncryptFile(srcFile,destFile)
    End Function
    ''' <summary>
    ''' Clears the list of encryption certificates.
    ''' </summary>
    <DispId(162)> _
    Public Sub ClearEncryptCerts()
        pBase.ClearEncryptCerts()
    End Sub
    ''' <summary>
    ''' Exactly the same as the CompressString method, except the input and output data are binary byte arrays.
    ''' </summary>
    <DispId(163)> _
    Public Function CompressBytes(ByVal data() As Byte) As Byte ()
        Return pBase.CompressBytes(data)
    End Function
    ''' <summary>
    ''' Compresses binary data and returns an encoded string.
    ''' </summary>
    <DispId(164)> _
    Public Function CompressBytesENC(ByVal data() As Byte) As String
        Return pBase.CompressBytesENC(data)
    End Function
    ''' <summary>
    ''' Compresses a string and returns the compressed bytes.
    ''' </summary>
    <DispId(165)> _
    Public Function CompressString(ByVal str As String) As Byte ()
        Return pBase.CompressString(str)
    End Function
    ''' <summary>
    ''' Compresses the input string to an encoded string. The compression algorithm is selected according to the CompressionAlgorithm property.
    ''' </summary>
    <DispId(166)> _
    Public Function CompressStringENC(ByVal str As String) As String
        Return pBase.CompressStringENC(str)
    End Function
    ''' <summary>
    ''' Computes a 32-bit CRC of the data using the given CRC algorithm.
    ''' </summary>
    <DispId(167)> _
    Public Function CrcBytes(ByVal crcAlg As String, ByVal byteData() As Byte) As UInt32
        ' The UInt32 result crosses COM as an unsigned 4-byte value. A client with only signed
        ' 32-bit integers cannot hold results above 2147483647.
        Return pBase.CrcBytes(crcAlg,byteData)
    End Function
    ''' <summary>
    ''' Computes a 32-bit CRC of the contents of a file. See the CrcBytes method for more details.
    ''' </summary>
    <DispId(168)> _
    Public Function CrcFile(ByVal crcAlg As String, ByVal path As String) As UInt32
        Return pBase.CrcFile(crcAlg,path)
    End Function
    ''' <summary>
    ''' Creates a detached PKCS#7 signature of a file. Returns true for success, false for failure.
    ''' </summary>
    <DispId(170)> _
    Public Function CreateDetachedSignature(ByVal inFilePath As String, ByVal sigFilePath As String) As Boolean
        Return pBase.CreateDetachedSignature(inFilePath,sigFilePath)
    End Function
    ''' <summary>
    ''' Creates a .p7m file from a given file.
    ''' </summary>
    <DispId(171)> _
    Public Function CreateP7M(ByVal inFilename As String, ByVal p7mPath As String) As Boolean
        Return pBase.CreateP7M(inFilename,p7mPath)
    End Function
    ''' <summary>
    ''' Creates a .p7s file from a given file.
    ''' </summary>
    <DispId(172)> _
    Public Function CreateP7S(ByVal inFilename As String, ByVal p7sPath As String) As Boolean
        Return pBase.CreateP7S(inFilename,p7sPath)
    End Function
    ''' <summary>
    ''' Converts the string to binary data by decoding according to the specified encoding.
    ''' </summary>
    <DispId(173)> _
    Public Function Decode(ByVal str As String, ByVal encoding As String) As Byte ()
        Return pBase.Decode(str,encoding)
    End Function
    ''' <summary>
    ''' Decodes the string with the given encoding and converts the bytes to a string using the given charset.
    ''' </summary>
    <DispId(174)> _
    Public Function DecodeString(ByVal inStr As String, ByVal charset As String, ByVal encoding As String) As String
        Return pBase.DecodeString(inStr,charset,encoding)
    End Function
    ''' <summary>
    ''' Decrypts the data according to the encryption algorithm and cipher mode selected previously. The decrypted data is returned as a binary array.
    ''' </summary>
    <DispId(176)> _
    Public Function DecryptBytes(ByVal data() As Byte) As Byte ()
        ' Uses the CryptAlgorithm, CipherMode, KeyLength, SecretKey and IV currently set on this
        ' instance. These must match the settings that were used to encrypt.
        Return pBase.DecryptBytes(data)
    End Function
    ''' <summary>
    ''' Decrypts encoded data according to the encryption algorithm and cipher mode selected previously. The decrypted data is returned as a binary array.
    ''' </summary>
    <DispId(177)> _
    Public Function DecryptBytesENC(ByVal str As String) As Byte ()
        Return pBase.DecryptBytesENC(str)
    End Function
    ''' <summary>
    ''' Decrypts the encoded encrypted data and returns the decrypted string.
    ''' </summary>
    <DispId(178)> _
    Public Function DecryptEncoded(ByVal encodedEncryptedData As String) As String
        Return pBase.DecryptEncoded(encodedEncryptedData)
    End Function
    ''' <summary>
    ''' Decrypts the data and returns the decrypted string.
    ''' </summary>
    <DispId(183)> _
    Public Function DecryptString(ByVal data() As Byte) As String
        Return pBase.DecryptString(data)
    End Function
    ''' <summary>
    ''' Decrypts the encoded data and returns the decrypted string.
    ''' </summary>
    <DispId(184)> _
    Public Function DecryptStringENC(ByVal str As String) As String
        Return pBase.DecryptStringENC(str)
    End Function
    ''' <summary>
    ''' Converts the binary data to a string according to the specified encoding.
    ''' </summary>
    <DispId(185)> _
    Public Function Encode(ByVal byteData() As Byte, ByVal encoding As String) As String
        Return pBase.Encode(byteData,encoding)
    End Function
    ''' <summary>
    ''' Converts the string to bytes using charsetName and encodes them according to toEncodingName.
    ''' </summary>
    <DispId(186)> _
    Public Function EncodeString(ByVal strToEncode As String, ByVal charsetName As String, ByVal toEncodingName As String) As String
        Return pBase.EncodeString(strToEncode,charsetName,toEncodingName)
    End Function
    ''' <summary>
    ''' Encrypts the data according to the encryption algorithm and cipher mode selected previously. The encrypted data is returned as a binary array.
    ''' </summary>
    <DispId(188)> _
    Public Function EncryptBytes(ByVal data() As Byte) As Byte ()
        ' With "gcm" as CipherMode, decryption also needs the authentication tag. Read it with
        ' GetEncodedAuthTag after encrypting, and set it with SetEncodedAuthTag before decrypting.
        Return pBase.EncryptBytes(data)
    End Function
    ''' <summary>
    ''' Encrypts the data according to the encryption algorithm and cipher mode selected previously and returns an encoded string.
    ''' The EncodingMode property controls the string encoding.
    ''' </summary>
    <DispId(189)> _
    Public Function EncryptBytesENC( ByVal data() As Byte ) As String
        Return pBase.EncryptBytesENC(data)
    End Function
    ''' <summary>
    ''' Encrypts and encodes the string. The EncodingMode property specifies what kind of encoding is utilized.
    ''' </summary>
    <DispId(190)> _
    Public Function EncryptEncoded(ByVal str As String) As String
        Return pBase.EncryptEncoded(str)
    End Function
    ''' <summary>
    ''' Encrypts the string and returns the encrypted data as a binary array.
    ''' </summary>
    <DispId(195)> _
    Public Function EncryptString(ByVal str As String) As Byte ()
        Return pBase.EncryptString(str)
    End Function
    ''' <summary>
    ''' Encrypts the string and returns the encrypted data as an encoded string.
    ''' </summary>
    <DispId(196)> _
    Public Function EncryptStringENC(ByVal str As String) As String
        Return pBase.EncryptStringENC(str)
    End Function
    ''' <summary>
    ''' Generates the secret key bytes from a password and returns them encoded.
    ''' </summary>
    <DispId(197)> _
    Public Function GenEncodedSecretKey(ByVal password As String, ByVal encoding As String) As String
        Return pBase.GenEncodedSecretKey(password,encoding)
    End Function
    ''' <summary>
    ''' Generates the secret key bytes from a password.
    ''' </summary>
    <DispId(198)> _
    Public Function GenerateSecretKey( ByVal password As String ) As Byte ()
        Return pBase.GenerateSecretKey(password)
    End Function
    ''' <summary>
    ''' Generates a UUID of the form: xxxxxxxx-xxxx-xxxx-yxxx-xxxxxxxxxxxx.
    ''' </summary>
    <DispId(199)> _
    Public Function GenerateUuid() As String
        Return pBase.GenerateUuid()
    End Function
    ''' <summary>
    ''' Generates random bytes and returns them as an encoded string.
    ''' </summary>
    <DispId(200)> _
    Public Function GenRandomBytesENC(ByVal numBytes As Integer) As String
        ' numBytes counts raw bytes before encoding. For example, 16 gives 32 hex characters or 24
        ' base64 characters in the EncodingMode encoding.
        Return pBase.GenRandomBytesENC(numBytes)
    End Function
    ''' <summary>
    ''' Returns the AAD (Associated Authenticated Data) as an encoded string.
    ''' </summary>
    <DispId(202)> _
    Public Function GetEncodedAad(ByVal encoding As String) As String
        Return pBase.GetEncodedAad(encoding)
    End Function
    ''' <summary>
    ''' Returns the AuthTag (Authentication Tag) as an encoded string, using the provided encoding.
    ''' </summary>
    <DispId(203)> _
    Public Function GetEncodedAuthTag(ByVal encoding As String) As String
        Return pBase.GetEncodedAuthTag(encoding)
    End Function
    ''' <summary>
    ''' Returns the IV as an encoded string.
    ''' </summary>
    <DispId(204)> _
    Public Function GetEncodedIV(ByVal encoding As String) As String
        Return pBase.GetEncodedIV(encoding)
    End Function
    ''' <summary>
    ''' Returns the secret key as an encoded string.
    ''' </summary>
    <DispId(205)> _
    Public Function GetEncodedKey(ByVal encoding As String) As String
        Return pBase.GetEncodedKey(encoding)
    End Function
    ''' <summary>
    ''' Returns the string representation of the underlying object.
    ''' </summary>
    <DispId(207)> _
    Public Overrides Function ToString() As String
        ' Overrides Object.ToString and returns the wrapped object's text, so COM clients get the
        ' same string that .NET callers of Chilkat.Crypt2 would.
        Return pBase.ToString()
    End Function

#End Region
End Class
