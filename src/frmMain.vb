' A single-window text editor. It loads a file into the rich text box with line breaks turned into
' LF, tracks edits through IsDirty and CurrentFile, and on save writes the configured line break
' and encoding. Each action that would replace the text (new, open, recent file, drop, close)
' first offers to save, and stops if the user cancels or the save does not complete. LoadText and
' SaveText both end by moving the file to the front of the ten-slot recent list, clearing IsDirty
' and refreshing the title. In Cyrillic mode each key press in the box goes through ProcInput,
' which turns Latin letters, alone or in pairs, into Cyrillic letters written at the caret.
Imports System.Text
Public Class frmMain

    ''' <summary>
    ''' TryOverwrite reuses CurrentFile unless none is set; ForceSaveAs always shows the save
    ''' dialog.
    ''' </summary>
    Private Enum SaveMode
        TryOverwrite
        ForceSaveAs
    End Enum

    ''' <summary>
    ''' Read by txtMain_KeyPress: EraseInput suppresses the typed key, KeepInput lets the box insert
    ''' it unchanged, and Reproc means a pending letter was written and the same key must go through
    ''' ProcInput again.
    ''' </summary>
    Private Enum CharProcMode
        EraseInput
        KeepInput
        Reproc
    End Enum

    ''' <summary>
    ''' Indexed by the ReadEncode and WriteEncode settings, so the order of entries is what those
    ''' settings mean. Index 2 is UTF-8 that writes no byte order mark; index 3 is UTF-8 that writes
    ''' one.
    ''' </summary>
    Private EncLst() As Encoding = New Encoding() {Encoding.Default,
                                                   Encoding.GetEncoding("Shift_JIS"),
                                                   New UTF8Encoding(False),
                                                   Encoding.UTF8,
                                                   Encoding.Unicode,
                                                   Encoding.GetEncoding("EUC-JP")}
    ''' <summary>
    ''' Indexed by the BreakCode setting: 0 is CRLF, 1 is CR, 2 is LF. Text in the box holds LF
    ''' breaks, and SaveText swaps each LF for the chosen entry.
    ''' </summary>
    Private BreakCode() As String = New String() {vbCrLf, vbCr, vbLf}
    Private CyrillicMode As Boolean = False
    ''' <summary>
    ''' Latin letter waiting for a second key in Cyrillic mode (y, i, s, t, c or a capital of
    ''' these), or empty when nothing is pending; it is also shown in stlMode.
    ''' </summary>
    Private PreInput As String = String.Empty
    ''' <summary>
    ''' Set by every text change, including the ones LoadText and New make themselves, so those must
    ''' clear it afterwards.
    ''' </summary>
    Private IsDirty As Boolean = False
    ''' <summary>
    ''' Empty means the text has no file yet, so SaveText must ask for a name.
    ''' </summary>
    Private CurrentFile As String = String.Empty
    Private RecentFiles() As String = New String() {}
    ''' <summary>
    ''' Offset in txtMain.Text of the first character not yet printed, carried from one PrintPage
    ''' call to the next within a job.
    ''' </summary>
    Private PrintPos As Integer = 0

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Settings are read first so the font and recent list exist before the status bar and any
        ' file load use them.
        ReadConfig()
        InitDisp()
        If My.Application.CommandLineArgs.Count > 0 Then
            ' Only the first argument that names an existing file and loads is opened; later ones
            ' are ignored.
            For Each Fname As String In My.Application.CommandLineArgs
                If System.IO.File.Exists(Fname) Then
                    If LoadText(Fname) Then
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Bounds are stored only in the normal state, so a maximized or minimized window does not
        ' become the next start size.
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.Size = Me.Size
            My.Settings.Location = Me.Location
        End If
        ' Setting the list marks it for saving. Mono writes a setting that still holds its default
        ' value as empty, which the next start would read as a list of one slot.
        My.Settings.RecentFiles = String.Join(",", RecentFiles)
        If IsDirty = True Then
            ' DefaultButton3 makes Cancel the default.
            Dim Ret As MsgBoxResult = MsgBox("テキストは編集されていますが、変更を保存しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3, "確認")
            Select Case Ret
                Case MsgBoxResult.Yes
                    ' A cancelled dialog or a failed write also cancels the close, so unsaved text
                    ' stays open.
                    If Not SaveText(SaveMode.TryOverwrite) Then
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No

                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles mniNew.Click, btnNew.Click
        ' Same prompt as on close: Yes saves and stops if the save does not complete, No discards
        ' the edits, Cancel stops.
        If IsDirty = True Then
            Dim Ret As MsgBoxResult = MsgBox("テキストは編集されていますが、変更を保存しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3, "確認")
            If Ret = MsgBoxResult.Yes Then
                If Not SaveText(SaveMode.TryOverwrite) Then
                    Exit Sub
                End If
            End If
            If Ret = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        ' Clearing the text fires TextChanged, which sets IsDirty, so the reset to False has to
        ' come after it.
        txtMain.Text = String.Empty
        CurrentFile = String.Empty
        IsDirty = False
        SetTitle()
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles mniOpen.Click, btnOpen.Click
        If IsDirty = True Then
            Dim Ret As MsgBoxResult = MsgBox("テキストは編集されていますが、変更を保存しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3, "確認")
            If Ret = MsgBoxResult.Yes Then
                If Not SaveText(SaveMode.TryOverwrite) Then
                    Exit Sub
                End If
            End If
            If Ret = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        ' With no path, LoadText shows the open dialog; cancelling it leaves the current text and
        ' file as they were.
        LoadText()

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles mniSave.Click, btnSave.Click
        SaveText(SaveMode.TryOverwrite)
    End Sub

    Private Sub mniSaveAs_Click(sender As Object, e As EventArgs) Handles mniSaveAs.Click
        SaveText(SaveMode.ForceSaveAs)
    End Sub

    Private Sub mniPrintConfig_Click(sender As Object, e As EventArgs) Handles mniPrintConfig.Click
        psdPrintConfig.ShowDialog()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click, mniPrint.Click
        ' Printing starts from PrintPos, which is 0 between jobs because the last page resets it.
        If prdPrint.ShowDialog = Windows.Forms.DialogResult.OK Then
            pdcDoc.Print()
        End If
    End Sub

    Private Sub pdcDoc_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles pdcDoc.PrintPage
        ' Draws as much of the rest of the text as fits in the margins, wrapped to their width, and
        ' asks for another page until all of it is printed. PrintPos then goes back to the top.
        ' The page is drawn in points, with the margins (in hundredths of an inch) converted to
        ' them, because Mono sizes text on a printer page in points whatever the page unit is.
        e.Graphics.PageUnit = GraphicsUnit.Point
        ' Margins in hundredths of an inch times 0.72 give points: a margin of 100 (one inch)
        ' becomes 72.
        Dim Area As New RectangleF(e.MarginBounds.X * 0.72F, e.MarginBounds.Y * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
        Dim Rest As String = txtMain.Text.Substring(PrintPos)
        Dim Chars, Lines As Integer
        ' Chars receives how many characters of Rest fit in Area, and that count decides where the
        ' next page begins.
        e.Graphics.MeasureString(Rest, txtMain.Font, Area.Size, StringFormat.GenericTypographic, Chars, Lines)
        e.Graphics.DrawString(Rest, txtMain.Font, Brushes.Black, Area, StringFormat.GenericTypographic)
        PrintPos += Chars
        ' Example: 5,000 characters with 3,000 fitting on page one gives PrintPos 3,000 and
        ' another page; page two reaches 5,000 and stops.
        e.HasMorePages = PrintPos < txtMain.Text.Length
        If Not e.HasMorePages Then
            PrintPos = 0
        End If
    End Sub

    Private Sub mniRecentFiles_DropDownOpening(sender As Object, e As EventArgs) Handles mniRecentFiles.DropDownOpening
        ' True when every slot is empty: joined with spaces and trimmed, nothing remains, so the
        ' placeholder item is shown.
        Dim EmptyFlag As Boolean = String.Join(Space(1), RecentFiles).Trim.Equals(String.Empty)
        ' The list is rebuilt on each opening; Clear also removes mniRFNone, so it is added back
        ' first and only hidden when files exist.
        mniRecentFiles.DropDownItems.Clear()
        mniRecentFiles.DropDownItems.Add(mniRFNone)
        mniRFNone.Visible = EmptyFlag
        For i As Integer = 0 To 9
            If Not RecentFiles(i).Equals(String.Empty) Then
                Dim RFItem As ToolStripItem = mniRecentFiles.DropDownItems.Add(IO.Path.GetFileName(RecentFiles(i)))
                ' The full path goes in Tag for mniRF_Click and in the tool tip, while the item
                ' text shows only the file name.
                RFItem.Tag = RecentFiles(i)
                RFItem.ToolTipText = RecentFiles(i)
                AddHandler RFItem.Click, AddressOf mniRF_Click
            End If
        Next
    End Sub

    Private Sub mniRF_Click(sender As Object, e As EventArgs)
        Dim RFitem As ToolStripItem = sender
        Dim FilePath As String = RFitem.Tag.ToString
        If IsDirty = True Then
            Dim Ret As MsgBoxResult = MsgBox("テキストは編集されていますが、変更を保存しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3, "確認")
            If Ret = MsgBoxResult.Yes Then
                If Not SaveText(SaveMode.TryOverwrite) Then
                    Exit Sub
                End If
            End If
            If Ret = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        ' LoadText also returns False after a read failure, which it has already reported, so
        ' only a missing file is reported here.
        If Not LoadText(FilePath) AndAlso Not IO.File.Exists(FilePath) Then
            MsgBox("ファイルが存在しません" & vbCrLf & FilePath, MsgBoxStyle.Exclamation, "ファイルオープンエラー")
        End If
    End Sub

    Private Sub mniQuit_Click(sender As Object, e As EventArgs) Handles mniQuit.Click
        Me.Close()
    End Sub

    Private Sub mniMode_Click(sender As Object, e As EventArgs) Handles mniMode.Click, stlMode.DoubleClick
        ' Turning the mode off drops any pending letter and its status display; turning it on
        ' starts with nothing pending.
        CyrillicMode = Not CyrillicMode
        If CyrillicMode = False Then
            PreInput = String.Empty
            stlMode.Text = String.Empty
        End If
        SetMode()
    End Sub

    Private Sub btnCut_Click(sender As Object, e As EventArgs) Handles btnCut.Click, mniCut.Click
        If txtMain.SelectedText.Length > 0 Then
            ' Emptying SelectedText deletes the selection and fires TextChanged, which marks the
            ' text edited.
            Clipboard.Clear()
            Clipboard.SetText(txtMain.SelectedText)
            txtMain.SelectedText = String.Empty
        End If
    End Sub

    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click, mniCopy.Click
        If txtMain.SelectedText.Length > 0 Then
            Clipboard.Clear()
            Clipboard.SetText(txtMain.SelectedText)
        End If
    End Sub

    Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click, mniPaste.Click
        If Clipboard.ContainsText Then
            ' Pasted text replaces the selection, or goes in at the caret when nothing is
            ' selected.
            txtMain.SelectedText = Clipboard.GetText
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click, mniSearch.Click
        If txtMain.SelectedText.Length > 0 Then
            Try
                ' The selection is escaped so spaces, ampersands and non-ASCII letters stay one
                ' query value; any failure to start the browser is ignored.
                Process.Start("http://www.google.ru/search?hl=ru&q=" + Uri.EscapeDataString(txtMain.SelectedText))
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub mniToolbar_Click(sender As Object, e As EventArgs) Handles mniToolbar.Click
        tlsMain.Visible = mniToolbar.Checked
    End Sub

    Private Sub mniStatusbar_Click(sender As Object, e As EventArgs) Handles mniStatusbar.Click
        stsMain.Visible = mniStatusbar.Checked
    End Sub

    Private Sub mniWrap_Click(sender As Object, e As EventArgs) Handles mniWrap.Click
        txtMain.WordWrap = mniWrap.Checked
    End Sub

    Private Sub btnConfig_Click(sender As Object, e As EventArgs) Handles btnConfig.Click, mniConfig.Click
        frmConfig.ShowDialog()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click, mniOpenHelp.Click
        Help.ShowHelp(Me, hpvHelp.HelpNamespace, "w_main.html")
    End Sub
    Private Sub tslLink_Click(sender As Object, e As EventArgs) Handles tslLink.Click
        Try
            Process.Start("http://www.sample-studio.example")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtMain_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMain.KeyPress
        If CyrillicMode Then
            ' Chr(0) makes the box insert nothing, because ProcInput has already written its own
            ' output at the caret.
            Select Case ProcInput(e.KeyChar)
                Case CharProcMode.EraseInput
                    e.KeyChar = Chr(0)
                Case CharProcMode.KeepInput

                ' A pending letter was written, and the same key now runs with nothing pending,
                ' which can only return EraseInput or KeepInput, so one retry is enough. Example:
                ' t then a writes т, then the retry writes а.
                Case CharProcMode.Reproc
                    Select Case ProcInput(e.KeyChar)
                        Case CharProcMode.EraseInput
                            e.KeyChar = Chr(0)
                        Case CharProcMode.KeepInput

                    End Select
            End Select
        End If
    End Sub

    Private Sub txtMain_DragEnter(sender As Object, e As DragEventArgs) Handles txtMain.DragEnter
        ' Only file drops are accepted; dragged plain text gets no drop effect.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub txtMain_DragDrop(sender As Object, e As DragEventArgs) Handles txtMain.DragDrop
        Dim DropData As String() = e.Data.GetData(DataFormats.FileDrop, False)
        If IsDirty = True Then
            Dim Ret As MsgBoxResult = MsgBox("テキストは編集されていますが、変更を保存しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3, "確認")
            If Ret = MsgBoxResult.Yes Then
                If Not SaveText(SaveMode.TryOverwrite) Then
                    Exit Sub
                End If
            End If
            If Ret = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        ' As at start-up, the first dropped file that exists and loads is opened and the rest are
        ' ignored.
        For Each Fname As String In DropData
            If System.IO.File.Exists(Fname) Then
                If LoadText(Fname) Then
                    Exit For
                End If
            End If
        Next
    End Sub

    Private Sub txtMain_TextChanged(sender As Object, e As EventArgs) Handles txtMain.TextChanged
        IsDirty = True
        SetStringInfo()
        SetTitle()
    End Sub

    Private Sub txtMain_SelectionChanged(sender As Object, e As EventArgs) Handles txtMain.SelectionChanged
        ' Cut, copy and search follow whether text is selected; paste follows the clipboard as it
        ' is at this moment.
        SetCursorInfo()
        SwitchButtons()

    End Sub

    Private Sub stlFont_DoubleClick(sender As Object, e As EventArgs) Handles stlFont.DoubleClick
        ChangeFont()
    End Sub

    Private Sub ReadConfig()
        Me.Location = My.Settings.Location
        Me.Size = My.Settings.Size
        txtMain.Font = My.Settings.Font
        ' Split keeps empty entries, so the ten slots that UpdateRecentFiles joins come back as
        ' ten, empty ones included.
        RecentFiles = Split(My.Settings.RecentFiles, ",")
    End Sub

    Private Sub InitDisp()
        txtMain.LanguageOption = RichTextBoxLanguageOptions.UIFonts
        SetTitle()
        SetStatus()
    End Sub

    Private Sub SetStatus()
        SetStringInfo()
        SetCursorInfo()
        SetMode()
        SetFont()
    End Sub

    Private Sub SetStringInfo()
        Dim ByteSizeR, ByteSizeW, LineCount, CharCount As String
        LineCount = Format(txtMain.Lines.Count, "#,##0") & "行"
        CharCount = Format(txtMain.Text.Length, "#,##0") & "文字"
        ' Bytes the text takes in the read encoding and in the write encoding, so both sizes show
        ' for the same text.
        ByteSizeR = FormatByteCount(EncLst(My.Settings.ReadEncode).GetByteCount(txtMain.Text))
        ByteSizeW = FormatByteCount(EncLst(My.Settings.WriteEncode).GetByteCount(txtMain.Text))
        stlStringInfo.Text = LineCount & Space(1) & CharCount & Space(1) & ByteSizeR & "(R)" & Space(1) & ByteSizeW & "(W)"
    End Sub

    Private Sub SetCursorInfo()
        If Not txtMain.Text.Equals(String.Empty) Then
            ' Row is the count of LF-separated pieces before the caret and Col the length of the
            ' last piece, so columns start at 0: for "ab", LF, "cd" with the caret after c, the
            ' text before it is "ab", LF, "c", giving ( 2, 1). An empty box leaves the last shown
            ' position.
            Dim lines() As String = txtMain.Text.Substring(0, txtMain.SelectionStart).Split(New String() {vbLf}, StringSplitOptions.None)
            Dim Row As String = lines.Count.ToString
            Dim Col As String = lines(UBound(lines)).Length.ToString
            stlCursorInfo.Text = "( " & Row & ", " & Col & ")"
        End If
    End Sub

    Private Sub SetMode()
        If CyrillicMode = True Then
            stlMode.Image = My.Resources.mode
        Else
            stlMode.Image = Nothing
        End If
    End Sub

    Private Sub ChangeFont()
        ' The dialog opens on the current font; only OK applies the choice to both the box and the
        ' stored setting.
        fdlFont.Font = txtMain.Font
        If fdlFont.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Settings.Font = fdlFont.Font
            txtMain.Font = fdlFont.Font
            SetFont()
        End If
    End Sub

    Private Sub SetFont()
        ' CInt rounds halves to even, so 10.5pt shows as 10pt and 11.5pt as 12pt.
        stlFont.Text = txtMain.Font.Name & Space(1) & CInt(txtMain.Font.Size).ToString & "pt"
    End Sub

    Private Sub SwitchButtons()
        Dim HasText As Boolean = Not txtMain.SelectedText.Length = 0
        btnCut.Enabled = HasText
        btnCopy.Enabled = HasText
        btnPaste.Enabled = Windows.Forms.Clipboard.ContainsText
        btnSearch.Enabled = HasText
    End Sub

    Private Sub SetTitle()
        ' For example, "(*)memo.txt - ElveRix" while edited, or just "ElveRix" when no file is
        ' set.
        Me.Text = IIf(IsDirty = True, "(*)", String.Empty) & IIf(String.Empty.Equals(CurrentFile), String.Empty, IO.Path.GetFileName(CurrentFile) & " - ") & "ElveRix"
    End Sub

    Private Function FormatByteCount(ByVal Value As Integer) As String
        ' Each unit needs strictly more than its size: 1,024 stays in bytes, while 1,536 shows as
        ' 1.5KB.
        If Value > (1024 * 1024 * 1024) Then
            Return Format(Value / (1024 * 1024 * 1024), "#,###.0") & "GB"
        ElseIf Value > (1024 * 1024) Then
            Return Format(Value / (1024 * 1024), "#,###.0") & "MB"
        ElseIf Value > 1024 Then
            Return Format(Value / 1024, "#,###.0") & "KB"
        Else
            Return Format(Value, "#,##0") & "バイト"
        End If
    End Function

    Private Function LoadText(Optional ByVal Path As String = "") As Boolean
        ' Kept so a failed read can put it back.
        Dim OldFile As String = CurrentFile
        ' An empty path means asking with the open dialog; a given path that does not exist
        ' returns False with no message, leaving the caller to report it.
        If Path.Equals(String.Empty) Then
            If ofdOpen.ShowDialog = Windows.Forms.DialogResult.OK Then
                CurrentFile = ofdOpen.FileName
            Else
                Return False
            End If
        Else
            If System.IO.File.Exists(Path) Then
                CurrentFile = Path
            Else
                Return False
            End If
        End If

        Try
            ' CRLF becomes LF before lone CR does, so a CRLF pair counts as one break, not two;
            ' the box, the caret counter and SaveText all work with LF breaks.
            txtMain.Text = System.IO.File.ReadAllText(CurrentFile, EncLst(My.Settings.ReadEncode)).Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
        Catch ex As Exception
            ' The text is unchanged, so it keeps the name of the file it came from.
            CurrentFile = OldFile
            MsgBox("ファイルの読込が失敗しました" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "ファイル読込エラー")
            Return False
        End Try
        ' Setting Text above marked the text edited, so IsDirty is cleared only after it, and
        ' SetTitle then drops the edited mark.
        UpdateRecentFiles(CurrentFile)
        IsDirty = False
        SetTitle()
        Return True
    End Function

    Private Function SaveText(Sw As SaveMode) As Boolean
        ' The dialog is shown when the text has no file yet or for Save As; cancelling returns
        ' False so callers stop what they were doing.
        If CurrentFile.Equals(String.Empty) OrElse Sw = SaveMode.ForceSaveAs Then
            If sfdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                CurrentFile = sfdSave.FileName
            Else
                Return False
            End If
        End If

        Try
            ' Each LF becomes the configured break, and the WriteEncode entry decides the bytes
            ' and any byte order mark.
            IO.File.WriteAllText(CurrentFile, txtMain.Text.Replace(vbLf, BreakCode(My.Settings.BreakCode)), EncLst(My.Settings.WriteEncode))
        Catch ex As Exception
            MsgBox("ファイルの保存が失敗しました" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "ファイル保存エラー")
            Return False
        End Try
        UpdateRecentFiles(CurrentFile)
        IsDirty = False
        SetTitle()
        Return True
    End Function

    Private Sub UpdateRecentFiles(ByVal Path As String)
        ' Ten slots, with the given path first.
        Dim NewRecentFiles(9) As String
        NewRecentFiles(0) = Path
        Dim j As Integer = 1
        For i As Integer = 0 To 9
            ' The comparison ignores case, so one file under two casings is kept once. Example:
            ' with [a, b, c, d, ...] and c opened, the list becomes [c, a, b, d, ...]; when the
            ' path was not listed, the old tenth entry drops off because j stops at 9.
            If Not RecentFiles(i).ToLower.Equals(Path.ToLower) Then
                NewRecentFiles(j) = RecentFiles(i)
                j = j + 1
                If j > 9 Then
                    Exit For
                End If
            End If
        Next
        Array.Copy(NewRecentFiles, RecentFiles, 10)
        ' Stored at once as well as on close.
        My.Settings.RecentFiles = String.Join(",", RecentFiles)
    End Sub

    ''' <summary>
    ''' With nothing pending, a single-key letter is written at once, y, i, s, t or c in either case
    ''' becomes pending with nothing written, and any other key is left to the box. With a letter
    ''' pending, the next key picks the pair's letter, a space writes the pending letter alone and
    ''' is itself consumed, and any other key writes the pending letter alone and returns Reproc.
    ''' </summary>
    Private Function ProcInput(ByVal InChar As Char) As CharProcMode
        ' Every path except the pass-through ends by writing OutChar at the caret, even when it is
        ' empty, and showing PreInput in the status bar.
        Dim RetValue As CharProcMode = CharProcMode.EraseInput
        Dim OutChar As String = String.Empty
        Dim InStr As String = InChar.ToString

        Select Case PreInput
            Case String.Empty
                Select Case InStr
                    Case "a"
                        OutChar = "а"
                    Case "A"
                        OutChar = "А"
                    Case "b"
                        OutChar = "б"
                    Case "B"
                        OutChar = "Б"
                    Case "v"
                        OutChar = "в"
                    Case "V"
                        OutChar = "В"
                    Case "g"
                        OutChar = "г"
                    Case "G"
                        OutChar = "Г"
                    Case "d"
                        OutChar = "д"
                    Case "D"
                        OutChar = "Д"
                    Case "j"
                        OutChar = "ж"
                    Case "J"
                        OutChar = "Ж"
                    Case "z"
                        OutChar = "з"
                    Case "Z"
                        OutChar = "З"
                    Case "k"
                        OutChar = "к"
                    Case "K"
                        OutChar = "К"
                    Case "l"
                        OutChar = "л"
                    Case "L"
                        OutChar = "Л"
                    Case "m"
                        OutChar = "м"
                    Case "M"
                        OutChar = "М"
                    Case "n"
                        OutChar = "н"
                    Case "N"
                        OutChar = "Н"
                    Case "o"
                        OutChar = "о"
                    Case "O"
                        OutChar = "О"
                    Case "p"
                        OutChar = "п"
                    Case "P"
                        OutChar = "П"
                    Case "r"
                        OutChar = "р"
                    Case "R"
                        OutChar = "Р"
                    Case "u"
                        OutChar = "у"
                    Case "U"
                        OutChar = "У"
                    Case "f"
                        OutChar = "ф"
                    Case "F"
                        OutChar = "Ф"
                    Case "h"
                        OutChar = "х"
                    Case "H"
                        OutChar = "Х"
                    Case "x"
                        OutChar = "ъ"
                    Case "X"
                        OutChar = "Ъ"
                    Case "e"
                        OutChar = "э"
                    Case "E"
                        OutChar = "Э"
                    Case "y"
                        ' Nothing is written yet; the next key decides the letter.
                        PreInput = InStr
                    Case "Y"
                        PreInput = InStr
                    Case "i"
                        PreInput = InStr
                    Case "I"
                        PreInput = InStr
                    Case "s"
                        PreInput = InStr
                    Case "S"
                        PreInput = InStr
                    Case "t"
                        PreInput = InStr
                    Case "T"
                        PreInput = InStr
                    Case "c"
                        PreInput = InStr
                    Case "C"
                        PreInput = InStr
                    ' Digits, punctuation and unmapped letters such as q or w return here without
                    ' writing anything or touching the status bar.
                    Case Else
                        Return CharProcMode.KeepInput
                End Select
            ' After a lowercase y, only lowercase vowels pair: "yE" writes ь, then E runs again
            ' and writes Э.
            Case "y"
                Select Case InStr
                    Case "e"
                        OutChar = "е"
                    Case "o"
                        OutChar = "ё"
                    Case "i"
                        OutChar = "ы"
                    Case "u"
                        OutChar = "ю"
                    Case "a"
                        OutChar = "я"
                    Case Space(1)
                        OutChar = "ь"
                    Case Else
                        OutChar = "ь"
                        RetValue = CharProcMode.Reproc
                End Select
                PreInput = String.Empty
            ' A capital pending letter pairs with either case, so "Ya" and "YA" both write Я.
            Case "Y"
                Select Case InStr
                    Case "e", "E"
                        OutChar = "Е"
                    Case "o", "O"
                        OutChar = "Ё"
                    Case "i", "I"
                        OutChar = "Ы"
                    Case "u", "U"
                        OutChar = "Ю"
                    Case "a", "A"
                        OutChar = "Я"
                    Case Space(1)
                        OutChar = "Ь"
                    Case Else
                        OutChar = "Ь"
                        RetValue = CharProcMode.Reproc
                End Select
                PreInput = String.Empty
            ' "ii" writes и; i followed by any other key writes й.
            Case "i"
                Select Case InStr
                    Case "i"
                        OutChar = "и"
                    Case Space(1)
                        OutChar = "й"
                    Case Else
                        OutChar = "й"
                        RetValue = CharProcMode.Reproc
                End Select
                PreInput = String.Empty
            Case "I"
                Select Case InStr
                    Case "i", "I"
                        OutChar = "И"
                    Case Space(1)
                        OutChar = "Й"
                    Case Else
                        OutChar = "Й"
                        RetValue = CharProcMode.Reproc
                End Select
                PreInput = String.Empty
            ' "ss" writes щ and "sh" writes ш; s followed by anything else writes с.
            Case "s"
                Select Case InStr
                    Case "s"
                        OutChar = "щ"
                    Case "h"
                        OutChar = "ш"
                    Case Space(1)
                        OutChar = "с"
                    Case Else
                        OutChar = "с"
                        RetValue = CharProcMode.Reproc
                End Select
                PreInput = String.Empty
            Case "S"
                Select Case InStr
                    Case "s", "S"
                        OutChar = "Щ"
                    Case "h", "H"
                        OutChar = "Ш"
                    Case Space(1)
                        OutChar = "С"
                    Case Else
                        OutChar = "С"
                        RetValue = CharProcMode.Reproc
                End Select
                PreInput = String.Empty
            ' "ts" writes ц; t followed by anything else writes т.
            Case "t"
                Select Case InStr
                    Case "s"
                        OutChar = "ц"
                    Case Space(1)
                        OutChar = "т"
                    Case Else
                        OutChar = "т"
                        RetValue = CharProcMode.Reproc
                End Select
                PreInput = String.Empty
            Case "T"
                Select Case InStr
                    Case "s", "S"
                        OutChar = "Ц"
                    Case Space(1)
                        OutChar = "Т"
                    Case Else
                        OutChar = "Т"
                        RetValue = CharProcMode.Reproc
                End Select
                PreInput = String.Empty
            ' c has no letter of its own: c followed by anything but h writes nothing and runs the
            ' key again, so the c is dropped, and c followed by a space inserts the space because
            ' the retry passes it through.
            Case "c"
                Select Case InStr
                    Case "h"
                        OutChar = "ч"
                    Case Else
                        OutChar = String.Empty
                        RetValue = CharProcMode.Reproc
                End Select
                PreInput = String.Empty
            Case "C"
                Select Case InStr
                    Case "h", "H"
                        OutChar = "Ч"
                    Case Else
                        OutChar = String.Empty
                        RetValue = CharProcMode.Reproc
                End Select
                PreInput = String.Empty

        End Select
        ' This also replaces any selection, even when OutChar is empty, as when a pending letter
        ' is first typed.
        txtMain.SelectedText = OutChar
        stlMode.Text = PreInput
        Return RetValue
    End Function

End Class
