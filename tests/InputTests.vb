''' <summary>
''' Exercises the Cyrillic input mode by feeding characters through the text box's KeyPress handling
''' and checking the text and the mode label. Pairs such as sh, ss, ts, ch and y with a vowel become
''' single letters. A capital first key gives a capital letter, and a key that completes no pair
''' flushes the pending one and is handled again.
''' </summary>
Public Class InputTests
    Inherits UiTest

    ''' <summary>Types each key into the text box as its KeyPress event does.</summary>
    Private Shared Sub Type(Main As ElveRix.frmMain, Keys As String)
        For Each Key As Char In Keys
            Dim e As New KeyPressEventArgs(Key)
            Run(Main.txtMain, "OnKeyPress", e)
            ' A handler swallows a key by setting KeyChar to Chr(0). Any other value, possibly
            ' replaced, is inserted at the caret as the text box would insert it.
            If e.KeyChar <> Chr(0) Then Main.txtMain.SelectedText = e.KeyChar
        Next
    End Sub

    <Fact>
    Sub CyrillicModeTransliteratesTypedKeys()
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            Main.mniMode.PerformClick()
            Assert.NotNull(Main.stlMode.Image)
            ' The space after the pending t is consumed as it completes the letter, so no trailing
            ' space appears.
            Type(Main, "priivyet ")
            Assert.Equal("привет", Main.txtMain.Text)
        Finally
            Main.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' In "sa", s waits for a partner, but a cannot pair with it, so с is written and a is handled
    ''' again as а. "t i " shows a space completing each pending letter.
    ''' </summary>
    <Theory>
    <InlineData("shssts", "шщц")>
    <InlineData("chyayuyoyeyiii", "чяюёеыи")>
    <InlineData("SHSsTSChYaYAYoYU", "ШЩЦЧЯЯЁЮ")>
    <InlineData("sa", "са")>
    <InlineData("yA", "ьА")>
    <InlineData("t i ", "тй")>
    <InlineData("ca", "а")>
    <InlineData("x1,", "ъ1,")>
    Sub PairsPendingKeysAndReprocessesTheRest(Keys As String, Expected As String)
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            Main.mniMode.PerformClick()
            Type(Main, Keys)
            Assert.Equal(Expected, Main.txtMain.Text)
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Sub PendingKeyIsShownAndDroppedWhenTheModeGoesOff()
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            Run(Main.stlMode, "OnDoubleClick", EventArgs.Empty)
            Type(Main, "s")
            ' The pending key is shown in the mode label, not in the text.
            Assert.Equal("s", Main.stlMode.Text)
            Assert.Equal("", Main.txtMain.Text)
            Main.mniMode.PerformClick()
            ' Turning the mode off drops the pending key, so later keys pass through unchanged.
            Assert.Equal("", Main.stlMode.Text)
            Assert.Null(Main.stlMode.Image)
            Type(Main, "ha")
            Assert.Equal("ha", Main.txtMain.Text)
        Finally
            Main.Dispose()
        End Try
    End Sub
End Class
