Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Xml
Imports PeldeRel

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Aiuto
    ''' <summary>
    ''' Fifteen semicolon-separated fields that Regole edits one at a time to reach each refusal:
    ''' the 10 after the marked session value becomes 0, the marked session value is emptied, and
    ''' the four trailing x fields take a marked number.
    ''' </summary>
    Public Const Lancio As String = "127.0.0.1/venere;VENERE;APRIDOC;K1;\doc\atto.doc;123!SESS1!321;10;20;ENTE;AMB;1;x;x;x;x"

    Public Function NuovaCartella() As String
        ' The 32 hex digits of a new GUID give each call its own folder under the temp path.
        ' Nothing here deletes it afterwards.
        Dim d = Path.Combine(Path.GetTempPath(), "pelderel-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>
    ''' Binding to port 0 lets the system pick a free port. The port is read and released at once,
    ''' so nothing holds it until the caller binds it.
    ''' </summary>
    Public Function PortaLibera() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        PortaLibera = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    ' The launch string as the web application sends it: AES with the configured key.
    Public Function Cripta(testo As String) As String
        ' CryptStringa prefixes its result with a status digit. The assert requires "1" (success),
        ' and Mid from position 2 drops that digit, leaving only the ciphertext the launch string
        ' carries.
        Dim r = CryptStringa(testo)
        Assert.StartsWith("1", r)
        Return Mid(r, 2)
    End Function
End Module

