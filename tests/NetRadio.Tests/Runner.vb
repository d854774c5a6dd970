''' <summary>Sets up the files beside the program and drives Form1 the way the program joins it.</summary>
Module Runner

    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>Writes a res file beside the program, or removes it when given no lines.</summary>
    Sub WriteRes(name As String, ParamArray lines() As String)
        Dim path = IO.Path.Combine(Folder, name)
        If lines.Length = 0 Then File.Delete(path) Else File.WriteAllLines(path, lines)
    End Sub

    Sub PumpUntil(done As Func(Of Boolean))
        Dim deadline = Date.Now.AddSeconds(5)
        Do Until done() OrElse Date.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Clicks the minimize button and waits for the window manager to minimize the window.</summary>
    Sub Minimize(form As Form1)
        CType(form.Controls("Button3"), Button).PerformClick()
        PumpUntil(Function() form.WindowState = FormWindowState.Minimized)
    End Sub

    ''' <summary>Does what may show a message box, closes the box and returns its message.</summary>
    Function MessageShownBy(act As Action) As String
        Dim message As String = Nothing
        Using watch As New Timer With {.Interval = 100}
            AddHandler watch.Tick,
                Sub()
                    Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                    If box Is Nothing Then Return
                    message = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    box.Close()
                End Sub
            watch.Start()
            act()
        End Using
        Return message
    End Function

    ''' <summary>Runs Child.vb's job in a new process and returns what it printed.</summary>
    Function RunChild(action As String) As String
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(Folder, "NetRadio.Tests.exe") & """ " & action) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using child = Process.Start(start)
            Assert.True(child.WaitForExit(30000))
            Return child.StandardOutput.ReadToEnd()
        End Using
    End Function
End Module
