Imports System.Net
Imports System.Net.Sockets
Imports System.Threading.Tasks
Imports System.Windows.Forms
Imports Xunit

Public Class CallMethodTest

    <Fact>
    Public Sub CallMethodShowsTheReplyAndItsTree()
        Dim port As New TcpListener(IPAddress.Loopback, 0)
        port.Start()
        Dim endPoint As String = "http://127.0.0.1:" & CType(port.LocalEndpoint, IPEndPoint).Port & "/xml/"
        port.Stop()
        Dim listener As New HttpListener()
        listener.Prefixes.Add(endPoint)
        listener.Start()
        Dim service As Task = Task.Run(Sub() XmlService.XmlService.Reply(listener.GetContext()))

        Using form As New Global.XMLTools.XMLTools()
            form.Show()
            form.Controls("tPartnerID").Text = "p1"
            form.Controls("tPassword").Text = "secret"
            form.Controls("tPartnerKey").Text = "k1"
            CType(form.Controls("tmethodname"), ComboBox).SelectedIndex = 2
            form.Controls("XMLRequest").Text = "<Order><Item>pen</Item><Gift/></Order>"
            form.Controls("tEndPoint").Text = endPoint
            CType(form.Controls("Button1"), Button).PerformClick()
            service.Wait()
            listener.Stop()

            Assert.Equal("<?xml version=""1.0""?><SearchOrdersResponse><PartnerID>p1</PartnerID>" &
                         "<Order><Item>pen</Item><Gift /></Order></SearchOrdersResponse>",
                         form.Controls("XMLResponse").Text)
            Dim root As TreeNode = CType(form.Controls("TreeView1"), TreeView).Nodes(0)
            Assert.Equal("SearchOrdersResponse", root.Text)
            Assert.Equal({"PartnerID", "Order"}, {root.Nodes(0).Text, root.Nodes(1).Text})
            Assert.Equal("p1", root.Nodes(0).Nodes(0).Text)
            Dim order As TreeNode = root.Nodes(1)
            Assert.Equal({"Item", "pen", "<Gift />"}, {order.Nodes(0).Text, order.Nodes(0).Nodes(0).Text, order.Nodes(1).Text})
            Assert.Equal(2, order.Nodes.Count)
        End Using
    End Sub

End Class