' A static-file stand-in for the update server: answers every GET with one text.
Public Class ServerTesto
    Implements IDisposable
    ''' <summary>
    ''' Created with the instance and started in the constructor. Closing it in Dispose is what ends
    ''' the serving loop.
    ''' </summary>
    Private ReadOnly Ascolto As New HttpListener()

    Public Sub New(porta As Integer, testo As String)
        Ascolto.Prefixes.Add("http://127.0.0.1:" & porta & "/")
        ' Start is retried every 500 ms for up to 60 seconds. Once the deadline passes, the
        ' exception filter stops matching, so the last failure leaves the constructor uncaught.
        Dim limite = Date.Now.AddSeconds(60)
        Do
            Try
                Ascolto.Start()
                Exit Do
            Catch ex As Exception When Date.Now < limite
                Threading.Thread.Sleep(500) ' the fixed port of the test config is still taken
            End Try
        Loop
        ' Every request gets the same ASCII body, whatever path it asks for.
        Dim dati = Encoding.ASCII.GetBytes(testo)
        Threading.Tasks.Task.Run(Sub()
                                     While Ascolto.IsListening
                                         Try
                                             ' GetContext blocks until a request arrives. After
                                             ' Dispose closes the listener it throws instead, and
                                             ' the Catch ends the loop, so the task does not
                                             ' outlive the object.
                                             Dim c = Ascolto.GetContext()
                                             c.Response.OutputStream.Write(dati, 0, dati.Length)
                                             c.Response.Close()
                                         Catch
                                             Exit While
                                         End Try
                                     End While
                                 End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ascolto.Close()
    End Sub
End Class

' PeldeRel.exe copied into a folder of its own, its config pointed at new client, desktop and
' auto-start folders, a free port, the test's AES key and a local update list; run under mono.
Public Class Programma
    Implements IDisposable
    ''' <summary>
    ''' Field initializers run in declaration order before the constructor body, so Cartella exists
    ''' before the three folders below are combined from it. Only Desktop and Avvio are created
    ''' here; SiClient is left for PeldeRel, and the first Lavori test expects verPeldeRel.txt
    ''' inside it.
    ''' </summary>
    Public ReadOnly Cartella As String = NuovaCartella()
    Public ReadOnly SiClient As String = Path.Combine(Cartella, "SiClient")
    Public ReadOnly Desktop As String = Path.Combine(Cartella, "Desktop")
    Public ReadOnly Avvio As String = Path.Combine(Cartella, "Avvio")
    Public ReadOnly Porta As Integer = PortaLibera()
    Private ReadOnly Aggiornamenti As ServerTesto
    Private Processo As Process

    Public Sub New()
        Dim app = Path.Combine(Cartella, "app")
        Directory.CreateDirectory(app) : Directory.CreateDirectory(Desktop) : Directory.CreateDirectory(Avvio)
        For Each f In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            Dim n = Path.GetFileName(f)
            ' StartsWith also picks up PeldeRel.exe.config, which the constructor edits below.
            If n.StartsWith("PeldeRel.exe") OrElse n.EndsWith(".so") OrElse n.EndsWith(".dll") Then File.Copy(f, Path.Combine(app, n))
        Next
        Dim portaAgg = PortaLibera()
        ' One update line, name|date|number, ending in CRLF, on its own free port.
        Aggiornamenti = New ServerTesto(portaAgg, "PeldeRel.exe|01/01/2020|1" & vbCrLf)
        Dim x As New XmlDocument()
        x.Load(Path.Combine(app, "PeldeRel.exe.config"))
        ' Each setting is written as key=value.
        For Each c In {"NumPortaDefault=" & Porta, "PathSiclient=" & SiClient, "PathDesktop=" & Desktop, "PathEsecAuto=" & Avvio,
                       "UrlVerPeldeRel=http://127.0.0.1:" & portaAgg & "/verPeldeRel.txt",
                       "GartevexCrypt.AESKey=" & Global.System.Configuration.ConfigurationManager.AppSettings("GartevexCrypt.AESKey")}
            ' The split is at the first "=", so a value containing "=" keeps it. The AES key is
            ' read from the test's own configuration, so strings made by Cripta decrypt in the
            ' child process.
            Dim i = c.IndexOf("="c)
            ' The XPath needs the key to exist already in the copied config. If it is missing,
            ' SelectSingleNode returns Nothing and this line throws.
            x.SelectSingleNode("/configuration/appSettings/add[@key='" & c.Substring(0, i) & "']").Attributes("value").Value = c.Substring(i + 1)
        Next
        x.Save(Path.Combine(app, "PeldeRel.exe.config"))
        Dim si As New ProcessStartInfo("mono", "PeldeRel.exe") With {.UseShellExecute = False, .WorkingDirectory = app}
        ' MONO_IOMAP=all has Mono map Windows-style path names for the child process.
        si.EnvironmentVariables("MONO_IOMAP") = "all"
        Processo = Process.Start(si)
        Dim limite = Date.Now.AddSeconds(40)
        ' Every 300 ms, the machine's active TCP listeners are checked for Porta. The loop fails
        ' early if the process has exited, and fails after 40 seconds.
        Do Until IPGlobalProperties().Any(Function(e) e.Port = Porta)
            Assert.False(Processo.HasExited, "PeldeRel ended at start")
            Assert.True(Date.Now < limite, "PeldeRel is not listening on port " & Porta)
            Threading.Thread.Sleep(300)
        Loop
        ' After the port opens, three more seconds pass before any test proceeds.
        Threading.Thread.Sleep(3000)
    End Sub

    Private Shared Function IPGlobalProperties() As IPEndPoint()
        Return NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().GetActiveTcpListeners()
    End Function

    ' Sends a launch string as the browser does and returns the page PeldeRel answers with; with
    ' a pause, the request goes in two segments, its first ten bytes and then the rest.
    Public Function Invia(stringa As String, Optional pausa As Integer = 0) As String
        ' NoDelay sends each Write as soon as it is made, so the ten-byte first part can leave
        ' alone rather than be merged with the rest.
        Using c As New TcpClient("127.0.0.1", Porta) With {.NoDelay = True}
            Dim s = c.GetStream()
            Dim richiesta = Encoding.ASCII.GetBytes("GET /" & stringa & " HTTP/1.1" & vbCrLf & "Host: 127.0.0.1" & vbCrLf & vbCrLf)
            ' Example: with pausa 1500, the first segment is "GET /" plus the first five
            ' characters of the string, and the rest follows 1.5 s later. With no pause, the first
            ' Write sends zero bytes and everything goes in the second.
            Dim primo = If(pausa > 0, 10, 0)
            s.Write(richiesta, 0, primo)
            Threading.Thread.Sleep(pausa)
            s.Write(richiesta, primo, richiesta.Length - primo)
            s.ReadTimeout = 20000
            ' ReadToEnd returns only when PeldeRel closes the connection. ReadTimeout bounds each
            ' read at 20 seconds.
            Return New StreamReader(s, Encoding.ASCII).ReadToEnd()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The process is killed only if it is still running. The update server is disposed after
        ' the process has ended or the 10-second wait has run out.
        If Not Processo.HasExited Then Processo.Kill()
        Processo.WaitForExit(10000)
        Aggiornamenti.Dispose()
    End Sub
End Class

''' <summary>
''' Tests that start PeldeRel, serve HTTP or write to disk.
''' </summary>
Public Class Lavori
    <Fact>
    Public Sub Avvio_AscoltaSullaPortaECreaICollegamenti()
        Using p As New Programma()
            Assert.True(File.Exists(Path.Combine(p.Desktop, "PeldeRel.lnk")))
            Assert.True(File.Exists(Path.Combine(p.Avvio, "PeldeRel.lnk")))
            Assert.True(File.Exists(Path.Combine(p.SiClient, "verPeldeRel.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub MetodoDiFirma_SalvatoERiletto()
        ' PathSiClient is shared module state that every test sets for itself, one reason parallel
        ' test runs are disabled for the assembly.
        PathSiClient = NuovaCartella()
        Assert.True(ScriviMetodoFirma(2, 1, 1, True))
        ' These flags are cleared first, so the asserts below can pass only if LeggiMetodoFirma
        ' sets them from the saved file.
        FirmaConElmeNia = False : FirmaConWindows = False : SmartCard_MemorizzaPin = False
        LeggiMetodoFirma()
        Assert.False(FirmaConDigitalSign)
        Assert.True(FirmaConElmeNia)
        Assert.True(FirmaConWindows)
        Assert.True(SmartCard_MemorizzaPin)
    End Sub

    <Fact>
    Public Sub ControlloAggiornamenti_FileMancanteChiedeAggiornamento()
        PathSiClient = NuovaCartella()
        ' The fixed port of the test config's update address; ServerTesto waits while an earlier
        ' user still holds it.
        Using New ServerTesto(18931, "Nuovo.txt|01/01/2020|5" & vbCrLf)
            Assert.True(TestNuoviAggiornamenti())
        End Using
        ' Trim removes the CRLF, so the saved file must equal the served line.
        Assert.Equal("Nuovo.txt|01/01/2020|5", File.ReadAllText(Path.Combine(PathSiClient, "verPeldeRel.txt")).Trim())
    End Sub

    <Fact>
    Public Sub StringaDiLancio_BuonaAccettataAlterataRifiutata()
        ' One program each: the refused string leaves its message box open.
        Using p As New Programma()
            Assert.Contains("COMUNICAZIONE OK", p.Invia(Cripta(Lancio)))
        End Using
        Using p As New Programma()
            ' The split request must still be read as one.
            Assert.Contains("COMUNICAZIONE OK", p.Invia(Cripta(Lancio), 1500))
        End Using
        Dim alterata = Cripta(Lancio).ToCharArray()
        ' The character at index 20 is swapped for a different letter: B if it was A, otherwise A.
        ' This guarantees the ciphertext changes.
        alterata(20) = If(alterata(20) = "A"c, "B"c, "A"c)
        Using p As New Programma()
            Dim risposta = p.Invia(New String(alterata))
            Assert.Contains("COMUNICAZIONE FALLITA", risposta)
            Assert.Contains("alterata", risposta)
        End Using
    End Sub

    <Fact>
    Public Sub StringaPuntiO_AvviaUranoMCTCCheAccedeAllaWebApi()
        Dim api = NuovaCartella(), portaApi = PortaLibera()
        Using s As New ServerDocumenti(), p As New Programma(),
              webApi = Process.Start(New ProcessStartInfo("python3", String.Format("""{0}"" --dati ""{1}"" --porta {2}", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "uranowebapi.py"), api, portaApi)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            webApi.StandardOutput.ReadLine()
            ' UranoMCTC beside PeldeRel.exe, as PeldeRel's build lays it out.
            FileIO.FileSystem.CopyDirectory(SigningTests.Uscita("005_UranoMCTC/src", "UranoMCTC.exe"), Path.Combine(p.Cartella, "app", "UranoMCTC"))
            ' 25 fields: 23 the UserPunti (Web API address, user, password, registry user, password), 24 the payload (none for PUNTIO).
            Dim stringa = "127.0.0.1:" & s.Porta & "/punti;PUNTIO;PUNTIO;1;;S1;0;0;E1;A1;1;;;;;;0;;1;;;wsuser;456!psw!654;PUsr!http://127.0.0.1:" & portaApi & "/;operatore;segreta;urano;urano2024!PUsr;"
            Assert.Contains("COMUNICAZIONE OK", p.Invia(Cripta(stringa)))
            Dim ricevuti = Path.Combine(api, "ricevuti.jsonl"), limite = Date.Now.AddSeconds(60)
            ' Polls every 500 ms, for up to 60 seconds, until the recorded requests include a
            ' /login call.
            Do Until (File.Exists(ricevuti) AndAlso File.ReadAllText(ricevuti).Contains("""/login""")) OrElse Date.Now > limite
                Threading.Thread.Sleep(500)
            Loop
            webApi.Kill()
            Assert.True(File.Exists(ricevuti), "UranoMCTC did not call the Web API")
            Assert.Contains("""/login""", File.ReadAllText(ricevuti))
        End Using
    End Sub
End Class

''' <summary>
''' Checks module functions directly, without starting PeldeRel.
''' </summary>
Public Class Regole
    <Fact>
    Public Sub DecriptaStringaParametri_BuonaAlterataCorta()
        ' Success is the decrypted string with "1" in front. Refusals begin with "0" followed by
        ' the message.
        Assert.Equal("1" & Lancio, DecriptaStringaParametri(Cripta(Lancio)))
        Dim alterata = Cripta(Lancio).ToCharArray()
        alterata(20) = If(alterata(20) = "A"c, "B"c, "A"c)
        Assert.StartsWith("0ATTENZIONE: Anomalia CryptaStringa", DecriptaStringaParametri(New String(alterata)))
        ' Six fields decrypt correctly but fail the field count.
        Assert.Equal("0Il Numero di Parametri diverso da quello atteso", DecriptaStringaParametri(Cripta("a;b;c;d;e;f")))
    End Sub

    <Fact>
    Public Sub TestaStringaParametri_CampiObbligatori()
        Assert.Equal("0Nessun Parametro Ricevuto", TestaStringaParametri(" "))
        Assert.Equal("0ID Documento non valido", TestaStringaParametri(Lancio.Replace(";10;20;", ";0;20;")))
        Assert.Equal("0IDSessione non valido", TestaStringaParametri(Lancio.Replace("123!SESS1!321", "")))
        ' A marked number whose digits begin with 654, the closing marker's digits.
        Assert.StartsWith("1", TestaStringaParametri(Lancio.Replace(";x;x;x;x", ";x;x;x;456!654321!654")))
    End Sub

    <Fact>
    Public Sub NomeFileECartellaSuperiore()
        Assert.Equal("atto.doc", NomeFileDaPercorso("C:\doc\atto.doc"))
        Assert.Equal("atto", NomeFileDaPercorso("C:\doc\atto.doc", True))
        Assert.Equal("C:\doc", CartellaSuperiore("C:\doc\atti"))
        ' With a trailing separator, only that separator is cut, so the folder itself is returned.
        Assert.Equal("C:\doc\atti", CartellaSuperiore("C:\doc\atti\"))
    End Sub

    <Fact>
    Public Sub CreaXml_ParametriNellOrdine()
        Dim x = CreaXml("apri", "a<b", "2", "Rossi & Figli <srl>")
        ' Parameter 0 is upper-cased, "<" is written as a numeric entity, and the rest of the
        ' document is checked piece by piece.
        Assert.StartsWith("<?xml version=""1.0"" encoding=""UTF-8""?><PeldeRel><Parametro0>APRI</Parametro0><Parametro1>a&#60;b</Parametro1><Parametro2>2</Parametro2>", x)
        Dim Documento As New XmlDocument()
        Documento.LoadXml(x)
        ' Parsing the XML must give back the text exactly as passed in.
        Assert.Equal("Rossi & Figli <srl>", Documento.DocumentElement("Parametro3").InnerText)
        ' Parameters not passed are still written, empty, up to Parametro30.
        Assert.EndsWith("<Parametro30></Parametro30></PeldeRel>", x)
    End Sub

    <Fact>
    Public Sub CalcolaSHA1_Sha256ESha1DiPiuFile()
        Dim d = NuovaCartella()
        File.WriteAllText(Path.Combine(d, "a.txt"), "abc")
        File.WriteAllText(Path.Combine(d, "b.txt"), "")
        Dim ab = Path.Combine(d, "a.txt") & "|" & Path.Combine(d, "b.txt")
        ' With no second argument, each path in the "|" list is hashed with SHA-256. The results
        ' are joined in the same order as uppercase hex: here the standard digests of "abc" and of
        ' empty input.
        Assert.Equal("BA7816BF8F01CFEA414140DE5DAE2223B00361A396177A9CB410FF61F20015AD|E3B0C44298FC1C149AFBF4C8996FB92427AE41E4649B934CA495991B7852B855", CalcolaSHA1(ab))
        ' A second argument of 1 gives SHA-1, again the standard digest of "abc".
        Assert.Equal("A9993E364706816ABA3E25717850C26C9CD0D89D", CalcolaSHA1(Path.Combine(d, "a.txt"), 1))
    End Sub
End Class
