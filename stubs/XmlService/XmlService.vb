' Stand-in for the store's XML service, which can't be had here. It answers each posted request
' with the request's root renamed from ...Request to ...Response, holding the request's child
' elements but PartnerPassword and PartnerKey. It holds no store data and checks no credentials.
' Usage: mono XmlService.exe http://127.0.0.1:8080/xml/
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml

Public Module XmlService

    Sub Main(ByVal args() As String)
        Dim listener As New HttpListener()
        listener.Prefixes.Add(args(0))
        listener.Start()
        Console.WriteLine("Listening on " & args(0))
        Do
            Reply(listener.GetContext())
        Loop
    End Sub

    ' Reads the posted request and writes its reply.
    Public Sub Reply(ByVal context As HttpListenerContext)
        Dim request As New XmlDocument()
        Dim text As String
        Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
            text = reader.ReadToEnd()
        End Using

        Try
            request.LoadXml(text)
            Dim name As String = request.DocumentElement.Name
            If name.EndsWith("Request") Then name = name.Substring(0, name.Length - 7) & "Response"
            Dim response As New XmlDocument()
            Dim root As XmlElement = response.CreateElement(name)
            For Each child As XmlNode In request.DocumentElement.ChildNodes
                If child.NodeType = XmlNodeType.Element AndAlso child.Name <> "PartnerPassword" AndAlso child.Name <> "PartnerKey" Then
                    root.AppendChild(response.ImportNode(child, True))
                End If
            Next
            context.Response.ContentType = "text/xml"
            text = "<?xml version=""1.0""?>" & root.OuterXml
        Catch ex As XmlException
            context.Response.StatusCode = 400
            context.Response.ContentType = "text/plain"
            text = ex.Message
        End Try

        Dim bytes() As Byte = New UTF8Encoding(False).GetBytes(text)
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

End Module
