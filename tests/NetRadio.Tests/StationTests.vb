''' <summary>
''' Checks that Form1 fills its station box from stations.res and plays the chosen station's URL. It
''' also checks that Form1 reads and writes location.res as five lines: left, top, station name,
''' volume, and a True or False value.
''' </summary>
Public Class StationTests
    Inherits FormTest

    <Fact>
    Public Sub StationBoxShowsTheStationsOfStationsRes()
        WriteThreeStations()
        WriteRes("location.res")
        Open()
        Assert.Equal({"Alpha FM", "Beta FM", "Gamma FM"}, Box().Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub WithoutStationsResTheBuiltInNamesStayAndNamePlaysNothing()
        ' Given no lines, WriteRes deletes stations.res, so picking index 1 shows a message box
        ' and leaves the player's URL empty.
        WriteRes("stations.res")
        WriteRes("location.res")
        Open()
        Assert.Equal({"Virgin Classic Rock", "Virgin Radio"}, Box().Items.Cast(Of String)())
        Assert.Equal("NONE SELECTED!", MessageShownBy(Sub() Box().SelectedIndex = 1))
        Assert.Equal("", Player().URL)
    End Sub

    <Fact>
    Public Sub ChoosingAStationPlaysItsUrl()
        WriteThreeStations()
        WriteRes("location.res")
        Open()
        Box().SelectedIndex = 2
        Assert.Equal("http://gamma.example.org/live", Player().URL)
    End Sub

    <Fact>
    Public Sub CloseButtonRemembersTheSessionAndEnds()
        WriteThreeStations()
        ' The fifth line goes in as False, so a True read back can only have come from the close
        ' button.
        WriteRes("location.res", "120", "90", "Beta FM", "30", "False")
        RunChild("close")
        Assert.Equal({"120", "90", "Beta FM", "30", "True"}, File.ReadAllLines(Path.Combine(Folder, "location.res")))
    End Sub

    <Fact>
    Public Sub SavingWhereLocationResCantBeWrittenDoesNotCrash()
        WriteThreeStations()
        WriteRes("location.res")
        Open()
        ' A folder named location.res makes writing the file fail, and the test passes as long as
        ' save_state throws nothing.
        Dim locked = Directory.CreateDirectory(Path.Combine(Folder, "location.res"))
        Try
            CallPrivate(form, "save_state")
        Finally
            locked.Delete()
        End Try
    End Sub

    <Fact>
    Public Sub StartRestoresTheLastSession()
        WriteThreeStations()
        WriteRes("location.res", "120", "90", "Beta FM", "30", "True")
        Open()
        Assert.Equal(New Point(120, 90), form.Location)
        Assert.Equal("Beta FM", Box().Text)
        Assert.Equal("http://beta.example.org/live", Player().URL)
        Assert.Equal(30, Player().settings.volume)
    End Sub

    <Fact>
    Public Sub NonNumericVolumeKeepsThePlayersOwn()
        WriteThreeStations()
        ' A volume that isn't a number leaves the player at its starting 50.
        WriteRes("location.res", "120", "90", "Beta FM", "loud", "True")
        Open()
        Assert.Equal(50, Player().settings.volume)
    End Sub
End Class
