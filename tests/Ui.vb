Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class UiTest
    Shared Sub New()
        ' An exception in an event handler fails the test instead of waiting in Mono's error dialog.
        AddHandler Application.ThreadException, Sub(sender, e) Throw e.Exception
    End Sub

    ''' <summary>As on a first start, no settings are saved and each holds its default value.</summary>
    Sub New()
        Dim Saved As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        For Each Company As String In IO.Directory.GetDirectories(Saved)
            For Each Folder As String In IO.Directory.GetDirectories(Company, "ElveRix.Tests*")
                IO.Directory.Delete(Folder, True)
            Next
        Next
        ElveRix.My.MySettings.Default.Reload()
    End Sub
End Class

''' <summary>
''' Starts frmMain the way My.Application does and reaches what no control leads to without a
''' modal dialog.
''' </summary>
Friend Module Ui
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    ''' <summary>
    ''' Gives My.Application these command-line arguments instead of the test runner's, lets its
    ''' OnCreateMainForm create frmMain and shows it.
    ''' </summary>
    Function ShowMain(ParamArray Args() As String) As ElveRix.frmMain
        Dim App As WindowsFormsApplicationBase = ElveRix.My.MyProject.Application
        GetType(ConsoleApplicationBase).GetProperty("InternalCommandLine", Hidden).SetValue(App, New ReadOnlyCollection(Of String)(Args))
        App.GetType().GetMethod("OnCreateMainForm", Hidden).Invoke(App, Nothing)
        Dim Main As ElveRix.frmMain = GetType(WindowsFormsApplicationBase).GetProperty("MainForm", Hidden).GetValue(App)
        Main.Show()
        Pump()
        Return Main
    End Function

    ''' <summary>Processes window messages until Done is true, or for a short while.</summary>
    Function Pump(Optional Done As Func(Of Boolean) = Nothing, Optional Seconds As Double = 5) As Boolean
        Dim Until As Date = Now.AddSeconds(If(Done Is Nothing, 0.2, Seconds))
        Do
            Application.DoEvents()
            If Done IsNot Nothing AndAlso Done() Then Return True
            Threading.Thread.Sleep(10)
        Loop While Now < Until
        Return False
    End Function

    ''' <summary>
    ''' Runs Answer on the first modal form whose type name is TypeName once it is open, from a
    ''' timer that ticks inside the modal loop.
    ''' </summary>
    Sub WhenShown(TypeName As String, Answer As Action(Of Form))
        Dim Poll As New Timer With {.Interval = 50}
        AddHandler Poll.Tick, Sub()
                                  For Each Shown As Form In Application.OpenForms
                                      If Shown.GetType().Name = TypeName AndAlso Shown.Visible Then
                                          Poll.Dispose()
                                          Answer(Shown)
                                          Exit For
                                      End If
                                  Next
                              End Sub
        Poll.Start()
    End Sub

    ''' <summary>Answers the next message box with Result and returns what it said.</summary>
    Function AnswerMessage(Result As DialogResult) As Func(Of String)
        Dim Said As String = Nothing
        WhenShown("MessageBoxForm", Sub(Box)
                                        Said = CStr(Box.GetType().GetField("msgbox_text", Hidden).GetValue(Box))
                                        Box.DialogResult = Result
                                    End Sub)
        Return Function() Said
    End Function

    Function Run(Target As Object, Name As String, ParamArray Args() As Object) As Object
        Return Target.GetType().GetMethod(Name, Hidden).Invoke(Target, Args)
    End Function

    Function Field(Target As Object, Name As String) As Object
        Return Target.GetType().GetField(Name, Hidden).GetValue(Target)
    End Function

    Function TempFile(Bytes() As Byte) As String
        Dim Path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(Path, Bytes)
        Return Path
    End Function
End Module
