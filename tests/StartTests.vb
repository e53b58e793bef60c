''' <summary>
''' Checks the title, the zero counts in the status bar and the font label of a window opened with
''' default settings and no file.
''' </summary>
Public Class StartTests
    Inherits UiTest

    <Fact>
    Sub StartsWithTitleAndStatus()
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            Assert.Equal("ElveRix", Main.Text)
            Assert.Equal("0行 0文字 0バイト(R) 0バイト(W)", Main.stlStringInfo.Text)
            Assert.Equal(Main.txtMain.Font.Name & " 9pt", Main.stlFont.Text)
        Finally
            Main.Dispose()
        End Try
    End Sub
End Class
