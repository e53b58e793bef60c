''' <summary>
''' Status bar label that shows which lock keys are on, for example "NUM CAPS SCRL", and nothing
''' when none is on. The form never sets its text, so it refreshes itself on its own timer.
''' </summary>
Public Class LockKeyStat
    Inherits ToolStripStatusLabel

    Private WithEvents tmrKeys As New Timer With {.Interval = 200, .Enabled = True}
    Private Shared XDisplay As IntPtr = IntPtr.Zero

    Private Declare Function XOpenDisplay Lib "libX11" (ByVal Name As IntPtr) As IntPtr
    Private Declare Function XInternAtom Lib "libX11" (ByVal Display As IntPtr, ByVal Name As String, ByVal OnlyIfExists As Boolean) As IntPtr
    Private Declare Function XkbGetNamedIndicator Lib "libX11" (ByVal Display As IntPtr, ByVal Name As IntPtr, ByVal Index As IntPtr, ByRef State As Boolean, ByVal Map As IntPtr, ByVal Real As IntPtr) As Boolean

    Private Sub tmrKeys_Tick(sender As Object, e As EventArgs) Handles tmrKeys.Tick
        Dim KeyNames As New List(Of String)
        If IsLocked(Keys.NumLock, "Num Lock") Then KeyNames.Add("NUM")
        If IsLocked(Keys.CapsLock, "Caps Lock") Then KeyNames.Add("CAPS")
        If IsLocked(Keys.Scroll, "Scroll Lock") Then KeyNames.Add("SCRL")
        Me.Text = String.Join(Space(1), KeyNames)
    End Sub

    Private Shared Function IsLocked(ByVal Key As Keys, ByVal Indicator As String) As Boolean
        If Environment.OSVersion.Platform <> PlatformID.Unix Then
            Return Control.IsKeyLocked(Key)
        End If
        ' Mono's X11 driver answers False for every lock key, so on X the state is read from the
        ' keyboard indicator of the same name.
        If XDisplay = IntPtr.Zero Then
            XDisplay = XOpenDisplay(IntPtr.Zero)
        End If
        Dim State As Boolean = False
        XkbGetNamedIndicator(XDisplay, XInternAtom(XDisplay, Indicator, False), IntPtr.Zero, State, IntPtr.Zero, IntPtr.Zero)
        Return State
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            tmrKeys.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
