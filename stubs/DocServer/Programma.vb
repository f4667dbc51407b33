' Stand-in for the web application's back end (the document server behind PeldeRel's 17 web-service
' proxies, 004_PeldeRel/src/WebService*): SOAP 1.1 on http://127.0.0.1:<port>/, at any path ending
' in WebService.asmx. The operation is the body's first element and the answer goes back in the
' request's namespace. GartevexConnecting, _1, _2, _3 and _4 carry the request that PeldeRel's
' CreaXml builds, encrypted with GartevexCrypt.AESEncryptor (PeldeRel's own file, same key
' setting); any other operation is taken as the command of its name in capitals, its parameters
' in order. The work is done by Archivio on a folder of documents.
Imports System.Net
Imports System.Text
Imports System.Xml

Public Module Programma

    Private Const NsSoap As String = "http://schemas.xmlsoap.org/soap/envelope/"
    ' Made with the key setting of the program that starts the server, once.
    Private Cifratore As GartevexCrypt.AESEncryptor

    ''' <summary>
    ''' DocServer.exe [port, 8091] [folder, DocServerDati beside the program]; DocServer.exe --cripta
    ''' "launch string" writes it encrypted as PeldeRel's port takes it (GET /&lt;encrypted&gt;).
    ''' </summary>
    Public Sub Main(ByVal args As String())
        If args.Length = 2 AndAlso args(0) = "--cripta" Then
            Console.WriteLine(New GartevexCrypt.AESEncryptor().Encrypt(args(1)))
            Return
        End If
        Dim Porta As Integer = If(args.Length > 0, CInt(args(0)), 8091)
        Dim Cartella As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DocServerDati"))
        Dim Ascolto As HttpListener = Avvia(Porta, Cartella)
        Console.WriteLine("DocServer in ascolto su http://127.0.0.1:" & Porta & "/ - cartella " & Path.GetFullPath(Cartella))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Starts answering on 127.0.0.1:pPorta, on the folder pCartella, and returns the listener (Stop ends it).</summary>
    Public Function Avvia(ByVal pPorta As Integer, ByVal pCartella As String) As HttpListener
        Dim Archivio As New Archivio(pCartella)
        Cifratore = New GartevexCrypt.AESEncryptor()
        Dim Ascolto As New HttpListener()
        Ascolto.Prefixes.Add("http://127.0.0.1:" & pPorta & "/")
        Ascolto.Start()
        Dim t As New Threading.Thread(Sub()
                                          While Ascolto.IsListening
                                              Dim Ctx As HttpListenerContext
                                              Try
                                                  Ctx = Ascolto.GetContext()
                                              Catch
                                                  Exit While
                                              End Try
                                              Rispondi(Ctx, Archivio)
                                          End While
                                      End Sub)
        t.IsBackground = True
        t.Start()
        Return Ascolto
    End Function

    Private Sub Rispondi(ByVal Ctx As HttpListenerContext, ByVal Archivio As Archivio)
        Dim Testo As String
        Ctx.Response.ContentType = "text/xml; charset=utf-8"
        If Not Ctx.Request.Url.AbsolutePath.EndsWith("WebService.asmx", StringComparison.OrdinalIgnoreCase) OrElse Ctx.Request.HttpMethod <> "POST" Then
            Ctx.Response.StatusCode = 404
            Ctx.Response.Close()
            Return
        End If
        Dim Operazione As String = "", Ns As String = ""
        Try
            Dim Richiesta As New XmlDocument()
            Using r As New StreamReader(Ctx.Request.InputStream, Encoding.UTF8)
                Richiesta.LoadXml(r.ReadToEnd())
            End Using
            Dim Corpo As XmlNode = Richiesta.DocumentElement.ChildNodes.Cast(Of XmlNode)().First(Function(n) n.LocalName = "Body")
            Dim Op As XmlElement = Corpo.ChildNodes.OfType(Of XmlElement)().First()
            Operazione = Op.LocalName : Ns = Op.NamespaceURI
            Dim Parametri As New List(Of String), Binario As Byte() = Nothing
            If Operazione.StartsWith("GartevexConnecting") Then
                Parametri = LeggiRichiestaCifrata(Op("pConnectingString", Ns).InnerText)
                If Op("FileBinario", Ns) IsNot Nothing Then Binario = Convert.FromBase64String(Op("FileBinario", Ns).InnerText)
            Else
                ' A named operation: the command of its name, its elements as the parameters in order.
                Parametri.Add(UCase(Operazione))
                For Each e As XmlElement In Op.ChildNodes.OfType(Of XmlElement)()
                    If e.LocalName = "FileBinario" Then Binario = Convert.FromBase64String(e.InnerText) Else Parametri.Add(e.InnerText)
                Next
            End If
            Dim Risultato As Object = Archivio.Esegui(Parametri, Binario, Ctx.Request.Url.AbsolutePath)
            Testo = Busta(Sub(w)
                              w.WriteStartElement(Operazione & "Response", Ns)
                              ScriviRisultato(w, Operazione & "Result", Ns, Risultato)
                              w.WriteEndElement()
                          End Sub)
        Catch ex As Exception
            Console.WriteLine("Errore " & Operazione & ": " & ex.Message)
            Ctx.Response.StatusCode = 500
            Testo = Busta(Sub(w)
                              w.WriteStartElement("soap", "Fault", NsSoap)
                              w.WriteElementString("faultcode", "soap:Server")
                              w.WriteElementString("faultstring", ex.Message)
                              w.WriteEndElement()
                          End Sub)
        End Try
        Dim Dati As Byte() = Encoding.UTF8.GetBytes(Testo)
        Ctx.Response.ContentLength64 = Dati.Length
        Ctx.Response.OutputStream.Write(Dati, 0, Dati.Length)
        Ctx.Response.Close()
    End Sub

    ''' <summary>
    ''' Decrypts the request and reads it as CreaXml writes it: &lt;PeldeRel&gt;&lt;Parametro0&gt;COMMAND
    ''' &lt;/Parametro0&gt;&lt;Parametro1&gt;... into a list indexed like the Parametro elements.
    ''' </summary>
    Public Function LeggiRichiestaCifrata(ByVal pConnectingString As String) As List(Of String)
        Dim Documento As New XmlDocument()
        Documento.LoadXml(If(Cifratore, New GartevexCrypt.AESEncryptor()).Decrypt(pConnectingString))
        Dim Parametri As New List(Of String)
        Dim i As Integer = 0
        While Documento.DocumentElement("Parametro" & i) IsNot Nothing
            Parametri.Add(Documento.DocumentElement("Parametro" & i).InnerText)
            i += 1
        End While
        Return Parametri
    End Function

    Private Function Busta(ByVal Contenuto As Action(Of XmlWriter)) As String
        Dim sb As New StringBuilder()
        Using w As XmlWriter = XmlWriter.Create(sb, New XmlWriterSettings With {.Encoding = Encoding.UTF8})
            w.WriteStartElement("soap", "Envelope", NsSoap)
            w.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
            w.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
            w.WriteStartElement("Body", NsSoap)
            Contenuto(w)
            w.WriteEndElement()
            w.WriteEndElement()
        End Using
        Return sb.ToString().Replace("encoding=""utf-16""", "encoding=""utf-8""")
    End Function

    ''' <summary>The result as the proxy's XmlSerializer reads it: text, true/false, base64, string array, DataSet.</summary>
    Private Sub ScriviRisultato(ByVal w As XmlWriter, ByVal Nome As String, ByVal Ns As String, ByVal Risultato As Object)
        If Risultato Is Nothing Then Return
        w.WriteStartElement(Nome, Ns)
        Select Case True
            Case TypeOf Risultato Is Boolean
                w.WriteString(If(CBool(Risultato), "true", "false"))
            Case TypeOf Risultato Is Byte()
                w.WriteString(Convert.ToBase64String(CType(Risultato, Byte())))
            Case TypeOf Risultato Is String()
                For Each s As String In CType(Risultato, String())
                    w.WriteElementString("string", Ns, s)
                Next
            Case TypeOf Risultato Is Data.DataSet
                CType(Risultato, Data.DataSet).WriteXmlSchema(w)
                CType(Risultato, Data.DataSet).WriteXml(w, Data.XmlWriteMode.DiffGram)
            Case Else
                w.WriteString(CStr(Risultato))
        End Select
        w.WriteEndElement()
    End Sub

End Module
