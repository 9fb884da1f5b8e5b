Imports System.Net
Imports System.Net.Sockets
Imports System.Threading.Tasks
Imports System.Windows.Forms
Imports Xunit

Public Class CallMethodTest

    ' Starts a listener on a free loopback port.
    Private Shared Function Listen() As HttpListener
        ' Binding to port 0 lets the system pick a free loopback port. The listener is stopped
        ' right after its port is read, so the HttpListener below can take that same port.
        Dim port As New TcpListener(IPAddress.Loopback, 0)
        port.Start()
        Dim endPoint As String = "http://127.0.0.1:" & CType(port.LocalEndpoint, IPEndPoint).Port & "/xml/"
        port.Stop()
        Dim listener As New HttpListener()
        listener.Prefixes.Add(endPoint)
        listener.Start()
        Return listener
    End Function

    ' Clicks Call Method, closing each message box it shows, and returns how many it showed.
    Private Shared Function Click(ByVal form As Form) As Integer
        Dim shown As Integer = 0
        ' This Windows Forms timer ticks on the UI thread, so its ticks still fire while a modal
        ' message box runs its own message loop inside the click handler.
        Dim closer As New Timer() With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms
                                        If open IsNot form Then
                                            shown += 1
                                            ' Only one form is closed per tick. The loop exits at
                                            ' once because closing a form changes
                                            ' Application.OpenForms while it is being walked.
                                            open.Close()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        closer.Start()
        ' PerformClick runs the handler to its end before returning, so the count is final by the
        ' time the timer is disposed.
        CType(form.Controls("Button1"), Button).PerformClick()
        closer.Dispose()
        Return shown
    End Function

    <Fact>
    Public Sub CallMethodShowsTheReplyAndItsTree()
        Dim listener As HttpListener = Listen()
        ' The stub service answers exactly one request on a background task. The Wait further down
        ' makes sure its reply was fully written before the listener stops.
        Dim service As Task = Task.Run(Sub() XmlService.XmlService.Reply(listener.GetContext()))

        Using form As New Global.XMLTools.XMLTools()
            form.Show()
            form.Controls("tPartnerID").Text = "p1"
            form.Controls("tPassword").Text = "secret"
            form.Controls("tPartnerKey").Text = "k1"
            ' The expected SearchOrdersResponse root shows that index 2 selects the method whose
            ' request root is SearchOrdersRequest.
            CType(form.Controls("tmethodname"), ComboBox).SelectedIndex = 2
            form.Controls("XMLRequest").Text = "<Order id=""7""><Item>pen</Item><Gift/></Order>"
            form.Controls("tEndPoint").Text = listener.Prefixes.First()
            Assert.Equal(0, Click(form))
            service.Wait()
            listener.Stop()

            ' The stub renames the root, keeps PartnerID and drops PartnerPassword and PartnerKey.
            ' Reserializing through XmlDocument turns the request's "<Gift/>" into "<Gift />".
            Assert.Equal("<?xml version=""1.0""?><SearchOrdersResponse><PartnerID>p1</PartnerID>" &
                         "<Order id=""7""><Item>pen</Item><Gift /></Order></SearchOrdersResponse>",
                         form.Controls("XMLResponse").Text)
            ' Each element becomes a node named after it, its text becomes a child node, and an
            ' empty element is shown by its markup. The id attribute gets no node, so Order ends
            ' up with just two children.
            Dim root As TreeNode = CType(form.Controls("TreeView1"), TreeView).Nodes(0)
            Assert.Equal("SearchOrdersResponse", root.Text)
            Assert.Equal({"PartnerID", "Order"}, {root.Nodes(0).Text, root.Nodes(1).Text})
            Assert.Equal("p1", root.Nodes(0).Nodes(0).Text)
            Dim order As TreeNode = root.Nodes(1)
            Assert.Equal({"Item", "pen", "<Gift />"}, {order.Nodes(0).Text, order.Nodes(0).Nodes(0).Text, order.Nodes(1).Text})
            Assert.Equal(2, order.Nodes.Count)
        End Using
    End Sub

    <Fact>
    Public Sub FailedRepliesShowAMessageAndReleaseTheConnection()
        Dim listener As HttpListener = Listen()
        Dim served As Integer = 0
        ' Each of the three requests gets the plain text "Not XML", which cannot be loaded as XML,
        ' so every click ends in a failed reply.
        Dim service As Task = Task.Run(Sub()
                                           Do While served < 3
                                               Dim context As HttpListenerContext = listener.GetContext()
                                               served += 1
                                               Dim reply() As Byte = Text.Encoding.ASCII.GetBytes("Not XML")
                                               context.Response.ContentLength64 = reply.Length
                                               context.Response.OutputStream.Write(reply, 0, reply.Length)
                                               context.Response.Close()
                                           Loop
                                       End Sub)

        Using form As New Global.XMLTools.XMLTools()
            form.Show()
            CType(form.Controls("tmethodname"), ComboBox).SelectedIndex = 2
            form.Controls("tEndPoint").Text = listener.Prefixes.First()
            ' Replies that do not parse: a held connection would keep the third waiting.
            For reply As Integer = 1 To 3
                Assert.Equal(1, Click(form))
                ' Matching served to the loop count shows that each click's request reached the
                ' server before the click returned.
                Assert.Equal(reply, served)
            Next
            service.Wait()
            listener.Stop()

            ' A reply that the server cuts off within its first chunk.
            Dim port As New TcpListener(IPAddress.Loopback, 0)
            port.Start()
            form.Controls("tEndPoint").Text = "http://127.0.0.1:" & CType(port.LocalEndpoint, IPEndPoint).Port & "/xml/"
            Dim cutOff As Task = Task.Run(Sub()
                                              Using client As TcpClient = port.AcceptTcpClient()
                                                  Dim request As String = ""
                                                  Dim buffer(4095) As Byte
                                                  ' Reading stops only once the text ends with the
                                                  ' closing root tag. The cut-off reply therefore goes
                                                  ' out after the whole request body has arrived.
                                                  Do Until request.EndsWith("</SearchOrdersRequest>")
                                                      request &= Text.Encoding.ASCII.GetString(buffer, 0, client.GetStream().Read(buffer, 0, buffer.Length))
                                                  Loop
                                                  ' The chunk header announces hex 64, which is 100
                                                  ' bytes, but only the three bytes of "<R>" follow
                                                  ' before the Using block closes the connection.
                                                  Dim reply() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf &
                                                      "Transfer-Encoding: chunked" & vbCrLf & vbCrLf & "64" & vbCrLf & "<R>")
                                                  client.GetStream().Write(reply, 0, reply.Length)
                                              End Using
                                          End Sub)
            ' Even with the body cut off mid-chunk, the click returns and shows exactly one
            ' message box.
            Assert.Equal(1, Click(form))
            cutOff.Wait()
            port.Stop()
        End Using
    End Sub

End Class
