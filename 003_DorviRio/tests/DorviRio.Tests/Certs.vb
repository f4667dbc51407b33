''' <summary>Test certificates made with openssl at run time, in a fresh temporary folder.</summary>
Module Certs

    Public Function NewFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "dorvirio-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    Public Sub Run(exe As String, args As String)
        ' Stderr is read to the end before WaitForExit, so a full pipe cannot stall the child. A
        ' nonzero exit throws with the command and its stderr.
        Dim p As Process = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardError = True})
        Dim err As String = p.StandardError.ReadToEnd()
        p.WaitForExit()
        If p.ExitCode <> 0 Then Throw New Exception(exe & " " & args & ": " & err)
    End Sub

    ''' <summary>Makes dir/name.pfx (password "prova") and dir/name.cer for a self-signed sha256RSA certificate of the key prova.key.</summary>
    Public Function Make(dir As String, name As String, subject As String) As X509Certificate2
        Dim b As String = Path.Combine(dir, name)
        Dim key As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "prova.key")
        ' The DER .cer is made first, converted to PEM for the pkcs12 step, and exported with
        ' SHA1/3DES protection instead of openssl's defaults.
        Run("openssl", "req -x509 -key """ & key & """ -sha256 -days 30 -out """ & b & ".cer"" -outform DER -subj """ & subject & """")
        Run("openssl", "x509 -inform DER -in """ & b & ".cer"" -out """ & b & ".pem""")
        Run("openssl", "pkcs12 -export -in """ & b & ".pem"" -inkey """ & key & """ -out """ & b & ".pfx"" -passout pass:prova -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1")
        Return New X509Certificate2(b & ".cer")
    End Function

    ''' <summary>
    ''' Subject for qualified certificates. Callers append a serialNumber attribute when a TINIT-
    ''' value is needed.
    ''' </summary>
    Public Const Qualificato As String = "/C=IT/SN=ROSSI/GN=MARIO/CN=ROSSI MARIO/dnQualifier=1"

End Module
