' Module-level public state shared across the program (proxy settings, signature-mode flags, and
' the last smart-card and remote-signature values), plus helpers for splitting paths and
' encrypting strings. NomeFileDaPercorso calls EstensioneFile when the extension must be removed.
' The path helpers report runtime errors through VisualizzaErrori and then resume at the next
' statement. The crypto helpers wrap GartevexCrypt.AESEncryptor and put a leading "1" (success) or
' "0" (failure) on each result. DecriptaStringaParametri checks that flag before passing the
' decrypted text to TestaStringaParametri.
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Imports GartevexCrypt

Partial Module ModPeldeRel

    Public ApplicazioneAperta As Boolean
    Public NumApplicazioneAperta As Integer
    Public ProcPerMsg As String = "PeldeRel"

    Public PortaNum As Long

    Public ProxyServerName As String
    Public ProxyServerPort As Integer
    Public ProxyServerUser As String
    Public ProxyServerPsw As String
    Public PathSiClient As String
    Public MyUserName As String = ""
    Public MyPassword As String = ""

    <DllImport("wininet", EntryPoint:="InternetGetConnectedState", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Private Function InternetGetConnectedState(ByRef dwFlags As Long, ByVal dwReserved As Long) As Long

    End Function

    Public FirmaConDigitalSign As Boolean = False
    Public FirmaConElmeNia As Boolean = False
    Public FirmaConWindows As Boolean = False
    Public SmartCard_MemorizzaPin As Boolean
    Public SmartCard_AnnullaLogin As Boolean
    Public SmartCard_LastCodicePin As String
    Public SmartCard_LastNominativo As String
    Public SmartCard_LastCodFiscale As String
    Public SmartCard_LastOraFirma As String
    Public SmartCard_LastCertNome As String
    Public SmartCard_LastCertSerialNumber As String
    Public SmartCard_LastTipoCSP As String
    Public SmartCard_LastErrore As String
    Public FirmaRemota_LastSessione As String
    Public FirmaRemota_LastUtente As String
    Public FirmaRemota_LastPSW As String
    Public FirmaRemota_LastDominio As String
    Public FirmaRemota_SalvaCredenziali As Boolean


    ''' <summary>
    ''' Starts as an empty array rather than Nothing, so code can read its length before any form is
    ''' added.
    ''' </summary>
    Public FormMenuWord() As FrmMenuWord = {}

    Public Function DammiUtenteWS(pProceduraWeb As String) As String
    End Function
    Public Function DammiPasswordWS(pProceduraWeb As String) As String
    End Function

    Public Function NomeFileDaPercorso(MioPathFile As String, Optional SenzaEstensione As Boolean = False) As String
        ' On any runtime error the handler logs it and Resume Next continues with the statement
        ' after the failing one, so the caller can still get a partly built result.
        On Error GoTo ControllaErrore

        Dim mynomefile As String = ""
        If Len(Trim(MioPathFile)) > 0 Then
            ' A slash counts as a separator too (Mono lists a folder named with "\" as "C:\a/b.txt"): gives "b.txt".
            MioPathFile = Replace(MioPathFile, "/", "\")
            ' InStr on the reversed path gives the distance of the last "\" from the end:
            ' "C:\doc\a.txt" reversed has "\" at 6, so Right(..., 5) yields "a.txt".
            If InStr(1, StrReverse(MioPathFile), "\", vbTextCompare) > 0 Then
                mynomefile = Right(MioPathFile, InStr(1, StrReverse(MioPathFile), "\") - 1)
            ElseIf InStr(1, StrReverse(MioPathFile), "/", vbTextCompare) > 0 Then
                mynomefile = Right(MioPathFile, InStr(1, StrReverse(MioPathFile), "/") - 1)
            Else
                mynomefile = MioPathFile
            End If
        Else
            mynomefile = MioPathFile
        End If
        ' The extension comes from EstensioneFile, which can return several chained parts, so
        ' "x.pdf.p7m" becomes "x" and not "x.pdf".
        If SenzaEstensione = True Then
            Dim MyEstCorrente As String = EstensioneFile(mynomefile)
            If Trim(MyEstCorrente) <> "" Then
                mynomefile = Left(mynomefile, Len(mynomefile) - Len(MyEstCorrente))
            End If
        End If
        Return mynomefile
ControllaErrore:
        VisualizzaErrori("ModPeldeRel", "NomeFileDaPercorso", 0, "")
        Resume Next

    End Function
    Public Function EstensioneFile(MioNomeFile As String, Optional SoloUltimaEst As Boolean = False) As String
        On Error GoTo ControllaErrore

        ' A dot followed by a space is not treated as an extension separator, so "Rev. finale.pdf"
        ' is scanned as "Rev finale.pdf". Only the local copy changes.
        MioNomeFile = Replace(MioNomeFile, ". ", " ")

        Dim NomeGreca As String = "", New_Estensione As String = "", mynomefile As String = ""
        ' From the file name after the last separator, everything from its first dot onward
        ' becomes the candidate, for example ".a.pdf" for "x.a.pdf".
        If Trim(MioNomeFile) <> "" And InStr(1, MioNomeFile, ".") > 0 Then
            If InStr(1, StrReverse(MioNomeFile), "\", vbTextCompare) > 0 Then
                NomeGreca = StrReverse(Mid(StrReverse(MioNomeFile), 1, InStr(1, StrReverse(MioNomeFile), "\") - 1))
                mynomefile = Mid(NomeGreca, InStr(1, NomeGreca, "."))
            ElseIf InStr(1, StrReverse(MioNomeFile), "/", vbTextCompare) > 0 Then
                NomeGreca = StrReverse(Mid(StrReverse(MioNomeFile), 1, InStr(1, StrReverse(MioNomeFile), "/") - 1))
                mynomefile = Mid(NomeGreca, InStr(1, NomeGreca, "."))
            Else
                mynomefile = Mid(MioNomeFile, InStr(1, MioNomeFile, "."))
            End If
            ' The candidate is scanned backwards. A dot is kept only at reversed position 4, 8, 12
            ' and so on (three-letter parts), or at position 5 when the name ends in "x".
            ' Characters up to the first dot that fails this test are kept.
            NomeGreca = StrReverse(mynomefile)
            Dim Lp As Integer
            For Lp = 1 To Len(NomeGreca)
                If Mid(NomeGreca, Lp, 1) = "." Then
                    If Lp Mod 4 = 0 Then
                        New_Estensione = New_Estensione & Mid(NomeGreca, Lp, 1)
                    ElseIf (Lp Mod 5 = 0) And (UCase(Mid(NomeGreca, 1, 1)) = "X") Then
                        New_Estensione = New_Estensione & Mid(NomeGreca, Lp, 1)
                    ElseIf InStr(1, New_Estensione, ".") > 0 Then
                        New_Estensione = StrReverse(New_Estensione)
                        New_Estensione = Mid(New_Estensione, InStr(1, New_Estensione, "."))
                        New_Estensione = StrReverse(New_Estensione)
                        Exit For
                    Else
                        ' A bad dot with no earlier kept dot stops the scan, so ".tar.gz" returns
                        ' "gz" with no leading dot.
                        Exit For
                    End If
                Else
                    New_Estensione = New_Estensione & Mid(NomeGreca, Lp, 1)
                End If
            Next
            New_Estensione = StrReverse(New_Estensione)
            mynomefile = New_Estensione
            ' Chains longer than 11 characters, such as ".doc.txt.p7m.tsd" (16), are reduced to
            ' the last extension.
            If Len(mynomefile) > 11 Then SoloUltimaEst = True
            If SoloUltimaEst = True Then
                If Len(mynomefile) > 4 Then
                    ' Only a final three-letter extension is cut out, for example ".tsd". A
                    ' four-letter last part such as "docx" has no dot at that position and is left
                    ' whole.
                    If Mid(Right(mynomefile, 4), 1, 1) = "." Then mynomefile = Right(mynomefile, 4)
                End If
            End If
            Return mynomefile
        Else
            mynomefile = ""
            Return mynomefile
        End If

ControllaErrore:
        VisualizzaErrori("ModPeldeRel", "EstensioneFile", 0, "")
        Resume Next

    End Function

    Public Function CartellaSuperiore(DirPath As String) As String
        On Error GoTo ControllaErrore

        If Len(Trim(DirPath)) > 0 Then
            If InStr(1, StrReverse(DirPath), "\", vbTextCompare) > 0 Then
                ' Drops the last separator and what follows it: for "C:\dati\file.txt" (16 chars)
                ' the reversed "\" is at 9, so Mid(1, 7) gives "C:\dati". A trailing "\" only
                ' removes that character.
                CartellaSuperiore = Mid(DirPath, 1, Len(DirPath) - InStr(1, StrReverse(DirPath), "\"))
            ElseIf InStr(1, StrReverse(DirPath), "/", vbTextCompare) > 0 Then
                CartellaSuperiore = Mid(DirPath, 1, Len(DirPath) - InStr(1, StrReverse(DirPath), "/"))
            Else
                CartellaSuperiore = DirPath
            End If
        Else
            CartellaSuperiore = DirPath
        End If

        ' Leaves before the label so the error handler does not run on the normal path.
        Exit Function
ControllaErrore:
        VisualizzaErrori("ModPeldeRel", "CartellaSuperiore", 0, "")
        Resume Next

    End Function

    Public Function CryptStringa(pTesto As String) As String
        Try
            Dim MiaFunzione As String = "0Errore"
            Dim pStr As String = New GartevexCrypt.AESEncryptor().Encrypt(pTesto)
            ' A leading "1" marks success. The Catch branch returns a text starting with "0" that
            ' holds the error message.
            MiaFunzione = "1" & pStr
            CryptStringa = MiaFunzione
        Catch ex As Exception
            CryptStringa = "0ATTENZIONE: Anomalia CryptaStringa (" & pTesto & "): " & Err.Description
        End Try

    End Function


    Private Function DeCryptStringa(pTesto As String) As String
        Try
            Dim MiaFunzione As String = "0Errore"
            Dim pStr As String = New GartevexCrypt.AESEncryptor().Decrypt(pTesto)
            MiaFunzione = "1" & pStr
            DeCryptStringa = MiaFunzione
        Catch ex As Exception
            DeCryptStringa = "0ATTENZIONE: Anomalia CryptaStringa (" & pTesto & "): " & Err.Description
        End Try

    End Function
    Public Function DecriptaStringaParametri(pStrCrypt As String) As String
        Try
            DecriptaStringaParametri = "0"
            Dim pStr As String = DeCryptStringa(pStrCrypt)
            ' The first character of the decrypted result is its status flag. When it is "0", the
            ' whole failure text is returned unchanged.
            If Val(Mid(pStr, 1, 1)) = 0 Then
                DecriptaStringaParametri = pStr
                Exit Function
            End If
            ' Removes the "1" flag so TestaStringaParametri receives only the plain text.
            pStr = Mid(pStr, 2)
            DecriptaStringaParametri = TestaStringaParametri(pStr)
        Catch ex As Exception
            DecriptaStringaParametri = "0" & ex.Message
        End Try

    End Function
End Module
