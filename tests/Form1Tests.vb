Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Xunit

' One test a job of Form1, driven through its controls, with the component InitializeComponent made.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test works on a fresh Form1.
    ''' </summary>
    Private ReadOnly form As New Form1
    ''' <summary>
    ''' A Windows Forms timer ticks only while a message loop runs, so it fires inside the loop of a
    ''' modal dialog that a clicked button opens.
    ''' </summary>
    Private ReadOnly dialogWatch As New Timer With {.Interval = 200}

    Public Sub New()
        form.Show()
        ' Pumps pending messages so the work Form1 does on showing is finished before any
        ' assertion.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dialogWatch.Dispose()
        form.Dispose()
    End Sub

    ' Runs handle on the first modal window that opens, so no test waits on one.
    Private Sub WhenADialogOpens(ByVal handle As Action(Of Form))
        ' Each call adds another handler, so each test should call this at most once.
        AddHandler dialogWatch.Tick,
            Sub()
                ' Stopping the timer before calling handle keeps a second tick from handling the
                ' same dialog again.
                For Each open As Form In Application.OpenForms
                    If open.Modal Then
                        dialogWatch.Stop()
                        handle(open)
                        Return
                    End If
                Next
            End Sub
        dialogWatch.Start()
    End Sub

    <Fact>
    Public Sub StartFillsTheSizesAndShowsTheSymbolOfTheData()
        Assert.Equal(New Object() {"2", "4", "6", "8", "10", "12", "14"}, form.fontsizes.Items.Cast(Of Object)())
        Assert.Equal("12", form.fontsizes.SelectedItem)
        ' Decoding the shown text with the form's own component checks that the start-up symbol
        ' holds the start-up data.
        Assert.Equal("AZTEC 2D Barcode", form.Aztnet1.BarDecode(form.barcode1.Text))
        Assert.Equal(form.Aztnet1.SecurityLevel.ToString(), form.status1.Text)
    End Sub

    <Fact>
    Public Sub EncodeShowsTheSymbolAndClearsTheOutputsWhenTheDataCannotBeEncoded()
        form.data1.Text = "Typed"
        Assert.Equal("Typed", form.Aztnet1.BarDecode(form.barcode1.Text))
        ' Clearing the text first proves that the Encode click is what redraws it.
        form.barcode1.Text = ""
        form.ButtonEncode.PerformClick()
        Assert.Equal("Typed", form.Aztnet1.BarDecode(form.barcode1.Text))

        ' Barcode refuses empty data before encoding, and 5000 characters are too many for a
        ' symbol.
        For Each unencodable As String In {"", New String("x"c, 5000)}
            form.decoded.Text = "stale"
            form.data1.Text = unencodable
            ' No button is clicked, so changing data1 alone must re-encode.
            Assert.True(form.Aztnet1.ErrorCode > 0)
            Assert.Equal("", form.barcode1.Text)
            Assert.Equal("", form.decoded.Text)
        Next
    End Sub

    <Fact>
    Public Sub ChoosingAFontHeightSetsTheBarcodeFont()
        ' Index 1 is the item "4", hence 4 points.
        form.fontsizes.SelectedIndex = 1
        Assert.Equal(4.0F, form.barcode1.Font.SizeInPoints)
        Assert.Equal("AZTW", form.barcode1.Font.OriginalFontName)
    End Sub

    <Fact>
    Public Sub PropertiesEditedInTheDialogAreEncodedOnceItCloses()
        WhenADialogOpens(
            Sub(dialog)
                ' SelectedObject is an Object, so these assignments are late-bound.
                Dim edited As Object = dialog.Controls.OfType(Of PropertyGrid)().Single().SelectedObject
                edited.Caption = "Set in the dialog"
                edited.SecurityLevel = 50
                dialog.AcceptButton.PerformClick()
            End Sub)
        ' PerformClick returns only after the timer handler has closed the dialog.
        form.properties_button.PerformClick()
        Assert.Equal("Set in the dialog", form.data1.Text)
        Assert.Equal("Set in the dialog", form.Aztnet1.BarDecode(form.barcode1.Text))
        Assert.Equal("50", form.status1.Text)
    End Sub

    <Fact>
    Public Sub CopyPutsTheBarcodeOnTheClipboard()
        form.copy_button.PerformClick()
        Assert.NotEqual("", form.barcode1.Text)
        Assert.Equal(form.barcode1.Text, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub PrintDrawsTheBarcodeOnThePage()
        Dim preview As New PreviewPrintController
        form.PrintDocument1.PrintController = preview
        ' Closes any modal window so that printing cannot wait on one.
        WhenADialogOpens(Sub(failure) failure.Close())
        form.print_button.PerformClick()
        Dim page As Bitmap = preview.GetPreviewPageInfo().Single().Image
        Dim dark As Boolean = False
        For x As Integer = 0 To page.Width - 1
            For y As Integer = 0 To page.Height - 1
                ' Any pixel with brightness under 0.5 counts as printed.
                dark = dark OrElse page.GetPixel(x, y).GetBrightness() < 0.5
            Next
        Next
        Assert.True(dark)
    End Sub

    <Fact>
    Public Sub DecodeGivesBackTheTypedTextUnchanged()
        ' The line break, accents, snowman and CJK characters take several bytes each in UTF-8.
        form.data1.Text = "Line one" & vbCrLf & "Grüße, ☃ 日本"
        form.ButtonDecode.PerformClick()
        Assert.Equal(form.data1.Text, form.decoded.Text)
        Assert.Contains("日本", form.decoded.Text)
    End Sub
End Class
