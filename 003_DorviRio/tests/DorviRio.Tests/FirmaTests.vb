Imports System.Security.Cryptography.X509Certificates
Imports Org.BouncyCastle.Cms
Imports Org.BouncyCastle.Security

' The certificate-store signing (GartevexDSS), the DigitalSign program (GartevexDigitalSign) and
' the remote signing service (GartevexFirmaRemota).
Public Class FirmaTests

    ''' <summary>
    ''' Every signer must verify against cert before the attached content is decoded as UTF-8. This
    ''' needs a signature with embedded content.
    ''' </summary>
    Private Shared Function Contenuto(p7m As String, cert As X509Certificate2) As String
        Dim cms As New CmsSignedData(File.ReadAllBytes(p7m))
        For Each s As SignerInformation In cms.GetSignerInfos().GetSigners()
            Assert.True(s.Verify(DotNetUtilities.FromX509Certificate(cert)))
        Next
        Dim m As New MemoryStream
        cms.SignedContent.Write(m)
        Return Text.Encoding.UTF8.GetString(m.ToArray())
    End Function

    ' The one qualified certificate of the user's store is read and signs a .p7m in place.
    <Fact>
    Public Sub ReadAndSignWithTheStoreCertificate()
        Dim d As String = Certs.NewFolder()
        Dim cert As X509Certificate2 = Certs.Make(d, "firma", Certs.Qualificato & "/serialNumber=TINIT-RSSMRA80A01H501U")
        ' certmgr imports the PFX with its password into the current user's My store, where
        ' GartevexDSS looks.
        Certs.Run("certmgr", "-add -c -p prova My """ & Path.Combine(d, "firma.pfx") & """")
        Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
        Try
            Dim dss As New GartevexDSS()
            ' The result has an empty CSP part. The signed file replaces the input file because
            ' both paths are the same.
            Assert.Equal("ROSSI MARIO|" & cert.SerialNumber & "|", dss.LeggiDatiSmartCardInserita(Nothing))
            Dim doc As String = Path.Combine(d, "doc.txt")
            File.WriteAllText(doc, "prova")
            Assert.Equal(doc & "|1|", dss.FirmaFile(doc, doc, False, Nothing, cert.SerialNumber))
            Assert.Equal("prova", Contenuto(doc, cert))
        Finally
            ' The certificate is removed even on failure, so later runs do not find a second
            ' qualified certificate.
            store.Open(OpenFlags.ReadWrite)
            store.Remove(cert)
            store.Close()
        End Try
    End Sub

    ' SelectCert: the serial first, then the one qualified certificate, TINIT- preferred among several.
    <Fact>
    Public Sub SelectCert_SerialThenQualifiedThenTinit()
        Dim d As String = Certs.NewFolder()
        Dim a As X509Certificate2 = Certs.Make(d, "a", Certs.Qualificato)
        Dim b As X509Certificate2 = Certs.Make(d, "b", "/CN=ALTRO")
        Dim c As X509Certificate2 = Certs.Make(d, "c", Certs.Qualificato & "/serialNumber=TINIT-X")
        ' The AddressBook store keeps these certificates apart from the My store used by signing.
        Dim store As New X509Store(StoreName.AddressBook, StoreLocation.CurrentUser)
        store.Open(OpenFlags.ReadWrite)
        store.Add(a) : store.Add(b)
        Try
            Dim dss As New GartevexDSS()
            ' The serial is passed in lower case, so the lookup must ignore case. With no serial,
            ' a is the only qualified certificate; once c is added, its TINIT- serial wins.
            Assert.Equal(b.Thumbprint, dss.SelectCert(StoreName.AddressBook, StoreLocation.CurrentUser, "", "", LCase(b.SerialNumber), True).Thumbprint)
            Assert.Equal(a.Thumbprint, dss.SelectCert(StoreName.AddressBook, StoreLocation.CurrentUser, "", "", "", True).Thumbprint)
            store.Add(c)
            Assert.Equal(c.Thumbprint, dss.SelectCert(StoreName.AddressBook, StoreLocation.CurrentUser, "", "", "", True).Thumbprint)
        Finally
            store.Remove(a) : store.Remove(b) : store.Remove(c)
            store.Close()
        End Try
    End Sub

    ' The DigitalSign program reads the card, signs with the PIN and says whether it is active.
    <Fact>
    Public Sub DigitalSignReadsSignsAndIsActive()
        Dim d As String = Certs.NewFolder()
        Dim cert As X509Certificate2 = Certs.Make(d, "card", "/CN=BIANCHI LUCA")
        ' The variable names the folder with the card files. Pointing it at a missing folder later
        ' makes DigitalSignAttivo return False.
        Environment.SetEnvironmentVariable("CCYPHER_DIGEST_CARD", d)
        Dim ds As New GartevexDigitalSign()
        Assert.True(ds.DigitalSignAttivo())
        ' The expected serial has its leading zeros trimmed, and the CSP part is "CCypher.Digest".
        Assert.Equal("BIANCHI LUCA|" & cert.SerialNumber.TrimStart("0"c) & "|CCypher.Digest", ds.LeggiDatiSmartCardInserita(Nothing))
        Dim doc As String = Path.Combine(d, "doc.txt")
        File.WriteAllText(doc, "prova")
        Assert.Equal(doc & ".p7m|1|", ds.FirmaFile(doc, doc & ".p7m", False, Nothing, cert.SerialNumber, False, "prova"))
        Assert.Equal("prova", Contenuto(doc & ".p7m", cert))
        Assert.Equal("|0|Password non valida per il dispositivo di firma inserito", ds.FirmaFile(doc, doc & ".2.p7m", False, Nothing, "", False, "0000"))
        Environment.SetEnvironmentVariable("CCYPHER_DIGEST_CARD", Path.Combine(d, "nessuna"))
        Assert.False(ds.DigitalSignAttivo())
    End Sub

End Class

''' <summary>Starts the remote signing stand-in (stubs/ArubaSign) on 127.0.0.1:8092.</summary>
Public Class ServizioFirmaRemota
    Implements IDisposable

    Private ReadOnly mServer As Process

    Public Sub New()
        ' The service is polled on port 8092 up to 100 times, 100 ms apart. The constructor
        ' returns even if no connection ever succeeds.
        mServer = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ArubaSign.exe") & """") With {.UseShellExecute = False})
        For i As Integer = 1 To 100
            Try
                Using t As New System.Net.Sockets.TcpClient("127.0.0.1", 8092)
                End Using
                Exit For
            Catch ex As Exception
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not mServer.HasExited Then mServer.Kill()
    End Sub

End Class

''' <summary>
''' The class fixture starts one service for all tests here. The constructor parameter is unused but
''' is how xUnit hands the fixture in.
''' </summary>
Public Class FirmaRemotaTests
    Implements IClassFixture(Of ServizioFirmaRemota)

    Private Const Utente As String = "FRMUTENTE01", Password As String = "Segreta.2026", Otp As String = "123456"

    Public Sub New(servizio As ServizioFirmaRemota)
    End Sub

    Private Shared Function Documento() As String
        Dim doc As String = Path.Combine(Certs.NewFolder(), "doc.txt")
        File.WriteAllText(doc, "prova")
        Return doc
    End Function

    ' Signs with the OTP; and a session is opened, signs without OTP, and is closed.
    <Fact>
    Public Sub SignWithOtpAndInASession()
        Dim doc As String = Documento()
        Dim fr As New GartevexFirmaRemota()
        ' Empty session and OTP arguments choose the mode: the OTP alone signs once.
        Assert.Equal(doc & ".p7m|1|", fr.FirmaRemota_FirmaFile(doc, doc & ".p7m", Utente, Password, Otp, "", "", True))
        Dim cms As New CmsSignedData(File.ReadAllBytes(doc & ".p7m"))
        Assert.Equal(1, cms.GetSignerInfos().Count)
        Dim sessione As String = fr.FirmaRemota_ApriSessioneFirmaMultipla(Utente, Password, Otp)
        Assert.StartsWith("1|", sessione)
        ' Mid from 3 strips the leading "1|", leaving the session id.
        sessione = Mid(sessione, 3)
        Assert.Equal(doc & ".2.p7m|1|", fr.FirmaRemota_FirmaFile(doc, doc & ".2.p7m", Utente, Password, "", sessione, "", True))
        Assert.Equal("1", fr.FirmaRemota_ChiudiSessioneFirmaMultipla(Utente, Password, sessione))
        ' After the session is closed, signing with its id fails with the service's message.
        Assert.Equal("|0|Errore durante l'operazione di Firma: Sessione " & sessione & " non valida", fr.FirmaRemota_FirmaFile(doc, doc & ".3.p7m", Utente, Password, "", sessione, "", True))
    End Sub

    ' The service's refusals: 0003 wrong user or password, 0004 wrong OTP.
    <Fact>
    Public Sub ServiceRefusalsGiveTheirMessages()
        Dim doc As String = Documento()
        Dim fr As New GartevexFirmaRemota()
        ' Each refusal returns its message, and no .p7m file is written.
        Assert.Equal("|0|Nome utente o Password di firma remota errati", fr.FirmaRemota_FirmaFile(doc, doc & ".p7m", Utente, "sbagliata", Otp, "", "", True))
        Assert.Equal("|0|Codice OTP non valido", fr.FirmaRemota_FirmaFile(doc, doc & ".p7m", Utente, Password, "999999", "", "", True))
        Assert.Equal("0|Nome utente o Password di firma remota errati", fr.FirmaRemota_ApriSessioneFirmaMultipla("altro", Password, Otp))
        Assert.Equal("0|Codice OTP non valido", fr.FirmaRemota_ApriSessioneFirmaMultipla(Utente, Password, "999999"))
        Assert.False(File.Exists(doc & ".p7m"))
    End Sub

End Class
