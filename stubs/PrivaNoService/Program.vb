' Stand-in for the DranoRix sign-in web service (the ASMX hosts PrivaNoService.asmx and
' PrivaNoService2.asmx): SOAP 1.1, document/literal, for the two operations the program calls,
' GetLogin and GetLoginchk. Usage: PrivaNoService [port] [PostgreSQL connection string].
Imports System.Data
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml

Module Program

    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

    ' Path of each endpoint and the namespace of the contract it serves.
    ReadOnly Contracts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"/PrivaNoService.asmx", "http://dranorix.renlevia.example/PrivaNoService/PrivaNoService"},
        {"/PrivaNoService2.asmx", "http://renlevia2.example/PrivaNoService2/PrivaNoService"}}

    Sub Main(args As String())
        Dim port As String = If(args.Length > 0, args(0), "8731")
        If args.Length > 1 Then Login.ConnectionString = args(1)

        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("PrivaNoService listening on http://127.0.0.1:" & port & "/")
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Try
                Serve(ctx)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try
        Loop
    End Sub

    Sub Serve(ctx As HttpListenerContext)
        Dim ns As String = Nothing
        ' Only POST is answered. A GET, such as the help page or WSDL that an ASMX endpoint
        ' serves, gets 404 here.
        If ctx.Request.HttpMethod <> "POST" OrElse Not Contracts.TryGetValue(ctx.Request.Url.AbsolutePath, ns) Then
            ctx.Response.StatusCode = 404
            ctx.Response.Close()
            Return
        End If

        Dim action As String = If(ctx.Request.Headers("SOAPAction"), "").Trim(""""c)
        Dim op As String = If(action.StartsWith(ns & "/"), action.Substring(ns.Length + 1), "")
        Dim req As New XmlDocument
        req.Load(ctx.Request.InputStream)
        ' Argument names match ignoring case and namespace, unlike the XmlSerializer behind ASMX,
        ' which matches them exactly.
        Dim args As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim body As XmlNode = req.GetElementsByTagName("Body", SoapNs)(0)
        If body IsNot Nothing AndAlso body.FirstChild IsNot Nothing Then
            For Each el As XmlNode In body.SelectSingleNode("*").ChildNodes
                If el.NodeType = XmlNodeType.Element Then args(el.LocalName) = el.InnerText
            Next
        End If
        Console.WriteLine(ctx.Request.Url.AbsolutePath & " " & op & " " & Arg(args, "Username"))

        Dim ds As DataSet
        Try
            Select Case op
                Case "GetLogin"
                    ds = Login.GetLogin(Arg(args, "Username"), Arg(args, "password"), Arg(args, "StationName"),
                                        Val(Arg(args, "LogStatus")), Val(Arg(args, "Mode")), Arg(args, "CurVersion"), False)
                Case "GetLoginchk"
                    ds = Login.GetLogin(Arg(args, "Username"), Arg(args, "password"), Arg(args, "StationName"),
                                        Val(Arg(args, "LogStatus")), Val(Arg(args, "Mode")), Nothing, True)
                Case Else
                    Reply(ctx, 500, ns, op, Nothing, "soap:Client", "Server did not recognize the value of HTTP Header SOAPAction: " & action & ".")
                    Return
            End Select
        Catch ex As Exception
            ' The fault text is the bare exception message, where ASMX puts "Server was unable to
            ' process request. --->" before it.
            Reply(ctx, 500, ns, op, Nothing, "soap:Server", ex.Message)
            Return
        End Try
        Reply(ctx, 200, ns, op, ds, Nothing, Nothing)
    End Sub

    Function Arg(args As Dictionary(Of String, String), name As String) As String
        Dim v As String = Nothing
        args.TryGetValue(name, v)
        Return v
    End Function

    ' Writes the envelope: <opResponse><opResult> with the DataSet as ASMX sends it (inline
    ' schema, then the diffgram), or a soap:Fault.
    Sub Reply(ctx As HttpListenerContext, status As Integer, ns As String, op As String, ds As DataSet, faultCode As String, faultText As String)
        Dim ms As New MemoryStream
        Using w As XmlWriter = XmlWriter.Create(ms, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
            w.WriteStartElement("soap", "Envelope", SoapNs)
            w.WriteStartElement("soap", "Body", SoapNs)
            If ds Is Nothing Then
                w.WriteStartElement("soap", "Fault", SoapNs)
                w.WriteElementString("faultcode", "", faultCode)
                w.WriteElementString("faultstring", "", faultText)
                w.WriteEndElement()
            Else
                w.WriteStartElement(op & "Response", ns)
                w.WriteStartElement(op & "Result", ns)
                ' The DataSet has no namespace, so its elements get xmlns="" inside the result.
                ' Accepted rows carry no diffgr:hasChanges.
                ds.AcceptChanges()
                ds.WriteXmlSchema(w)
                ds.WriteXml(w, XmlWriteMode.DiffGram)
                w.WriteEndElement()
                w.WriteEndElement()
            End If
            w.WriteEndElement()
            w.WriteEndElement()
        End Using
        ctx.Response.StatusCode = status
        ctx.Response.KeepAlive = False
        ctx.Response.ContentType = "text/xml; charset=utf-8"
        ctx.Response.ContentLength64 = ms.Length
        ctx.Response.OutputStream.Write(ms.ToArray(), 0, CInt(ms.Length))
        ctx.Response.Close()
    End Sub

End Module
