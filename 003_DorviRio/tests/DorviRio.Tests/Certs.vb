''' <summary>Test certificates made with openssl at run time, in a fresh temporary folder.</summary>
Module Certs

    Public Function NewFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "dorvirio-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    Public Sub Run(exe As String, args As String)
        Dim p As Process = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardError = True})
        Dim err As String = p.StandardError.ReadToEnd()
        p.WaitForExit()
        If p.ExitCode <> 0 Then Throw New Exception(exe & " " & args & ": " & err)
    End Sub

    ''' <summary>Makes dir/name.pfx (password "prova") and dir/name.cer for a self-signed sha256RSA certificate.</summary>
    Public Function Make(dir As String, name As String, subject As String) As X509Certificate2
        Dim b As String = Path.Combine(dir, name)
        Run("openssl", "req -x509 -newkey rsa:2048 -sha256 -nodes -days 30 -keyout """ & b & ".key"" -out """ & b & ".cer"" -outform DER -subj """ & subject & """")
        Run("openssl", "x509 -inform DER -in """ & b & ".cer"" -out """ & b & ".pem""")
        Run("openssl", "pkcs12 -export -in """ & b & ".pem"" -inkey """ & b & ".key"" -out """ & b & ".pfx"" -passout pass:prova -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1")
        File.Delete(b & ".key")
        Return New X509Certificate2(b & ".cer")
    End Function

    Public Const Qualificato As String = "/C=IT/SN=ROSSI/GN=MARIO/CN=ROSSI MARIO/dnQualifier=1"

End Module
