Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents data1 As System.Windows.Forms.TextBox
    Friend WithEvents properties_button As System.Windows.Forms.Button
    Friend WithEvents status1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents copy_button As System.Windows.Forms.Button
    Friend WithEvents print_button As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents fontsizes As System.Windows.Forms.ComboBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Aztnet1 As aztnet.aztnet
    Friend WithEvents decoded As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonDecode As System.Windows.Forms.Button
    Friend WithEvents ButtonEncode As System.Windows.Forms.Button
    Friend WithEvents barcode1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.data1 = New System.Windows.Forms.TextBox
        Me.properties_button = New System.Windows.Forms.Button
        Me.status1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.copy_button = New System.Windows.Forms.Button
        Me.print_button = New System.Windows.Forms.Button
        Me.fontsizes = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.Aztnet1 = New aztnet.aztnet(Me.components)
        Me.decoded = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonDecode = New System.Windows.Forms.Button
        Me.ButtonEncode = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.barcode1 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Data"
        '
        'data1
        '
        Me.data1.AcceptsReturn = True
        Me.data1.AcceptsTab = True
        Me.data1.Location = New System.Drawing.Point(16, 32)
        Me.data1.Multiline = True
        Me.data1.Name = "data1"
        Me.data1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.data1.Size = New System.Drawing.Size(408, 56)
        Me.data1.TabIndex = 1
        Me.data1.Text = "AZTEC 2D Barcode"
        '
        'properties_button
        '
        Me.properties_button.Location = New System.Drawing.Point(464, 104)
        Me.properties_button.Name = "properties_button"
        Me.properties_button.Size = New System.Drawing.Size(88, 24)
        Me.properties_button.TabIndex = 3
        Me.properties_button.Text = "Properties"
        '
        'status1
        '
        Me.status1.Location = New System.Drawing.Point(80, 440)
        Me.status1.Name = "status1"
        Me.status1.Size = New System.Drawing.Size(344, 20)
        Me.status1.TabIndex = 4
        Me.status1.Text = "Ready"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 440)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Status"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'copy_button
        '
        Me.copy_button.Location = New System.Drawing.Point(432, 224)
        Me.copy_button.Name = "copy_button"
        Me.copy_button.Size = New System.Drawing.Size(88, 24)
        Me.copy_button.TabIndex = 6
        Me.copy_button.Text = "Copy"
        '
        'print_button
        '
        Me.print_button.Location = New System.Drawing.Point(432, 264)
        Me.print_button.Name = "print_button"
        Me.print_button.Size = New System.Drawing.Size(88, 24)
        Me.print_button.TabIndex = 7
        Me.print_button.Text = "Print"
        '
        'fontsizes
        '
        Me.fontsizes.Location = New System.Drawing.Point(464, 64)
        Me.fontsizes.Name = "fontsizes"
        Me.fontsizes.Size = New System.Drawing.Size(88, 21)
        Me.fontsizes.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(456, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Font height"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Aztnet1
        '
        Me.Aztnet1.AzFlag = False
        Me.Aztnet1.AzMenu = False
        Me.Aztnet1.AzRvideo = False
        Me.Aztnet1.ByteNumber = 0
        Me.Aztnet1.Caption = "AZTEC 2D Barcode"
        Me.Aztnet1.CodeType = aztnet.aztnet.bCode.UNDEFINED
        Me.Aztnet1.ErrorCode = 0
        Me.Aztnet1.Flag = False
        Me.Aztnet1.SecurityLevel = 0
        Me.Aztnet1.StartMode = 0
        Me.Aztnet1.Status = ""
        Me.Aztnet1.String2 = ""
        '
        'decoded
        '
        Me.decoded.Location = New System.Drawing.Point(16, 360)
        Me.decoded.Multiline = True
        Me.decoded.Name = "decoded"
        Me.decoded.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.decoded.Size = New System.Drawing.Size(408, 64)
        Me.decoded.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 336)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Decoded data"
        '
        'ButtonDecode
        '
        Me.ButtonDecode.Location = New System.Drawing.Point(456, 384)
        Me.ButtonDecode.Name = "ButtonDecode"
        Me.ButtonDecode.Size = New System.Drawing.Size(96, 24)
        Me.ButtonDecode.TabIndex = 12
        Me.ButtonDecode.Text = "Decode"
        '
        'ButtonEncode
        '
        Me.ButtonEncode.Location = New System.Drawing.Point(432, 176)
        Me.ButtonEncode.Name = "ButtonEncode"
        Me.ButtonEncode.Size = New System.Drawing.Size(88, 24)
        Me.ButtonEncode.TabIndex = 13
        Me.ButtonEncode.Text = "Encode"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(168, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(368, 16)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Testware versions generate scrambled barcodes"
        '
        'barcode1
        '
        Me.barcode1.Font = New System.Drawing.Font("AZTW", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barcode1.Location = New System.Drawing.Point(19, 103)
        Me.barcode1.Multiline = True
        Me.barcode1.Name = "barcode1"
        Me.barcode1.Size = New System.Drawing.Size(404, 223)
        Me.barcode1.TabIndex = 15
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(624, 469)
        Me.Controls.Add(Me.barcode1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ButtonEncode)
        Me.Controls.Add(Me.ButtonDecode)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.decoded)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.fontsizes)
        Me.Controls.Add(Me.print_button)
        Me.Controls.Add(Me.copy_button)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.status1)
        Me.Controls.Add(Me.data1)
        Me.Controls.Add(Me.properties_button)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
