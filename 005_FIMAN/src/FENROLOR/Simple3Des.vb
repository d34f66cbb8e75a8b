Imports FIMAN
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

Namespace Global.FENROLOR
''' <summary>
''' Encrypts and decrypts text with TripleDES. The key comes from a passphrase, and the ciphertext
''' is the Base64 form of the encrypted UTF-16 bytes, so only the same passphrase decrypts it.
''' </summary>
Public NotInheritable Class Simple3Des
    Private TripleDes As New TripleDESCryptoServiceProvider
    ''' <summary>
    ''' SHA-1 gives 20 bytes. ReDim Preserve cuts the hash to length or pads it with zero bytes: 24
    ''' bytes becomes 20 hash bytes plus 4 zeros.
    ''' </summary>
    Private Function TruncateHash(
    ByVal key As String,
    ByVal length As Integer) As Byte()

        Dim sha1 As New SHA1CryptoServiceProvider

        ' Hash-Schlüssel berechnen
        Dim keyBytes() As Byte =
            System.Text.Encoding.Unicode.GetBytes(key)
        Dim hash() As Byte = sha1.ComputeHash(keyBytes)

        ' Verkürzen des Hash-Schlüssels 
        ' auf die erforderliche Länge
        ReDim Preserve hash(length - 1)
        Return hash
    End Function
    Sub New(ByVal key As String)
        ' Datenverschlüsselungsstandard (DES) initialisieren
        ' mit Standardgröße des Verschlüsselungsschlüssels 192 Bit
        TripleDes.Key = TruncateHash(key, TripleDes.KeySize \ 8)
        ' A 64-bit block size means an 8-byte IV, the same for every instance.
        TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
    End Sub
    Public Function EncryptData(
        ByVal plaintext As String) As String

        ' Konvertierung in Bytes, Verschlüsselungverwendung Memory-Stream,
        ' umwandeln der verschlüsselten Daten in einen Base64-kodierten String
        Dim plaintextBytes() As Byte =
        System.Text.Encoding.Unicode.GetBytes(plaintext)
        Dim ms As New System.IO.MemoryStream
        Dim encStream As New CryptoStream(ms,
        TripleDes.CreateEncryptor(),
        System.Security.Cryptography.CryptoStreamMode.Write)
        encStream.Write(plaintextBytes, 0, plaintextBytes.Length)
        ' Writes the padded last block. Reading ms before this would lose the final bytes.
        encStream.FlushFinalBlock()
        Return Convert.ToBase64String(ms.ToArray)
    End Function
    ''' <summary>
    ''' Non-Base64 input throws a FormatException before any decryption happens.
    ''' </summary>
    Public Function DecryptData(
        ByVal encryptedtext As String) As String

        ' Konvertierung des Strings in ein Byte-Array,
        ' Entschlüsselung verwendet den Speicherstream,  den
        ' Rückgabewert in Unicode-Format
        Dim encryptedBytes() As Byte = Convert.FromBase64String(encryptedtext)
        Dim ms As New System.IO.MemoryStream
        Dim decStream As New CryptoStream(ms,
        TripleDes.CreateDecryptor(),
        System.Security.Cryptography.CryptoStreamMode.Write)
        decStream.Write(encryptedBytes, 0, encryptedBytes.Length)
        ' Padding is removed here. A wrong passphrase or altered text usually throws a
        ' CryptographicException here.
        decStream.FlushFinalBlock()
        Return System.Text.Encoding.Unicode.GetString(ms.ToArray)
    End Function
End Class
End Namespace
