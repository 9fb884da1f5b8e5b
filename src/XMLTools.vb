Imports System.IO
Imports System.Text
Imports System.Net
Imports System.Xml

Public Class XMLTools
    '
    ' This sample is provided as a guide to integrating with ProductCart's XML User Interface (XML UI) and is not
    ' meant as a finished application.
    ' For more information on ProductCart XML commands please visit the documentation StoreAdmin\XMLCommands.asp
    '

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Location of the XML service.
        Dim sXMLServiceUrl As String
        Dim req As WebRequest
        Dim reader As StreamReader
        Dim writer As StreamWriter
        Dim datastream As Stream
        Dim resp As WebResponse
        Dim methodname As String
        Dim requestbody As String
        Dim pw As String
        Dim pk As String
        Dim partnerid As String
        Dim strXMLData As String
        Dim input As String

        sXMLServiceUrl = tEndPoint.Text

        If sXMLServiceUrl = "" Then
            MessageBox.Show("You must enter a valid EndPoint")

        Else
            Try
                req = WebRequest.Create(sXMLServiceUrl)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try

            ' Format the request headers, including method and content type.
            With req
                .Method = "POST"
                .ContentType = "application/x-www-form-urlencoded"
                .Headers.Add("XML-Agent", "ProductCart XML Partner")
            End With


            ' Format the data to be posted (Add the password and partner key).
            partnerid = tPartnerID.Text
            pw = tPassword.Text
            pk = tPartnerKey.Text
            methodname = tmethodname.Text
            requestbody = XMLRequest.Text

            ' Include your request body in the posted data.
            strXMLData = "<?xml version=" & ControlChars.Quote & "1.0" & ControlChars.Quote & " ?>"
            strXMLData = strXMLData & "<" & methodname & ">"
            strXMLData = strXMLData & "<PartnerID>" & System.Security.SecurityElement.Escape(partnerid) & "</PartnerID>"
            strXMLData = strXMLData & "<PartnerPassword>" & System.Security.SecurityElement.Escape(pw) & "</PartnerPassword>"
            strXMLData = strXMLData & "<PartnerKey>" & System.Security.SecurityElement.Escape(pk) & "</PartnerKey>"
            ' The request body is appended as is and must be well-formed child elements of the
            ' root.
            strXMLData = strXMLData & requestbody
            strXMLData = strXMLData & "</" & methodname & ">"

            ' Send the request to the XML Interface.
            Try
                datastream = req.GetRequestStream()
                writer = New StreamWriter(datastream)
                writer.Write(strXMLData)
                writer.Flush()
                writer.Close()
                datastream.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try

            ' Obtain and parse the output stream and extract the response.
            Try
                resp = req.GetResponse()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try

            Try
                datastream = resp.GetResponseStream()
                ' The reply is decoded as UTF-8, the default encoding of XML.
                reader = New StreamReader(datastream, Encoding.UTF8)
                input = reader.ReadToEnd()
                ' Echo the Raw response.
                XMLResponse.Text = input

                ' NUL, CR and LF are stripped, and the XML declaration is removed whatever its
                ' attributes; quotes stay, as attribute values need them.
                input = Replace(input, vbNullChar, "")
                input = Replace(input, vbCr, "")
                input = Replace(input, vbLf, "")
                input = System.Text.RegularExpressions.Regex.Replace(input, "^<\?xml\s[^>]*\?>", "")

                input = Replace(input, vbCrLf, "")
                input = Replace(input, vbCr, "")


                ' This only matches a declaration written without quotes.
                input = Replace(input, "<?xml version=1.0?>", "")


                Try


                    Dim mDoc As XmlDataDocument = New XmlDataDocument()
                    ' With no resolver, LoadXml does not fetch external DTDs or entities named in
                    ' the reply.
                    mDoc.XmlResolver = Nothing

                    mDoc.LoadXml(input)

                    TreeView1.Nodes.Clear()
                    TreeView1.Nodes.Add(New TreeNode(mDoc.DocumentElement.Name))

                    Dim tNode As TreeNode
                    ' Node 0 is the root added just above, after Clear emptied the tree.
                    tNode = TreeView1.Nodes(0)

                    AddNode(mDoc.DocumentElement, tNode)
                    TreeView1.ExpandAll()
                Catch xmle As XmlException
                    resp.Close()
                    MessageBox.Show(xmle.Message)
                    Exit Sub
                End Try


                reader.Close()
                datastream.Close()
                resp.Close()
            Catch ex As Exception
                resp.Close()
                If TypeOf ex Is WebException AndAlso CType(ex, WebException).Status = WebExceptionStatus.Timeout Then
                    MessageBox.Show("Web request timed out")
                    Exit Sub
                End If
                MessageBox.Show("There was some exception: " & ex.Message)
                Exit Sub
            End Try
        End If

    End Sub

    ''' <summary>
    ''' This recursively mirrors the XML children under inTreeNode, so recursion depth equals the
    ''' nesting depth of the reply.
    ''' </summary>
    Private Sub AddNode(ByRef inXmlNode As XmlNode, ByRef inTreeNode As TreeNode)

        Dim xNodeList As XmlNodeList
        Dim xNode As XmlNode
        Dim tNode As TreeNode
        If inXmlNode.HasChildNodes Then
            xNodeList = inXmlNode.ChildNodes
            For x As Integer = 0 To xNodeList.Count - 1

                xNode = inXmlNode.ChildNodes.Item(x)
                inTreeNode.Nodes.Add(New TreeNode(xNode.Name))
                ' This index lookup relies on inTreeNode being empty on entry, so child x is
                ' always the node just added.
                tNode = inTreeNode.Nodes(x)
                AddNode(xNode, tNode)
            Next
        Else

            ' Leaves, such as text or empty elements, show their trimmed markup or text in place
            ' of their node name.
            inTreeNode.Text = inXmlNode.OuterXml.Trim

        End If
    End Sub
End Class
