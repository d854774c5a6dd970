''' <summary>
''' Checks moving, minimizing to the tray, restoring and the tray menu, each starting from a form
''' restored at (120, 90) with Beta FM at volume 30. The Exit item runs in a child process because
''' it ends the process that runs it.
''' </summary>
Public Class WindowTests
    Inherits FormTest

    Public Sub New()
        WriteThreeStations()
        WriteRes("location.res", "120", "90", "Beta FM", "30", "True")
        Open()
    End Sub

    Private Shared Sub Drag(target As Control, button As MouseButtons)
        CallPrivate(target, "OnMouseDown", New MouseEventArgs(button, 1, 10, 10, 0))
        ' The mouse moves 5 right and 7 down from (10, 10), so a left drag should move the form
        ' from (120, 90) to (125, 97).
        CallPrivate(target, "OnMouseMove", New MouseEventArgs(button, 0, 15, 17, 0))
    End Sub

    <Fact>
    Public Sub DraggingTheMoveButtonMovesTheWindow()
        Drag(form.Controls("Button2"), MouseButtons.Left)
        Assert.Equal(New Point(125, 97), form.Location)
    End Sub

    <Fact>
    Public Sub DraggingWithAnotherButtonLeavesTheWindow()
        ' A right-button drag, here on the form itself, must leave the form where location.res put
        ' it.
        Drag(form, MouseButtons.Right)
        Assert.Equal(New Point(120, 90), form.Location)
    End Sub

    <Fact>
    Public Sub MinimizeButtonSendsTheWindowToTheTray()
        Box().SelectedIndex = 2
        Minimize(form)
        Assert.Equal(FormWindowState.Minimized, form.WindowState)
        Assert.False(form.ShowInTaskbar)
        Assert.True(form._trayIcon.Visible)
        Assert.Equal("Net Radio: Gamma FM", form._trayIcon.Text)
        Assert.Equal("http://gamma.example.org/live", Player().URL)
    End Sub

    <Fact>
    Public Sub DoubleClickOnTheTrayIconRestoresTheWindow()
        form.Location = New Point(200, 150)
        Minimize(form)
        ' Raises the tray double-click directly, and the location set before minimizing must come
        ' back.
        CallPrivate(form._trayIcon, "OnDoubleClick", EventArgs.Empty)
        PumpUntil(Function() form.WindowState = FormWindowState.Normal)
        Assert.Equal(FormWindowState.Normal, form.WindowState)
        Assert.True(form.ShowInTaskbar)
        Assert.Equal(New Point(200, 150), form.Location)
    End Sub

    <Fact>
    Public Sub AboutItemShowsTheAboutBoxAgainAfterOk()
        Minimize(form)
        Dim about = form._trayIcon.ContextMenu.MenuItems(0)
        Assert.Equal("About NetRadio", about.Text)
        about.PerformClick()
        Dim box = Application.OpenForms("Form2")
        Assert.True(box.Visible)
        CType(box.Controls("Button1"), Button).PerformClick()
        Assert.False(box.Visible)
        ' A second click must show the same Form2 again, not a new one.
        about.PerformClick()
        Assert.Same(box, Application.OpenForms("Form2"))
        Assert.True(box.Visible)
        box.Hide()
    End Sub

    <Fact>
    Public Sub ExitItemRemembersTheSessionAndEnds()
        RunChild("exit")
        ' Exit writes the session as Close does, but with False as the fifth line.
        Assert.Equal({"120", "90", "Beta FM", "30", "False"}, File.ReadAllLines(Path.Combine(Folder, "location.res")))
    End Sub
End Class
