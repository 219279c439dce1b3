' Collects machine identifiers and offers two string ciphers. The identifier functions read the
' volume serial of the application's drive, the first WMI Win32_Processor ProcessorID and the
' first network interface's address, while combine_both_processor_drive builds a short key from
' clsComputerInfo values. RijndaelSimple and Simple3Des turn text into Base64 ciphertext and back,
' and each only round-trips when decryption gets the same arguments or key string as encryption.
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Imports System.Math
Imports System.Management

Module Module4
    Public trial_version As Boolean = True

    ''' <summary>
    ''' Late-bound COM through Scripting.FileSystemObject, so every member call on the untyped
    ''' objects is resolved at run time; the drive is the one holding
    ''' AppDomain.CurrentDomain.BaseDirectory.
    ''' </summary>
    Function GetDriveSerialNumber() As String
        Dim lngVolumeSerialNumber As Long
        Dim objFileSystemObject, objDrive

        objFileSystemObject = CreateObject("Scripting.FileSystemObject")
        objDrive = objFileSystemObject.GetDrive(objFileSystemObject.GetDriveName(AppDomain.CurrentDomain.BaseDirectory))

        If objDrive.IsReady Then
            lngVolumeSerialNumber = objDrive.SerialNumber
        Else
            ' A drive that is not ready gives -1, which Hex of a Long renders as sixteen F digits
            ' instead of raising an error.
            lngVolumeSerialNumber = -1
        End If

        objDrive = Nothing
        objFileSystemObject = Nothing
        Return Hex(lngVolumeSerialNumber)

    End Function

    ''' <summary>
    ''' Takes only the first instance WMI enumerates; if there is none the loop never runs and
    ''' Nothing is returned.
    ''' </summary>
    Function processorinfo() As String
        Dim proid As String
        Dim mc As New ManagementClass("Win32_Processor")
        Dim mo As ManagementObject
        Dim moc As ManagementObjectCollection

        moc = mc.GetInstances()

        For Each mo In moc
            proid = mo("ProcessorID").ToString
            Exit For
        Next

        Return proid
    End Function

    ''' <summary>
    ''' No declared return type, so the result is an Object holding a string; interface order comes
    ''' from the operating system, and an empty array fails at nics(0).
    ''' </summary>
    Function getMacAddress()
        Dim nics() As System.Net.NetworkInformation.NetworkInterface
        nics = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()

        Return nics(0).GetPhysicalAddress().ToString()
    End Function

    Function combine_both_processor_drive() As String
        Dim cInfo As New clsComputerInfo()
        Dim processor_id As String = cInfo.GetProcessorId
        Dim hd_id As String = cInfo.GetMotherBoardID()
        Dim new_key As String = ""
        Dim first As Boolean = True
        Dim i As Integer
        Dim last_index As Integer = hd_id.Length - 1
        i = 0
        new_key = hd_id & processor_id
        ' Motherboard ID comes first, then processor ID. A 10-character total is padded to 26 and
        ' cut to 22; a 4-character total is padded to 20 and Left returns all 20, so the key can
        ' be shorter than 22.
        If new_key.Length < 22 Then
            new_key = new_key & "AZQWSXCDEFFHVJDN"
        End If
        new_key = Microsoft.VisualBasic.Left(new_key, 22)
        Return new_key
    End Function

    ''' <summary>
    ''' Encrypt and Decrypt derive the key identically and use the ASCII bytes of initVector as the
    ''' CBC IV, so all seven arguments besides the text must match between them.
    ''' </summary>
    Class RijndaelSimple

        Public Shared Function Encrypt(ByVal plainText As String, _
                    ByVal passPhrase As String, _
                    ByVal saltValue As String, _
                    ByVal hashAlgorithm As String, _
                    ByVal passwordIterations As Integer, _
                    ByVal initVector As String, _
                    ByVal keySize As Integer) _
                    As String

            Dim initVectorBytes As Byte()
            ' RijndaelManaged keeps its 128-bit block, so initVector must give exactly 16 ASCII
            ' bytes or CreateEncryptor throws.
            initVectorBytes = Encoding.ASCII.GetBytes(initVector)

            Dim saltValueBytes As Byte()
            saltValueBytes = Encoding.ASCII.GetBytes(saltValue)

            Dim plainTextBytes As Byte()
            plainTextBytes = Encoding.UTF8.GetBytes(plainText)

            Dim password As PasswordDeriveBytes
            password = New PasswordDeriveBytes(passPhrase, _
                            saltValueBytes, _
                            hashAlgorithm, _
                            passwordIterations)

            Dim keyBytes As Byte()
            ' keySize is in bits and / is floating division narrowed to Integer, so 256 asks for
            ' 32 bytes.
            keyBytes = password.GetBytes(keySize / 8)

            Dim symmetricKey As RijndaelManaged
            symmetricKey = New RijndaelManaged()

            symmetricKey.Mode = CipherMode.CBC

            Dim encryptor As ICryptoTransform
            encryptor = symmetricKey.CreateEncryptor(keyBytes, initVectorBytes)


            Dim memoryStream As MemoryStream
            memoryStream = New MemoryStream()

            Dim cryptoStream As CryptoStream
            cryptoStream = New CryptoStream(memoryStream, _
                                encryptor, _
                                CryptoStreamMode.Write)

            cryptoStream.Write(plainTextBytes, 0, plainTextBytes.Length)

            ' FlushFinalBlock writes the padded last block before ToArray reads the stream; 5
            ' plaintext bytes become 16 cipher bytes and 24 Base64 characters.
            cryptoStream.FlushFinalBlock()

            Dim cipherTextBytes As Byte()
            cipherTextBytes = memoryStream.ToArray()

            memoryStream.Close()
            cryptoStream.Close()

            Dim cipherText As String
            cipherText = Convert.ToBase64String(cipherTextBytes)

            Return cipherText
        End Function

        ''' <summary>
        ''' Malformed Base64 raises FormatException; a mismatched pass phrase or salt usually fails
        ''' the padding check with CryptographicException.
        ''' </summary>
        Public Shared Function Decrypt(ByVal cipherText As String, _
                    ByVal passPhrase As String, _
                    ByVal saltValue As String, _
                    ByVal hashAlgorithm As String, _
                    ByVal passwordIterations As Integer, _
                    ByVal initVector As String, _
                    ByVal keySize As Integer) _
                    As String

            Dim initVectorBytes As Byte()
            initVectorBytes = Encoding.ASCII.GetBytes(initVector)

            Dim saltValueBytes As Byte()
            saltValueBytes = Encoding.ASCII.GetBytes(saltValue)

            Dim cipherTextBytes As Byte()
            cipherTextBytes = Convert.FromBase64String(cipherText)

            Dim password As PasswordDeriveBytes
            password = New PasswordDeriveBytes(passPhrase, _
                            saltValueBytes, _
                            hashAlgorithm, _
                            passwordIterations)

            Dim keyBytes As Byte()
            keyBytes = password.GetBytes(keySize / 8)

            Dim symmetricKey As RijndaelManaged
            symmetricKey = New RijndaelManaged()

            symmetricKey.Mode = CipherMode.CBC

            Dim decryptor As ICryptoTransform
            decryptor = symmetricKey.CreateDecryptor(keyBytes, initVectorBytes)

            Dim memoryStream As MemoryStream
            memoryStream = New MemoryStream(cipherTextBytes)

            Dim cryptoStream As CryptoStream
            cryptoStream = New CryptoStream(memoryStream, _
                            decryptor, _
                            CryptoStreamMode.Read)

            Dim plainTextBytes As Byte()
            ' ReDim n gives n + 1 elements, and padded plaintext is never longer than its
            ' ciphertext, so all decrypted bytes fit.
            ReDim plainTextBytes(cipherTextBytes.Length)

            ' A read may return fewer bytes than asked for, so reading goes on until the stream
            ' gives no more.
            Dim decryptedByteCount As Integer
            Dim readByteCount As Integer
            Do
                readByteCount = cryptoStream.Read(plainTextBytes, _
                                    decryptedByteCount, _
                                    plainTextBytes.Length - decryptedByteCount)
                decryptedByteCount = decryptedByteCount + readByteCount
            Loop While readByteCount > 0
            memoryStream.Close()
            cryptoStream.Close()

            Dim plainText As String
            ' Only the first decryptedByteCount bytes are plaintext; the rest of the buffer is
            ' zero.
            plainText = Encoding.UTF8.GetString(plainTextBytes, _
                        0, _
                        decryptedByteCount)

            Return plainText

        End Function

    End Class

    ''' <summary>
    ''' Key and IV are set once in the constructor, so one instance always encrypts the same way;
    ''' text travels as UTF-16 bytes.
    ''' </summary>
    Public NotInheritable Class Simple3Des
        Private TripleDes As New TripleDESCryptoServiceProvider
        ''' <summary>
        ''' SHA-1 gives 20 bytes and ReDim Preserve cuts or zero-pads them to length: the 192-bit
        ''' key asks for 24, appending four zero bytes, and the 64-bit block asks for 8.
        ''' </summary>
        Private Function TruncateHash(ByVal key As String, _
        ByVal length As Integer) As Byte()

            Dim sha1 As New SHA1CryptoServiceProvider

            Dim keyBytes() As Byte = _
                System.Text.Encoding.Unicode.GetBytes(key)
            Dim hash() As Byte = sha1.ComputeHash(keyBytes)
            ReDim Preserve hash(length - 1)
            Return hash
        End Function

        Sub New(ByVal key As String)
            TripleDes.Key = TruncateHash(key, TripleDes.KeySize \ 8)
            ' The IV comes from a constant input, so it does not depend on key.
            TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
        End Sub

        ''' <summary>
        ''' UTF-16 doubles the byte count: 3 characters give 6 bytes, one padded 8-byte block and 12
        ''' Base64 characters.
        ''' </summary>
        Public Function EncryptData( _
        ByVal plaintext As String) As String

            Dim plaintextBytes As Byte() = _
                System.Text.Encoding.Unicode.GetBytes(plaintext)
            Dim ms As New System.IO.MemoryStream
            Dim encStream As New CryptoStream(ms, _
                TripleDes.CreateEncryptor(), _
                System.Security.Cryptography.CryptoStreamMode.Write)
            encStream.Write(plaintextBytes, 0, plaintextBytes.Length)
            encStream.FlushFinalBlock()
            Return Convert.ToBase64String(ms.ToArray)
        End Function

        ''' <summary>
        ''' Cipher bytes are written through the decryptor into an empty stream; FlushFinalBlock
        ''' removes the padding before UTF-16 decoding.
        ''' </summary>
        Public Function DecryptData( _
        ByVal encryptedtext As String) As String

            Dim encryptedBytes() As Byte = _
                Convert.FromBase64String(encryptedtext)
            Dim ms As New System.IO.MemoryStream
            Dim decStream As New CryptoStream(ms, _
                TripleDes.CreateDecryptor(), _
                System.Security.Cryptography.CryptoStreamMode.Write)
            decStream.Write(encryptedBytes, 0, encryptedBytes.Length)
            decStream.FlushFinalBlock()
            Return System.Text.Encoding.Unicode.GetString(ms.ToArray)
        End Function
    End Class

End Module
