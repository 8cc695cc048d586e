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
}
