''' <summary>
''' Turns the typed text into a barcode through the Aztnet1 component and shows it in a box drawn
''' with the AZTW font, at a size picked from a list. Edits, size changes, the properties dialog and
''' the Encode button all go through doBarcode. doBarcode sets Caption, reads Barcode() and clears
''' the output when ErrorCode is above zero. Printing, copying and decoding all read barcode1.Text,
''' so they act on the last encoded result.
''' </summary>
Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Stays False until Form1_Load has filled the size list, so any doBarcode call before then
    ''' leaves the box's font alone.
    ''' </summary>
    Dim bUpdate As Boolean = False
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Add sizes to font data
        Dim TheSizes As New ArrayList
        ' Gives the strings 2, 4, 6, 8, 10, 12 and 14, seven sizes in steps of two.
        Dim iSize As Integer = 2
        While iSize <= 14
            TheSizes.Add(iSize.ToString)
            iSize += 2
        End While
        fontsizes.DataSource = TheSizes
        ' Index 5 is the sixth entry, "12", which becomes the starting size.
        fontsizes.SelectedIndex = 5
        bUpdate = True
        doBarcode()
    End Sub

    Private Sub data1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles data1.TextChanged
        doBarcode()
    End Sub

    Private Sub doBarcode()
        Aztnet1.Caption = data1.Text
        Aztnet1.ByteNumber = 0
        If bUpdate Then
            ' CSng turns the selected string, for example "12", into 12.0 points.
            Dim TheFont As New Font("AZTW", CSng(fontsizes.SelectedItem), FontStyle.Regular)
            Dim OldFont As Font = barcode1.Font
            barcode1.Font = TheFont
            ' The box keeps its font when the new one is equal; dispose whichever is left over.
            If barcode1.Font Is TheFont Then OldFont.Dispose() Else TheFont.Dispose()
        End If

        barcode1.Text = Aztnet1.Barcode()
        ' On an error both the barcode and any earlier decoded text are blanked, so no stale
        ' symbol is printed, copied or decoded.
        If Aztnet1.ErrorCode > 0 Then
            barcode1.Text = ""
            decoded.Text = ""
        End If
        status1.Text = Aztnet1.SecurityLevel.ToString()
    End Sub

    Private Sub properties_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles properties_button.Click
        Aztnet1.Properties()
        ' Writing the caption back raises TextChanged, which encodes once before the explicit call
        ' below.
        data1.Text = Aztnet1.Caption
        doBarcode()
    End Sub

    Private Sub fontsizes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fontsizes.SelectedIndexChanged
        bUpdate = True
        doBarcode()
    End Sub

    Private Sub print_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles print_button.Click
        Try
            PrintDocument1.Print()
        Catch exObj As Exception
            MessageBox.Show(exObj.ToString(), "An error occurred while printing")
            decoded.Text = ""
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim TheFont As New Font("AZTW", CSng(fontsizes.SelectedItem), FontStyle.Regular)
        Dim theBrush As SolidBrush = New SolidBrush(Color.Black)
        ' Document units are 1/300 inch, so the barcode is drawn 1/3 inch right and 1 inch down.
        e.Graphics.PageUnit = GraphicsUnit.Document
        e.Graphics.DrawString(barcode1.Text, TheFont, theBrush, 100, 300)
        TheFont.Dispose()
        theBrush.Dispose()
        ' Check for more pages
        e.HasMorePages = False
    End Sub

    Private Sub copy_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles copy_button.Click
        Clipboard.SetDataObject(barcode1.Text)
    End Sub

    Private Sub ButtonDecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDecode.Click
        ' Decodes the shown barcode, not data1, so the result reflects what would be printed or
        ' copied.
        decoded.Text = Aztnet1.BarDecode(barcode1.Text)
    End Sub

    Private Sub ButtonEncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEncode.Click
        doBarcode()
    End Sub
End Class
