Imports System.Reflection

Public Class TrayTests
    Inherits FormTest

    <Fact>
    Public Sub DoubleClickingTheTrayIconTogglesTheWindow()
        Start()
        Dim iResized As Integer
        ' The handler counts Resize events, to check they reach handlers added here before the
        ' form's own resizing is tested.
        AddHandler oForm.Resize, Sub() iResized += 1
        oForm.Width += 20
        Assert.Equal(1, iResized)
        ' OnDoubleClick is protected, so it is called through reflection to act as a double-click
        ' on the tray icon.
        Dim oDoubleClick As MethodInfo = GetType(NotifyIcon).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        oDoubleClick.Invoke(TrayIcon(), New Object() {EventArgs.Empty})
        ' The window manager minimizes the window some time later, so the test waits for it.
        WaitFor(FormWindowState.Minimized)
        Assert.Equal(FormWindowState.Minimized, oForm.WindowState)
        Assert.False(oForm.ShowInTaskbar)
        oDoubleClick.Invoke(TrayIcon(), New Object() {EventArgs.Empty})
        WaitFor(FormWindowState.Normal)
        Assert.Equal(FormWindowState.Normal, oForm.WindowState)
    End Sub

End Class
