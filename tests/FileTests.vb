Imports System.Text

Public Class FileTests
    Inherits UiTest

    Private Shared ReadOnly ShiftJis As Encoding = Encoding.GetEncoding("Shift_JIS")

    <Fact>
    Sub NewClearsTextFileAndDirtyMark()
        Dim Path As String = TempFile(Encoding.ASCII.GetBytes("abc"))
        Dim Main As ElveRix.frmMain = ShowMain(Path)
        Try
            Main.btnNew.PerformClick()
            Assert.Equal("", Main.txtMain.Text)
            ' After New, CurrentFile is an empty string, not Nothing.
            Assert.Equal("", Field(Main, "CurrentFile"))
            Assert.False(Field(Main, "IsDirty"))
            Assert.Equal("ElveRix", Main.Text)
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Sub OpenFromCommandLineReadsWithReadEncodeAndSkipsMissingFiles()
        ' These Shift_JIS bytes come back as the same text only if read encoding 1 decodes
        ' Shift_JIS.
        Dim Path As String = TempFile(ShiftJis.GetBytes("日本語"))
        ElveRix.My.MySettings.Default.ReadEncode = 1
        ' The missing path comes first and must be skipped without a message box. No answer is
        ' queued here, so a box would block the test.
        Dim Main As ElveRix.frmMain = ShowMain("/no/such/file.txt", Path)
        Try
            Assert.Equal("日本語", Main.txtMain.Text)
            Assert.Equal(IO.Path.GetFileName(Path) & " - ElveRix", Main.Text)
            ' Opening a file puts it at the front of the recent list.
            Assert.Equal(Path, CType(Field(Main, "RecentFiles"), String())(0))
            ' LoadText reports a failed load by returning False.
            Assert.False(Run(Main, "LoadText", "/no/such/file.txt"))
            Dim Locked As String = TempFile(Encoding.ASCII.GetBytes("locked"))
            ' FileShare.None makes any other open fail while the lock is held. The error box this
            ' raises is answered with OK.
            Using Lock As New IO.FileStream(Locked, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                AnswerMessage(DialogResult.OK)
                Assert.False(Run(Main, "LoadText", Locked))
            End Using
            ' Failed loads leave the current file as it was.
            Assert.Equal(Path, Field(Main, "CurrentFile"))
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Sub OpenByDroppingAFile()
        Dim Path As String = TempFile(Encoding.ASCII.GetBytes("dropped"))
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            ' The drop list holds a missing path ahead of a real file, and the test expects the
            ' real file to load.
            Dim Data As New DataObject(DataFormats.FileDrop, New String() {"/no/such/file.txt", Path})
            Main.txtMain.AppendText("edit")
            ' The appended text makes the document dirty, so the drop first asks about unsaved
            ' changes. Cancel keeps the edit and No discards it.
            AnswerMessage(DialogResult.Cancel)
            Run(Main, "txtMain_DragDrop", Main.txtMain, New DragEventArgs(Data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            Assert.Equal("edit", Main.txtMain.Text)
            AnswerMessage(DialogResult.No)
            Run(Main, "txtMain_DragDrop", Main.txtMain, New DragEventArgs(Data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            Assert.Equal("dropped", Main.txtMain.Text)
            Assert.Equal(IO.Path.GetFileName(Path) & " - ElveRix", Main.Text)
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Sub SaveKeepsCrLfTextByteForByte()
        Dim Original() As Byte = Encoding.ASCII.GetBytes("one" & vbCrLf & "two" & vbCrLf)
        Dim Path As String = TempFile(Original)
        ElveRix.My.MySettings.Default.ReadEncode = 2
        ElveRix.My.MySettings.Default.WriteEncode = 2
        Dim Main As ElveRix.frmMain = ShowMain(Path)
        Try
            ' Loading turns each CRLF into LF in the text box, so saving with these settings has
            ' to write the CR back to match the original bytes.
            Assert.Equal("one" & vbLf & "two" & vbLf, Main.txtMain.Text)
            Main.btnSave.PerformClick()
            Assert.Equal(Original, IO.File.ReadAllBytes(Path))
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Sub SaveUsesWriteEncodeAndBreakCodeAndClearsDirtyMark()
        ' The file holds a lone CR as its line break.
        Dim Path As String = TempFile(Encoding.ASCII.GetBytes("a" & vbCr & "b"))
        Dim Main As ElveRix.frmMain = ShowMain(Path)
        Try
            ElveRix.My.MySettings.Default.WriteEncode = 3
            ElveRix.My.MySettings.Default.BreakCode = 2
            Main.txtMain.AppendText(vbLf & "ж")
            ' While the document is dirty, the title starts with the (*) mark.
            Assert.StartsWith("(*)", Main.Text)
            Main.btnSave.PerformClick()
            ' With write encoding 3 and break code 2, the file gets a UTF-8 preamble and both
            ' breaks are written as LF, including the CR that was read in.
            Assert.Equal(New UTF8Encoding(True).GetPreamble().Concat(Encoding.UTF8.GetBytes("a" & vbLf & "b" & vbLf & "ж")), IO.File.ReadAllBytes(Path))
            Assert.False(Field(Main, "IsDirty"))
            Assert.Equal(IO.Path.GetFileName(Path) & " - ElveRix", Main.Text)
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Sub RecentFilesKeepTenNewestFirstWithoutCaseDuplicates()
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            ' Eleven adds overflow the ten slots: the list runs from File11 down to File2, and
            ' File1 drops out.
            For i As Integer = 1 To 11
                Run(Main, "UpdateRecentFiles", "/tmp/File" & i & ".txt")
            Next
            ' This path differs from File5 only in case, so that entry is removed and this
            ' spelling goes to the front. File11 shifts to index 1 and File2 stays last.
            Run(Main, "UpdateRecentFiles", "/TMP/file5.TXT")
            Dim List() As String = Field(Main, "RecentFiles")
            Assert.Equal(10, List.Length)
            Assert.Equal("/TMP/file5.TXT", List(0))
            Assert.Equal("/tmp/File11.txt", List(1))
            Assert.Equal("/tmp/File2.txt", List(9))
            Assert.DoesNotContain("/tmp/File5.txt", List)
            ' The setting stores the list joined with commas.
            Assert.Equal(String.Join(",", List), ElveRix.My.MySettings.Default.RecentFiles)
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Sub RecentFilesMenuOpensEntriesAndReportsVanishedFiles()
        Dim Path As String = TempFile(Encoding.ASCII.GetBytes("recent"))
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            Main.mniRecentFiles.ShowDropDown()
            ' With no recent files, the placeholder is the only item in the drop-down.
            Assert.True(Main.mniRFNone.Visible)
            Assert.Equal(1, Main.mniRecentFiles.DropDownItems.Count)
            Run(Main, "UpdateRecentFiles", Path)
            Run(Main, "UpdateRecentFiles", "/no/such/file.txt")
            ' Reopening the drop-down rebuilds it from the current list. Newest first puts the
            ' missing file right after the first item and the real file after it.
            Main.mniRecentFiles.HideDropDown()
            Main.mniRecentFiles.ShowDropDown()
            Assert.False(Main.mniRFNone.Visible)
            Dim Missing As ToolStripItem = Main.mniRecentFiles.DropDownItems(1)
            Dim Entry As ToolStripItem = Main.mniRecentFiles.DropDownItems(2)
            Assert.Equal(IO.Path.GetFileName(Path), Entry.Text)
            ' Each entry shows the file name and keeps the full path in Tag.
            Assert.Equal(Path, Entry.Tag)
            Main.txtMain.AppendText("edit")
            AnswerMessage(DialogResult.Cancel)
            Entry.PerformClick()
            Assert.Equal("edit", Main.txtMain.Text)
            AnswerMessage(DialogResult.No)
            Entry.PerformClick()
            Assert.Equal("recent", Main.txtMain.Text)
            ' The returned function reads the message text once the box has been answered.
            Dim Said As Func(Of String) = AnswerMessage(DialogResult.OK)
            Missing.PerformClick()
            ' Clicking a file that no longer exists shows a message with its path on the second
            ' line.
            Assert.Equal("ファイルが存在しません" & vbCrLf & "/no/such/file.txt", Said())
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Sub SizeAndRecentFilesSurviveARestart()
        Dim Path As String = TempFile(Encoding.ASCII.GetBytes("x"))
        ' Two runs act as two starts, the first without arguments and the second opening the file.
        ' Save and Reload write and reread the settings as a new process would.
        For Each Args() As String In New String()() {New String() {}, New String() {Path}}
            Dim Main As ElveRix.frmMain = ShowMain(Args)
            Main.Size = New Size(600, 400)
            Main.Close()
            ElveRix.My.MySettings.Default.Save()
            ElveRix.My.MySettings.Default.Reload()
        Next
        ' All ten slots are joined even when empty, so the one path is followed by nine commas.
        Assert.Equal(Path & ",,,,,,,,,", ElveRix.My.MySettings.Default.RecentFiles)
        Dim Restarted As ElveRix.frmMain = ShowMain()
        ' The size set before closing comes back on the next start.
        Assert.Equal(New Size(600, 400), Restarted.Size)
        Restarted.Dispose()
    End Sub

    <Fact>
    Sub UnsavedChangesAreAskedForBeforeNewOpenAndClose()
        Dim Path As String = TempFile(Encoding.ASCII.GetBytes("x"))
        Dim Main As ElveRix.frmMain = ShowMain(Path)
        Try
            Main.txtMain.AppendText("y")
            ' Cancel on the unsaved-changes question must stop New, Open and Close alike.
            AnswerMessage(DialogResult.Cancel)
            Main.btnNew.PerformClick()
            Assert.Equal("xy", Main.txtMain.Text)
            AnswerMessage(DialogResult.Cancel)
            Main.btnOpen.PerformClick()
            Assert.Equal("xy", Main.txtMain.Text)
            AnswerMessage(DialogResult.Cancel)
            Main.Close()
            ' A cancelled Close leaves the form open.
            Assert.True(Main.Visible)
            ' Yes saves before New clears the text, so the file now holds the edit.
            AnswerMessage(DialogResult.Yes)
            Main.btnNew.PerformClick()
            Assert.Equal("", Main.txtMain.Text)
            Assert.Equal("xy", IO.File.ReadAllText(Path))
            Main.txtMain.AppendText("z")
            ' No discards the edit and lets Close dispose the form.
            AnswerMessage(DialogResult.No)
            Main.Close()
            Assert.True(Main.IsDisposed)
        Finally
            Main.Dispose()
        End Try
    End Sub
End Class
