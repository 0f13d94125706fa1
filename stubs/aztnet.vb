' Stand-in for the aztnet barcode component, which can't be had: only the members that testv's
' Form1 uses. It hands the Aztec work on to ZXing.Net, and shows a symbol as text, one line per two
' rows of modules, in block characters that the font standing in for the missing AZTW font draws.
Imports System.ComponentModel
Imports System.Text
Imports System.Windows.Forms
Imports Aztec = ZXing.Aztec.Internal
Imports ZXing.Common

Public Class aztnet
    Inherits Component

    Public Enum bCode
        UNDEFINED
    End Enum

    ' A cell's upper module dark, its lower one, both, neither (U+2800 has the width of the others).
    Private Const Upper As Char = ChrW(&H2580), Lower As Char = ChrW(&H2584), Both As Char = ChrW(&H2588), Blank As Char = ChrW(&H2800)
    ' The detector finds no symbol at one pixel a module: pixels a module, and modules of light margin.
    Private Const Scale As Integer = 4, Margin As Integer = 4

    Public Property AzFlag As Boolean
    Public Property AzMenu As Boolean
    Public Property AzRvideo As Boolean
    Public Property ByteNumber As Integer
    Public Property Caption As String = ""
    Public Property CodeType As bCode
    Public Property ErrorCode As Integer
    Public Property Flag As Boolean
    ''' <summary>Least error-correction percentage; 0 takes the encoder's default.</summary>
    Public Property SecurityLevel As Integer
    Public Property StartMode As Integer
    Public Property Status As String = ""
    Public Property String2 As String = ""

    Public Sub New(ByVal container As IContainer)
        MyBase.New()
        container.Add(Me)
    End Sub

    ''' <summary>Encodes Caption as an Aztec symbol and returns it as text; "" with ErrorCode 1 when it can't.</summary>
    Public Function Barcode() As String
        ' With the ECI mark for UTF-8 the encoder would make a symbol of empty data too.
        If Caption = "" Then Return Failed("No data to encode")
        Dim symbol As BitMatrix
        Try
            symbol = Aztec.Encoder.encode(Caption, If(SecurityLevel > 0, SecurityLevel, Aztec.Encoder.DEFAULT_EC_PERCENT), 0, Encoding.UTF8).Matrix
        Catch ex As ArgumentException
            Return Failed(ex.Message)
        End Try
        Dim text As New StringBuilder
        For y As Integer = 0 To symbol.Height - 1 Step 2
            For x As Integer = 0 To symbol.Width - 1
                Dim lowerDark As Boolean = y + 1 < symbol.Height AndAlso symbol(x, y + 1)
                text.Append(If(symbol(x, y), If(lowerDark, Both, Upper), If(lowerDark, Lower, Blank)))
            Next
            text.AppendLine()
        Next
        Return Succeeded(text.ToString())
    End Function

    ''' <summary>Turns text made by Barcode back into modules and decodes them; "" with ErrorCode 1 when it holds no symbol.</summary>
    Public Function BarDecode(ByVal text As String) As String
        Dim lines As String() = text.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        Dim width As Integer = 0
        For Each line As String In lines
            width = Math.Max(width, line.Length)
        Next
        Dim image As New BitMatrix((width + 2 * Margin) * Scale, (2 * lines.Length + 2 * Margin) * Scale)
        For y As Integer = 0 To lines.Length - 1
            For x As Integer = 0 To lines(y).Length - 1
                Dim c As Char = lines(y)(x)
                If c = Upper OrElse c = Both Then image.setRegion((x + Margin) * Scale, (2 * y + Margin) * Scale, Scale, Scale)
                If c = Lower OrElse c = Both Then image.setRegion((x + Margin) * Scale, (2 * y + 1 + Margin) * Scale, Scale, Scale)
            Next
        Next
        Dim found As Aztec.AztecDetectorResult = New Aztec.Detector(image).detect()
        Dim result As DecoderResult = If(found Is Nothing, Nothing, New Aztec.Decoder().decode(found))
        If result Is Nothing Then Return Failed("No readable Aztec symbol")
        Return Succeeded(result.Text)
    End Function

    ''' <summary>Lets the user edit these settings in a modal dialog that closes with OK.</summary>
    Public Sub Properties()
        Using dialog As New Form With {.Text = "aztnet Properties", .Width = 360, .Height = 420}
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
            dialog.Controls.Add(New PropertyGrid With {.SelectedObject = Me, .Dock = DockStyle.Fill})
            dialog.Controls.Add(ok)
            dialog.AcceptButton = ok
            dialog.ShowDialog()
        End Using
    End Sub

    Private Function Succeeded(ByVal output As String) As String
        ErrorCode = 0
        Status = ""
        Return output
    End Function

    Private Function Failed(ByVal reason As String) As String
        ErrorCode = 1
        Status = reason
        Return ""
    End Function
End Class
