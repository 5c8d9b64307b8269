' Stands in for the trading server that the launcher and OATS talk to over HTTP: the guidance page
' (/ats/oatsip.asp), the RM web service (SOAP 1.1, document/literal, answered by the class RM), the
' update files and the 2FA pages. It listens on 127.0.0.1 only and runs the feed (FeedServer) beside it.

Public Class TradingServer
    Public Const Ns As String = "http://tempuri.org/RM_OATS/RM"
    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const XsiNs As String = "http://www.w3.org/2001/XMLSchema-instance"
    Private Const SessionCookie As String = "ASP.NET_SessionId"

    Public Data As ServerData
    Public Feed As FeedServer
    Public Exchange As Exchange
    Public Port As Integer
    Private http As HttpListener

    ''' <summary>
    ''' Loads the data folder (default: ServerData beside the program), opens the feed on feedPort
    ''' (0: any free port) and answers HTTP on 127.0.0.1:port.
    ''' </summary>
    Public Sub Start(ByVal port As Integer, Optional ByVal feedPort As Integer = 0, Optional ByVal dataFolder As String = Nothing)
        Data = New ServerData(If(dataFolder, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ServerData")))
        Feed = New FeedServer(Data)
        Feed.Start(feedPort)
        Exchange = New Exchange(Data, Feed)
        Me.Port = port
        http = New HttpListener()
        http.Prefixes.Add("http://127.0.0.1:" & port & "/")
        http.Start()
        http.BeginGetContext(AddressOf Accepted, Nothing)
    End Sub

    Public Sub [Stop]()
        http.Close()
        Exchange.Stop()
        Feed.Stop()
    End Sub

    Private Sub Accepted(ByVal ar As IAsyncResult)
        Dim ctx As HttpListenerContext
        Try
            ctx = http.EndGetContext(ar)
        Catch ex As Exception
            Return ' closed
        End Try
        http.BeginGetContext(AddressOf Accepted, Nothing)
        Serve(ctx)
    End Sub

    Private Sub Serve(ByVal ctx As HttpListenerContext)
        Dim p = Uri.UnescapeDataString(ctx.Request.Url.AbsolutePath)
        Dim base = "http://" & ctx.Request.Url.Authority
        Try
            If ctx.Request.HttpMethod = "POST" Then
                Soap(ctx, base)
            ElseIf p.Equals("/ats/oatsip.asp", StringComparison.OrdinalIgnoreCase) Then
                ' Fields: the SOAP address, then the HKFE, SEHK and order feed addresses.
                Dim feed = "127.0.0.1:" & Me.Feed.Port
                Reply(ctx, 200, "text/plain", Encoding.UTF8.GetBytes(base & "/RM_OATS/RM.asmx~:~" & feed & "~:~" & feed & "~:~" & feed & vbCrLf))
            ElseIf p.StartsWith("/update/") AndAlso File.Exists(Path.Combine(Data.Folder, "update", Path.GetFileName(p))) Then
                Reply(ctx, 200, "application/octet-stream", File.ReadAllBytes(Path.Combine(Data.Folder, "update", Path.GetFileName(p))))
            ElseIf p = "/2fa/guide" Then
                Reply(ctx, 200, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes(Data.Text("twofa.txt")))
            ElseIf p.StartsWith("/2fa/") AndAlso p.EndsWith(".png") AndAlso Data.Users.ContainsKey(Path.GetFileNameWithoutExtension(p)) Then
                Reply(ctx, 200, "image/png", BindingImage(Data.Users(Path.GetFileNameWithoutExtension(p))))
            Else
                Reply(ctx, 404, "text/plain", Encoding.UTF8.GetBytes("Not found"))
            End If
        Catch ex As Exception
            Console.WriteLine("HTTP " & p & ": " & ex.Message)
        Finally
            ctx.Response.Close()
        End Try
    End Sub

    ''' <summary>The picture behind the 2FA binding address: the user and the binding code to key in.</summary>
    Private Function BindingImage(ByVal u As User) As Byte()
        Using bmp As New Bitmap(150, 150), g = Graphics.FromImage(bmp), ms As New MemoryStream(), f As New Font(FontFamily.GenericSansSerif, 11)
            g.Clear(Color.White)
            g.DrawString(u.ID & vbLf & u.Secret, f, Brushes.Black, New RectangleF(4, 4, 142, 142))
            bmp.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' Calls the public method of RM named by the request element, its arguments taken from the child
    ''' elements named as its parameters; answers &lt;Op&gt;Response/&lt;Op&gt;Result, or a SOAP fault.
    ''' </summary>
    Private Sub Soap(ByVal ctx As HttpListenerContext, ByVal base As String)
        Try
            Dim doc As New XmlDocument()
            doc.Load(ctx.Request.InputStream)
            Dim op = doc.GetElementsByTagName("Body", SoapNs)(0).ChildNodes.OfType(Of XmlElement)().First()
            Dim m = GetType(RM).GetMethod(op.LocalName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If m Is Nothing OrElse op.NamespaceURI <> Ns OrElse (ctx.Request.Headers("SOAPAction") & "").Trim(""""c) <> Ns & "/" & op.LocalName Then
                Fault(ctx, "soap:Client", "No web method " & op.Name)
                Return
            End If
            Dim args = m.GetParameters().Select(Function(prm) Arg(op(prm.Name, Ns), prm.ParameterType)).ToArray()
            Dim result As Object
            SyncLock Data
                Dim svc As New RM With {.Server = Me, .BaseUrl = base}
                Dim c = ctx.Request.Cookies(SessionCookie)
                If c Is Nothing OrElse Not Data.Sessions.TryGetValue(c.Value, svc.Session) Then
                    svc.Session = Data.NewSession()
                    ctx.Response.AppendCookie(New Cookie(SessionCookie, svc.Session.ID, "/"))
                End If
                ' A login that made no call for SessionMinutes has expired (ExtendSession answers "F").
                If svc.Session.LoggedIn AndAlso svc.Session.LastSeen < Now.AddMinutes(-Data.SessionMinutes) Then svc.Session.LoggedIn = False
                result = m.Invoke(svc, args)
                svc.Session.LastSeen = Now
            End SyncLock
            Envelope(ctx, 200, Sub(w)
                                   w.WriteStartElement(m.Name & "Response", Ns)
                                   If result IsNot Nothing Then
                                       w.WriteStartElement(m.Name & "Result", Ns)
                                       If TypeOf result Is String() Then
                                           For Each s As String In result
                                               w.WriteElementString("string", Ns, s)
                                           Next
                                       ElseIf m.ReturnType Is GetType(Object) Then
                                           w.WriteAttributeString("xsi", "type", XsiNs, "xsd:string")
                                           w.WriteString(CStr(result))
                                       Else
                                           w.WriteString(If(TypeOf result Is String, result, XmlConvert.ToString(result)))
                                       End If
                                       w.WriteEndElement()
                                   End If
                                   w.WriteEndElement()
                               End Sub)
        Catch ex As Exception
            If TypeOf ex Is TargetInvocationException Then ex = ex.InnerException
            Console.WriteLine("SOAP: " & ex.ToString())
            Fault(ctx, "soap:Server", ex.Message)
        End Try
    End Sub

    Private Shared Function Arg(ByVal e As XmlElement, ByVal t As Type) As Object
        If e Is Nothing Then Return If(t.IsValueType, Activator.CreateInstance(t), Nothing)
        If t Is GetType(Boolean) Then Return XmlConvert.ToBoolean(e.InnerText)
        Return Convert.ChangeType(e.InnerText, t, CultureInfo.InvariantCulture)
    End Function

    Private Shared Sub Fault(ByVal ctx As HttpListenerContext, ByVal code As String, ByVal text As String)
        Envelope(ctx, 500, Sub(w)
                               w.WriteStartElement("Fault", SoapNs)
                               w.WriteElementString("faultcode", code)
                               w.WriteElementString("faultstring", text)
                               w.WriteEndElement()
                           End Sub)
    End Sub

    Private Shared Sub Envelope(ByVal ctx As HttpListenerContext, ByVal status As Integer, ByVal body As Action(Of XmlWriter))
        Dim ms As New MemoryStream()
        Using w = XmlWriter.Create(ms, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
            w.WriteStartElement("soap", "Envelope", SoapNs)
            w.WriteAttributeString("xmlns", "xsi", Nothing, XsiNs)
            w.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
            w.WriteStartElement("Body", SoapNs)
            body(w)
            w.WriteEndElement()
            w.WriteEndElement()
        End Using
        Reply(ctx, status, "text/xml; charset=utf-8", ms.ToArray())
    End Sub

    Private Shared Sub Reply(ByVal ctx As HttpListenerContext, ByVal status As Integer, ByVal type As String, ByVal body As Byte())
        ctx.Response.StatusCode = status
        ctx.Response.ContentType = type
        ctx.Response.ContentLength64 = body.Length
        ctx.Response.OutputStream.Write(body, 0, body.Length)
    End Sub
End Class
