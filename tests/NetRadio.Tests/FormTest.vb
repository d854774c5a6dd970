''' <summary>A test of Form1, created and shown as My.Forms does, which runs Form1_Load.</summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected form As Form1

    Protected Shared Sub WriteThreeStations()
        WriteRes("stations.res", "Stations", "name, then URL",
                 "Alpha FM", "http://alpha.example.org/live", "Beta FM", "http://beta.example.org/live",
                 "Gamma FM", "http://gamma.example.org/live")
    End Sub

    Protected Sub Open()
        form = New Form1()
        form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Calls a method that the form or control keeps private, as the window system would.</summary>
    Protected Shared Sub CallPrivate(target As Object, method As String, ParamArray args() As Object)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Sub

    Protected Function Box() As ComboBox
        Return CType(form.Controls("ComboBox1"), ComboBox)
    End Function

    Protected Function Player() As AxWMPLib.AxWindowsMediaPlayer
        Return CType(form.Controls("AxWindowsMediaPlayer1"), AxWMPLib.AxWindowsMediaPlayer)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If form Is Nothing Then Return
        form._trayIcon.Visible = False
        form.Dispose()
    End Sub
End Class
