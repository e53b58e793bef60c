''' <summary>
''' Checks the editing side of frmMain: the status bar counts, how byte counts are formatted, the
''' font dialog, the clipboard buttons and the View menu. Each test opens a fresh window through
''' ShowMain after UiTest has reset the settings, drives it through controls or private members
''' reached by Run, and disposes it in Finally.
''' </summary>
Public Class EditorTests
    Inherits UiTest

    <Fact>
    Sub StatusBarCountsLinesCharactersBytesAndCaret()
        ' Set before the window is created, so its W count uses write encoding 4, which the config
        ' dialog test shows saving as UTF-16.
        ElveRix.My.MySettings.Default.WriteEncode = 4
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            Main.txtMain.Text = "ab" & vbLf & "жd"
            Main.txtMain.SelectionStart = 4
            ' The 10 write bytes are five characters at two bytes each in UTF-16, with no preamble
            ' counted. The read count of 6 is taken from the same text in the read encoding.
            Assert.Equal("2行 5文字 6バイト(R) 10バイト(W)", Main.stlStringInfo.Text)
            ' Caret index 4 falls right after ж, one character into the second line.
            Assert.Equal("( 2, 1)", Main.stlCursorInfo.Text)
        Finally
            Main.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' 1024 still shows plain bytes with a thousands separator, so the unit switches only above
    ''' 1024. 1536 / 1024 gives 1.5KB, 1048577 rounds to 1.0MB, and Integer.MaxValue / 1024³ rounds
    ''' to 2.0GB, each with one decimal.
    ''' </summary>
    <Theory>
    <InlineData(1024, "1,024バイト")>
    <InlineData(1536, "1.5KB")>
    <InlineData(1024 * 1024 + 1, "1.0MB")>
    <InlineData(Integer.MaxValue, "2.0GB")>
    Sub ByteCountsSwitchUnitsAboveEachThreshold(Value As Integer, Expected As String)
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            Assert.Equal(Expected, Run(Main, "FormatByteCount", Value))
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Sub DoubleClickOnTheFontLabelChangesTheFont()
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            Dim Chosen As New Font(FontFamily.GenericSerif, 14)
            ' The font dialog's modal form is answered the way a user pick would be: the chosen
            ' font is set on fdlFont and the dialog is accepted.
            WhenShown("DialogForm", Sub(Dialog)
                                        Main.fdlFont.Font = Chosen
                                        Dialog.DialogResult = DialogResult.OK
                                    End Sub)
            Run(Main.stlFont, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(Chosen, Main.txtMain.Font)
            Assert.Equal(Chosen, ElveRix.My.MySettings.Default.Font)
            ' The label shows the font name followed by the whole point size.
            Assert.Equal(Chosen.Name & " 14pt", Main.stlFont.Text)
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Sub CutCopyAndPasteGoThroughTheClipboardWithASelection()
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            Main.txtMain.Text = "hello world"
            ' Mono raises SelectionChanged for a selection made with the mouse, not for Select.
            Main.txtMain.Select(0, 5)
            Run(Main.txtMain, "OnSelectionChanged", EventArgs.Empty)
            ' Both buttons are enabled only while text is selected.
            Assert.True(Main.btnCut.Enabled And Main.btnCopy.Enabled)
            Main.btnCopy.PerformClick()
            Assert.Equal("hello", Clipboard.GetText())
            Main.txtMain.Select(5, 6)
            Run(Main.txtMain, "OnSelectionChanged", EventArgs.Empty)
            Main.btnCut.PerformClick()
            Assert.Equal("hello", Main.txtMain.Text)
            Assert.Equal(" world", Clipboard.GetText())
            ' The cut leaves no selection, and the buttons follow it without another
            ' SelectionChanged being raised.
            Assert.False(Main.btnCut.Enabled Or Main.btnCopy.Enabled)
            Main.txtMain.Select(0, 0)
            Main.btnPaste.PerformClick()
            ' Pasting with the caret at 0 puts the clipboard text in front of the remaining word.
            Assert.Equal(" worldhello", Main.txtMain.Text)
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Sub ViewMenuFollowsItsChecks()
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            ' Each click toggles its view. With default settings the toolbar and status bar start
            ' shown and wrap starts off, so one click each flips all three.
            Main.mniToolbar.PerformClick()
            Main.mniStatusbar.PerformClick()
            Main.mniWrap.PerformClick()
            Assert.False(Main.tlsMain.Visible Or Main.stsMain.Visible)
            Assert.True(Main.txtMain.WordWrap)
            Main.mniToolbar.PerformClick()
            Assert.True(Main.tlsMain.Visible)
        Finally
            Main.Dispose()
        End Try
    End Sub
End Class
