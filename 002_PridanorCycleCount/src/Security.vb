' Turns a string into a Base64 digest: each function UTF-8 encodes the text, hashes it once and
' Base64-encodes the bytes. The HMAC variants use the UTF-8 bytes of Salt as the key. Despite the
' Encrypt names, every function is one-way and nothing here reverses it. The same text and key
' always give the same string, so callers compare results for equality.
Imports System
Imports System.Text
Imports System.Security
Imports System.Security.Cryptography


Public Module Security

    ''' <summary>The one key the Options password hash (EncryptStringHMACSHA256) uses everywhere.</summary>
    Public Const PasswordHashKey As String = "HMAC_KEY_PLACEHOLDER"

    ''' <summary>
    ''' MD5 yields 16 bytes, which Base64 renders as 24 characters ending in "==".
    ''' </summary>
    Public Function EncryptStringMD5(ByVal PlainTextString As String) As String

        Dim InputString() As Byte = System.Text.Encoding.UTF8.GetBytes(PlainTextString)
        Dim oMD5 As New MD5CryptoServiceProvider
        Return Convert.ToBase64String(oMD5.ComputeHash(InputString))
    End Function

    Public Function EncryptStringHMACMD5(ByVal PlainTextString As String, ByVal Salt As String) As String

        Dim InputString() As Byte = System.Text.Encoding.UTF8.GetBytes(PlainTextString)
        ' A Nothing Salt makes GetBytes throw ArgumentNullException before any hashing is done.
        Dim oHMACMD5 As New HMACMD5(System.Text.Encoding.UTF8.GetBytes(Salt))

        Return Convert.ToBase64String(oHMACMD5.ComputeHash(InputString))

    End Function

    Public Function EncryptStringHMACSHA1(ByVal PlainTextString As String, ByVal Salt As String) As String

        Dim InputString() As Byte = System.Text.Encoding.UTF8.GetBytes(PlainTextString)
        Dim oHMACSHA1 As New HMACSHA1(System.Text.Encoding.UTF8.GetBytes(Salt))

        Return Convert.ToBase64String(oHMACSHA1.ComputeHash(InputString))

    End Function

    ''' <summary>
    ''' The SHA-256 HMAC gives 32 bytes, or 44 Base64 characters, so stored values from this
    ''' function are always that length.
    ''' </summary>
    Public Function EncryptStringHMACSHA256(ByVal PlainTextString As String, ByVal Salt As String) As String

        Dim InputString() As Byte = System.Text.Encoding.UTF8.GetBytes(PlainTextString)
        Dim oHMACSHA256 As New HMACSHA256(System.Text.Encoding.UTF8.GetBytes(Salt))

        Return Convert.ToBase64String(oHMACSHA256.ComputeHash(InputString))

    End Function

    Public Function EncryptStringHMACSHA384(ByVal PlainTextString As String, ByVal Salt As String) As String

        Dim InputString() As Byte = System.Text.Encoding.UTF8.GetBytes(PlainTextString)
        Dim oHMACSSHA384 As New HMACSHA384(System.Text.Encoding.UTF8.GetBytes(Salt))

        Return Convert.ToBase64String(oHMACSSHA384.ComputeHash(InputString))

    End Function

    ''' <summary>
    ''' SHA-512 gives 64 bytes, which Base64 renders as 88 characters.
    ''' </summary>
    Public Function EncryptStringHMACSHA512(ByVal PlainTextString As String, ByVal Salt As String) As String

        Dim InputString() As Byte = System.Text.Encoding.UTF8.GetBytes(PlainTextString)
        Dim oHMACSSHA512 As New HMACSHA512(System.Text.Encoding.UTF8.GetBytes(Salt))

        Return Convert.ToBase64String(oHMACSSHA512.ComputeHash(InputString))

    End Function

    Public Function EncryptStringHMACRIPEMD160(ByVal PlainTextString As String, ByVal Salt As String) As String

        Dim InputString() As Byte = System.Text.Encoding.UTF8.GetBytes(PlainTextString)
        Dim oHMACRIPEMD160 As New HMACRIPEMD160(System.Text.Encoding.UTF8.GetBytes(Salt))

        Return Convert.ToBase64String(oHMACRIPEMD160.ComputeHash(InputString))

    End Function

    ''' <summary>
    ''' SHA-1 gives 20 bytes, or 28 Base64 characters.
    ''' </summary>
    Public Function EncryptStringSHA1(ByVal PlainTextString As String) As String

        Dim InputString() As Byte = System.Text.Encoding.UTF8.GetBytes(PlainTextString)
        Dim oSHA1CSP As New SHA1Managed

        Return Convert.ToBase64String(oSHA1CSP.ComputeHash(InputString))

    End Function

    Public Function EncryptStringSHA256(ByVal PlainTextString As String) As String

        Dim InputString() As Byte = System.Text.Encoding.UTF8.GetBytes(PlainTextString)
        Dim oSHA256CSP As New SHA256Managed

        Return Convert.ToBase64String(oSHA256CSP.ComputeHash(InputString))

    End Function

    Public Function EncryptStringSHA384(ByVal PlainTextString As String) As String

        Dim InputString() As Byte = System.Text.Encoding.UTF8.GetBytes(PlainTextString)
        Dim oSHA384CSP As New SHA384Managed

        Return Convert.ToBase64String(oSHA384CSP.ComputeHash(InputString))

    End Function

    ''' <summary>
    ''' Unkeyed SHA-512: equal input strings always give equal 88-character results, whatever the
    ''' caller.
    ''' </summary>
    Public Function EncryptStringSHA512(ByVal PlainTextString As String) As String

        Dim InputString() As Byte = System.Text.Encoding.UTF8.GetBytes(PlainTextString)
        Dim oSHA512CSP As New SHA512Managed

        Return Convert.ToBase64String(oSHA512CSP.ComputeHash(InputString))

    End Function

End Module 'Security
