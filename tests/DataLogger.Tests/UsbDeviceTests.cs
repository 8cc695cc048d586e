using System;
using System.IO;
using DataLogger;
using Xunit;

public class UsbDeviceTests
{
    [Fact]
    public void LoggerAttachesAndKeepsItsHeader()
    {
        string mem = Path.Combine(Path.GetTempPath(), "logger-" + Guid.NewGuid() + ".mem");
        File.WriteAllBytes(mem, new byte[0]); // a blank logger, attached while its memory file exists
        Environment.SetEnvironmentVariable("LOGGER_MEMORY", mem);
        UsbDevice dev = UsbDevice.Instance;
        try
        {
            Assert.True(dev.IsAttached);
            Assert.True(dev.Open());
            Assert.True(dev.IsOpen);

            // Initialize LCU (vsConfig's InitializeSerial): serial 300 into the header's first block.
            var block = new byte[64];
            block[4] = 44; block[5] = 1; block[10] = 0xE8; block[11] = 3;
            Assert.True(dev.CmdWrite(UsbDevice.Command.BulkWrite, 0x8000, 0, null));
            Assert.True(dev.Write(block));
            Assert.Equal(300u, dev.LcuNumber);
            Assert.Equal(250u, dev.MemoryUsed);

            // Send setup: the header is read, changed and written back.
            EFI_Header hdr = dev.ReadHeader();
            Assert.Equal(0, hdr.tim32b);
            hdr.tim32b = 1234;
            hdr.stdchl = 2;
            hdr.logChannel[1].startAddress = 0x9000;
            hdr.logChannel[1].startExtAddress = 48;
            Assert.True(dev.WriteHeader(hdr));

            EFI_Header back = dev.ReadHeader();
            Assert.Equal(1234, back.tim32b);
            Assert.Equal(2, back.stdchl);
            Assert.Equal(0x9000, back.logChannel[1].startAddress);
            Assert.Equal(48, back.logChannel[1].startExtAddress);
            Assert.Equal(300, back.serial);
            Assert.False(dev.IsLogInProgress);

            // The logger stays attached but fails its transfers: its memory cannot be read.
            File.Delete(mem);
            Directory.CreateDirectory(mem);
            Assert.Equal(uint.MaxValue, dev.Checksum);
            Assert.Equal("", dev.ConfigurationId);
            Assert.True(dev.IsOpen);
        }
        finally
        {
            dev.Dispose();
            if (Directory.Exists(mem)) Directory.Delete(mem);
            File.Delete(mem);
        }
    }
}
