<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XMLTools
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XMLTools))
        Me.Label1 = New System.Windows.Forms.Label
        Me.tPartnerID = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tPassword = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tPartnerKey = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.XMLRequest = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tmethodname = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.XMLResponse = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tEndPoint = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Partner ID"
        '
        'tPartnerID
        '
        Me.tPartnerID.Location = New System.Drawing.Point(124, 88)
        Me.tPartnerID.Name = "tPartnerID"
        Me.tPartnerID.Size = New System.Drawing.Size(337, 20)
        Me.tPartnerID.TabIndex = 1
        Me.tPartnerID.Tag = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Partner Password"
        '
        'tPassword
        '
        Me.tPassword.Location = New System.Drawing.Point(124, 125)
        Me.tPassword.Name = "tPassword"
        Me.tPassword.Size = New System.Drawing.Size(337, 20)
        Me.tPassword.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 159)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Partner Key"
        '
        'tPartnerKey
        '
        Me.tPartnerKey.Location = New System.Drawing.Point(124, 159)
        Me.tPartnerKey.Name = "tPartnerKey"
        Me.tPartnerKey.Size = New System.Drawing.Size(337, 20)
        Me.tPartnerKey.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 367)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Request Body"
        '
        'XMLRequest
        '
        Me.XMLRequest.Location = New System.Drawing.Point(124, 367)
        Me.XMLRequest.Multiline = True
        Me.XMLRequest.Name = "XMLRequest"
        Me.XMLRequest.Size = New System.Drawing.Size(337, 152)
        Me.XMLRequest.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(467, 370)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(138, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "(Optional for some requests)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 195)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Method"
        '
        'tmethodname
        '
        Me.tmethodname.FormattingEnabled = True
        Me.tmethodname.Items.AddRange(New Object() {"SearchProductsRequest", "SearchCustomersRequest", "SearchOrdersRequest", "GetProductDetailsRequest", "GetCustomerDetailsRequest", "GetOrderDetailsRequest", "NewProductsRequest", "NewCustomersRequest", "NewOrdersRequest", "AddProductRequest", "AddCustomerRequest", "UpdateProductRequest", "UpdateCustomerRequest", "UndoRequestRequest", "SetExportFlagRequest"})
        Me.tmethodname.Location = New System.Drawing.Point(124, 195)
        Me.tmethodname.Name = "tmethodname"
        Me.tmethodname.Size = New System.Drawing.Size(337, 21)
        Me.tmethodname.TabIndex = 10
        Me.tmethodname.Text = "Select a Method"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(240, 525)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "Call Method"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'XMLResponse
        '
        Me.XMLResponse.Location = New System.Drawing.Point(677, 43)
        Me.XMLResponse.Multiline = True
        Me.XMLResponse.Name = "XMLResponse"
        Me.XMLResponse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.XMLResponse.Size = New System.Drawing.Size(374, 269)
        Me.XMLResponse.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(674, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "XML Tools Response"
        '
        'tEndPoint
        '
        Me.tEndPoint.Location = New System.Drawing.Point(124, 233)
        Me.tEndPoint.Name = "tEndPoint"
        Me.tEndPoint.Size = New System.Drawing.Size(337, 20)
        Me.tEndPoint.TabIndex = 14
        Me.tEndPoint.Text = "http://"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 233)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "End Point"
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.SystemColors.Window
        Me.TreeView1.Location = New System.Drawing.Point(677, 370)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(374, 263)
        Me.TreeView1.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(677, 351)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Visual XML Diagram"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(124, 584)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 13)
        Me.Label10.TabIndex = 18
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Location = New System.Drawing.Point(124, 569)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox1.Size = New System.Drawing.Size(337, 96)
        Me.RichTextBox1.TabIndex = 19
        Me.RichTextBox1.Text = "Note: If you choose not to use the Request Body to filter your result sets the """ & _
            "Visual XML Diagram"" may take time to load. Please be patient while the diagram i" & _
            "s loading."
        '
        'RichTextBox2
        '
        Me.RichTextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox2.Location = New System.Drawing.Point(127, 43)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.ReadOnly = True
        Me.RichTextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RichTextBox2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox2.Size = New System.Drawing.Size(334, 29)
        Me.RichTextBox2.TabIndex = 20
        Me.RichTextBox2.Text = "To obtain a Partner ID, Password and Key, log into your ProductCart Control Panel" & _
            " and create a new partner."
        '
        'RichTextBox3
        '
        Me.RichTextBox3.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox3.Location = New System.Drawing.Point(124, 259)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.ReadOnly = True
        Me.RichTextBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RichTextBox3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox3.Size = New System.Drawing.Size(334, 73)
        Me.RichTextBox3.TabIndex = 21
        Me.RichTextBox3.Text = resources.GetString("RichTextBox3.Text")
        '
        'ProductCartXMLTools
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1098, 645)
        Me.Controls.Add(Me.RichTextBox3)
        Me.Controls.Add(Me.RichTextBox2)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tEndPoint)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.XMLResponse)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tmethodname)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.XMLRequest)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tPartnerKey)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tPassword)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tPartnerID)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ProductCartXMLTools"
        Me.Text = "ProductCart XML Tools Sample Client"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tPartnerID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tPartnerKey As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents XMLRequest As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tmethodname As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents XMLResponse As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tEndPoint As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox

End Class
