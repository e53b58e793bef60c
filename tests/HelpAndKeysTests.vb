Imports System.Text

Public Class HelpAndKeysTests
    Inherits UiTest

    <Fact>
    Sub F1RunsTheHelpViewerOnTheMainTopicOfTheBuiltHelpFile()
        ' The built help file must contain the main topic path that the help command opens.
        Dim Chm() As Byte = IO.File.ReadAllBytes(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ElveRix.chm"))
        Assert.Contains("/w_main.html", Encoding.ASCII.GetString(Chm))
        Dim Said As String = IO.Path.GetTempFileName()
        ' A shell script serves as the viewer and writes its first argument into the Said file.
        Dim Viewer As String = TempFile(Encoding.ASCII.GetBytes("#!/bin/sh" & vbLf & "printf %s ""$1"" > " & Said & vbLf))
        Process.Start("chmod", "+x " & Viewer).WaitForExit()
        ' The variable points at the script before the window is created, so the help command runs
        ' the script.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Viewer)
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            Main.mniOpenHelp.PerformClick()
            ' The viewer runs in its own process, so the test pumps messages until the file has
            ' content or five seconds pass.
            Assert.True(Pump(Function() IO.File.ReadAllText(Said) <> ""))
            Assert.Equal("./ElveRix.chm::/w_main.html", IO.File.ReadAllText(Said))
        Finally
            Main.Dispose()
        End Try
    End Sub

    Private Shared Sub Press(Key As String)
        ' xdotool sends real X key events, which toggle the keyboard indicators that the lock
        ' label reads on X.
        Process.Start("xdotool", "key " & Key).WaitForExit()
    End Sub

    <Fact>
    Sub LockKeyLabelFollowsTheLockKeys()
        Dim Main As ElveRix.frmMain = ShowMain()
        Try
            ' The label refreshes on its own 200 ms timer, so each check waits for it. The test
            ' also expects every lock key to be off at the start.
            Assert.True(Pump(Function() Main.stlKeys.Text = ""))
            Press("Caps_Lock")
            Assert.True(Pump(Function() Main.stlKeys.Text = "CAPS"))
            Press("Num_Lock")
            Assert.True(Pump(Function() Main.stlKeys.Text = "NUM CAPS"))
            ' One call presses both keys, which turns both off.
            Press("Caps_Lock Num_Lock")
            Assert.True(Pump(Function() Main.stlKeys.Text = ""))
        Finally
            Main.Dispose()
        End Try
    End Sub
End Class
