Imports System.Net
Imports System.IO
Public Module VerificaVies

    Public tt As String

    Public Function VerificaPartitaIvaVies(ByVal codiceStato As String, ByVal partitaIva As String) As Boolean
        ' ENDPOINT VIES:
        Dim viesEndpoint As String = "https://ec.europa.eu/taxation_customs/vies/services/checkVatService"
        viesEndpoint = If(Environment.GetEnvironmentVariable("VIES_ENDPOINT"), viesEndpoint)

        ' PULIZIA E NORMALIZZAZIONE:
        ' Carattere di spazio nella partita IVA - non ammesso da VIES
        codiceStato = codiceStato.Trim().ToUpper()
        partitaIva = partitaIva.Trim().Replace(" ", "")

        ' CREAZIONE DEL MESSAGGIO SOAP
        ' Messaggio SOAP con Payload BODY contenente le partita IVA da
        ' controllare e il suo codice nazione in formato ISO-3166.

        Dim SOAPREQ As String = "<soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:urn=""urn:ec.europa.eu:taxud:vies:services:checkVat:types"">   <soapenv:Header/>   <soapenv:Body>      <urn:checkVat>         <urn:countryCode>" & codiceStato & "</urn:countryCode>         <urn:vatNumber>" & partitaIva & "</urn:vatNumber>      </urn:checkVat>   </soapenv:Body></soapenv:Envelope>"


        Try
            ' PREPARAZIONE RICHIESTA HTTP -> SOAP
            ' Instanzio una nuova HttpWebRequest
            ' e la configuro per poter inviare via post
            ' il mio messaggio SOAP/XML a VIES.
            ServicePointManager.SecurityProtocol = ServicePointManager.SecurityProtocol Or SecurityProtocolType.Tls12
            Dim req As HttpWebRequest = WebRequest.Create(viesEndpoint)
            req.Method = "POST"
            req.ContentType = "text/xml;charset=UTF-8"
            ' SOAP 1.1 expects the SOAPAction header to be present, even when empty.
            req.Headers.Add("SOAPAction", "")


            ' Ora converto il mio messaggio SOAP/XML in binario, che è
            ' il formato richiesto dal metodo Write dello stream.
            Dim binaryData As Byte() = System.Text.Encoding.UTF8.GetBytes(SOAPREQ)
            ' VIES richiede una lunghezza in bytes a priori del messaggio
            req.ContentLength = binaryData.Length

            ' INVIO MESSAGGIO HTTP: QUI finalmente mando il messaggio xml tramite http.
            ' Chiamo quindi il metodo $req.GetRequestStream() che apre lo stream di
            ' scrittura di dati binari da inviare via http.
            Using postStream As Stream = req.GetRequestStream()
                ' Il metodo .Write() mi permette di scrivere il messaggio voluto nello 
                ' stream creato con il metodo precedente.
                postStream.Write(binaryData, 0, binaryData.Length)
            End Using

            'RICEVO LE RISPOSTE
            'Creo così la mia WebResponse dall'invocazione di .GetResponse()
            'e da questa ne leggo lo stream, ovvero "il contenuto della risposta".
            'La differenza tra guardare la risposta direttamente col browser e la
            'risposta creata qui è che qui la "tratto" in codice a mio piacimento,
            'ricavandomi il contenuto testuale dallo stream.

            Using vr As WebResponse = req.GetResponse()
                Using responseStream As Stream = vr.GetResponseStream()
                    Using reader As New IO.StreamReader(responseStream)
                        'VISUALIZZAZIONE DELLA RISPOSTA: Qui "sblocco" il lettore di risposta
                        'che mi ha dato, grazie ai metodi dello stream, la risposta 
                        'del servizio WS.
                        Dim output As String = reader.ReadToEnd()
                        ' Uses the default Form1 instance, so this must run on the UI thread.
                        Form1.TextBox3.Text = output
                        ' The reply is saved whether or not the number is valid, and each call
                        ' overwrites the last one.
                        SalvaDati(output)
                        ' Only this exact text counts as registered; another namespace prefix or
                        ' different spacing reads as not valid.
                        If output.Contains("<ns2:valid>true</ns2:valid>") Then Return True
                    End Using
                End Using
            End Using


        Catch ex As Exception
            ' Network errors, HTTP error statuses and save failures all end here, so False can
            ' also mean the service could not be checked.
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Overwrites file.xml in dir_temp on each call.
    ''' </summary>
    Public Sub SalvaDati(ByVal valore As String)
        Dim percorso As String = dir_temp & "file.xml"
        Using sw As StreamWriter = New StreamWriter(percorso)
            sw.WriteLine(valore)
        End Using

    End Sub
    Public Sub elimina()
        Try
            Dim sPercorso As String = dir_temp & "file.xml"
            If File.Exists(sPercorso) Then
                File.Delete(sPercorso)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Module
