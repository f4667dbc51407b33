Imports System.IO
Imports System.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml

Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes a copy of the XML file that shows through a stylesheet, displays it in the SiopePLUS
    ''' browser panel, then uses the web service to refresh helper files in the application folder.
    ''' The executable is refreshed when a newer release exists, the two libraries only when they
    ''' are missing, and the stylesheet on every call. Each download step has its own Try and is
    ''' logged with ScriviLogErrori, so one failed download does not stop the next. Only failures
    ''' outside those blocks reach the VisualizzaErrori dialog at the end.
    ''' </summary>
    Private Sub RichiamaSiopePlus(ByVal FileXMLDaFirmare As String, ByVal CercaCertificati As Boolean)
        Dim s As String
        Dim Comando As String
        Dim SiopeXst As String
        Dim VersioneRilasciata As String
        Dim AggiornaVersione As Boolean
        Dim BytePlugin() As Byte
        Dim DataVersione As String

        s = ""
        Try
            ' Every ".XML" is matched without regard to case and replaced by "VIS.XML", so
            ' "D:\flussi\ord.xml" becomes "D:\flussi\ordVIS.XML". A name with no ".XML" is left
            ' unchanged.
            SiopeXst = Replace(FileXMLDaFirmare, ".XML", "VIS.XML", 1, -1, CompareMethod.Text)
            s = "Copia File '" & FileXMLDaFirmare & "' in '" & SiopeXst & "'"
            FileCopy(FileXMLDaFirmare, SiopeXst)

            Dim stRead As String
            Dim stWrite As String

            stRead = ""
            stWrite = ""

            s = "Apertura File '" & SiopeXst & "'"
            Dim appo As Integer
            Dim SwReadFile As New System.IO.StreamReader(SiopeXst)
            ' Lines are joined with Chr(10), but a separator is added only once the text so far is
            ' not blank. Blank leading lines therefore vanish: lines "", "<a>", "<b>" give "<a>" &
            ' Chr(10) & "<b>". The body runs at least once, so for an empty file ReadLine returns
            ' Nothing, which joins as an empty string.
            Do
                stWrite = SwReadFile.ReadLine()
                If Trim(stRead) <> "" Then
                    stRead = stRead + Chr(10)
                End If
                stRead = stRead + stWrite
            Loop Until SwReadFile.EndOfStream
            SwReadFile.Close()
            SwReadFile = Nothing

            s = "Modifica Stringa XML"
            ' Both sides are upper-cased, so the tag is found in any case. InStr is 1-based, so
            ' with the tag at position 40 the first 39 characters are kept. The processing
            ' instruction goes in before position 40, and the rest follows unchanged.
            appo = InStr(UCase(stRead), UCase("<flusso_ordinativi"))
            If appo > 0 Then
                ' The href is relative, so the browser looks for SiopePlus.xslt in the same folder
                ' as the VIS file.
                stRead = Mid(stRead, 1, appo - 1) & "<?xml-stylesheet type='text/xsl' href='SiopePlus.xslt'?>" & Mid(stRead, appo)
            End If

            s = "Test Esistenza File '" & SiopeXst & "'"
            ' The copy must be deleted because the writer below opens in append mode. Without the
            ' deletion, the edited text would be added after the copied original.
            If Dir(SiopeXst) <> "" Then
                s = "Eliminazione File '" & SiopeXst & "'"
                Kill(SiopeXst)
            End If

            s = "Scrittura File '" & SiopeXst & "'"
            ' The writer is late-bound through Object. WriteLine adds one line terminator after
            ' the whole text.
            Dim sw As Object = New System.IO.StreamWriter(SiopeXst, True)
            sw.WriteLine(stRead)
            sw.Close()

            s = "Visualizzazione XML Modificato"

            Me.WindowState = FormWindowState.Maximized

            Me.PanelSiopePLUS.Visible = True
            Me.WebBrowserSiopePLUS.Visible = True

            ' The panel is shown first and messages are pumped around the navigation, so the
            ' browser can paint the page.
            Application.DoEvents()

            Me.WebBrowserSiopePLUS.Url = New Uri(SiopeXst)
            Me.WebBrowserSiopePLUS.Refresh()

            Application.DoEvents()

            ' The sleep blocks the UI thread for two seconds, and the DoEvents after it handles
            ' what queued meanwhile.
            System.Threading.Thread.Sleep(2000)

            Application.DoEvents()

            Dim oggetto
            s = "Inizializzazione WebService " + Me.TipoProcedura
            ' No status label is passed here. If setup returns Nothing, the method ends with the
            ' preview shown and no helper file refreshed.
            oggetto = InizializzaWebService(Me.TipoProcedura, Me.LinkProceduraWEB & "/WebService.asmx", Nothing, Me.UserWs, Me.PasswordWs)

            If IsNothing(oggetto) Then Exit Sub

            AggiornaVersione = False

            s = "Lancio Routine 'DammiDataFileGartevexSiopePLUS' da WebService"
            ' As in the upload code, the command is wrapped with CreaXml and encrypted, and its
            ' first character is dropped. If that call throws, the direct call is tried only while
            ' today is on or before the fixed date in DateDiff. Otherwise VersioneRilasciata stays
            ' Nothing, and Trim below turns that into "", so no update is forced.
            Try
                Comando = ModSecureWebService.CreaXml("DAMMIDATAFILESISCSIOPEPLUS", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Comando = CryptStringa(Comando)
                Comando = Mid(Comando, 2)
                VersioneRilasciata = oggetto.GartevexConnecting(Comando, Nothing)
            Catch ex As Exception
                If DateDiff("d", Date.Now.Date, "01/03/2022") >= 0 Then
                    VersioneRilasciata = oggetto.DammiDataFileGartevexSiopePLUS()
                End If
            End Try

            s = "Test Esistenza '" & System.Windows.Forms.Application.StartupPath & "\siscsiopeplus.exe'"
            If Dir(System.Windows.Forms.Application.StartupPath & "\siscsiopeplus.exe") <> "" Then
                s = "Test Versione 'siscsiopeplus.exe'"
                ' The file's last-modified time is formatted to a day and parsed back, so only
                ' whole days are compared. A release date one day after the file date triggers a
                ' download; the same day does not.
                DataVersione = Format(CDate(CreateObject("Scripting.FileSystemObject").GetFile(System.Windows.Forms.Application.StartupPath & "\siscsiopeplus.exe").dateLastModified), "dd/MM/yyyy")
                If Trim(VersioneRilasciata) <> "" Then
                    If CDate(VersioneRilasciata) > CDate(DataVersione) Then
                        AggiornaVersione = True
                    End If
                End If
            Else
                ' A missing executable always forces a download, whatever the service reported.
                DataVersione = "01/01/1900"
                AggiornaVersione = True
            End If

            If AggiornaVersione = True Then

                Try

                    s = "Lancio Routine 'ScaricaFileGartevexSiopePLUS' da WebService"
                    Try
                        Comando = ModSecureWebService.CreaXml("SCARICAFILESISCSIOPEPLUS", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Comando = CryptStringa(Comando)
                        Comando = Mid(Comando, 2)
                        BytePlugin = oggetto.GartevexConnecting_2(Comando, Nothing)
                    Catch ex As Exception
                        If DateDiff("d", Date.Now.Date, "01/03/2022") >= 0 Then
                            BytePlugin = oggetto.ScaricaFileGartevexSiopePLUS()
                        End If
                    End Try

                    s = "Salvataggio File '" & System.Windows.Forms.Application.StartupPath & "\siscsiopeplus.exe'"
                    If Not IsNothing(BytePlugin) Then
                        ' FileMode.Create replaces any existing executable. When the service
                        ' returns Nothing, nothing is written and the old file stays.
                        Dim myFilePlugin As New System.IO.FileStream(System.Windows.Forms.Application.StartupPath & "\siscsiopeplus.exe", System.IO.FileMode.Create, System.IO.FileAccess.Write)
                        myFilePlugin.Write(BytePlugin, 0, BytePlugin.Length)
                        myFilePlugin.Close()
                    End If

                Catch ex As Exception
                    Call ScriviLogErrori(ex.Message, Err.Number, s, True)
                Finally
                End Try

            End If

            s = "Test Esistenza '" & System.Windows.Forms.Application.StartupPath & "\FirmaXadesNet.dll'"
            ' Unlike the executable, this library is fetched only when absent and is never checked
            ' for a newer release.
            If Dir(System.Windows.Forms.Application.StartupPath & "\FirmaXadesNet.dll") = "" Then

                Try

                    ' The buffer is reset so that a failed call cannot write the previous
                    ' download's bytes under this file name.
                    BytePlugin = Nothing
                    s = "Lancio Routine 'ScaricaFileFirmaXadesNetdll' da WebService"
                    Try
                        Comando = ModSecureWebService.CreaXml("SCARICAFILEFIRMAXADESNETDLL", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Comando = CryptStringa(Comando)
                        Comando = Mid(Comando, 2)
                        BytePlugin = oggetto.GartevexConnecting_2(Comando, Nothing)
                    Catch ex As Exception
                        If DateDiff("d", Date.Now.Date, "01/03/2022") >= 0 Then
                            BytePlugin = oggetto.ScaricaFileFirmaXadesNetdll()
                        End If
                    End Try

                    s = "Salvataggio File '" & System.Windows.Forms.Application.StartupPath & "\FirmaXadesNet.dll'"
                    If Not IsNothing(BytePlugin) Then
                        Dim myFilePlugin As New System.IO.FileStream(System.Windows.Forms.Application.StartupPath & "\FirmaXadesNet.dll", System.IO.FileMode.Create, System.IO.FileAccess.Write)
                        myFilePlugin.Write(BytePlugin, 0, BytePlugin.Length)
                        myFilePlugin.Close()
                    End If

                Catch ex As Exception
                    Call ScriviLogErrori(ex.Message, Err.Number, s, True)
                Finally
                End Try

            End If

            s = "Test Esistenza '" & System.Windows.Forms.Application.StartupPath & "\Microsoft.Xades.dll'"
            ' Same pattern as the previous library: downloaded only when the file is absent, with
            ' the buffer cleared first.
            If Dir(System.Windows.Forms.Application.StartupPath & "\Microsoft.Xades.dll") = "" Then

                Try
                    BytePlugin = Nothing
                    s = "Lancio Routine 'ScaricaFileMicrosoftXadesdll' da WebService"
                    Try
                        Comando = ModSecureWebService.CreaXml("SCARICAFILEMICROSOFTXADESDLL", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Comando = CryptStringa(Comando)
                        Comando = Mid(Comando, 2)
                        BytePlugin = oggetto.GartevexConnecting_2(Comando, Nothing)
                    Catch ex As Exception
                        If DateDiff("d", Date.Now.Date, "01/03/2022") >= 0 Then
                            BytePlugin = oggetto.ScaricaFileMicrosoftXadesdll()
                        End If
                    End Try

                    s = "Salvataggio File '" & System.Windows.Forms.Application.StartupPath & "\Microsoft.Xades.dll'"
                    If Not IsNothing(BytePlugin) Then
                        Dim myFilePlugin As New System.IO.FileStream(System.Windows.Forms.Application.StartupPath & "\Microsoft.Xades.dll", System.IO.FileMode.Create, System.IO.FileAccess.Write)
                        myFilePlugin.Write(BytePlugin, 0, BytePlugin.Length)
                        myFilePlugin.Close()
                    End If

                Catch ex As Exception
                    Call ScriviLogErrori(ex.Message, Err.Number, s, True)
                Finally
                End Try
            End If

            ' The stylesheet has no existence or date check and is downloaded on every call.
            Try

                BytePlugin = Nothing
                s = "Lancio Routine 'ScaricaFileSiopePlusxslt' da WebService"
                Try
                    Comando = ModSecureWebService.CreaXml("SCARICAFILESIOPEPLUSXSLT", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Comando = CryptStringa(Comando)
                    Comando = Mid(Comando, 2)
                    BytePlugin = oggetto.GartevexConnecting_2(Comando, Nothing)
                Catch ex As Exception
                    If DateDiff("d", Date.Now.Date, "01/03/2022") >= 0 Then
                        BytePlugin = oggetto.ScaricaFileSiopePlusxslt()
                    End If
                End Try

                s = "Salvataggio File '" & System.Windows.Forms.Application.StartupPath & "\SiopePlus.xslt'"
                If Not IsNothing(BytePlugin) Then
                    Dim myFilePlugin As New System.IO.FileStream(System.Windows.Forms.Application.StartupPath & "\SiopePlus.xslt", System.IO.FileMode.Create, System.IO.FileAccess.Write)
                    myFilePlugin.Write(BytePlugin, 0, BytePlugin.Length)
                    myFilePlugin.Close()
                End If

                ' The copy to PathProceduraTempLavoro uses whatever stylesheet is in the
                ' application folder. If the download returned Nothing, that is the older copy.
                ' FileCopy overwrites the target.
                s = "Test Esistenza '" & System.Windows.Forms.Application.StartupPath & "\SiopePlus.xslt'"
                If Dir(System.Windows.Forms.Application.StartupPath & "\SiopePlus.xslt") <> "" Then
                    s = "Copia File '" & System.Windows.Forms.Application.StartupPath & "\SiopePlus.xslt' in '" & PathProceduraTempLavoro & "\SiopePlus.xslt'"
                    FileCopy(System.Windows.Forms.Application.StartupPath & "\SiopePlus.xslt", PathProceduraTempLavoro & "\SiopePlus.xslt")
                End If

            Catch ex As Exception
                Call ScriviLogErrori(ex.Message, Err.Number, s, True)

            Finally

            End Try


        Catch ex As Exception
            ' Reached only by failures outside the per-download blocks. The message names the step
            ' held in s when it failed.
            VisualizzaErrori(Me.Name, "RichiamaSiopePlus", 0, s)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when TipoProcedura is SIOPEPLUS, ignoring case and surrounding spaces. It writes a
    ''' command ini, runs the helper executable on it and checks that a certificate list file was
    ''' produced.
    ''' </summary>
    Private Sub cmdCertificati_Click(sender As Object, e As EventArgs) Handles cmdCertificati.Click
        Dim s As String
        s = ""
        Try


            If Me.TipoProcedura.Trim.ToUpper = "SIOPEPLUS" Then

                Me.WindowState = FormWindowState.Maximized

                s = "Scrittura File '" & System.Windows.Forms.Application.StartupPath & "\GartevexSiopePlus.ini'"
                ' With append set to False, the ini is rewritten on every click. Its 18 lines are
                ' positional, in the order the inline labels give, so adding or removing a line
                ' shifts every later field.
                Dim sw As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(System.Windows.Forms.Application.StartupPath & "\GartevexSiopePlus.ini", False)
                sw.WriteLine("CERTIFICATI")             'Comando
                sw.WriteLine("")                        'File di Input
                sw.WriteLine(System.Windows.Forms.Application.StartupPath)                        'Percorso File Input
                sw.WriteLine("")                        'File di Output
                sw.WriteLine("")                        'Percorso di Output
                sw.WriteLine("")                        'Param 1
                sw.WriteLine("")                        'Param 2
                sw.WriteLine("")                        'Param 3
                sw.WriteLine("")                        'Param 4
                sw.WriteLine("")                        'Param 5
                sw.WriteLine("")                        'Param 6
                sw.WriteLine("\001")                    'Ambiente
                ' Format yields the four-digit current year, which Val writes as a number.
                sw.WriteLine(Val(Format(Now.Date, "yyyy")))      'Anno Esercizio
                sw.WriteLine("1")                        'Cassa/Comp
                sw.WriteLine("")                        'Pw Cripto Cassa/Comp
                sw.WriteLine("")                        'Comando Ri.S.
                sw.WriteLine("")                        'File di Input Ri.S.
                sw.WriteLine("0")                       'File di Input Ri.S.
                sw.Close()

                s = "Test Esistenza File '" & System.Windows.Forms.Application.StartupPath & "\GartevexSiopePlusCertificati.ris'"
                ' The old result file is deleted first, so finding it afterwards proves this run
                ' of the helper created it.
                If Dir(System.Windows.Forms.Application.StartupPath & "\GartevexSiopePlusCertificati.ris") <> "" Then
                    s = "Eliminazione File '" & System.Windows.Forms.Application.StartupPath & "\GartevexSiopePlusCertificati.ris'"
                    Kill(System.Windows.Forms.Application.StartupPath & "\GartevexSiopePlusCertificati.ris")
                End If
                System.Windows.Forms.Application.DoEvents()

                s = "Lancio Programma '" & System.Windows.Forms.Application.StartupPath & "\GartevexSiopePlus.exe'"
                Dim proc As New Process
                ' The only argument is a slash followed by the full ini path.
                Dim procInfo As New ProcessStartInfo(System.Windows.Forms.Application.StartupPath & "\GartevexSiopePlus.exe", "/" & System.Windows.Forms.Application.StartupPath & "\GartevexSiopePlus.ini")
                proc.StartInfo = procInfo
                proc.Start()
                ' The wait lasts at most 120000 ms, two minutes. CloseMainWindow then only asks
                ' the helper to close, and its errors are ignored, for example when the process
                ' has already exited. Close frees the handle without ending the process.
                proc.WaitForExit(120000)
                Try
                    proc.CloseMainWindow()
                Catch ex As Exception
                End Try
                proc.Close()
                System.Windows.Forms.Application.DoEvents()

                s = "Test Esistenza File '" & System.Windows.Forms.Application.StartupPath & "\GartevexSiopePlusCertificati.ris'"
                ' When no result file exists, the failure is logged and shown, and the method
                ' leaves the panel and button visible.
                If Dir(System.Windows.Forms.Application.StartupPath & "\GartevexSiopePlusCertificati.ris") = "" Then

                    Call ScriviLogErrori("Operazione annullata per motivi tecnici (Elenco Certificati)", "", s)
                    MsgBox("ATTENZIONE: Operazione annullata per motivi tecnici (Elenco Certificati)!", MsgBoxStyle.Exclamation, "Siope PLUS")
                    Exit Sub

                End If

                ' The result file is not read here; its presence alone counts as success. The
                ' panel is then hidden and the form closed.
                Me.cmdCertificati.Visible = False
                Me.PanelSiopePLUS.Visible = False
                Me.WebBrowserSiopePLUS.Visible = False

                s = "Chiusura Documento"
                CmdChiudi_Click(sender, e)

            End If


        Catch ex As Exception
            VisualizzaErrori(Me.Name, "cmdCertificati_Click", 0, s)
        Finally

        End Try
    End Sub

End Class
