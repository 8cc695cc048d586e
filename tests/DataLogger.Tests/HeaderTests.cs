using System;
using System.Runtime.InteropServices;
using DataLogger;
using Xunit;

public class HeaderTests
{
    [Fact]
    public void HeaderHasTheLayoutOfTheCarSetupRecord()
    {
        // The offsets at which vsConfig's FilePut of SetupRecord writes these fields.
        Assert.Equal(16384, Marshal.SizeOf(typeof(EFI_Header)));
        Assert.Equal(4, (int)Marshal.OffsetOf(typeof(EFI_Header), "serial"));
        Assert.Equal(64, (int)Marshal.OffsetOf(typeof(EFI_Header), "tim32b"));
        Assert.Equal(160, (int)Marshal.OffsetOf(typeof(EFI_Header), "logbookdata"));
        Assert.Equal(256, (int)Marshal.OffsetOf(typeof(EFI_Header), "cfg_id"));
        Assert.Equal(2304, (int)Marshal.OffsetOf(typeof(EFI_Header), "stdchl"));
        Assert.Equal(2560, (int)Marshal.OffsetOf(typeof(EFI_Header), "logChannel"));
        Assert.Equal(7114, (int)Marshal.OffsetOf(typeof(EFI_Header), "splitdatums"));
        Assert.Equal(16, Import.GetFieldSize(typeof(EFI_Header), "cfg_id"));
        Assert.Equal(2, Import.GetFieldSize(typeof(EFI_Header), "serial"));
    }

    [Fact]
    public void HeaderBytesRoundTrip()
    {
        var bytes = new byte[16384];
        new Random(1).NextBytes(bytes);
        var hdr = (EFI_Header)Import.FromByteArray(bytes, typeof(EFI_Header));
        Assert.Equal(BitConverter.ToUInt16(bytes, 2304), hdr.stdchl);
        Assert.Equal(BitConverter.ToUInt16(bytes, 2560 + 12 + 4), hdr.logChannel[1].startAddress);
        Assert.Equal(bytes, Import.ToByteArray(hdr));
    }
}
