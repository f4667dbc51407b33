Imports System.Diagnostics
Imports System.Reflection
Imports System.Reflection.Emit
Imports System.Windows.Forms
Imports System.Xml
Imports RentaTo

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Helpers shared by both test classes. Every folder they make sits under the system temp folder in
''' a GUID-named folder of its own, so tests never see each other's files.
''' </summary>
Public Module Aiuto
    Public Function NuovaCartella(ParamArray parti() As String) As String
        ' The GUID folder comes first and the extra parts nest inside it. For example,
        ' NuovaCartella("SiClient") gives <temp>/rentato-<32 hex digits>/SiClient, so the parent
        ' of the returned folder is the unique one.
        Dim d = Path.Combine({Path.GetTempPath(), "rentato-" & Guid.NewGuid().ToString("N")}.Concat(parti).ToArray())
        ' CreateDirectory also makes every missing intermediate level, the GUID folder included.
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' Copies the built program (RentaTo.exe, its config, libWinApi.so, System.*.dll) into cartella.
    Public Sub CopiaProgramma(cartella As String)
        For Each f In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            Dim n = Path.GetFileName(f)
            ' The "RentaTo.exe" prefix catches both the program and RentaTo.exe.config. File.Copy
            ' throws if a name already exists, so cartella must not already hold these files.
            If n.StartsWith("RentaTo.exe") OrElse n.EndsWith(".so") OrElse n.StartsWith("System.") Then File.Copy(f, Path.Combine(cartella, n))
        Next
    End Sub

    ' Starts the program as PeldeRel or a user does, and waits for it to end by itself.
    Public Sub Avvia(cartella As String, argomenti As String)
        ' The exe path is quoted here, but the arguments are appended verbatim, so a caller must
        ' quote its own arguments when they contain separators.
        Dim si As New ProcessStartInfo("mono", """" & Path.Combine(cartella, "RentaTo.exe") & """ " & argomenti) With {.UseShellExecute = False, .WorkingDirectory = cartella}
        ' MONO_IOMAP=all lets mono resolve Windows-style backslash paths and file names regardless
        ' of case.
        si.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p = Process.Start(si)
            ' A run stuck on a modal dialog would never end by itself. After 30 seconds it is
            ' killed before the assert fails, so no process is left behind.
            Dim finito = p.WaitForExit(30000)
            If Not finito Then p.Kill()
            Assert.True(finito, "RentaTo did not end (a message box is open?)")
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    ''' <summary>
    ''' The parent folder is made first, so callers can write into folders that do not exist yet.
    ''' Each element of righe becomes one line.
    ''' </summary>
    Public Sub Scrivi(file As String, ParamArray righe() As String)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllLines(file, righe)
    End Sub

    Public Function Config(ParamArray coppie() As String) As String
        ' Each pair is split on "=" and only the first two pieces are used. "NumPortaDefault="
        ' gives an empty value, and a value that itself holds "=" is cut at that sign.
        Return "<configuration><appSettings>" & String.Concat(coppie.Select(Function(c) "<add key=""" & c.Split("="c)(0) & """ value=""" & c.Split("="c)(1) & """ />")) & "</appSettings></configuration>"
    End Function

    Public Function Valore(file As String, chiave As String) As String
        Dim x As New XmlDocument()
        x.Load(file)
        ' The node is Nothing when the key is absent, so callers can tell a missing key from an
        ' empty value.
        Dim n = x.SelectSingleNode("/configuration/appSettings/add[@key='" & chiave & "']")
        Return If(n Is Nothing, Nothing, n.Attributes("value").Value)
    End Function
End Module

''' <summary>
''' End-to-end tests that run the built program as a separate mono process, plus one test that shows
''' the update form in process.
''' </summary>
Public Class Lavori
    <Fact>
    Public Sub DaCartellaSiClient_FinisceSenzaFinestre()
        Dim app = NuovaCartella("SiClient")
        CopiaProgramma(app)
        Avvia(app, "")
        ' The parent of app is the unique folder, so this checks that a run with no arguments left
        ' no InfoTALVAZO.INI beside the program folder.
        Assert.False(File.Exists(Path.Combine(Path.GetDirectoryName(app), "InfoTALVAZO.INI")))
    End Sub

    <Theory>
    <InlineData("NO")>
    <InlineData("SI")>
    Public Sub ConInfoTalvazo_CreaLaCartellaClient(terminalServer As String)
        Dim radice = NuovaCartella()
        Dim app = Directory.CreateDirectory(Path.Combine(radice, "Prog")).FullName
        CopiaProgramma(app)
        Dim client = Path.Combine(radice, "Client")
        ' The INI sits in radice, the parent of the program folder. It holds a section header, the
        ' client folder path, the TerminalServer flag and an end marker.
        Scrivi(Path.Combine(radice, "InfoTALVAZO.INI"), "[INFO TALVAZO]", client, "TerminalServer : " & terminalServer, "[FINE]")
        Avvia(app, "")
        ' In terminal-server mode the folder is <ini folder>\SICLIENT\<user>, the user from GetUserNameA.
        Dim atteso = If(terminalServer = "SI", Path.Combine(radice, "SICLIENT", Environment.UserName), client)
        ' The expected path is the failure message, so a failing run shows which folder was looked
        ' for.
        Assert.True(Directory.Exists(atteso), atteso)
    End Sub

    <Fact>
    Public Sub UpdateDiretto_AggiornaUniscePeldeRelConfigERiavvia()
        Dim radice = NuovaCartella()
        Dim app = Directory.CreateDirectory(Path.Combine(radice, "SiClient")).FullName
        Dim inst = Path.Combine(radice, "inst")
        Dim srv = Path.Combine(radice, "srv", "PeldeRel")
        CopiaProgramma(app)
        ' Each line is name|date|size. New.dll has no installed copy. Old.dll's installed copy is
        ' backdated below its listed date. Same.dll's installed copy is written now, later than
        ' its listing, so only the first two should be replaced.
        Scrivi(Path.Combine(app, "verPeldeRel.txt"), "New.dll|01/06/2025|10", "Old.dll|01/06/2025|2048", "Same.dll|01/01/2020|10", "PELDEREL_EXE_CONFIG.XML|01/06/2025|10")
        Scrivi(Path.Combine(srv, "New.dll"), "nuovo")
        Scrivi(Path.Combine(srv, "Old.dll"), "aggiornato")
        Scrivi(Path.Combine(srv, "Same.dll"), "server")
        ' An XML comment is inserted inside appSettings, so the merge must cope with a node that
        ' is not an add element.
        Scrivi(Path.Combine(srv, "PELDEREL_EXE_CONFIG.XML"), Config("NumPortaDefault=1", "NuovaChiave=n").Replace("<appSettings>", "<appSettings><!-- chiavi -->"))
        Scrivi(Path.Combine(inst, "Old.dll"), "vecchio")
        File.SetLastWriteTime(Path.Combine(inst, "Old.dll"), New Date(2020, 1, 1))
        Scrivi(Path.Combine(inst, "Same.dll"), "mio")
        ' The installed config is the one that PeldeRel's build makes.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PeldeRel.exe.config"), Path.Combine(inst, "PeldeRel.exe.config"))
        Dim avviato = Path.Combine(radice, "avviato.txt")
        ' The program relaunched after the update is this emitted PeldeRel.exe. Its output file
        ' proves it ran and shows the folder it ran from.
        ProgrammaCheScrive(inst, "PeldeRel", avviato)

        Dim porta = PortaLibera()
        Dim cfg = Path.Combine(app, "RentaTo.exe.config")
        File.WriteAllText(cfg, File.ReadAllText(cfg).Replace("http://127.0.0.1:8090/", "http://127.0.0.1:" & porta & "/"))
        ' The server is given the parent of srv, so the "PeldeRel" folder name is part of the
        ' served paths.
        Dim server = Process.Start(New ProcessStartInfo("python3", String.Format("""{0}"" ""{1}"" {2}", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "update_server.py"), Path.GetDirectoryName(srv), porta)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' The first stdout line is taken as the server's ready signal. Without it the program
            ' could ask for files before the port is open.
            server.StandardOutput.ReadLine()
            ' The whole "/UpdateDiretto|PeldeRel|<inst>" is one quoted argument, since inst may
            ' contain spaces.
            Avvia(app, """/UpdateDiretto|PeldeRel|" & inst & """")
        Finally
            ' The Finally kills the server even when Avvia's asserts throw.
            server.Kill()
        End Try

        Assert.Equal("nuovo", File.ReadAllText(Path.Combine(inst, "New.dll")).Trim())
        Assert.Equal("aggiornato", File.ReadAllText(Path.Combine(inst, "Old.dll")).Trim())
        Assert.Equal("mio", File.ReadAllText(Path.Combine(inst, "Same.dll")).Trim())
        Assert.Equal("8888", Valore(Path.Combine(inst, "PeldeRel.exe.config"), "NumPortaDefault"))
        Assert.Equal("n", Valore(Path.Combine(inst, "PeldeRel.exe.config"), "NuovaChiave"))
        Dim attesa = Stopwatch.StartNew()
        ' The relaunched program may write its file after RentaTo has already exited. The test
        ' polls every 200 ms for up to 20 seconds.
        While Not File.Exists(avviato) AndAlso attesa.ElapsedMilliseconds < 20000
            Threading.Thread.Sleep(200)
        End While
        Assert.True(File.Exists(avviato), "PeldeRel.exe was not started")
        ' BaseDirectory ends with a separator, e.g. "<root>/inst/". Trimming "/" makes it equal to
        ' inst.
        Assert.Equal(inst, File.ReadAllText(avviato).TrimEnd("/"c))
    End Sub

    <Fact>
    Public Sub SenzaAggiornamenti_ChiudiChiude()
        ' These are shared fields of ModRentaTo. Setting them from tests relies on the
        ' assembly-wide switch that disables parallel test runs.
        ModRentaTo.PercorsoSiClient = NuovaCartella()
        ModRentaTo.CommandDiLancio = "/UpdateDiretto|PeldeRel|" & NuovaCartella()
        Dim f As New FrmUpdateDiretto()
        f.Show()
        ' Twenty rounds of DoEvents let the messages queued by Show run before the form is
        ' checked.
        For i = 1 To 20
            Application.DoEvents()
        Next
        Assert.True(f.Visible)
        ' Closing a form shown without ShowDialog disposes it, which IsDisposed confirms.
        f.CmdUscita.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    Private Shared Function PortaLibera() As Integer
        ' Port 0 makes the system pick a free port. The listener is stopped at once, so the update
        ' server can bind that port.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        PortaLibera = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function

    ' A small managed program <nome>.exe that writes the folder it runs from (where its DLLs are
    ' looked for) into the file segno.
    Private Shared Sub ProgrammaCheScrive(cartella As String, nome As String, segno As String)
        ' With Save access and a directory, the later Save writes the exe into cartella.
        Dim ab = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName(nome), AssemblyBuilderAccess.Save, cartella)
        Dim tb = ab.DefineDynamicModule(nome, nome & ".exe").DefineType("Programma")
        Dim m = tb.DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static, GetType(Void), Type.EmptyTypes)
        Dim il = m.GetILGenerator()
        ' The stack gets segno as the path, then CurrentDomain.BaseDirectory as the contents,
        ' matching File.WriteAllText(path, contents).
        il.Emit(OpCodes.Ldstr, segno)
        il.Emit(OpCodes.Call, GetType(AppDomain).GetProperty("CurrentDomain").GetGetMethod())
        il.Emit(OpCodes.Callvirt, GetType(AppDomain).GetProperty("BaseDirectory").GetGetMethod())
        il.Emit(OpCodes.Call, GetType(File).GetMethod("WriteAllText", {GetType(String), GetType(String)}))
        il.Emit(OpCodes.Ret)
        ' The type must be created before the assembly is saved. SetEntryPoint makes Main the
        ' exe's entry, so the file can be started directly.
        tb.CreateType()
        ab.SetEntryPoint(m)
        ab.Save(nome & ".exe")
    End Sub
End Class

''' <summary>
''' In-process tests of ModRentaTo helpers and of private FrmUpdateDiretto methods.
''' </summary>
Public Class Regole
    ''' <summary>
    ''' A trailing backslash gives the path without it and an empty name. A bare name is returned as
    ''' both parent and name.
    ''' </summary>
    <Theory>
    <InlineData("C:\A\B", "C:\A", "B")>
    <InlineData("C:\A\B.txt\", "C:\A\B.txt", "")>
    <InlineData("/tmp/x/y", "/tmp/x", "y")>
    <InlineData("nome", "nome", "nome")>
    Public Sub CartellaSuperiore_E_NomeFileDaPercorso(percorso As String, superiore As String, nome As String)
        Assert.Equal(superiore, ModRentaTo.CartellaSuperiore(percorso))
        Assert.Equal(nome, ModRentaTo.NomeFileDaPercorso(percorso))
    End Sub

    <Fact>
    Public Sub CreaDirectory_CreaAlPiuDueLivelli()
        Dim radice = NuovaCartella()
        ModRentaTo.CreaDirectory(Path.Combine(radice, "a", "b"))
        Assert.True(Directory.Exists(Path.Combine(radice, "a", "b")))
        ' Three missing levels: nothing is made and a message box tells so.
        Dim messaggi = 0
        ' A Windows Forms timer ticks only while a message loop runs. Here that is the modal loop
        ' of the message box that CreaDirectory opens. Each tick closes and counts every open
        ' form, so exactly one box must appear.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).ToArray()
                                   messaggi += 1
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        ModRentaTo.CreaDirectory(Path.Combine(radice, "c", "d", "e"))
        t.Stop()
        Assert.False(Directory.Exists(Path.Combine(radice, "c")))
        Assert.Equal(1, messaggi)
    End Sub

    Private Shared Function Chiama(f As FrmUpdateDiretto, metodo As String, ParamArray argomenti() As Object) As Object
        ' Invoke wraps any exception from the method in a TargetInvocationException.
        Return GetType(FrmUpdateDiretto).GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, argomenti)
    End Function

    <Fact>
    Public Sub VerTxt_ElencaIFileMancantiOPiuVecchi()
        Dim inst = NuovaCartella()
        ModRentaTo.PercorsoSiClient = NuovaCartella()
        Dim f As New FrmUpdateDiretto()
        ' With no verProg.txt in PercorsoSiClient, the check reports nothing to update.
        Assert.False(CBool(Chiama(f, "ControllaNuoviAggiornamenti", "Prog", inst)))
        ' Manca.dll is missing from inst, with size 2048. Vecchio.dll's copy is a day older than
        ' its listing. Pari.dll's copy has the listed day with a later time of day and must not be
        ' listed.
        Scrivi(Path.Combine(ModRentaTo.PercorsoSiClient, "verProg.txt"), "Manca.dll|01/06/2025|2048", "Vecchio.dll|01/06/2025|", "Pari.dll|01/06/2025|")
        Scrivi(Path.Combine(inst, "Vecchio.dll"), "v")
        File.SetLastWriteTime(Path.Combine(inst, "Vecchio.dll"), New Date(2025, 5, 31))
        Scrivi(Path.Combine(inst, "Pari.dll"), "p")
        File.SetLastWriteTime(Path.Combine(inst, "Pari.dll"), New Date(2025, 6, 1, 18, 0, 0))
        Assert.True(CBool(Chiama(f, "ControllaNuoviAggiornamenti", "Prog", inst)))
        Assert.Equal({"Manca.dll", "Vecchio.dll"}, f.LstAggiornamenti.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' Column 3 shows the size: 2048 bytes / 1024 = 2, formatted with a comma as the decimal
        ' separator.
        Assert.Equal("2,00 KB", f.LstAggiornamenti.Items(0).SubItems(3).Text)
    End Sub

    <Fact>
    Public Sub ImpostaNuovoConfig_VecchiValoriVinconoNuoveChiaviRestano()
        ModRentaTo.PathEXE = NuovaCartella()
        ModRentaTo.UpdateDirettoProcPath = NuovaCartella()
        ' The server's config lands in PathEXE/GartevexUpdateDiretto, and the installed one in
        ' UpdateDirettoProcPath.
        Dim nuovo = Path.Combine(ModRentaTo.PathEXE, "GartevexUpdateDiretto", "PELDEREL_EXE_CONFIG.XML")
        Scrivi(nuovo, Config("Server=nuovo", "NuovaChiave=n", "NumPortaDefault=1"))
        Scrivi(Path.Combine(ModRentaTo.UpdateDirettoProcPath, "PeldeRel.exe.config"), Config("Server=mio", "NumPortaDefault=", "Vecchia=v"))
        Chiama(New FrmUpdateDiretto(), "ImpostaNuovoConfig", "PELDEREL_EXE_CONFIG.XML")
        ' An old value wins (Server), a key only in the new file stays (NuovaChiave), and a key
        ' only in the old file is added (Vecchia). NumPortaDefault ends as 8888 though the old
        ' value is empty and the new one is 1. Exactly one PeldeRel2*.exe.config file must appear.
        Assert.Equal("mio", Valore(nuovo, "Server"))
        Assert.Equal("n", Valore(nuovo, "NuovaChiave"))
        Assert.Equal("8888", Valore(nuovo, "NumPortaDefault"))
        Assert.Equal("v", Valore(nuovo, "Vecchia"))
        Assert.Single(Directory.GetFiles(ModRentaTo.UpdateDirettoProcPath, "PeldeRel2*.exe.config"))
    End Sub
End Class
