' Stand-in for the EU VIES service (checkVatService, SOAP 1.1) that 001_VerificaPI calls, so that runs and
' tests never reach the EU host. Start: mono Vies.exe <port>; it listens on http://127.0.0.1:<port>/ and answers
' each checkVat request from registro.txt beside it (one registered number a line: country;number;name;address).
' A request it cannot read gets a SOAP fault with HTTP status 500.
Imports System.IO
Imports System.Net
Imports System.Text

Module Vies
    ReadOnly Busta As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    ReadOnly Tipi As XNamespace = "urn:ec.europa.eu:taxud:vies:services:checkVat:types"

    Sub Main(ByVal args As String())
        Dim registro = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "registro.txt")) _
            .Where(Function(riga) riga.Trim() <> "").Select(Function(riga) riga.Split(";"c)).ToList()
        Dim server As New HttpListener()
        server.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        server.Start()
        Console.WriteLine("VIES in ascolto su http://127.0.0.1:" & args(0) & "/")
        Do
            Dim ctx = server.GetContext()
            Dim corpo As XElement
            ctx.Response.StatusCode = 200
            Try
                Dim richiesta = XDocument.Load(ctx.Request.InputStream)
                Dim paese = richiesta.Descendants(Tipi + "countryCode").Single().Value.Trim()
                Dim numero = richiesta.Descendants(Tipi + "vatNumber").Single().Value.Trim()
                Dim voce = registro.FirstOrDefault(Function(v) v(0) = paese AndAlso v(1) = numero)
                corpo = New XElement(Tipi + "checkVatResponse", New XAttribute(XNamespace.Xmlns + "ns2", Tipi),
                    New XElement(Tipi + "countryCode", paese),
                    New XElement(Tipi + "vatNumber", numero),
                    New XElement(Tipi + "requestDate", DateTimeOffset.Now.ToString("yyyy-MM-ddzzz")),
                    New XElement(Tipi + "valid", If(voce Is Nothing, "false", "true")),
                    New XElement(Tipi + "name", If(voce Is Nothing, "---", voce(2))),
                    New XElement(Tipi + "address", If(voce Is Nothing, "---", voce(3))))
            Catch ex As Exception
                ctx.Response.StatusCode = 500
                corpo = New XElement(Busta + "Fault", New XElement("faultcode", "env:Client"),
                    New XElement("faultstring", "INVALID_INPUT"))
            End Try
            Dim dati = Encoding.UTF8.GetBytes(New XElement(Busta + "Envelope", New XAttribute(XNamespace.Xmlns + "env", Busta),
                New XElement(Busta + "Body", corpo)).ToString(SaveOptions.DisableFormatting))
            ctx.Response.ContentType = "text/xml;charset=UTF-8"
            ctx.Response.ContentLength64 = dati.Length
            ctx.Response.OutputStream.Write(dati, 0, dati.Length)
            ctx.Response.Close()
        Loop
    End Sub
End Module
