' Builds the XML text sent with a web service call and escapes the values that go into it. CreaXml
' wraps an upper-cased function name and thirty parameter slots in a PeldeRel root. Each parameter
' slot passes through TestStringaPerXML. That function keeps a fixed set of letters, digits and
' punctuation and turns every other character into a decimal numeric character reference. No state
' is shared between calls.
Option Explicit On

#Region "Imports"
Imports PeldeRel.ModPeldeRel
#End Region

Module ModSecureWebService

#Region "Sicurezza WS"
    ''' <summary>
    ''' Always emits all thirty Parametro elements in order, empty when omitted. Every parameter
    ''' goes through TestStringaPerXML.
    ''' </summary>
    Public Function CreaXml(pFunzione As String, Optional pPar1 As String = "", Optional pPar2 As String = "",
                        Optional pPar3 As String = "", Optional pPar4 As String = "", Optional pPar5 As String = "",
                        Optional pPar6 As String = "", Optional pPar7 As String = "", Optional pPar8 As String = "",
                        Optional pPar9 As String = "", Optional pPar10 As String = "", Optional pPar11 As String = "",
                        Optional pPar12 As String = "", Optional pPar13 As String = "", Optional pPar14 As String = "",
                        Optional pPar15 As String = "", Optional pPar16 As String = "", Optional pPar17 As String = "",
                        Optional pPar18 As String = "", Optional pPar19 As String = "", Optional pPar20 As String = "",
                        Optional pPar21 As String = "", Optional pPar22 As String = "", Optional pPar23 As String = "",
                        Optional pPar24 As String = "", Optional pPar25 As String = "", Optional pPar26 As String = "",
                        Optional pPar27 As String = "", Optional pPar28 As String = "", Optional pPar29 As String = "",
                        Optional pPar30 As String = "") As String
        ' Parametro0 is only upper-cased, not escaped, so pFunzione must already be valid XML
        ' text; Chr(34) supplies the double quotes of the XML declaration.
        Dim MiaStr As String = ""
        ' Libreria che crea il codice XML da inviare alla Chiamata
        MiaStr =
            "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "UTF-8" & Chr(34) & "?>" &
            "<PeldeRel>" &
            "<Parametro0>" & UCase(pFunzione) & "</Parametro0>" &
            "<Parametro1>" & TestStringaPerXML(pPar1) & "</Parametro1>" &
            "<Parametro2>" & TestStringaPerXML(pPar2) & "</Parametro2>" &
            "<Parametro3>" & TestStringaPerXML(pPar3) & "</Parametro3>" &
            "<Parametro4>" & TestStringaPerXML(pPar4) & "</Parametro4>" &
            "<Parametro5>" & TestStringaPerXML(pPar5) & "</Parametro5>" &
            "<Parametro6>" & TestStringaPerXML(pPar6) & "</Parametro6>" &
            "<Parametro7>" & TestStringaPerXML(pPar7) & "</Parametro7>" &
            "<Parametro8>" & TestStringaPerXML(pPar8) & "</Parametro8>" &
            "<Parametro9>" & TestStringaPerXML(pPar9) & "</Parametro9>" &
            "<Parametro10>" & TestStringaPerXML(pPar10) & "</Parametro10>" &
            "<Parametro11>" & TestStringaPerXML(pPar11) & "</Parametro11>" &
            "<Parametro12>" & TestStringaPerXML(pPar12) & "</Parametro12>" &
            "<Parametro13>" & TestStringaPerXML(pPar13) & "</Parametro13>" &
            "<Parametro14>" & TestStringaPerXML(pPar14) & "</Parametro14>" &
            "<Parametro15>" & TestStringaPerXML(pPar15) & "</Parametro15>" &
            "<Parametro16>" & TestStringaPerXML(pPar16) & "</Parametro16>" &
            "<Parametro17>" & TestStringaPerXML(pPar17) & "</Parametro17>" &
            "<Parametro18>" & TestStringaPerXML(pPar18) & "</Parametro18>" &
            "<Parametro19>" & TestStringaPerXML(pPar19) & "</Parametro19>" &
            "<Parametro20>" & TestStringaPerXML(pPar20) & "</Parametro20>" &
            "<Parametro21>" & TestStringaPerXML(pPar21) & "</Parametro21>" &
            "<Parametro22>" & TestStringaPerXML(pPar22) & "</Parametro22>" &
            "<Parametro23>" & TestStringaPerXML(pPar23) & "</Parametro23>" &
            "<Parametro24>" & TestStringaPerXML(pPar24) & "</Parametro24>" &
            "<Parametro25>" & TestStringaPerXML(pPar25) & "</Parametro25>" &
            "<Parametro26>" & TestStringaPerXML(pPar26) & "</Parametro26>" &
            "<Parametro27>" & TestStringaPerXML(pPar27) & "</Parametro27>" &
            "<Parametro28>" & TestStringaPerXML(pPar28) & "</Parametro28>" &
            "<Parametro29>" & TestStringaPerXML(pPar29) & "</Parametro29>" &
            "<Parametro30>" & TestStringaPerXML(pPar30) & "</Parametro30>" &
            "</PeldeRel>"
        Return MiaStr
    End Function

    ''' <summary>
    ''' Works on a whitelist rather than a blacklist: any character not explicitly allowed becomes
    ''' "&amp;#code;", so markup characters and non-ASCII letters such as 'è' (code 232, giving
    ''' "&amp;#232;") end up as plain ASCII in element text.
    ''' </summary>
    Public Function TestStringaPerXML(MiaStr As String) As String
        Dim MiaRis As String
        Dim cont As Integer
        Dim Car As String = ""
        Dim StrPulita As String = ""


        StrPulita = MiaStr
        ' Null characters are removed outright rather than encoded, because XML 1.0 does not allow
        ' them even as a character reference.
        StrPulita = Replace(StrPulita, vbNullChar, "")

        cont = 0
        Try
            Do
                cont = cont + 1
                ' Len is re-read on every pass because each replacement lengthens the string; cont
                ' is the 1-based position used by Mid.
                If cont > Len(StrPulita) Then Exit Do
                Car = Mid(StrPulita, cont, 1)

                ' Digits pass through IsNumeric; everything else must be found in the allowed list
                ' below.
                If Not IsNumeric(Car) Then
                    ' InStr returns 0 when the character is absent, so '&', '<', '>', quotes,
                    ' apostrophes, tabs and line breaks are all encoded.
                    If InStr("ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0 -_.,;:|!%/\()+*=?$#", Car) = 0 Then
                        ' Contiene un carattere strano
                        StrPulita = Left(StrPulita, cont - 1) & "&#" & AscW(Car) & ";" & Mid(StrPulita, cont + 1)
                        ' For "a<b", '<' at position 2 becomes "&#60;", giving "a&#60;b"; cont
                        ' moves to 4 and the next pass reads position 5. The '&' must be stepped
                        ' over because it is not in the list and would otherwise be encoded again
                        ' endlessly. The following '#', digits and ';' all pass the checks
                        ' unchanged.
                        cont = cont + 2
                    End If
                End If

            Loop
            ' The result is assigned only after the whole string has been scanned.
            MiaRis = StrPulita

        Catch ex As Exception
            Call VisualizzaErrori(MiaRis, "ModSecureWebService", 0, "")
        End Try

        Return MiaRis
    End Function
#End Region

End Module
