Imports System.Drawing.Printing
Imports System.Text

Public Class DialogTests
    Inherits UiTest

    ''' <summary>
    ''' Queues the answer before the dialog opens, because the modal loop blocks the caller until it
    ''' closes. The write-encoding list must first show the saved setting. Then both lists are
    ''' changed and OK or Cancel is clicked.
    ''' </summary>
    Private Shared Sub AnswerConfig(WriteEncode As Integer, BreakCode As Integer, Accept As Boolean)
        WhenShown("frmConfig", Sub(Dialog)
                                   Dim Config As ElveRix.frmConfig = Dialog
                                   Assert.Equal(ElveRix.My.MySettings.Default.WriteEncode, Config.cmbWriteEncode.SelectedIndex)
                                   Config.cmbWriteEncode.SelectedIndex = WriteEncode
                                   Config.cmbBreakCode.SelectedIndex = BreakCode
                                   If Accept Then Config.btnOK.PerformClick() Else Config.btnCancel.PerformClick()
                               End Sub)
    End Sub

    <Fact>
    Sub ConfigDialogChangesHowFilesAreSaved()
        Dim Path As String = TempFile(Encoding.ASCII.GetBytes("a" & vbLf & "b"))
        Dim Main As ElveRix.frmMain = ShowMain(Path)
        Try
            ' Write encoding 4 with break code 1 is expected to save UTF-16 little-endian with its
            ' preamble and CR breaks, as the assertion below checks byte for byte.
            AnswerConfig(4, 1, True)
            Main.btnConfig.PerformClick()
            Main.btnSave.PerformClick()
            Assert.Equal(Encoding.Unicode.GetPreamble().Concat(Encoding.Unicode.GetBytes("a" & vbCr & "b")), IO.File.ReadAllBytes(Path))
            ' Cancelling the dialog opened from the menu must leave the settings from the accepted
            ' dialog untouched.
            AnswerConfig(2, 2, False)
            Main.mniConfig.PerformClick()
            Assert.Equal(4, ElveRix.My.MySettings.Default.WriteEncode)
            Assert.Equal(1, ElveRix.My.MySettings.Default.BreakCode)
        Finally
            Main.Dispose()
        End Try
    End Sub

    Private Shared Function PrintedPages(Main As ElveRix.frmMain) As PreviewPageInfo()
        ' PreviewPrintController renders each page to an image instead of a printer, so the pages
        ' can be counted and inspected.
        Dim Pages As New PreviewPrintController()
        Main.pdcDoc.PrintController = Pages
        Main.pdcDoc.Print()
        Return Pages.GetPreviewPageInfo()
    End Function

    Private Shared Function HasInk(Page As Image) As Boolean
        Dim Picture As New Bitmap(Page)
        ' Sampling every second pixel in both directions keeps the scan short. Any pixel darker
        ' than half brightness counts as printed text.
        For x As Integer = 0 To Picture.Width - 1 Step 2
            For y As Integer = 0 To Picture.Height - 1 Step 2
                If Picture.GetPixel(x, y).GetBrightness() < 0.5 Then Return True
            Next
        Next
        Return False
    End Function

    <Fact>
    Sub PrintingCoversAllTheTextOverAsManyPagesAsItNeeds()
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            ' Even an empty document prints exactly one page.
            Assert.Single(PrintedPages(Main))
            ' 150 lines of more than 200 characters each cannot fit on one page, so the text has
            ' to flow onto further pages.
            Main.txtMain.Text = String.Join(vbLf, Enumerable.Range(1, 150).Select(Function(i) "line " & i & " " & New String("x"c, 200)))
            Dim Pages() As PreviewPageInfo = PrintedPages(Main)
            Assert.True(Pages.Length > 1)
            Assert.All(Pages, Sub(Page) Assert.True(HasInk(Page.Image)))
            ' A second print is expected to give the same page count, so no paging position may
            ' carry over from the previous print.
            Assert.Equal(Pages.Length, PrintedPages(Main).Length)
        Finally
            Main.Dispose()
        End Try
    End Sub
End Class
