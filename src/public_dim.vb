Imports System.IO
Imports System.Security.Cryptography
Imports System.Text


Public Module public_dim
    Public addresapi As String = "https://service.example/api-user/ChekBank.php"
    Public addrestrack As String = "https://ve.cbi.ir/TasRequest.aspx"
    Public encrypted As String
    Public encryptedfilds As String
    Dim Ran As Random = New Random()
    ''' <summary>
    ''' Hashes the key string with SHA-256 into a 32-byte AES-256 key and stores the Base64
    ''' ciphertext in the module field encrypted; it returns nothing itself, so callers read that
    ''' field afterwards.
    ''' </summary>
    Function Encrypt()
        Dim originalString As String = "YOUR_API_SECRET"
        Dim keyString As String = "YOUR_ENCRYPTION_KEY"
        ' New Byte(15) gives 16 bytes, the AES block size the IV setter requires.
        Dim iv As Byte() = New Byte(15) {}
        Dim sha256 As SHA256 = SHA256.Create()
        Dim key As Byte() = sha256.ComputeHash(Encoding.ASCII.GetBytes(keyString))
        encrypted = EncryptString(originalString, key, iv)
    End Function

    ''' <summary>
    ''' Encrypts the ASCII bytes of plainText with AES-CBC and default PKCS7 padding, returning
    ''' Base64; key must be 16, 24 or 32 bytes and iv 16, or the setters throw.
    ''' </summary>
    Public Function EncryptString(plainText As String, key As Byte(), iv As Byte()) As String
        Dim aesAlg As Aes = Aes.Create()
        aesAlg.Mode = CipherMode.CBC
        aesAlg.Key = key
        aesAlg.IV = iv
        Dim msEncrypt As MemoryStream = New MemoryStream()
        Dim encryptor As ICryptoTransform = aesAlg.CreateEncryptor
        Dim csEncrypt As CryptoStream = New CryptoStream(msEncrypt, encryptor, CryptoStreamMode.Write)
        Dim toEncrypt As Byte() = Encoding.ASCII.GetBytes(plainText)
        csEncrypt.Write(toEncrypt, 0, toEncrypt.Length)
        ' Writes the padded final block, without which ToArray would miss trailing ciphertext; 10
        ' plain bytes give 16 cipher bytes, 24 Base64 characters.
        csEncrypt.FlushFinalBlock()
        Dim encrypted As Byte() = msEncrypt.ToArray()
        msEncrypt.Close()
        csEncrypt.Close()
        Return Convert.ToBase64String(encrypted, 0, encrypted.Length)
    End Function
    Public Function NumberEN(ByVal NU As String) As String
        Dim NUa As String = ""
        Dim original As String = NU
        ' Only the first 11 characters are kept, since Mid past the end yields empty; "۰۹۱۲"
        ' becomes "0912".
        For i As Integer = 1 To 11
            NU = Mid(original, i, 1)
            NU = NU.Replace("٠", "0").Replace("١", "1").Replace("٢", "2").Replace("٣", "3").Replace("٤", "4").Replace("٥", "5").Replace("٦", "6").Replace("٧", "7").Replace("٨", "8").Replace("٩", "9")
            NU = NU.Replace("۰", "0").Replace("۱", "1").Replace("۲", "2").Replace("۳", "3").Replace("۴", "4").Replace("۵", "5").Replace("۶", "6").Replace("۷", "7").Replace("۸", "8").Replace("۹", "9")
            NUa += NU
        Next
        Return NUa
    End Function
    ''' <summary>
    ''' NU is compared with integers, so a non-numeric string throws InvalidCastException; Next
    ''' excludes its upper bound, so code 1 yields 2–5 days and code 3 yields 9–13.
    ''' </summary>
    Public Function randomroz(ByRef NU As String) As String
        Dim NUa As String = ""
        If NU = 1 Then
            NUa = "حدودا " & Ran.Next(2, 6).ToString & " روز"
        ElseIf NU = 2 Then
            NUa = "حدودا " & Ran.Next(3, 8).ToString & " روز"
        ElseIf NU = 3 Then
            NUa = "حدودا " & Ran.Next(9, 14).ToString & " روز"
        ElseIf NU = 4 Then
            NUa = "حدودا 1 ماه"
        ElseIf NU = 5 Then
            NUa = "بیش از 1 ماه"
        Else
            NUa = "نامشخص"
        End If
        Return NUa
    End Function
End Module
