''' <summary>
''' Starts the program in a child process and checks its title and sorted control names.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartOpensTheRadioPlayerStrip()
        WriteRes("location.res")
        Assert.Equal("Radio Player: AxWindowsMediaPlayer1 Button1 Button2 Button3 ComboBox1", RunChild("start").Trim())
    End Sub
End Class
