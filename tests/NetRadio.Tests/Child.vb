''' <summary>
''' The tests' child process. It starts NetRadio through the program's own entry point (My.Application
''' opens Form1) and, once Form1 is idle, does one job as a user would. The close button and the tray's
''' Exit item run End, which ends the process that runs them, so they are tried here and not in the
''' test host.
''' </summary>
Module Child

    Private action As String

    Sub Main(args As String())
        action = args(0)
        AddHandler Application.Idle, AddressOf OnIdle
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
    End Sub

    Private Sub OnIdle(sender As Object, e As EventArgs)
        RemoveHandler Application.Idle, AddressOf OnIdle
        Dim form = CType(Application.OpenForms("Form1"), Form1)
        Select Case action
            Case "start"
                Console.WriteLine(form.Text & ": " & String.Join(" ", form.Controls.Cast(Of Control).Select(Function(c) c.Name).OrderBy(Function(n) n)))
                form.Close()
            Case "close"
                CType(form.Controls("Button1"), Button).PerformClick()
            Case "exit"
                Minimize(form)
                form._trayIcon.ContextMenu.MenuItems(1).PerformClick()
        End Select
    End Sub
End Module
