' GartevexCrypt.AESEncryptor: the string cipher that carries the launch string from the web application
' and every request to the web services (ModPeldeRel.vb CryptStringa/DeCryptStringa). AES-256-CBC with a
' random IV, followed by an HMAC-SHA256 of IV and cipher text, all in Base64. The key is the appSetting
' "GartevexCrypt.AESKey" (32 bytes in Base64) of the program's config; the document-server stand-in
' compiles this same file and reads the same setting.
Imports System.Configuration
Imports System.Security.Cryptography
Imports System.Text

Namespace Global.GartevexCrypt

    Public Class AESEncryptor

        Private ReadOnly Chiave As Byte()

        Public Sub New()
            Dim s As String = ConfigurationManager.AppSettings("GartevexCrypt.AESKey")
            If String.IsNullOrEmpty(s) Then Throw New ConfigurationErrorsException("Chiave GartevexCrypt.AESKey mancante nel file di configurazione")
            Chiave = Convert.FromBase64String(s)
        End Sub

        Public Function Encrypt(ByVal pTesto As String) As String
            Using aes As Aes = Aes.Create()
                aes.Key = Chiave
                aes.GenerateIV()
                Dim dati As Byte() = Encoding.UTF8.GetBytes(pTesto)
                Dim cifrato As Byte() = aes.CreateEncryptor().TransformFinalBlock(dati, 0, dati.Length)
                Dim corpo As Byte() = New Byte(aes.IV.Length + cifrato.Length - 1) {}
                aes.IV.CopyTo(corpo, 0)
                cifrato.CopyTo(corpo, aes.IV.Length)
                Dim mac As Byte() = Firma(corpo)
                Dim tutto As Byte() = New Byte(corpo.Length + mac.Length - 1) {}
                corpo.CopyTo(tutto, 0)
                mac.CopyTo(tutto, corpo.Length)
                Return Convert.ToBase64String(tutto)
            End Using
        End Function

        Public Function Decrypt(ByVal pTesto As String) As String
            Dim tutto As Byte() = Convert.FromBase64String(pTesto.Trim())
            If tutto.Length < 16 + 16 + 32 Then Throw New CryptographicException("Stringa cifrata troppo corta")
            Dim corpo As Byte() = New Byte(tutto.Length - 32 - 1) {}
            Array.Copy(tutto, corpo, corpo.Length)
            Dim attesa As Byte() = Firma(corpo)
            Dim diverso As Integer = 0
            For i As Integer = 0 To 31
                diverso = diverso Or (attesa(i) Xor tutto(corpo.Length + i))
            Next
            If diverso <> 0 Then Throw New CryptographicException("Stringa cifrata alterata")
            Using aes As Aes = Aes.Create()
                aes.Key = Chiave
                aes.IV = corpo.Take(16).ToArray()
                Dim chiaro As Byte() = aes.CreateDecryptor().TransformFinalBlock(corpo, 16, corpo.Length - 16)
                Return Encoding.UTF8.GetString(chiaro)
            End Using
        End Function

        Private Function Firma(ByVal dati As Byte()) As Byte()
            Using sha As SHA256 = SHA256.Create()
                Using hmac As New HMACSHA256(sha.ComputeHash(Chiave))
                    Return hmac.ComputeHash(dati)
                End Using
            End Using
        End Function

    End Class

End Namespace
