' Validates and normalises the semicolon-separated parameter string passed to the program, and
' provides helpers for error reporting, finding open forms and showing file sizes.
' TestaStringaParametri first cuts out marker-wrapped values (session, user, password, count, link
' and Base64 payload) so they may contain semicolons. It then splits the rest into fields, checks
' the fields that the function named in field 2 requires, and rebuilds the string with those
' values wrapped again. Its result uses the first character as a status flag: "1" followed by the
' rebuilt string, or "0" followed by a message. The file-size helpers report their own failures
' through VisualizzaErrori, which builds its message from the current Err object.
Partial Module ModPeldeRel

    ''' <summary>
    ''' Returns "1" plus the normalised string when every check passes, otherwise "0" plus an
    ''' Italian message. Callers must test the first character and strip it before using the rest.
    ''' </summary>
    Public Function TestaStringaParametri(ByVal pParametri As String) As String
        Try
            TestaStringaParametri = "0"
            ' Blank or whitespace-only input is rejected before any parsing, so the later Split
            ' always has text to work on.
            If Trim(pParametri) = "" Then
                TestaStringaParametri = "0" & "Nessun Parametro Ricevuto"
                Exit Function
            End If

            Dim WRiga() As String

            Dim W As Integer
            Dim WFimePosI As Integer
            Dim WFimePosF As Integer
            Dim WFimeValore As String

            Dim WUseridPosI As Integer
            Dim WUseridPosF As Integer
            Dim WUseridValore As String

            Dim WPasswordPosI As Integer
            Dim WPasswordPosF As Integer
            Dim WPasswordValore As String

            Dim WNomefilePosI As Integer
            Dim WNomefilePosF As Integer
            Dim WNomefileValore As String

            Dim WNumCOPosI As Integer
            Dim WNumCOPosF As Integer
            Dim WNumCOValore As String

            Dim WPBase64PosI As Integer
            Dim WPBase64PosF As Integer
            Dim WPbase64Valore As String

            ' Marker searches use CompareMethod.Text, so they ignore case. For example, with
            ' "123!" at position 10 and "!321" at position 20, the value is Mid(p, 14, 6), which
            ' is characters 14 to 19.
            WFimePosI = InStr(pParametri, "123!", CompareMethod.Text)
            ' The closing marker is searched only after the opening one, so an earlier stray
            ' "!321" is not matched. When no opening marker is found, the search simply starts at
            ' position 4.
            WFimePosF = InStr(WFimePosI + 4, pParametri, "!321", CompareMethod.Text)
            WFimeValore = ""
            ' The value is taken only when both markers are found. Otherwise it stays empty and
            ' the string is left as it was.
            If WFimePosI > 0 And WFimePosF > 0 Then
                WFimeValore = Mid(pParametri, WFimePosI + 4, WFimePosF - WFimePosI - 4)
                ' The markers and the value are removed from the string, so a semicolon inside the
                ' value cannot split it into extra fields later.
                pParametri = Mid(pParametri, 1, WFimePosI - 1) _
                                & Mid(pParametri, WFimePosF + 4)
            End If

            WUseridPosI = 0
            WUseridPosF = 0
            WUseridValore = ""

            WPasswordPosI = 0
            WPasswordPosF = 0
            WPasswordValore = ""

            WUseridPosI = InStr(pParametri, "DUsr!", CompareMethod.Text)
            ' The closing marker is searched from the start of the string. This works because
            ' "!DUsr" does not occur inside the opening "DUsr!".
            WUseridPosF = InStr(pParametri, "!DUsr", CompareMethod.Text)
            If WUseridPosI > 0 And WUseridPosF > 0 Then
                WUseridValore = Mid(pParametri, WUseridPosI + 5, WUseridPosF - WUseridPosI - 5)
                pParametri = Mid(pParametri, 1, WUseridPosI - 1) _
                                & Mid(pParametri, WUseridPosF + 5)
            End If

            WPasswordPosI = InStr(pParametri, "DPsw!", CompareMethod.Text)
            WPasswordPosF = InStr(pParametri, "!DPsw", CompareMethod.Text)
            If WPasswordPosI > 0 And WPasswordPosF > 0 Then
                WPasswordValore = Mid(pParametri, WPasswordPosI + 5, WPasswordPosF - WPasswordPosI - 5)
                pParametri = Mid(pParametri, 1, WPasswordPosI - 1) _
                                & Mid(pParametri, WPasswordPosF + 5)
            End If

            ' The count value is removed here but never stored in WRiga. It comes back only during
            ' the rebuild, where it replaces the whole field at its slot.
            WNumCOPosI = InStr(pParametri, "456!", CompareMethod.Text)
            WNumCOPosF = InStr(WNumCOPosI + 4, pParametri, "!654", CompareMethod.Text)
            WNumCOValore = ""
            If WNumCOPosI > 0 And WNumCOPosF > 0 Then
                WNumCOValore = Mid(pParametri, WNumCOPosI + 4, WNumCOPosF - WNumCOPosI - 4)
                pParametri = Mid(pParametri, 1, WNumCOPosI - 1) _
                                & Mid(pParametri, WNumCOPosF + 4)
            End If

            WNomefilePosI = InStr(pParametri, "PUsr!", CompareMethod.Text)
            ' The link and Base64 values are never stored in WRiga. They are only checked for
            ' presence and appended again during the rebuild.
            WNomefilePosF = InStr(WNomefilePosI + 1, pParametri, "!PUsr", CompareMethod.Text)
            WNomefileValore = ""
            If WNomefilePosI > 0 AndAlso WNomefilePosF > 0 Then
                WNomefileValore = Mid(pParametri, WNomefilePosI + 5, WNomefilePosF - WNomefilePosI - 5)
                pParametri = Mid(pParametri, 1, WNomefilePosI - 1) _
                                & Mid(pParametri, WNomefilePosF + 5)
            End If

            WPBase64PosI = InStr(pParametri, "PB64!", CompareMethod.Text)
            WPBase64PosF = InStr(WPBase64PosI + 1, pParametri, "!PB64", CompareMethod.Text)
            WPbase64Valore = ""
            If WPBase64PosI > 0 AndAlso WPBase64PosF > 0 Then
                WPbase64Valore = Mid(pParametri, WPBase64PosI + 5, WPBase64PosF - WPBase64PosI - 5)
                pParametri = Mid(pParametri, 1, WPBase64PosI - 1) _
                                & Mid(pParametri, WPBase64PosF + 5)
            End If

            ' Field indices below are zero-based. Field 1 names the procedure and field 2 names
            ' the function, and together they decide which slots are used.
            WRiga = pParametri.Split(";"c)
            ' A session value taken from "123!…!321" always overrides whatever remains in field 5.
            If Trim(WFimeValore) <> "" Then
                WRiga(5) = WFimeValore
            End If
            ' The user and password go to slots 12/13 for FIRMAMASSIVA, 26/27 for the EGISTO
            ' procedure and 19/20 for any other procedure. The rebuild loop uses the same slots.
            If Trim(UCase(WRiga(2))) = "FIRMAMASSIVA" Then
                If Trim(WUseridValore) <> "" Then
                    WRiga(12) = WUseridValore
                End If
                If Trim(WPasswordValore) <> "" Then
                    WRiga(13) = WPasswordValore
                End If
            Else
                If UCase(Trim(WRiga(1))) <> "EGISTO" Then
                    If Trim(WUseridValore) <> "" Then
                        WRiga(19) = WUseridValore
                    End If
                    If Trim(WPasswordValore) <> "" Then
                        WRiga(20) = WPasswordValore
                    End If
                Else
                    If Trim(WUseridValore) <> "" Then
                        WRiga(26) = WUseridValore
                    End If
                    If Trim(WPasswordValore) <> "" Then
                        WRiga(27) = WPasswordValore
                    End If
                End If
            End If
            ' The count check runs after the slot assignments above. For example, 13 fields pass
            ' only when the function is FIRMAMASSIVA, 11 fields always fail, and 15 or more always
            ' pass this test.
            If WRiga.Length < 15 Then
                If WRiga.Length >= 12 Then
                    If Trim(UCase(WRiga(2))) <> "FIRMAMASSIVA" Then
                        TestaStringaParametri = "0" & "Il Numero di Parametri diverso da quello atteso"
                        Exit Function
                    End If
                Else
                    TestaStringaParametri = "0" & "Il Numero di Parametri diverso da quello atteso"
                    Exit Function
                End If
            End If
            If Trim(WRiga(0)) = "" Then
                TestaStringaParametri = "0" & "Link procedura non valido"
                Exit Function
            End If
            If Trim(WRiga(1)) = "" Then
                TestaStringaParametri = "0" & "Procedura non valida"
                Exit Function
            End If
            If Trim(WRiga(2)) = "" Then
                TestaStringaParametri = "0" & "Funzione non valida"
                Exit Function
            End If
            ' These two text functions need only a session in field 5, beyond the checks on fields
            ' 0 to 2.
            If Trim(UCase(WRiga(2))) = "GESTIONETESTIBASE" Or Trim(UCase(WRiga(2))) = "GESTIONETESTOBASESINGOLO" Then
                If Trim(WRiga(5)) = "" Then
                    TestaStringaParametri = "0" & "IDSessione non valido"
                    Exit Function
                End If
            Else
                If Trim(UCase(WRiga(2))) = "FIRMAMASSIVA" Then
                    If Trim(WRiga(5)) = "" Then
                        TestaStringaParametri = "0" & "IDSessione non valido"
                        Exit Function
                    End If
                    If Trim(WRiga(11)) = "" Then
                        TestaStringaParametri = "0" & "Elenco dei documenti da firmare non specificato"
                        Exit Function
                    End If
                Else
                    ' The PUNTII, PUNTIO, VISURE and VISUREPDF functions check the values
                    ' extracted from markers, not the split fields. A missing "PUsr!" block fails
                    ' even if field 23 holds text.
                    If Trim(UCase(WRiga(2))) = "PUNTII" Then
                        If WNomefileValore = "" Then
                            TestaStringaParametri = "0" & "Link WebAPI non impostato correttamente"
                            Exit Function
                        End If
                        If WPbase64Valore = "" Then
                            TestaStringaParametri = "0" & "File Trasmissione punti non valido"
                            Exit Function
                        End If
                    Else
                        If Trim(UCase(WRiga(2))) = "PUNTIO" Then
                            If WNomefileValore = "" Then
                                TestaStringaParametri = "0" & "Link WebAPI non impostato correttamente"
                                Exit Function
                            End If
                        Else
                            If Trim(UCase(WRiga(2))) = "VISURE" Then
                                If WNomefileValore = "" Then
                                    TestaStringaParametri = "0" & "Link WebAPI non impostato correttamente"
                                    Exit Function
                                End If
                                If WPbase64Valore = "" Then
                                    TestaStringaParametri = "0" & "Targhe Visure non impostate"
                                    Exit Function
                                End If
                            Else
                                If Trim(UCase(WRiga(2))) = "VISUREPDF" Then
                                    If WNomefileValore = "" Then
                                        TestaStringaParametri = "0" & "Link WebAPI non impostato correttamente"
                                        Exit Function
                                    End If
                                    If WPbase64Valore = "" Then
                                        TestaStringaParametri = "0" & "Targhe Visure non impostate"
                                        Exit Function
                                    End If
                                Else
                                    ' This is the fallback for every other function. A file path
                                    ' in field 4 is required except for EGISTO.
                                    If Trim(WRiga(4)) = "" And UCase(Trim(WRiga(1))) <> "EGISTO" Then
                                        TestaStringaParametri = "0" & "Percorso File non valido"
                                        Exit Function
                                    End If
                                    If Trim(WRiga(5)) = "" Then
                                        TestaStringaParametri = "0" & "IDSessione non valido"
                                        Exit Function
                                    End If
                                    ' The numeric document and file ID checks are skipped for the
                                    ' SEQUOIA and EGISTO procedures.
                                    If UCase(Trim(WRiga(1))) <> "SEQUOIA" And UCase(Trim(WRiga(1))) <> "EGISTO" Then
                                        If Not IsNumeric(WRiga(6)) Then
                                            TestaStringaParametri = "0" & "ID Documento non valido"
                                            Exit Function
                                        End If
                                        ' For SATURNPUBBL with FIRMADOC and Val(field 10) = 0,
                                        ' field 6 only has to be numeric and may be zero. Val
                                        ' returns 0 for text that does not start with a number, so
                                        ' such a field 10 also selects this exception.
                                        If Not (UCase(Trim(WRiga(1))) = "SATURNPUBBL" And Trim(UCase(WRiga(2))) = "FIRMADOC" And Val(WRiga(10)) = 0) Then
                                            If Val(WRiga(6)) <= 0 Then
                                                TestaStringaParametri = "0" & "ID Documento non valido"
                                                Exit Function
                                            End If
                                            If Not IsNumeric(WRiga(7)) Then
                                                TestaStringaParametri = "0" & "ID File non valido"
                                                Exit Function
                                            End If
                                            If Val(WRiga(7)) <= 0 Then
                                                TestaStringaParametri = "0" & "ID File non valido"
                                                Exit Function
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' The parameter is reused as the output buffer. Fields are joined in their original
            ' order, so the field count does not change.
            pParametri = ""
            For W = 0 To WRiga.Length - 1
                ' A separator is added before every field except the first. This keeps empty
                ' fields in place, because field 0 has already been required to be non-blank.
                If pParametri <> "" Then
                    pParametri = pParametri & ";"
                End If
                ' The session is wrapped again at slot 5 for every function whenever one was
                ' extracted.
                If W = 5 And Trim(WFimeValore) <> "" Then
                    pParametri = pParametri & "123!" & WFimeValore & "!321"
                Else
                    ' For FIRMAMASSIVA, the count goes back at slot 15 and replaces that field's
                    ' content. When there are fewer than 16 fields, the count is dropped.
                    If Trim(UCase(WRiga(2))) = "FIRMAMASSIVA" Then
                        If W = 12 And Trim(WUseridValore) <> "" Then
                            pParametri = pParametri & "DUsr!" & WUseridValore & "!DUsr"
                        ElseIf (W = 13 And Trim(WPasswordValore) <> "") Then
                            pParametri = pParametri & "DPsw!" & WPasswordValore & "!DPsw"
                        ElseIf W = 15 And Trim(WNumCOValore) <> "" Then
                            pParametri = pParametri & "456!" & WNumCOValore & "!654"
                        Else
                            pParametri = pParametri & WRiga(W)
                        End If
                    Else
                        ' These slots match the assignments above. The count is written at slot 30
                        ' for EGISTO and at slot 22 for other procedures, and a value is dropped
                        ' when its slot is beyond the last field.
                        If (W = 19 And Trim(WUseridValore) <> "") And (UCase(Trim(WRiga(1))) <> "EGISTO") Then
                            pParametri = pParametri & "DUsr!" & WUseridValore & "!DUsr"
                        ElseIf W = 20 And (Trim(WPasswordValore) <> "" And UCase(Trim(WRiga(1))) <> "EGISTO") Then
                            pParametri = pParametri & "DPsw!" & WPasswordValore & "!DPsw"
                        ElseIf W = 26 And (Trim(WUseridValore) <> "" And UCase(Trim(WRiga(1))) = "EGISTO") Then
                            pParametri = pParametri & "DUsr!" & WUseridValore & "!DUsr"
                        ElseIf W = 27 And (Trim(WPasswordValore) <> "" And UCase(Trim(WRiga(1))) = "EGISTO") Then
                            pParametri = pParametri & "DPsw!" & WPasswordValore & "!DPsw"
                        ElseIf W = 30 And (Trim(WNumCOValore) <> "" And UCase(Trim(WRiga(1))) = "EGISTO") Then
                            pParametri = pParametri & "456!" & WNumCOValore & "!654"
                        ElseIf W = 22 And (Trim(WNumCOValore) <> "" And UCase(Trim(WRiga(1))) <> "EGISTO") Then
                            pParametri = pParametri & "456!" & WNumCOValore & "!654"
                        Else
                            pParametri = pParametri & WRiga(W)
                        End If
                        ' PUsr and PB64 values are appended to the end of fields 23 and 24 rather
                        ' than replacing them, and only when field 2 holds the matching name.
                        ' Under FIRMAMASSIVA they are never written back.
                        If Trim(UCase(WRiga(2))) = "PUNTII" Then
                            If W = 23 Then
                                If Trim(WNomefileValore) <> "" Then
                                    pParametri = pParametri & "PUsr!" & WNomefileValore & "!PUsr"
                                End If
                            Else
                                If W = 24 Then
                                    If Trim(WPbase64Valore) <> "" Then
                                        pParametri = pParametri & "PB64!" & WPbase64Valore & "!PB64"
                                    End If
                                End If
                            End If
                        End If
                        If Trim(UCase(WRiga(2))) = "PUNTIO" Then
                            If W = 23 AndAlso Trim(WNomefileValore) <> "" Then
                                pParametri = pParametri & "PUsr!" & WNomefileValore & "!PUsr"
                            End If
                        End If
                        If Trim(UCase(WRiga(2))) = "VISURE" Then
                            If W = 23 Then
                                If Trim(WNomefileValore) <> "" Then
                                    pParametri = pParametri & "PUsr!" & WNomefileValore & "!PUsr"
                                End If
                            Else
                                If W = 24 Then
                                    If Trim(WPbase64Valore) <> "" Then
                                        pParametri = pParametri & "PB64!" & WPbase64Valore & "!PB64"
                                    End If
                                End If
                            End If
                        End If
                        If Trim(UCase(WRiga(2))) = "VISUREPDF" Then
                            If W = 23 Then
                                If Trim(WNomefileValore) <> "" Then
                                    pParametri = pParametri & "PUsr!" & WNomefileValore & "!PUsr"
                                End If
                            Else
                                If W = 24 Then
                                    If Trim(WPbase64Valore) <> "" Then
                                        pParametri = pParametri & "PB64!" & WPbase64Valore & "!PB64"
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            ' Reaching this line means every applicable check passed.
            TestaStringaParametri = "1" & pParametri
        Catch ex As Exception
            ' Any runtime exception, including an index beyond the last split field, becomes a "0"
            ' result with the exception message, so this function does not throw.
            TestaStringaParametri = "0" & ex.Message
            Exit Function
        End Try
    End Function


    ''' <summary>
    ''' Shows the last error recorded in the Err object as a critical message box and tries to log
    ''' it. All arguments are optional labels added to the text.
    ''' </summary>
    Public Sub VisualizzaErrori(Optional NomeForm As String = "", _
                                    Optional NomeRoutine As String = "", _
                                    Optional pIDSessionLogin As Long = 0, _
                                    Optional pAzioneInCorso As String = "")
        Dim ErrMsg As String
        Dim VB6Riga As Integer

        ' The message is built from Err, so it is meaningful only when called while an error is
        ' recorded, for example from a Catch block.
        ErrMsg = "Si è verificato il seguente errore:" & vbCrLf & vbCrLf
        ErrMsg &= Err.Description & vbCrLf
        ErrMsg &= "Numero: " & Err.Number

        ' A blank line is added only when there is a form or routine label to show after it.
        If Trim(NomeForm) <> "" Or Trim(NomeRoutine) <> "" Then
            ErrMsg &= vbCr & vbCr
        End If

        If Trim(NomeForm) <> "" Then
            ErrMsg &= "Form: " & NomeForm
        End If

        If Trim(NomeRoutine) <> "" Then
            ' The " - Routine" prefix is written even when no form name was given.
            ErrMsg &= " - Routine: " & NomeRoutine
        End If

        Try
            ' Erl gives a line number only for numbered source lines. The Try guard makes sure
            ' that reading it can never abort the report, and without a number it stays 0 and is
            ' omitted.
            VB6Riga = Erl()
        Catch ex As Exception

        End Try
        If VB6Riga > 0 Then
            ErrMsg &= " - Riga: " & VB6Riga
        End If

        Dim rit As String
        ' The log writer's result is read in the same way as TestaStringaParametri's result: a
        ' leading "0" means failure and the rest is the reason.
        rit = ScriviLogErrori(Err.Description, CStr(Err.Number), "Form: " & NomeForm & " - Routine " & NomeRoutine, True, 0)
        If Mid(rit, 1, 1) = "0" Then
            ErrMsg &= vbCr & "Log non salvato: " & Mid(rit, 2)
        End If

        ' MsgBoxSetForeground brings the box to the front, and ProcPerMsg supplies the title.
        MsgBox(ErrMsg, MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, ProcPerMsg)

    End Sub

    ''' <summary>
    ''' Returns True if any open form has the given name, comparing trimmed names without regard to
    ''' case.
    ''' </summary>
    Public Function FormGiàAperto(pFormName As String) As Boolean
        Dim tFrm As Form
        Try
            FormGiàAperto = False
            ' A blank name returns False without looking at the forms.
            If pFormName.Trim = "" Then Exit Function
            For Each tFrm In My.Application.OpenForms
                If tFrm.Name.Trim.ToUpper = pFormName.Trim.ToUpper Then
                    FormGiàAperto = True
                    Exit Function
                End If
            Next
        Catch ex As Exception
            ' Any exception while enumerating the forms is treated as "not open" rather than
            ' passed on.
            FormGiàAperto = False
        End Try
    End Function

    ''' <summary>
    ''' Returns the file length in bytes, or 0 for a missing path or after an error. A zero result
    ''' therefore does not distinguish an empty file from a missing one.
    ''' </summary>
    Public Function DimensioniFile(pPercorsoFile As String) As Long
        Try
            DimensioniFile = 0
            ' The existence check means a missing file returns 0 silently, with no error dialog.
            If Not IO.File.Exists(pPercorsoFile) Then Exit Function
            DimensioniFile = My.Computer.FileSystem.GetFileInfo(pPercorsoFile).Length
        Catch ex As Exception
            DimensioniFile = 0
            ' Only unexpected failures, for example on access, show the error dialog.
            VisualizzaErrori("ModPeldeRel", "DimensioniFile")
        End Try
    End Function

    Public Function FormattaDimensioneFile(pPercorsoFile As String) As String
        Try
            ' The Long returned by DimensioniFile selects the numeric overload, so a missing file
            ' is shown as "0 Bytes".
            FormattaDimensioneFile = FormattaDimensioneFile(DimensioniFile(pPercorsoFile))
        Catch ex As Exception
            FormattaDimensioneFile = ""
            VisualizzaErrori("ModPeldeRel", "FormattaDimensioneFile")
        End Try
    End Function

    ''' <summary>
    ''' Picks the largest binary unit the size reaches: 1073741824 is 1024³ and 1048576 is 1024².
    ''' For example, 1536 becomes 1.50 KB and 5242880 becomes 5.00 MB.
    ''' </summary>
    Public Function FormattaDimensioneFile(pDimensioneInByte As Long) As String
        Try
            If pDimensioneInByte >= 1073741824 Then
                FormattaDimensioneFile = Format(pDimensioneInByte / 1024 / 1024 / 1024, "##,##0.00") & " GB"
            ElseIf pDimensioneInByte >= 1048576 Then
                FormattaDimensioneFile = Format(pDimensioneInByte / 1024 / 1024, "##,##0.00") & " MB"
            ElseIf pDimensioneInByte >= 1024 Then
                FormattaDimensioneFile = Format(pDimensioneInByte / 1024, "##,##0.00") & " KB"
            Else
                ' Sizes below 1024, including negative values, are shown as a whole number without
                ' unit scaling.
                FormattaDimensioneFile = pDimensioneInByte & " Bytes"
            End If
        Catch ex As Exception
            FormattaDimensioneFile = ""
            VisualizzaErrori("ModPeldeRel", "FormattaDimensioneFile")
        End Try
    End Function

End Module
