' Loading outing files into the current folder (LoadNewOuting, as a recent file or a replaced outing loads).
Public Class OutingTests
    <Fact>
    Sub ALoggerOutingLoadsWithItsLapsAndChannels()
        TestData.LoadOval(0)
        Dim b = TestData.Beacons()
        With Folder(FID).File(0)
            Assert.True(.FileLoaded)
            Assert.StartsWith("5/1/2024", .FileDate)
            Assert.Equal({"RPM", "Speed", "Lateral G", "Gyro", "Distance"}, .Channel.Take(5).Select(Function(c) RTrim(c.Label)))
            Assert.Equal({0, 1, 2, 4}, {.EngineRPMChannel, .Channel(1).ChannelID, .GForceChannel, .DistanceChannel})
            ' Laps run from beacon to beacon; the fastest is found, and the first lap shows engine RPM.
            Assert.Equal(4, CInt(.LapCount))
            Assert.Equal({0, b(0), b(1), b(2), b(3)}, {.LapData(0).LapTimes, .LapData(1).LapTimes, .LapData(2).LapTimes, .LapData(3).LapTimes, .LapData(4).LapTimes})
            Assert.Equal(2, CInt(.FastestLap))
            Assert.True(.LapData(0).Loaded And .LapData(0).Channel(0).Displayed)
            ' A lap's data is read and calibrated from its place in the file.
            Assert.Equal(2 * TestData.LapLength / 0.0254, .LapData(2).Distances, 1.0)
            CalibrateChannel(0, 2, 2)
            Dim g = .LapData(2).Channel(2).CalData
            Assert.Equal(34 ^ 2 / TestData.Radius / 9.80665, g.Max(), 0.01)
            Assert.Equal(0, g.Skip(1).Take(50).Max(), 0.01) ' (sample 0 is at the beacon, still in the corner)
        End With
        ' The outing converted (.CNV, serial 9999) holds calibrated values, read to each lap's last sample.
        CID = 1 : Folder(FID).CurrentID = 1
        TestData.Load(TestData.WriteDat("OVAL.CNV", 9999))
        CalibrateChannel(1, 0, 0)
        Dim rpm = Folder(FID).File(1).LapData(0).Channel(0).CalData
        Assert.Equal(TestData.Values(UBound(rpm) * TestData.SampleMs)(0), rpm.Last(), 0)
    End Sub

    <Fact>
    Sub ARacepakOutingLoadsItsChannels()
        TestData.LoadOval(0, 1)
        Main.mnuDeleteOuting.PerformClick()
        Dim file = TestData.WriteDdf("OVAL.ddf"), dir = DataDirectory
        Try
            ' Added into the slot of the deleted outing.
            Answering(Sub() Main.mnuAddOuting.PerformClick(), PickFile(file))
            With Folder(FID).File(0)
                Assert.True(.FileLoaded)
                ' It holds no driver or track: none is left from the outing deleted from its slot.
                Assert.Equal({"", ""}, {RTrim(.Driver), RTrim(.Track)})
                Assert.Equal({"Engine RPM", "Odometer"}, {RTrim(.Channel(0).Label), RTrim(.Channel(1).Label)})
                ' Its new names are appended after the internal channels' definitions, which name its time and distance.
                Assert.Equal("Engine RPM", RTrim(ChannelDef(1026).Label))
                Assert.Equal({"Elapsed Time", "Lap Distance"}, {RTrim(.Channel(2).Label), RTrim(.Channel(3).Label)})
                ' The odometer's two samples a packet come back in time order.
                CalibrateChannel(0, 0, 1)
                Dim d = .LapData(0).Channel(1).CalData
                For k = 0 To 2 * (TestData.Beacons().Last() \ TestData.SampleMs) - 1 Step 97
                    Assert.Equal(TestData.Values(k * TestData.SampleMs / 2)(4), d(k), 0.1)
                Next
                ' It reads the same while another outing is current.
                CID = 1 : .LapData(0).Channel(1).Loaded = False
                CalibrateChannel(0, 0, 1)
                Assert.Equal(d, .LapData(0).Channel(1).CalData)
            End With
        Finally
            DataDirectory = dir ' (the file dialog moved it)
            ' Its new channel names were added to the channel file; the shipped one is put back.
            IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Setup", "CHANNEL.DSC"), Path.Combine(Boot.AppFolder, "Setup", "CHANNEL.DSC"), True)
            ReadConfiguration()
        End Try
    End Sub
End Class
