Imports System.Diagnostics
Imports PeldeRel

' Signing through DorviRio40 as PeldeRel joins it: the client folder's DorviRio copy, the ini it
' writes, the helper started and waited for, DorviRioResult.ini read back, PeldeRel's signer check.
Public Class SigningTests
    Implements IDisposable

    Private ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), "sigtest" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Stato As New System.Windows.Forms.Label()
    Private ReadOnly Documento As String

    Public Sub New()
        ' DorviRio40's build output, laid out in the client folder as Elmenia_CopiaDorviRioInLocale does.
        Copia(Uscita("003_DorviRio/src", "DorviRio40.exe"), "DorviRio")
        PathSiClient = Cartella
        Documento = Path.Combine(Cartella, "Atto.doc")
        File.WriteAllText(Documento, "Atto da firmare")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Cartella, True)
    End Sub

    ''' <summary>The folder of this repository's net48 build output under pDove that holds pExe.</summary>
    Friend Shared Function Uscita(ByVal pDove As String, ByVal pExe As String) As String
        Dim Radice As String = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(Radice, "stubs"))
            Radice = Path.GetDirectoryName(Radice.TrimEnd("/"c, "\"c))
        End While
        Return Path.GetDirectoryName(Directory.GetFiles(Path.Combine(Radice, pDove, "bin"), pExe, SearchOption.AllDirectories).First(Function(x) x.Contains("net48")))
    End Function

    Private Sub Copia(ByVal pOrigine As String, ByVal pCartella As String)
        Directory.CreateDirectory(Path.Combine(Cartella, pCartella))
        For Each f As String In Directory.GetFiles(pOrigine)
            File.Copy(f, Path.Combine(Cartella, pCartella, Path.GetFileName(f)))
        Next
    End Sub

    ''' <summary>A stand-in started on a free port; its first line says it listens.</summary>
    Private Shared Function Avvia(ByVal pExe As String, ByVal pArgomenti As String, ByRef pPorta As Integer) As Process
        pPorta = PortaLibera()
        Avvia = Process.Start(New ProcessStartInfo("mono", """" & pExe & """ " & pPorta & " " & pArgomenti) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Avvia.StandardOutput.ReadLine()
    End Function

    ''' <summary>A self-signed certificate for pCN of the key prova.key: its .cer and its .pfx (password pPassword) in pCartella.</summary>
    Friend Shared Function Certificato(ByVal pCartella As String, ByVal pNome As String, ByVal pCN As String, ByVal pPassword As String) As String
        Dim Base As String = Path.Combine(pCartella, pNome)
        Dim Chiave As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "prova.key")
        Esegui("openssl", "req -x509 -key " & Chiave & " -sha256 -days 30 -subj ""/CN=" & pCN & "/C=IT"" -out " & Base & ".crt")
        Esegui("openssl", "x509 -in " & Base & ".crt -outform DER -out " & Base & ".cer")
        Esegui("openssl", "pkcs12 -export -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1 -inkey " & Chiave & " -in " & Base & ".crt -out " & Base & ".pfx -passout pass:" & pPassword)
        Return Base
    End Function

    Private Shared Sub Esegui(ByVal pProgramma As String, ByVal pArgomenti As String)
        Using p As Process = Process.Start(New ProcessStartInfo(pProgramma, pArgomenti) With {.UseShellExecute = False, .RedirectStandardError = True})
            p.StandardError.ReadToEnd()
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    ''' <summary>The first signer's name as PeldeRel's own check reads it (signature verified).</summary>
    Private Shared Function Firmatari(ByVal pFile As String) As String
        Dim r As String = LeggiFirmatariFile(pFile)
        Assert.Equal("1", Left(r, 1))
        Return Split(Mid(r, 2) & "|", "|")(0)
    End Function

    <Fact>
    Public Sub DigitalSign_SignsThroughDorviRio40AndTheCCypherDigestStandIn()
        Dim Carta As String = Certificato(Cartella, "card", "BIANCHI LUCIA", "12345678")
        Directory.CreateDirectory(Path.Combine(Cartella, "carta"))
        File.Copy(Carta & ".cer", Path.Combine(Cartella, "carta", "card.cer"))
        File.Copy(Carta & ".pfx", Path.Combine(Cartella, "carta", "card.pfx"))
        Environment.SetEnvironmentVariable("CCYPHER_DIGEST_CARD", Path.Combine(Cartella, "carta"))

        ' The card's holder, PIN and CSP known, as for a bulk run's second file: action 42 alone.
        Dim r As String = DigitalSign_FirmaFile(Documento, Documento & ".p7m", True, Stato, True, "12345678", "BIANCHI LUCIA", False, "", "", "BIANCHI LUCIA", "", "CCypher.Digest")

        Assert.Equal("1", Left(r, 1))
        Assert.Equal("BIANCHI LUCIA", Firmatari(Mid(r, 2)))
    End Sub

    <Fact>
    Public Sub ElmeNia_EndsInTheLicenceRefusalAsNoCertificateRead()
        Dim r As String = Elmenia_FirmaFile_DotNet(Documento, Documento & ".p7m", True, Stato, False)

        Assert.Equal("0Nessun Certificato Trovato sulla Chiavetta/SmartCard", r)
        Assert.Equal("1", File.ReadAllLines(Path.Combine(Cartella, "DorviRio", "DorviRioResult.ini"))(0))
        Assert.False(File.Exists(Documento & ".p7m"))
    End Sub

    <Fact>
    Public Sub WindowsStore_SignsAndRefusesAFileSignedBySomeoneElse()
        Dim Cert As String = Certificato(Cartella, "verdi", "VERDI ANNA", "prova")
        Dim x As New Security.Cryptography.X509Certificates.X509Certificate2(Cert & ".cer")
        Esegui("certmgr", "-add -c -p prova My " & Cert & ".pfx")
        Try
            ' The certificate known (as after action 21): action 22 signs with the serial's certificate.
            Dim r As String = DSS_FirmaFile(Documento, Documento & ".p7m", True, Stato, False, "0000", "", False, "", "", "VERDI ANNA", x.SerialNumber, "Windows")
            Assert.True(Left(r, 1) = "1", r)
            Assert.Equal("VERDI ANNA", Firmatari(Mid(r, 2)))

            ' The same file signed while another holder's certificate was expected.
            r = DSS_FirmaFile(Documento, Documento & ".p7m", True, Stato, False, "0000", "", False, "", "", "ROSSI MARIO", x.SerialNumber, "Windows")
            Assert.Equal("0TESTO NON FIRMATO CORRETTAMENTE!", r)
        Finally
            Dim Archivio As New Security.Cryptography.X509Certificates.X509Store("My", Security.Cryptography.X509Certificates.StoreLocation.CurrentUser)
            Archivio.Open(Security.Cryptography.X509Certificates.OpenFlags.ReadWrite)
            Archivio.Remove(x)
            Archivio.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Remote_BulkOpensOneSessionAndAsksAgainAfterAWrongPassword()
        ' The remote-signing stand-in on a free port, named in the client copy's DorviRio40.exe.config.
        Dim Porta As Integer
        Using Servizio As Process = Avvia(Path.Combine(Uscita("stubs/ArubaSign", "ArubaSign.exe"), "ArubaSign.exe"), "", Porta)
            Dim Config As String = Path.Combine(Cartella, "DorviRio", "DorviRio40.exe.config")
            File.WriteAllText(Config, File.ReadAllText(Config).Replace("127.0.0.1:8092", "127.0.0.1:" & Porta))
            Try
                ' The credentials dialog answered as a user would: a wrong password first, then the right one.
                Dim Richieste As New List(Of String)
                Dim Orologio As New System.Windows.Forms.Timer With {.Interval = 200}
                AddHandler Orologio.Tick, Sub()
                                              For Each f As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
                                                  Dim Pin As FrmPinSmartCard = TryCast(f, FrmPinSmartCard)
                                                  If Pin Is Nothing OrElse Not Pin.Visible OrElse "risposto".Equals(Pin.Tag) Then Continue For
                                                  ' From the tick after the one that first sees it, as CommandsTests does (a Close while Mono still maps the window is lost).
                                                  If Pin.Tag Is Nothing Then Pin.Tag = "visto" : Continue For
                                                  Pin.Tag = "risposto"
                                                  Richieste.Add(Pin.ErroreCredenziali)
                                                  Pin.TxtUserFR.Text = "FRMUTENTE01"
                                                  Pin.TxtPswFR.Text = If(Richieste.Count = 1, "sbagliata", "Segreta.2026")
                                                  Pin.TxtOTPFR.Text = "123456"
                                                  Pin.CmdConferma.PerformClick()
                                                  Exit For
                                              Next
                                          End Sub
                Orologio.Start()
                Dim Utente As String = "", Psw As String = "", Dominio As String = "", Sessione As String = ""
                Dim r As String = FirmaRemota_FirmaFile(Documento, Documento & ".p7m", True, Stato, True, Utente, Psw, Dominio, Sessione)
                File.WriteAllText(Documento & "2", "Secondo atto")
                Dim r2 As String = FirmaRemota_FirmaFile(Documento & "2", Documento & "2.p7m", True, Stato, True, Utente, Psw, Dominio, Sessione)
                Orologio.Stop()

                Assert.Equal(New String() {"", "Nome utente o Password di firma remota errati"}, Richieste.ToArray())
                Assert.NotEqual("", Sessione)
                Assert.Equal("1", Left(r, 1))
                Assert.Equal("1", Left(r2, 1))
                Assert.NotEqual("", Firmatari(Mid(r2, 2)))
            Finally
                Servizio.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub BulkSigning_ReadsItsDocumentsFromField11AndDownloadsThem()
        Using s As New ServerDocumenti()
            Dim Id() As String = {Path.GetFileName(Path.GetDirectoryName(s.FileDi(100, "Atto.doc"))), Path.GetFileName(Path.GetDirectoryName(s.FileDi(200, "Delibera.doc")))}
            Dim Firma As New frmFirmaEsterna With {.FirmaMassivaDaWeb = True,
                .Parametri = "127.0.0.1:" & s.Porta & "/venere;VENERE;FIRMAMASSIVA;1;;SESS9;0;0;E1;A1;1;" & String.Join("|", Id) & ";;;;;0;;1;;;wsuser;456!psw!654"}
            Firma.Show()
            Dim Limite As Date = Now.AddSeconds(20)
            While Firma.ListFileDoc.Items.Count < 2 And Now < Limite
                System.Windows.Forms.Application.DoEvents()
            End While

            Assert.Equal(Id, Firma.ListFileDoc.Items.Cast(Of System.Windows.Forms.ListViewItem)().Select(Function(x) x.SubItems(3).Text).ToArray())
            Assert.Equal("200\" & Id(1) & "\Delibera.doc", Firma.ListFileDoc.Items(1).SubItems(8).Text)
            Assert.Equal("testo della delibera", File.ReadAllText(Path.Combine(Cartella, "FirmaMassivaTmp", "Delibera.doc")))

            ' Closing without Conferma, and No to leaving: the window keeps its downloaded documents.
            ' Then a .p7m chosen in the import dialog where it is expected already stays there.
            Dim Firmato As String = Path.Combine(Cartella, "FirmaMassivaTmp", "Delibera.doc.p7m")
            Dim Visti As New HashSet(Of System.Windows.Forms.Form)
            Dim Orologio As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Orologio.Tick, Sub()
                                          For Each f As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                                              ' From the tick after the one that first sees it, as in the remote-signing test.
                                              If f.GetType().Name = "MessageBoxForm" AndAlso Not Visti.Add(f) Then f.DialogResult = System.Windows.Forms.DialogResult.No
                                              ' Mono's file dialog: the file's folder typed as its name and opened, as it may start in a
                                              ' folder since deleted where Open refuses every name; then the file's full path, and Open.
                                              If f.GetType().Name = "DialogForm" AndAlso Not Visti.Add(f) Then
                                                  f.Controls.OfType(Of System.Windows.Forms.ComboBox)().First(Function(c) c.Text = "").Text = If(f.Tag Is Nothing, Path.GetDirectoryName(Firmato), Firmato)
                                                  f.Tag = "cartella"
                                                  f.Controls.OfType(Of System.Windows.Forms.Button)().First(Function(b) b.Text = "Open").PerformClick()
                                              End If
                                          Next
                                      End Sub
            Orologio.Start()
            Firma.Close()
            Assert.True(File.Exists(Path.Combine(Cartella, "FirmaMassivaTmp", "Delibera.doc")))
            File.WriteAllText(Firmato, "firmato esternamente")
            Firma.CmdImportaP7M.PerformClick()
            Orologio.Stop()
            Assert.Equal("firmato esternamente", File.ReadAllText(Firmato))
            Firma.Hide()
        End Using
    End Sub

End Class
