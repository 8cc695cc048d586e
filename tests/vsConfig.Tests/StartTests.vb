''' <summary>
''' Boots the program and checks that it read 1026 definition records, lists exactly one car, loads
''' that car's file and fills the setup tree.
''' </summary>
Public Class StartTests
    <Fact>
    Sub StartUpBehindTheLicenceListsTheCarAndShowsItsSetup()
        Dim form = Boot.Start()
        Assert.Equal(1026, CInt(DefRecordCount))
        Assert.Equal(1, form.cboCar.Items.Count)
        Assert.StartsWith("Car 01 - Car 1", CStr(form.cboCar.Items(0)))
        Assert.True(FileLoaded)
        Assert.True(form.tvwChannels.Nodes.Count > 0)
    End Sub
End Class
