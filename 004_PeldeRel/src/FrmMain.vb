' Hosts document-management windows as MDI children, one per tab in SSTab1, and keeps the shared
' FormMenuWord array, the tabs and each child's IDFormWord in step. A parameter string, either
' left in Parametri for the next activation or passed straight to ApriNuovaGestioneDoc, is
' checked, stripped of its delimited segments and split on semicolons. The resulting fields either
' reactivate a window already showing the same document or build a new FrmMenuWord. Closing a tab
' nulls its array slot, compacts and renumbers the array, and closes the main form when no tab
' remains. Resize, click and tab events forward to the child whose IDFormWord equals the selected
' tab index plus one, and closing the main form empties the temporary reading folders.
Imports System.ComponentModel

Public Class FrmMain

    ''' <summary>
    ''' Pending parameter string that the next Activated event consumes once; a blank value means
    ''' there is nothing to open.
    ''' </summary>
    Public Parametri As String


    Private Sub FrmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            If Parametri.Trim <> "" Then
                Dim Parametro As String
                ' The value is copied and the field cleared before opening, so a further Activated
                ' event raised while the document opens (for example by a message box or the
                ' Activate call) finds it blank and does not open the same document a second time.
                Parametro = Parametri
                Parametri = ""
                ApriNuovaGestioneDoc(Parametro)
            End If
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmMain_Activated")

        End Try
    End Sub

    ''' <summary>
    ''' Opens or reactivates a document window from a parameter string. The string is checked, its
    ''' delimited segments are cut out, and the rest is split on ';' into positional fields. The
    ''' start is reported to the web service when there are more than 15 fields, and an open child
    ''' for the same document is looked for before a new one is created. Passaggio records the
    ''' current step so the catch block can report where it failed.
    ''' </summary>
    Public Sub ApriNuovaGestioneDoc(ByVal pParametri As String)
        Dim Indice As Integer
        Dim IndiceForm As Integer
        Dim Parametriform() As String
        Dim Stringa As String
        Dim Inizio As Integer
        Dim Fine As Integer
        Dim IdentificativoCliente As String
        Dim IdentificativoClientePunti As String
        Dim FileBase64 As String


        Dim Passaggio As String = ""
        Dim UserName As String = ""
        Dim Password As String = ""
        Dim Antipage As String
        Try
            '++++++++++++++++++++++++++++++
            Application.DoEvents()

            ' TestaStringaParametri returns a status digit followed by text. A leading 0 means the
            ' text is an error message, which is logged and shown before the method stops;
            ' otherwise the digit is dropped and the rest is the parameter string.
            Stringa = TestaStringaParametri(pParametri)
            Passaggio = "Controllo stringa Parametri ricevuti"
            If Val(Mid(Stringa, 1, 1)) = 0 Then
                ScriviLogErrori(Mid(Stringa, 2), , Passaggio)
                MsgBox("Attenzione!" & vbCrLf & Mid(Stringa, 2), 48, ProcPerMsg)
                Exit Sub
            End If
            Stringa = Mid(Stringa, 2)

            'Ricerco l IdentificativoCliente
            'cerco a sx del parametro X
            Passaggio = "Lettura stringa Parametri ricevuti"
            ' Each delimited segment is read and then cut out so it does not end up among the
            ' semicolon fields. Example: 'a;b;123!X!321;c' gives Inizio 5 and Fine 10, so the
            ' value is Mid(…, 9, 1) = 'X' and the string becomes 'a;b;;c'. When the opening marker
            ' is missing, Inizio is 0 and nothing is extracted.
            Inizio = InStr(Stringa, "123!", CompareMethod.Text)
            Fine = InStr(Inizio + 4, Stringa, "!321", CompareMethod.Text)
            IdentificativoCliente = ""
            If Inizio > 0 And Fine > 0 Then
                IdentificativoCliente = Mid(Stringa, Inizio + 4, Fine - Inizio - 4)
                Stringa = Mid(Stringa, 1, Inizio - 1) & Mid(Stringa, Fine + 4)
            End If

            UserName = ""
            Password = ""
            ' Both markers are searched from the start of the string, and the value is the text
            ' between the opening marker and the first closing marker.
            Inizio = InStr(Stringa, "DUsr!", CompareMethod.Text)
            Fine = InStr(Stringa, "!DUsr", CompareMethod.Text)
            If Inizio > 0 And Fine > 0 Then
                UserName = Mid(Stringa, Inizio + 5, Fine - Inizio - 5)
                Stringa = Mid(Stringa, 1, Inizio - 1) & Mid(Stringa, Fine + 5)
            End If
            Inizio = InStr(Stringa, "DPsw!", CompareMethod.Text)
            Fine = InStr(Stringa, "!DPsw", CompareMethod.Text)
            If Inizio > 0 And Fine > 0 Then
                Password = Mid(Stringa, Inizio + 5, Fine - Inizio - 5)
                Stringa = Mid(Stringa, 1, Inizio - 1) & Mid(Stringa, Fine + 5)
            End If
            'cerco a sx del parametro X
            Inizio = InStr(Stringa, "456!", CompareMethod.Text)
            Fine = InStr(Inizio + 4, Stringa, "!654", CompareMethod.Text)
            ' Antipage later becomes PasswordWs of the new window and is passed to
            ' ComunicaAvvioClient.
            Antipage = ""
            If Inizio > 0 And Fine > 0 Then
                Antipage = Mid(Stringa, Inizio + 4, Fine - Inizio - 4)
                Stringa = Mid(Stringa, 1, Inizio - 1) & Mid(Stringa, Fine + 4)
            End If

            'ricerco PUsr
            Inizio = InStr(Stringa, "PUsr!", CompareMethod.Text)
            Fine = InStr(Inizio + 1, Stringa, "!PUsr", CompareMethod.Text)
            ' The value goes to UserPunti of the new window and stays empty when either marker is
            ' missing.
            IdentificativoClientePunti = ""
            If Inizio > 0 AndAlso Fine > 0 Then
                IdentificativoClientePunti = Mid(Stringa, Inizio + 5, Fine - Inizio - 5)
                Stringa = Mid(Stringa, 1, Inizio - 1) & Mid(Stringa, Fine + 5)
            End If

            'ricerco PBase64
            Inizio = InStr(Stringa, "PB64!", CompareMethod.Text)
            Fine = InStr(Inizio + 1, Stringa, "!PB64", CompareMethod.Text)
            ' Same extraction as above; the text between the markers is stored as FileBase64Punti.
            FileBase64 = ""
            If Inizio > 0 AndAlso Fine > 0 Then
                FileBase64 = Mid(Stringa, Inizio + 5, Fine - Inizio - 5)
                Stringa = Mid(Stringa, 1, Inizio - 1) & Mid(Stringa, Fine + 5)
            End If


            ' Positions used below: 0 feeds LinkProceduraWEB, 1 TipoProcedura, 2 TipoFunzione, 3
            ' Chiave, 4 PathTestoWEB, 5 IDSessionLogin, 6 IDDocumento, 7 IDDocFile, 8 CodEnte, 9
            ' CodAmbiente, 10 TipoTesto, 11 AltriTest, 12 BozzaProposta, 15 the web service
            ' selector and 16 the HTTPS flag. With fewer than 13 fields a later index throws, and
            ' the outer catch reports the current step.
            Parametriform = Stringa.Split(";"c)

            If Trim(IdentificativoCliente) <> "" Then
                ' A client identifier taken from its delimited segment replaces field 5, which
                ' later becomes IDSessionLogin.
                Parametriform(5) = IdentificativoCliente
            End If

            ' MyUserName and MyPassword are overwritten only when the string carries non-blank
            ' values, so earlier values survive otherwise.
            If Trim(UserName) <> "" Then
                MyUserName = UserName
            End If

            If Trim(Password) <> "" Then
                MyPassword = Password
            End If

            Dim HTTPSStringa As String = "http://"
            If Parametriform.Length > 16 Then
                If Val(Parametriform(16)) = 1 Then
                    HTTPSStringa = "https://"
                End If
            End If

            '--------------------------------------
            Dim StoNuovoWS As Boolean = False
            ' Reporting the start and setting StoNuovoWS happen only with more than 15 fields. A
            ' blank field 15 sets StoNuovoWS, which is later stored as WSNuovoMetodo.
            If Parametriform.Length > 15 Then
                If Trim(Parametriform(15)) = "" Then
                    StoNuovoWS = True
                End If

                'Lancio Procedura
                Passaggio = "Comunicazione client avviato"
                ' The seventh argument comes from field 29 for EGISTO and from field 21 otherwise.
                ' If reading it throws for other procedures, the call is repeated with an empty
                ' value. With 21 or fewer fields, both that value and Antipage are sent empty.
                If Parametriform.Length > 20 And Parametriform(1) = "EGISTO" Then
                    ComunicaAvvioClient(Parametriform(1), HTTPSStringa & Parametriform(0), Parametriform(15), Parametriform(5), Parametriform(8), Parametriform(9), Parametriform(29), Antipage)
                Else

                    If Parametriform.Length > 20 Then
                        Try
                            ComunicaAvvioClient(Parametriform(1), HTTPSStringa & Parametriform(0), Parametriform(15), Parametriform(5), Parametriform(8), Parametriform(9), Parametriform(21), Antipage)
                        Catch ex As Exception
                            ComunicaAvvioClient(Parametriform(1), HTTPSStringa & Parametriform(0), Parametriform(15), Parametriform(5), Parametriform(8), Parametriform(9), "", Antipage)
                        End Try
                    Else
                        ComunicaAvvioClient(Parametriform(1), HTTPSStringa & Parametriform(0), Parametriform(15), Parametriform(5), Parametriform(8), Parametriform(9), "", "")
                    End If
                End If
                '--------------------------------------
            End If

            '++++++++++++++++++++++++++++++

            'Cerco se il documento è già aperto
            Passaggio = "Ricerca se documento già aperto"
            ' Null slots are skipped. A positive document ID is matched on IDDocumento, except for
            ' VENERE and SATURNPUBBL, which also need a positive text type and must match on
            ' IDDocumento and TipoTesto together. In every other case, a non-blank path in field 4
            ' is compared case-insensitively with PathTestoWEB.
            Indice = FormMenuWord.Length
            IndiceForm = -1


            For I = 0 To Indice - 1
                If Not FormMenuWord(I) Is Nothing Then
                    If Val(Parametriform(6)) > 0 And Parametriform(1).Trim.ToUpper <> "VENERE" And Parametriform(1).Trim.ToUpper <> "SATURNPUBBL" Then
                        If FormMenuWord(I).IDDocumento = Val(Parametriform(6)) Then
                            IndiceForm = I
                            Exit For
                        End If

                        'PATCH PER EVITARE 2 PROCEDIMENTI SULLO STESSO DOCUMENTO PER VENERE
                    ElseIf Val(Parametriform(6)) > 0 And Val(Parametriform(10)) > 0 And (Parametriform(1).Trim.ToUpper = "VENERE" Or Parametriform(1).Trim.ToUpper = "SATURNPUBBL") Then

                        If FormMenuWord(I).IDDocumento = Val(Parametriform(6)) And FormMenuWord(I).TipoTesto = Val(Parametriform(10)) Then
                            IndiceForm = I
                            Exit For
                        End If
                    Else
                        If Trim(Parametriform(4)) <> "" Then
                            If LCase(FormMenuWord(I).PathTestoWEB) = LCase(Parametriform(4)) Then
                                IndiceForm = I
                                Exit For
                            End If
                        End If
                    End If

                End If
            Next

            If IndiceForm >= 0 Then
                'Il form è già aperto
                Passaggio = "Posizionamento su form già aperto"
                SSTab1.SelectedIndex = IndiceForm

                AttivaFrmWordSelezionato()
            Else


                ' 1) Lettura Struttura Parametri dati al form, che mi servono a:
                'Recuperare gli ID del Documento
                'Recuperare  il tipo di procedura e funzione

                'Inserisco l'elemento dell'array

                ' 2) Apertura Form 
                Passaggio = "Apertura nuovo FrmMenuWord - Resize Array"
                ' The array grows by one, and the new window takes the last slot with IDFormWord
                ' set to its 1-based position, which is the value AttivaFrmWordSelezionato and
                ' ChiudiGestioneDoc use to find it. Example: with two windows open, Indice becomes
                ' 3, the slot is FormMenuWord(2), the tab index is 2 and IDFormWord is 3.
                Indice = Indice + 1
                ReDim Preserve FormMenuWord(Indice - 1)

                Passaggio = "Apertura nuovo FrmMenuWord - Aggiunta Tab"
                ' A tab is added only when there are fewer tabs than array slots, so an existing
                ' spare tab is reused.
                If Indice > SSTab1.TabCount Then
                    SSTab1.TabPages.Add("Gestione Documento")
                End If

                SSTab1.SelectedIndex = Indice - 1
                Passaggio = "Apertura nuovo FrmMenuWord - Impostazione Parametri"
                FormMenuWord(Indice - 1) = New FrmMenuWord
                FormMenuWord(Indice - 1).IDFormWord = Indice
                FormMenuWord(Indice - 1).LinkProceduraWEB = HTTPSStringa & Parametriform(0)
                FormMenuWord(Indice - 1).TipoProcedura = Parametriform(1)
                FormMenuWord(Indice - 1).TipoFunzione = Parametriform(2)
                FormMenuWord(Indice - 1).Chiave = Parametriform(3)
                FormMenuWord(Indice - 1).PathTestoWEB = Parametriform(4)
                FormMenuWord(Indice - 1).IDSessionLogin = Parametriform(5)
                ' Val yields 0 for non-numeric text, so a missing or invalid ID is stored as 0
                ' instead of throwing.
                FormMenuWord(Indice - 1).IDDocumento = CLng(Val(Parametriform(6)))

                FormMenuWord(Indice - 1).IDDocFile = CLng(Val(Parametriform(7)))
                FormMenuWord(Indice - 1).CodEnte = Trim(Parametriform(8))
                FormMenuWord(Indice - 1).CodAmbiente = Trim(Parametriform(9))
                FormMenuWord(Indice - 1).TipoTesto = CInt(Val(Parametriform(10)))

                FormMenuWord(Indice - 1).AltriTest = Trim(Parametriform(11))
                FormMenuWord(Indice - 1).BozzaProposta = Trim(Parametriform(12))
                FormMenuWord(Indice - 1).WSNuovoMetodo = StoNuovoWS

                ' EGISTO strings with at least 26 fields carry scanning settings in fields 17 to
                ' 25, with the boolean ones converted by CBool; field 28 is read only when it is
                ' present.
                If UBound(Parametriform) >= 25 And Parametriform(1).Trim.ToUpper = "EGISTO" Then
                    FormMenuWord(Indice - 1).ImgDirectory = Parametriform(17)
                    FormMenuWord(Indice - 1).ImgNomeFile = Parametriform(18)
                    FormMenuWord(Indice - 1).MettiProgressivo = CBool(Parametriform(19))
                    FormMenuWord(Indice - 1).ImgQualità = Parametriform(20)
                    FormMenuWord(Indice - 1).ImgMultipagina = CBool(Parametriform(21))
                    FormMenuWord(Indice - 1).VediPropScansione = CBool(Parametriform(22))
                    FormMenuWord(Indice - 1).AlimentazioneAutomatica = CBool(Parametriform(23))
                    FormMenuWord(Indice - 1).RisoluzioneDPI = Trim(Parametriform(24))
                    FormMenuWord(Indice - 1).ChiudiFormDopoScansione = CBool(Parametriform(25))
                    If UBound(Parametriform) >= 28 Then
                        FormMenuWord(Indice - 1).FrasePerScannerProtocollatore = Parametriform(28)
                    End If
                End If

                ' For OLIMPO, field 17 carries the protocol data string.
                If UBound(Parametriform) >= 17 And Parametriform(1).Trim.ToUpper = "OLIMPO" Then
                    FormMenuWord(Indice - 1).StringaDatiProtocollo = Parametriform(17)
                End If


                'Ricupero del tipo ufficio

                If UBound(Parametriform) > 17 And (Parametriform(1).Trim.ToUpper = "OLIMPO" Or Parametriform(1).Trim.ToUpper = "SELENE" Or Parametriform(1).Trim.ToUpper = "SESAMO" Or Parametriform(1).Trim.ToUpper = "SEQUOIA" Or Parametriform(1).Trim.ToUpper = "GIOVE") Then
                    ' Field 18 gives TipoOfficeForm for the listed procedures when there are at
                    ' least 19 fields.
                    FormMenuWord(Indice - 1).TipoOfficeForm = Parametriform(18)
                End If

                'Ricupero degli ultimi dati
                If UBound(Parametriform) > 20 And Parametriform(1).Trim.ToUpper <> "EGISTO" Then
                    ' The web service user comes from field 21 for other procedures and from field
                    ' 29 for EGISTO. The password always comes from the Antipage segment, and each
                    ' value is set only when the field count passes its threshold.
                    FormMenuWord(Indice - 1).UserWs = Parametriform(21)
                End If

                If UBound(Parametriform) > 21 And Parametriform(1).Trim.ToUpper <> "EGISTO" Then
                    FormMenuWord(Indice - 1).PasswordWs = Antipage
                End If

                If UBound(Parametriform) > 20 And Parametriform(1).Trim.ToUpper = "EGISTO" Then
                    FormMenuWord(Indice - 1).UserWs = Parametriform(29)
                End If

                If UBound(Parametriform) > 21 And Parametriform(1).Trim.ToUpper = "EGISTO" Then
                    FormMenuWord(Indice - 1).PasswordWs = Antipage
                End If

                'Aggioramento dei dati riguardanti i punti
                FormMenuWord(Indice - 1).UserPunti = IdentificativoClientePunti
                FormMenuWord(Indice - 1).FileBase64Punti = FileBase64


                ' The window caption is the file name taken from the web path in field 4.
                FormMenuWord(Indice - 1).Text = NomeFileDaPercorso(Parametriform(4))
                FormMenuWord(Indice - 1).MdiParent = Me

                Passaggio = "Apertura nuovo FrmMenuWord - Impostazione FrmMain in primo Piano"

                ' The main form is restored as maximized if minimized, otherwise raised, and then
                ' activated so the parent is in front before the child appears. The cascade layout
                ' then arranges the MDI children.
                If WindowState = FormWindowState.Minimized Then
                    WindowState = FormWindowState.Maximized
                Else
                    MyBase.BringToFront()
                End If
                Activate()

                Me.LayoutMdi(MdiLayout.Cascade)

                Passaggio = "Apertura nuovo FrmMenuWord - Visualizzazione FrmMenuWord"

                FormMenuWord(Indice - 1).Show()
                FormMenuWord(Indice - 1).BringToFront()
                FormMenuWord(Indice - 1).Activate()

            End If

            ' The cursor is reset on both the success path and the error path.
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            VisualizzaErrori(Me.Name, "ApriNuovaGestioneDoc", , Passaggio)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the window at 1-based position pIndice, using the same numbering as IDFormWord. The
    ''' tab and slot are removed only when pIndice lies between 1 and the tab count. With no tabs
    ''' left the main form closes; otherwise the previous tab is selected, or the first one when the
    ''' closed tab was first. Example: closing 3 selects index 1, the second tab.
    ''' </summary>
    Public Sub ChiudiGestioneDoc(ByVal pIndice As Integer)
        Dim Passaggio As String = ""
        Try

            Passaggio = "Rimozione Tab da Elenco"
            If pIndice <= SSTab1.TabPages.Count And pIndice > 0 Then
                SSTab1.TabPages.Remove(SSTab1.TabPages(pIndice - 1))

                Passaggio = "Rimozione FrmMenuWord da Array"
                ' Only the slot is cleared here; RiordinaVectFormWord then shifts later entries
                ' down and renumbers them so slots and tabs line up again.
                FormMenuWord(pIndice - 1) = Nothing

                Passaggio = "Riordinamento Array di Form"
                RiordinaVectFormWord()

            End If

            If SSTab1.TabPages.Count = 0 Then
                Passaggio = "Chiusura FrmMain"
                Me.Close()
            Else
                Passaggio = "Selezione Tabulatore corrente"
                If pIndice - 2 >= 0 Then
                    SSTab1.SelectedIndex = pIndice - 2
                Else
                    SSTab1.SelectedIndex = 0
                End If

                Passaggio = "Attivazione FrmMenuWord"
                AttivaFrmWordSelezionato()

            End If

        Catch ex As Exception
            VisualizzaErrori(Me.Name, "ChiudiGestioneDoc", , Passaggio)
        End Try
    End Sub

    ''' <summary>
    ''' Compacts FormMenuWord after a slot has been nulled. Each pass moves the successor of each
    ''' null slot one place down. It also closes and drops forms whose IDDocumento, IDDocFile and
    ''' IDFormWord are 0 and whose IDSessionLogin is empty. Passes repeat while the last one both
    ''' shifted a slot and met a live form. Example: [A, Nothing, B] becomes [A, B, Nothing] in one
    ''' pass, and the next pass shifts nothing and ends the loop.
    ''' </summary>
    Private Sub RiordinaVectFormWord()
        Dim Ripeti As Boolean
        Dim RimosseCelle As Boolean
        Dim NumFormOpen As Integer
        Dim Passaggio As String = ""


        Try

            Passaggio = "Scorrimento Array di form"
            Do
                Ripeti = False
                RimosseCelle = False
                For IndiceForm = 0 To FormMenuWord.Length - 1
                    Passaggio = "Scorrimento Array di form"

                    ' The last slot has no successor, so it is never shifted or checked inside
                    ' this loop.
                    If IndiceForm <> FormMenuWord.Length - 1 Then

                        If FormMenuWord(IndiceForm) Is Nothing Then

                            Passaggio = "Rimozione Cella Vuota"
                            FormMenuWord(IndiceForm) = FormMenuWord(IndiceForm + 1)
                            FormMenuWord(IndiceForm + 1) = Nothing
                            RimosseCelle = True


                        ElseIf FormMenuWord(IndiceForm).IDDocumento = 0 And FormMenuWord(IndiceForm).IDDocFile = 0 And FormMenuWord(IndiceForm).IDFormWord = 0 And FormMenuWord(IndiceForm).IDSessionLogin = "" Then
                            Passaggio = "Chiusura Form Rimasto Appeso"
                            FormMenuWord(IndiceForm).Close()
                            FormMenuWord(IndiceForm) = Nothing


                        Else
                            Ripeti = True
                        End If
                    End If


                Next
            Loop While Ripeti = True AndAlso RimosseCelle <> False
            Passaggio = "Riordino Indici Array di Form"
            ' Forms are counted and renumbered from the start until the first null slot, and ReDim
            ' then drops everything from that slot on. With no forms left, NumFormOpen is 0 and
            ' the array becomes empty.
            NumFormOpen = 0
            For IndiceForm = 0 To FormMenuWord.Length - 1
                If FormMenuWord(IndiceForm) Is Nothing Then
                    Exit For
                Else
                    ' IDFormWord becomes position plus one, matching the selected tab index plus
                    ' one used to find the child.
                    FormMenuWord(IndiceForm).IDFormWord = IndiceForm + 1
                    NumFormOpen = NumFormOpen + 1
                End If
            Next

            Passaggio = "Resize Array di Form"
            ReDim Preserve FormMenuWord(NumFormOpen - 1)


        Catch ex As Exception
            VisualizzaErrori(Me.Name, "RiordinaVectFormWord", , Passaggio)

        End Try

    End Sub

    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub

    ''' <summary>
    ''' A tab click activates the matching child and then reactivates its Excel view through the
    ''' form click handler.
    ''' </summary>
    Private Sub SSTab1_Click(sender As Object, e As EventArgs) Handles SSTab1.Click
        Try
            AttivaFrmWordSelezionato()
            FrmMain_Click(Nothing, Nothing)
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "SSTab1_TabIndexChanged")
        End Try


    End Sub

    ''' <summary>
    ''' Brings forward the MDI child whose IDFormWord equals the selected tab index plus one. The
    ''' main form is restored or raised and activated, the child is maximized and activated, and the
    ''' taskbar icon is set from the extension of the child's PathTestoWEB. Children of other types
    ''' are skipped, and nothing changes when no child matches.
    ''' </summary>
    Public Sub AttivaFrmWordSelezionato()
        Dim Passaggio As String = ""

        Try


            Passaggio = "Ricerca FrmMenuWord da portare in primo piano"
            For casa = 0 To MdiChildren.Length - 1
                If TypeOf MdiChildren(casa) Is FrmMenuWord Then
                    If DirectCast((MdiChildren(casa)), FrmMenuWord).IDFormWord = SSTab1.SelectedIndex + 1 Then
                        Passaggio = "Impostazione FrmMain in primo piano"
                        If WindowState = FormWindowState.Minimized Then
                            WindowState = FormWindowState.Maximized
                        Else
                            MyBase.BringToFront()
                        End If
                        Activate()

                        Passaggio = "Impostazione FrmMenuWord in primo piano"
                        MdiChildren(casa).BringToFront()
                        MdiChildren(casa).WindowState = FormWindowState.Maximized
                        MdiChildren(casa).Activate()


                        Passaggio = "Impostazione Icona"
                        Dim Estensione As String
                        Estensione = EstensioneFile(DirectCast((MdiChildren(casa)), FrmMenuWord).PathTestoWEB)
                        CambiaIconaTaskBar(Estensione)
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "AttivaFrmWordSelezionato", , Passaggio)
        End Try

    End Sub


    Private Sub SSTab1_TabIndexChanged(sender As Object, e As EventArgs) Handles SSTab1.TabIndexChanged


    End Sub

    Private Sub FrmMain_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate

    End Sub

    ''' <summary>
    ''' After a resize, each child clears StoRidimensionando and then runs RidimensionaExcel and
    ''' AttivaExcel. Every MDI child is cast to FrmMenuWord, so a child of another type raises an
    ''' exception that ends the loop and is reported.
    ''' </summary>
    Private Sub FrmMain_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Try
            For casa = 0 To MdiChildren.Length - 1
                DirectCast((MdiChildren(casa)), FrmMenuWord).StoRidimensionando = False
                DirectCast((MdiChildren(casa)), FrmMenuWord).RidimensionaExcel()
                DirectCast((MdiChildren(casa)), FrmMenuWord).AttivaExcel()
            Next
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmMain_ResizeEnd")
        End Try
    End Sub

    ''' <summary>
    ''' Sets StoRidimensionando on every child while the main form is being resized;
    ''' FrmMain_ResizeEnd clears it.
    ''' </summary>
    Private Sub FrmMain_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        Try
            For casa = 0 To MdiChildren.Length - 1
                DirectCast((MdiChildren(casa)), FrmMenuWord).StoRidimensionando = True
            Next
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmMain_ResizeEnd")
        End Try
    End Sub

    Private Sub FrmMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Try
            ' Only the child shown in the selected tab gets AttivaExcel; the loop stops at the
            ' first match.
            For casa = 0 To MdiChildren.Length - 1
                If TypeOf MdiChildren(casa) Is FrmMenuWord Then
                    If DirectCast((MdiChildren(casa)), FrmMenuWord).IDFormWord = SSTab1.SelectedIndex + 1 Then
                        DirectCast((MdiChildren(casa)), FrmMenuWord).AttivaExcel()
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            VisualizzaErrori(Me.Name, "FrmMain_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Icon indexes follow the designer keys: 18 TalvazoPDF, 19 TalvazoGenerico, 20 TalvazoWord,
    ''' 21 TalvazoExcel, 23 TalvazoFirmato, 24 TalvazoXML. Errors are only logged, so a failure
    ''' leaves the previous icon.
    ''' </summary>
    Public Sub CambiaIconaTaskBar(ByVal Estensione As String, Optional ByVal Testo As String = "")

        Try

            Dim Instanza As Image
            Dim Handle As IntPtr = Nothing


            ' Upper-casing lets '.docx' and '.DOCX' reach the same case. Any other extension
            ' containing '.P7', such as '.P7M', gets the signed icon, and anything else unmatched,
            ' including an empty string, gets the generic one.
            Estensione = UCase(Estensione)
            Select Case Estensione
                Case ".DOC", ".DOCX", ".RTF"
                    Instanza = ImageList1.Images.Item(20)

                Case ".XLS", ".XLSX"
                    Instanza = ImageList1.Images.Item(21)
                Case ".PDF"
                    Instanza = ImageList1.Images.Item(18)
                Case ".XML"
                    Instanza = ImageList1.Images.Item(24)
                Case Else
                    If InStr(Estensione, ".P7", CompareMethod.Text) > 0 Then
                        Instanza = ImageList1.Images.Item(23)
                    Else
                        Instanza = ImageList1.Images.Item(19)
                    End If


            End Select

            ' GetHicon creates an unmanaged icon handle. The Icon built from it is cloned so the
            ' form keeps its own copy, and only after that is the handle released with
            ' DestroyIcon.
            Handle = DirectCast(Instanza, Bitmap).GetHicon
            Me.Icon = DirectCast(Icon.FromHandle(Handle).Clone(), Icon)
            DestroyIcon(Handle)

        Catch ex As Exception
            ScriviLogErrori(ex.Message, Err.Number, "CambioIconaTaskBar", True)
        End Try
    End Sub

    Private Sub FrmMain_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Dim Passaggio As String = ""
        Dim Directory() As String
        Dim DirectoryFile() As String
        Try
            Passaggio = "Pulizia SiClientLetturaTmp - Ricerca Cartelle"
            ' Every file in the folders under PathSiClient whose names end with LetturaTmp is
            ' deleted, subfolders included, while the folders themselves remain.
            Directory = IO.Directory.GetDirectories(PathSiClient, "*LetturaTmp")
            For I = 0 To Directory.Length - 1
                Passaggio = "Pulizia SiClientLetturaTmp - Ricerca File in '" & Directory(I) & "'"

                DirectoryFile = IO.Directory.GetFiles(Directory(I), "*.*", IO.SearchOption.AllDirectories)
                For J = 0 To DirectoryFile.Length - 1
                    ' Each deletion has its own handler, so a file that cannot be deleted is
                    ' logged and the remaining files are still processed.
                    Try
                        Passaggio = "Pulizia SiClientLetturaTmp - Eliminazione file '" & DirectoryFile(J) & "'"

                        IO.File.Delete(DirectoryFile(J))
                    Catch ex As Exception
                        ScriviLogErrori(ex.Message, Err.Number, Passaggio, True)
                    End Try
                Next
            Next

        Catch ex As Exception
            ' A failure while listing folders or files ends the cleanup and is reported with the
            ' step that was running.
            VisualizzaErrori(Me.Name, "FrmMain_Closing", , Passaggio)
        End Try
    End Sub


End Class
