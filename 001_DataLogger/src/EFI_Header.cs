using System;
using System.Runtime.InteropServices;

namespace DataLogger
{
    /// <summary>
    /// The logger header as it lies at device address 0x8000 (16384 bytes). Its byte layout is the
    /// one of SetupRecord in modLogger.vb, so the same bytes are a car's .Cal file and the header of
    /// a downloaded .DAT file. Only the fields the code names are declared; the rest is kept as
    /// opaque bytes so that a header read from the logger is written back unchanged.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public class EFI_Header
    {
        public ushort checksum;
        public ushort kbytes;
        public ushort serial;
        public ushort lcuclk;
        public ushort er_stb;
        public ushort rampnt;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 6)]
        public byte[] fuel = new byte[6];
        public int curdist;
        public ushort firmware;
        public int lowendtime;
        public int highendtime;
        public ushort ecuclk;
        public ushort usrver;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 28)]
        public byte[] starttime = new byte[28];
        public int tim32b;
        public int distance;
        public ushort cyclic;
        public ushort lapcnt;
        public ushort sescnt;
        public ushort outcnt;
        public ushort totlap;
        public int rollover;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 8)]
        public int[] logbooktimers = new int[8];
        public ushort fastlaptime;
        public ushort distdec;
        public ushort maxsplits;
        public ushort pacelaps;
        public ushort tmsamb;
        public int totaltime;
        public int totaldistance;
        public int lowstarttime;
        public int highstarttime;
        public int fullloadtime;
        public int totalrevs;
        public ushort maximumrpm;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 6)]
        public byte[] spare1 = new byte[6];
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 8)]
        public LogbookData[] logbookdata = new LogbookData[8];
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public byte[] cfg_id = new byte[16];
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 8)]
        public byte[] versn = new byte[8];
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 2024)]
        public byte[] setup = new byte[2024];
        public ushort stdchl;
        public ushort ch1mem;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 252)]
        public byte[] setup2 = new byte[252];
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 128)]
        public LogChannel[] logChannel = new LogChannel[128];
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 3018)]
        public byte[] setup3 = new byte[3018];
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 8)]
        public short[] splitdatums = new short[8];
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 9254)]
        public byte[] setup4 = new byte[9254];
    }

    /// <summary>One engine logbook channel's totals (LogDataRecord in modLogger.vb).</summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct LogbookData
    {
        public int totaltime;
        public int abovelimit;
        public float maximums;
    }

    /// <summary>One logged channel's rate and memory window (logChannelRecord in modLogger.vb).</summary>
    [StructLayout(LayoutKind.Sequential, Pack = 1)]
    public struct LogChannel
    {
        public short channelID;
        public byte sampleRate;
        public byte dataLength;
        public ushort startAddress;
        public ushort startExtAddress;
        public ushort currentAddress;
        public ushort currentExtAddress;
    }
}
