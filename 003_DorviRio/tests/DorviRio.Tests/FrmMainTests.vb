Imports System.Reflection
Imports System.Windows.Forms

' frmMain's instruction file, its result file and the ElmeNia actions. One class, so that the
' tests that use the start-up folder's DorviRio.ini never run side by side.
Public Class FrmMainTests

    ''' <summary>
    ''' Expected refusal text. The tests compare it with the label text, with the last line of the
    ''' result file, and with the tail of the pipe-separated answers.
    ''' </summary>
    Private Const Rifiuto As String = "ERROR - LICENSE NOT VALIDATED (-22)"

    ''' <summary>
    ''' Reads a private instance field by name. A misspelt name makes GetField return Nothing, so
    ''' GetValue throws and the test fails there.
    ''' </summary>
    Private Shared Function Campo(f As frmMain, nome As String) As Object
        Return GetType(frmMain).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>
    ''' Invokes a private instance method by name. An exception inside the target reaches the test
    ''' wrapped in a TargetInvocationException.
    ''' </summary>
    Private Shared Sub Chiama(f As frmMain, nome As String, ParamArray args() As Object)
        GetType(frmMain).GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    <Fact>
    Public Sub LeggiConfigINI_ReadsByPosition()
        Dim ini As String = Path.Combine(Application.StartupPath, "DorviRio.ini")
        Try
            File.WriteAllLines(ini, {"[x]", "C:\Cliente", " 22abc", "in.pdf", "out.pdf", "1234", "ROSSI", "0A1B", "csp.dll", "s"})
            Using f As New frmMain
                Chiama(f, "LeggiConfigINI")
                Assert.Equal("22", Campo(f, "AzioneDaEseguire"))
                Assert.Equal("0A1B", Campo(f, "SC_SerialNumber"))
                Assert.False(CBool(Campo(f, "RifTemporale")))
                Assert.Equal("", Campo(f, "FR_User"))
            End Using
            ' Here the non-numeric "firma" is expected to give action "0", and uppercase "S" to
            ' give RifTemporale True.
            File.WriteAllLines(ini, {"[x]", "C:\Cliente", "firma", "", "", "", "", "", "", "S"})
            Using f As New frmMain
                Chiama(f, "LeggiConfigINI")
                Assert.Equal("0", Campo(f, "AzioneDaEseguire"))
                Assert.True(CBool(Campo(f, "RifTemporale")))
            End Using
        Finally
            ' Removing the file keeps it from being taken as an instruction file by the test that
            ' expects none.
            File.Delete(ini)
        End Try
    End Sub

    <Fact>
    Public Sub ScriviResult_WritesActionThenOneLinePerField()
        Dim d As String = Certs.NewFolder()
        Using f As New frmMain
            ' The folder and action are set first because the result file is written into
            ' PercorsoSiclient and opens with the action.
            GetType(frmMain).GetField("PercorsoSiclient", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, d)
            GetType(frmMain).GetField("AzioneDaEseguire", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, "2")
            Chiama(f, "ScriviResult", "|0|" & Rifiuto)
        End Using
        ' The answer "|0|" plus the refusal is split on "|": after the action "2" come "", "0" and
        ' the refusal, one line each.
        Assert.Equal({"2", "", "0", Rifiuto}, File.ReadAllLines(Path.Combine(d, "DorviRioResult.ini")))
    End Sub

    ' Without an instruction file the form stays open and shows its test button.
    <Fact>
    Public Sub WithoutIni_ShowsTheTestButton()
        Using f As New frmMain
            f.Show()
            ' The button appears only after the form handles its messages, so DoEvents is pumped
            ' for up to ten seconds.
            Dim fine As Date = Now.AddSeconds(10)
            Do While Not f.Controls("cmdTest").Visible And Now < fine
                Application.DoEvents()
            Loop
            Assert.True(f.Controls("cmdTest").Visible)
        End Using
    End Sub

    ' Every card call ends in the engine's licence refusal, in each caller's format.
    <Fact>
    Public Sub Elmenia_AnswersTheLicenceRefusal()
        Dim lbl As New Label
        Dim e As New GartevexElmenia With {.PercorsoSiclient = "C:\Cliente", .NomeCSPDLL = "bit4ipki.dll", .CertNome = "ROSSI MARIO", .CertSerialNumber = "0A"}
        ' CercaProvider returns -22. The other calls return "", "|0|" or "0|" forms and also put
        ' the refusal in the label.
        Assert.Equal(-22, e.Elmenia_CercaProvider())
        Assert.Equal("", e.Elmenia_LeggiDatiSmartCardInserita(lbl))
        Assert.Equal(Rifiuto, lbl.Text)
        Assert.Equal("|0|" & Rifiuto, e.Elmenia_FirmaFile("in.pdf", "out.pdf", False, lbl, False, "12345678", False))
        Assert.Equal("|0|" & Rifiuto, e.Elmenia_FirmaFileV2("in.pdf", "out.pdf", False, lbl, False, "12345678", True))
        Assert.Equal("0|" & Rifiuto, e.Elmenia_VerificaPIN("12345678", lbl))
    End Sub

    ' As PeldeRel runs it: DorviRio40.exe in the client folder, DorviRio.ini in, DorviRioResult.ini out.
    <Fact>
    Public Sub FromDorviRio40_WritesTheRefusalForPeldeRel()
        Dim d As String = Certs.NewFolder()
        For Each p As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            ' The DLLs and every file whose name starts with DorviRio40.exe are copied, so the exe
            ' runs from the client folder.
            If p.EndsWith(".dll") Or Path.GetFileName(p).StartsWith("DorviRio40.exe") Then File.Copy(p, Path.Combine(d, Path.GetFileName(p)))
        Next
        File.WriteAllText(Path.Combine(d, "doc.txt"), "prova")
        ' The second line names this folder, so the result file is written beside the exe.
        File.WriteAllLines(Path.Combine(d, "DorviRio.ini"), {"[x]", d, "2", Path.Combine(d, "doc.txt"), Path.Combine(d, "doc.txt.p7m"), "12345678", "ROSSI MARIO", "0A", "bit4ipki.dll", "N"})
        Dim pr As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(d, "DorviRio40.exe") & """") With {.UseShellExecute = False})
        ' A minute is allowed for the process to exit before the result is read.
        Assert.True(pr.WaitForExit(60000))
        Assert.Equal({"2", "", "0", Rifiuto}, File.ReadAllLines(Path.Combine(d, "DorviRioResult.ini")))
    End Sub

End Class
