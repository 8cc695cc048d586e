''' <summary>
''' Starts the application through Boot.Start and checks what it leaves: a Data folder, 1026 channel
''' definitions read, and the current folder loaded with its tab selected.
''' </summary>
Public Class StartTests
    <Fact>
    Sub StartUpBehindTheLicenceReadsTheChannelsAndShowsTheFolder()
        Dim form = Boot.Start()
        Assert.True(Directory.Exists(Path.Combine(Boot.AppFolder, "Data")))
        Assert.Equal(1026, CInt(DefRecordCount))
        Assert.Equal("Lateral G", RTrim(ChannelDef(2).Label))
        Assert.True(Folder(FID).FolderLoaded)
        Assert.Equal(FID, form.tabFolder.SelectedIndex)
    End Sub
End Class
