' Turns text into Base64 TripleDES ciphertext and back. The key and IV are derived from SHA-1
' hashes, and both are set once in the constructor. EncryptData and DecryptData share the one
' provider field, so text only round-trips between instances built from the same key string.
Imports System.Security.Cryptography
Imports System.Text

Public Class modCrypt

    Private msModuleName As String = "modCrypt"

    ''' <summary>
    ''' One provider per instance, and both directions use it, so the key and IV set in the
    ''' constructor apply to every call.
    ''' </summary>
    Private TripleDes As New TripleDESCryptoServiceProvider

    Public Function EncryptData(ByVal plaintext As String) As String

        ' Text is encoded as UTF-16, two bytes per character, and DecryptData decodes it the same
        ' way.
        Dim plaintextBytes() As Byte = System.Text.Encoding.Unicode.GetBytes(plaintext)
        Dim ms As New System.IO.MemoryStream
        Dim encStream As New CryptoStream(ms, _
          TripleDes.CreateEncryptor(), System.Security.Cryptography.CryptoStreamMode.Write)
        encStream.Write(plaintextBytes, 0, plaintextBytes.Length)
        encStream.FlushFinalBlock()

        Return Convert.ToBase64String(ms.ToArray)
    End Function


    Public Function DecryptData(ByVal encryptedtext As String) As String

        Dim encryptedBytes() As Byte = Convert.FromBase64String(encryptedtext)
        Dim ms As New System.IO.MemoryStream
        Dim decStream As New CryptoStream(ms, _
          TripleDes.CreateDecryptor(), System.Security.Cryptography.CryptoStreamMode.Write)
        decStream.Write(encryptedBytes, 0, encryptedBytes.Length)
        ' FlushFinalBlock strips the block padding that EncryptData added, so only the original
        ' UTF-16 bytes reach GetString.
        decStream.FlushFinalBlock()

        Return System.Text.Encoding.Unicode.GetString(ms.ToArray)
    End Function

    ''' <summary>
    ''' SHA-1 yields 20 bytes, and ReDim Preserve sizes the array to length. With the default
    ''' 192-bit key, 24 bytes are asked for and four zero bytes are added; for the 64-bit block, 8
    ''' bytes are asked for and only the first 8 hash bytes are kept.
    ''' </summary>
    Private Function TruncateHash( _
                                    ByVal key As String, _
                                     ByVal length As Integer) As Byte()

        Dim sha1 As New SHA1CryptoServiceProvider

        'Hash the key 
        Dim keyBytes() As Byte = System.Text.Encoding.Unicode.GetBytes(key)
        Dim hash() As Byte = sha1.ComputeHash(keyBytes)

        'Truncate or pad the hash 
        ReDim Preserve hash(length - 1)
        Return hash
    End Function


    Sub New(key As String)
        'Initialize the crypto provider.
        TripleDes.Key = TruncateHash(key, TripleDes.KeySize \ 8)
        ' The IV is hashed from an empty string rather than the key argument, so it does not
        ' change with the key.
        TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
    End Sub

End Class
