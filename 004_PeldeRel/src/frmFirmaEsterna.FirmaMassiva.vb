Imports System.IO

Partial Public Class frmFirmaEsterna

    ''' <summary>
    ''' Takes the value between two markers out of the launch string and returns it ("" without
    ''' them), as FrmTestiBase reads its launch string.
    ''' </summary>
    Private Function EstraiMarcatore(ByRef pFrase As String, ByVal pInizio As String, ByVal pFine As String) As String
        Dim Inizio As Integer = InStr(pFrase, pInizio, CompareMethod.Text)
        Dim Fine As Integer = InStr(Inizio + 1, pFrase, pFine, CompareMethod.Text)
        If Inizio = 0 Or Fine = 0 Then Return ""
        EstraiMarcatore = Mid(pFrase, Inizio + Len(pInizio), Fine - Inizio - Len(pInizio))
        pFrase = Mid(pFrase, 1, Inizio - 1) & Mid(pFrase, Fine + Len(pFine))
    End Function

    ''' <summary>
    ''' Reads a FIRMAMASSIVA launch string: 0 web host, 1 procedure, 2 function, 5 session (or
    ''' 123!..!321), 8 CodEnte, 9 CodAmbiente, 11 the IDDocFile of the documents to sign separated
    ''' by "|", 16 https, the credentials in DUsr/DPsw and 456!..!654. Each file is found with
    ''' GETDETTAGLIFILEAPERTO (description, progressive, text type, name, web path), downloaded into
    ''' FirmaMassivaTmp and listed with the row layout of the form's Load, its web path in the last
    ''' column; one that can't be had is said and left out.
    ''' </summary>
    Private Sub ImpostaGestioneFirmaMassiva(ByVal pParametri As String)
        Dim Posizione As String = "Controllo stringa Parametri ricevuti"
        Try
            Dim Frase As String = TestaStringaParametri(pParametri)
            If Val(Mid(Frase, 1, 1)) = 0 Then
                Call ScriviLogErrori(Mid(Frase, 2), "", Posizione, False, 0)
                MsgBox("Attenzione!" & vbCrLf & Mid(Frase, 2), MsgBoxStyle.Exclamation, ProcPerMsg)
                Exit Sub
            End If
            Frase = Mid(Frase, 2)
            Dim Sessione As String = EstraiMarcatore(Frase, "123!", "!321")
            Dim DUsr As String = EstraiMarcatore(Frase, "DUsr!", "!DUsr")
            Dim DPsw As String = EstraiMarcatore(Frase, "DPsw!", "!DPsw")
            Dim Password As String = EstraiMarcatore(Frase, "456!", "!654")
            Dim elementi() As String = Frase.Split(";"c)
            If Trim(Sessione) <> "" Then elementi(5) = Sessione
            If Trim(DUsr) <> "" Then MyUserName = DUsr
            If Trim(DPsw) <> "" Then MyPassword = DPsw
            LinkProceduraWEB = IIf(elementi.Length > 16 AndAlso Val(elementi(16)) = 1, "https://", "http://") & elementi(0)
            TipoProcedura = elementi(1)
            TipoFunzione = elementi(2)
            IDSessionLogin = elementi(5)
            CodEnte = Trim(elementi(8))
            CodAmbiente = Trim(elementi(9))
            If UBound(elementi) > 20 Then UserWs = Trim(elementi(21))
            PasswordWs = Password

            ListFileDoc.Items.Clear()
            For Each ID As String In Split(elementi(11), "|")
                If Val(ID) = 0 Then Continue For
                Posizione = "Lettura e Download File " & ID
                Dim Contenuto() As Byte = Nothing
                Dim Dettagli() As String = ChiamaGartevexConnecting(TipoProcedura, LinkProceduraWEB, UserWs, PasswordWs, "GartevexConnecting_4", CreaXml("GETDETTAGLIFILEAPERTO", IDSessionLogin, Val(ID), CodEnte, CodAmbiente))
                If Dettagli IsNot Nothing AndAlso UBound(Dettagli) >= 4 Then
                    Contenuto = ChiamaGartevexConnecting(TipoProcedura, LinkProceduraWEB, UserWs, PasswordWs, "GartevexConnecting_2", CreaXml("DOWNLOADFILESUAMBIENTELAVOROTEMP", IDSessionLogin, Dettagli(4), Val(ID), CodEnte, CodAmbiente))
                End If
                If Contenuto Is Nothing Then
                    MsgBox("Attenzione!" & vbCrLf & "Il documento " & ID & " non è disponibile per la firma.", MsgBoxStyle.Exclamation, ProcPerMsg)
                    Continue For
                End If
                Dim PathLocale As String = PathFirmaMassivaTemp & "\" & NomeFileDaPercorso(Dettagli(4), False)
                File.WriteAllBytes(PathLocale, Contenuto)
                Dim Riga As ListViewItem = ListFileDoc.Items.Add("", Dettagli(0), "Altro")
                Riga.SubItems.AddRange(New String() {NomeFileDaPercorso(PathLocale, False), PathLocale, ID, Dettagli(2),
                                                     IIf(FirmaConDigitalSign Or FirmaConElmeNia Or FirmaConWindows Or FirmaRemota > 0, "", "trascina e firma.."),
                                                     "", Format(FileDateTime(PathLocale), "dd/MM/yyyy HH:mm:ss"), Dettagli(4)})
            Next
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "ImpostaGestioneFirmaMassiva", 0, Posizione)
        End Try
    End Sub

    ''' <summary>
    ''' Sends each signed file of the list (subitem 6) back beside its original, at the web path of
    ''' the last column with the signed file's extension (UPLOADFILESUAMBIENTEPROTETTO with size and
    ''' SHA), and records the signature with its signers (FIRMAFILE_SALVAINFODB). False at the first
    ''' refusal.
    ''' </summary>
    Private Function UploadFileFirmati() As Boolean
        Dim Posizione As String = ""
        Try
            For Each Riga As ListViewItem In ListFileDoc.Items
                Dim PathFirmato As String = Riga.SubItems(6).Text
                If Trim(PathFirmato) = "" Then Continue For
                Posizione = "Upload File '" & PathFirmato & "'"
                Dim Contenuto() As Byte = File.ReadAllBytes(PathFirmato)
                Dim Risposta As String = ChiamaGartevexConnecting(TipoProcedura, LinkProceduraWEB, UserWs, PasswordWs, "GartevexConnecting",
                    CreaXml("UPLOADFILESUAMBIENTEPROTETTO", IDSessionLogin, Riga.SubItems(8).Text & EstensioneFile(PathFirmato, True), Val(Riga.SubItems(3).Text), Contenuto.Length, CalcolaSHA1(PathFirmato), CodEnte, CodAmbiente, 0, Riga.SubItems(4).Text), Contenuto)
                If Val(Risposta) = 1 Then
                    Posizione = "Lancio Routine 'FirmaFile_SalvaInfoDB' da WebService"
                    Risposta = ChiamaGartevexConnecting(TipoProcedura, LinkProceduraWEB, UserWs, PasswordWs, "GartevexConnecting",
                        CreaXml("FIRMAFILE_SALVAINFODB", IDSessionLogin, 0, Val(Riga.SubItems(3).Text), Riga.SubItems(4).Text, NomeFileDaPercorso(PathFirmato, False), Mid(LeggiFirmatariFile(PathFirmato), 2), CodEnte, CodAmbiente))
                End If
                If Val(Risposta) <> 1 Then
                    MsgBox("Attenzione!" & vbCrLf & "Invio del file firmato '" & NomeFileDaPercorso(PathFirmato, False) & "' non riuscito." & vbCrLf & Mid(Risposta, 3), MsgBoxStyle.Exclamation, ProcPerMsg)
                    Return False
                End If
            Next
            Return True
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "UploadFileFirmati", 0, Posizione)
        End Try
        Return False
    End Function

End Class
