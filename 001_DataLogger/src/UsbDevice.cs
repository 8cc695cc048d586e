/*
 * Wraps a single WinUSB logger in one lazily created shared instance. The constructor checks
 * whether the device is present through WMI and starts two WMI watchers; their callbacks check
 * presence again and then raise the attach or detach events. Open finds the device path from the
 * fixed interface GUID and opens a file handle. WinUsbCommunications then fills the shared WinUSB
 * handle and the pipe ids, which Read, Write, CmdRead and CmdWrite use. Most property getters send
 * a vendor control read to 0x8000 plus the field's offset in EFI_Header and decode the bytes that
 * come back. Transfers and getters first check IsOpen, either directly or through
 * CmdRead/CmdWrite.
 */
using System;
using System.Runtime.InteropServices;
using Microsoft.Win32.SafeHandles;
using System.Management;
using System.Text;

namespace DataLogger
{
    public class UsbDevice : IDisposable
    {
        //#############################################################################################################
        //#############################################################################################################
        //#############################################################################################################
        #region Constants
        const uint LOG_IN_PROG_ADDR = 0xFE36;
        /// <summary>
        /// Device address that the Checksum getter reads as a 16-bit value.
        /// </summary>
        const uint CHECK_SUM_ADDR = 0x7ffe;
        /// <summary>
        /// Bit mask tested against the first byte read from LOG_IN_PROG_ADDR; any set bit counts as
        /// a log in progress.
        /// </summary>
        const byte LOG_IN_PROGRESS = 0x3C;
        /// <summary>
        /// Interface GUID that Open passes to FindDeviceFromGuid to look up the device path.
        /// </summary>
        private const string DeviceInterfaceGuid = "{b8d6be48-9b49-4002-a94b-c1e2e82d2839}";
        #endregion
        //#############################################################################################################
        //#############################################################################################################
        //#############################################################################################################
        #region Private Variable

        private readonly DeviceManagement _deviceMgmt = new DeviceManagement();
        private readonly WinUsbCommunications _winUsbComm = new WinUsbCommunications();
        /// <summary>
        /// InitializeDevice fills this handle and _deviceInfo by ref during Open, and every later
        /// transfer uses them.
        /// </summary>
        private WinUsbCommunications.SafeWinUsbHandle _winUsbHandle = new WinUsbCommunications.SafeWinUsbHandle();
        private WinUsbCommunications.DeviceInfo _deviceInfo = new WinUsbCommunications.DeviceInfo();
        /// <summary>
        /// WMI watchers started in the constructor and stopped in Dispose; their callbacks run on
        /// the watcher's thread, not the caller's.
        /// </summary>
        private ManagementEventWatcher _CreateEvent;
        private ManagementEventWatcher _DeleteEvent;
        /// <summary>
        /// Cached presence flag, set by the constructor and the Fire methods; IsOpen and Open
        /// depend on it, not on a fresh WMI query.
        /// </summary>
        private bool _IsAttached;
        /// <summary>
        /// File handle opened in Open; a detach, Close or Dispose closes it, but the field is never
        /// reset to null.
        /// </summary>
        private SafeFileHandle _deviceHandle;
        #endregion
        //#############################################################################################################
        //#############################################################################################################
        //#############################################################################################################
        #region Constructor and destructor
        // Singleton
        public static UsbDevice Instance
        {
            get
            {
                return Nested._Instance;
            }
        }

        /// <summary>
        /// The empty static constructor makes the runtime build _Instance only when Nested is first
        /// touched, which is the first read of Instance, and the type initializer creates it
        /// exactly once even across threads.
        /// </summary>
        private class Nested
        {
            static Nested()
            {
            }

            internal static readonly UsbDevice _Instance = new UsbDevice();
        }

        private UsbDevice()
        {
			// Determine if device attached
			_IsAttached = IsDeviceAttached();
			// Watch for device connections
			_CreateEvent = new ManagementEventWatcher("select * from __InstanceCreationEvent WITHIN 0.1 where Targetinstance ISA 'Win32_USBControllerdevice'");
            // The queries poll every 0.1 s for any Win32_USBControllerdevice creation or deletion,
            // so unrelated USB devices also trigger the callbacks; the Fire methods filter them by
            // calling IsDeviceAttached again.
            _CreateEvent.EventArrived += new EventArrivedEventHandler(Watcher_CreateEventArrived);
            _CreateEvent.Start();
            // Watch for device removals
            _DeleteEvent = new ManagementEventWatcher("select * from __instancedeletionevent WITHIN 0.1 where Targetinstance ISA 'Win32_USBControllerdevice'");
            _DeleteEvent.EventArrived += new EventArrivedEventHandler(Watcher_DeleteEventArrived);
            _DeleteEvent.Start();
		}

        void Watcher_DeleteEventArrived(object sender, EventArrivedEventArgs e)
        {
            FireDeleteEvent(_DeviceDetached);
        }

        /// <summary>
        /// Acts only when the captioned entity is gone, so removing some other USB device changes
        /// nothing. It clears the flag and closes the file handle, which makes IsOpen false, before
        /// calling handler. The DeviceDetached add accessor also calls it with just the new
        /// handler.
        /// </summary>
        private void FireDeleteEvent(EventHandler handler)
        {
            if (IsDeviceAttached() == false)
            {
                _IsAttached = false;
                if (_deviceHandle != null) _deviceHandle.Close();
                if (handler != null) handler(this, new EventArgs());
            }
        }


        void Watcher_CreateEventArrived(object sender, EventArrivedEventArgs e)
        {
            FireCreateEvent(_DeviceAttached);
        }
        /// <summary>
        /// Acts only when the captioned entity is present, so attaching some other USB device still
        /// reaches subscribers whenever the logger is already plugged in. It does not open the
        /// device; subscribers must call Open.
        /// </summary>
        private void FireCreateEvent(EventHandler handler)
        {
            if (IsDeviceAttached())
            {
                _IsAttached = true;
                if (handler != null) handler(this, new EventArgs());
            }
        }

        /// <summary>
        /// Frees both native handles through CloseDeviceHandle, then unhooks and stops the watchers
        /// so that no callback reaches this instance afterwards.
        /// </summary>
        public void Dispose()
        {
            // Free up resources
            _winUsbComm.CloseDeviceHandle(_deviceHandle, _winUsbHandle);
            _IsAttached = false;
            // remove event handlers
            _CreateEvent.EventArrived -= new EventArrivedEventHandler(Watcher_CreateEventArrived);
            _CreateEvent.Stop();
            // Removing a newly created delegate works because delegates compare equal by target
            // and method.
            _DeleteEvent.EventArrived -= new EventArrivedEventHandler(Watcher_DeleteEventArrived);
            _DeleteEvent.Stop();
        }
		#endregion

		//#############################################################################################################
		//#############################################################################################################
		//#############################################################################################################
		static bool IsDeviceAttached()
		{
			// Presence is judged only by a Plug and Play entity with exactly this caption; the
			// query runs synchronously on every call, including every WMI callback.
			var searcher = new System.Management.ManagementObjectSearcher("Select * From Win32_PnPEntity Where Caption ='EFI Logger'");
			var instances = searcher.Get();
			return (instances.Count > 0);
		}
        //#############################################################################################################
        //#############################################################################################################
        //#############################################################################################################
        #region Events

        public event EventHandler DeviceAttached
        {
            add
            {
                // A new subscriber is called at once if the device is already present, so it need
                // not also check IsAttached; only value is passed, so existing subscribers are not
                // called again.
                FireCreateEvent(value);
                _DeviceAttached += value;
            }
            remove
            {
                _DeviceAttached -= value;
            }
        }

        public event EventHandler DeviceDetached
        {
            add
            {
                // Subscribing while the device is absent calls the new handler at once and also
                // closes any open file handle.
                FireDeleteEvent(value);
                _DeviceDetached += value;
            }
            remove
            {
                _DeviceDetached -= value;
            }
        }

        /// <summary>
        /// Backing delegates raised by the Fire methods, on WMI callbacks or during subscription.
        /// </summary>
        event EventHandler _DeviceAttached;
        event EventHandler _DeviceDetached;

        #endregion

        //#############################################################################################################
        //#############################################################################################################
        //#############################################################################################################
        #region Open/Close device

        public bool Open()
        {
            // An already open device returns true without initializing again; a device not seen as
            // attached returns false before any lookup.
            if (IsOpen) return true;
            if (!IsAttached)
                return false;

            Guid interfaceGuid;
            string devicePathName;
            bool success;

            // FindDeviceFromGuid fills this through ref when it finds the interface.
            devicePathName = "";

            // Hardcoded interface GUID 
            interfaceGuid = new System.Guid(UsbDevice.DeviceInterfaceGuid);

            // Get the device info for this GUID
            // The device path is returned
            success = _deviceMgmt.FindDeviceFromGuid(interfaceGuid, ref devicePathName);


            // When the path is found, a file handle is opened and InitializeDevice binds WinUSB to
            // it with a 2000 ms pipe timeout; when it is not found, the result is false.
            if (success)
            {

                // Get a handle to the device
                _deviceHandle = _winUsbComm.GetDeviceHandle(devicePathName);

                // Test the handle for validity
                if (_deviceHandle.IsInvalid)
                {
                    // Closing the invalid handle keeps IsOpen false, and the method falls through
                    // to return false.
                    _deviceHandle.Close();
                }
                else
                {
                    // Initialize WinUSB
                    _winUsbComm.InitializeDevice(_deviceHandle, ref _winUsbHandle, ref _deviceInfo, 2000);
                    return true;
                }
            }
            return false;
        }

        public bool IsOpen
        {
            get
            {
                // True only while the flag says attached and the file handle exists and is not
                // closed; Close or a detach makes it false.
                return _IsAttached && _deviceHandle != null && !_deviceHandle.IsClosed && !_deviceHandle.IsClosed;
            }
        }

		public bool IsAttached
		{
			get
			{
				return _IsAttached;
			}
		}
        /// <summary>
        /// Closes only the file handle, which makes IsOpen false; the WinUSB handle stays until a
        /// later Open replaces it through InitializeDevice or until Dispose frees it.
        /// </summary>
        public void Close()
        {
            if (_deviceHandle != null)
                _deviceHandle.Close();
        }

        #endregion

        //#############################################################################################################
        //#############################################################################################################
        //#############################################################################################################
        #region Read write from/to device

        public byte[] Read(uint len)
        {
            // Returns null when the device is not open or WinUsb_ReadPipe fails; otherwise it
            // returns a new array of len bytes from the bulk IN pipe, and the call blocks up to
            // the pipe timeout set in Open because no overlapped structure is passed.
            if (!IsOpen)
                return null;

            uint cbRead = 0;

            byte[] buf = new byte[len];

            if (WinUsbCommunications.NativeMethods.WinUsb_ReadPipe(_winUsbHandle, _deviceInfo.BulkInPipe, buf, len, ref cbRead, IntPtr.Zero))
            {
                // Return any data read
                return buf;
            }
            return null;
        }

        public bool Write(byte[] buffer)
        {

            // Sends the whole buffer on the bulk OUT pipe in one blocking call; the caller gets
            // only success or failure, not the byte count.
            if (!IsOpen)
                return false;

            uint numberOfBytesWritten = new uint();
            return WinUsbCommunications.NativeMethods.WinUsb_WritePipe(_winUsbHandle, _deviceInfo.BulkOutPipe, buffer, (uint)buffer.Length, ref numberOfBytesWritten, IntPtr.Zero);
        }

        #endregion
        //#############################################################################################################
        //#############################################################################################################
        //#############################################################################################################
        #region Control commands

        public enum Command : byte
		{
            /// <summary>
            /// Request codes that CmdRead and CmdWrite place in the setup packet's Request byte;
            /// the device defines what each one does.
            /// </summary>
            BulkRead = 0x45,
            BulkWrite= 0x46,
			Read  = 0x41,
			RdChan= 0x47,
			Wr2Bytes=0x44,
			Firmware=0x48,

		}


		/// <summary>
		/// This returns null if the device is not open or the transfer fails. wValue and wIndex are
		/// cut to 16 bits, so 0x18000 is sent as 0x8000.
		/// </summary>
		public byte[] CmdRead(Command bCmd, uint wValue, uint wIndex, ushort wLength)
		{
			if (!IsOpen)
				return null;

			// Caps the request at 64 bytes, so asking for 100 returns a 64-byte array.
			wLength = (ushort)Math.Min((UInt16)64, wLength);
			byte[] buffer = new byte[wLength];
			uint BytesTransferred = 0;
			WinUsbCommunications.NativeMethods.WINUSB_SETUP_PACKET packet = new WinUsbCommunications.NativeMethods.WINUSB_SETUP_PACKET();

			// 0xC0 is a device-to-host, vendor-type request addressed to the device; the getters
			// pass the device address to read in wValue.
			packet.RequestType = 0xc0;
			packet.Request = (byte)bCmd;
			packet.Value = (ushort)wValue;
			packet.Index = (ushort)wIndex;
			packet.Length = wLength;
			if (!WinUsbCommunications.NativeMethods.WinUsb_ControlTransfer(_winUsbHandle, packet, buffer, (uint)buffer.Length, ref BytesTransferred, IntPtr.Zero))
				return null;
			return buffer;
		}

		/// <summary>
		/// Sends at most the first 64 bytes of data; a null or empty array gives a transfer with
		/// only the setup packet. wValue and wIndex are cut to 16 bits, as in CmdRead.
		/// </summary>
		public bool CmdWrite(Command bCmd, uint wValue, uint wIndex, byte[] data)
		{
			if (!IsOpen)
				return false;

			uint BytesTransferred = 0;
			WinUsbCommunications.NativeMethods.WINUSB_SETUP_PACKET packet = new WinUsbCommunications.NativeMethods.WINUSB_SETUP_PACKET();

			if (data != null && data.Length > 0)
			{
				packet.Length = (ushort)Math.Min(64, data.Length);
			}
			else
			{
				packet.Length = 0;
			}

			// 0x40 is a host-to-device, vendor-type request addressed to the device.
			packet.RequestType = 0x40;
			packet.Request = (byte)bCmd;
			packet.Value = (ushort)wValue;
			packet.Index = (ushort)wIndex;
			bool success = WinUsbCommunications.NativeMethods.WinUsb_ControlTransfer(_winUsbHandle, packet, data, packet.Length, ref BytesTransferred, IntPtr.Zero);
			return success;
		}

		/// <summary>
		/// Sends the BulkRead request for address 0x8000 with no data, the same request that
		/// ReadHeader issues before its bulk read.
		/// </summary>
		public bool SetBulkReadMode()
		{
			if(CmdWrite(Command.BulkRead, 0x8000, 0, null) == false)
				return false;
			return true;
		}

		/// <summary>
		/// Fetches the header in two steps: the BulkRead control request, then a bulk IN read of
		/// exactly the marshalled size of EFI_Header, which is converted back into the struct.
		/// Either step failing returns null.
		/// </summary>
		public EFI_Header ReadHeader()
		{
			if(CmdWrite(Command.BulkRead, 0x8000, 0, null) == false)
				return null;

			int numBytesToRead = Marshal.SizeOf(typeof(EFI_Header));
			byte[] rbuff = Read((uint)numBytesToRead);
			if(rbuff != null)
			{
				EFI_Header hdr = (EFI_Header)Import.FromByteArray(rbuff, typeof(EFI_Header));
				return hdr;
			}
			return null;
		}

        /// <summary>
        /// Sends only the part of the header from tim32b onward, rounded down to a multiple of 64
        /// bytes. With a 512-byte header and tim32b at offset 100, 412 bytes remain and 384 are
        /// written, starting at device address 0x8064. The device keeps its own bytes before tim32b
        /// and past the rounded length.
        /// </summary>
        public bool WriteHeader(EFI_Header hdr)
        {
            byte[] buff = Import.ToByteArray(hdr);            
            // Find out what sits beyond the first 32k
            int offset = (int)Marshal.OffsetOf(typeof(EFI_Header), "tim32b");
            int num_bytes = (int)(buff.Length - offset)/64*64;
            byte[] Buffer = new byte[num_bytes];

            Array.Copy(buff, offset, Buffer, 0 , Buffer.Length);
            // The BulkWrite request carries the target address in wValue and no data; the bulk
            // write that follows carries the bytes.
            if(CmdWrite(Command.BulkWrite, (uint)(0x8000 + offset), 0, null) == false)
                return false;
            
            return Write(Buffer);
        }

		/// <summary>
		/// Reads four bytes at LOG_IN_PROG_ADDR but tests only the first against the mask. A closed
		/// device or a failed read also gives false, so false alone does not show that no log is
		/// running.
		/// </summary>
		public bool IsLogInProgress
		{ 
			get
			{
				if (!IsOpen)
					return false;
				byte[] buffer = CmdRead(Command.Read, LOG_IN_PROG_ADDR, 0, 4);
				if (buffer != null)
				{
					if ((buffer[0] & LOG_IN_PROGRESS) != 0)
						return true;
				}
				return false;
			}
		}

		/// <summary>
		/// Reads two bytes as a 16-bit value in host byte order, so a real result is at most
		/// 0xFFFF; uint.MaxValue marks a closed device or a failed read.
		/// </summary>
		public uint Checksum
		{
			get
			{
				if (!IsOpen)
					return uint.MaxValue;
				byte[] buffer = CmdRead(Command.Read, CHECK_SUM_ADDR, 0, 2);
				if (buffer != null)
				{
					return BitConverter.ToUInt16(buffer, 0); ;
				}
                return uint.MaxValue;
			}
		}

        /// <summary>
        /// Reads the 16-bit serial field of the header; the result is 0xFFFF when the device is not
        /// open and uint.MaxValue when the read fails.
        /// </summary>
        public uint LcuNumber
        {
            get
            {
                if (!IsOpen)
                    return 0xFFFF;
                byte[] buffer = CmdRead(Command.Read,0x8000 +(uint)Marshal.OffsetOf(typeof(EFI_Header), "serial") , 0, 2);
                if (buffer == null)
                    return UInt32.MaxValue;
                return BitConverter.ToUInt16(buffer, 0);
            }
        }

        /// <summary>
        /// Same pattern for the 16-bit firmware field: 0xFFFF when not open, uint.MaxValue on a
        /// failed read.
        /// </summary>
        public uint FirmwareVersion
        {
            get
            {
                if (!IsOpen)
                    return 0xFFFF;
                byte[] buffer = CmdRead(Command.Read, 0x8000 + (uint)Marshal.OffsetOf(typeof(EFI_Header), "firmware"), 0, 2);
                if (buffer == null)
                    return UInt32.MaxValue;
                return BitConverter.ToUInt16(buffer, 0);
            }
        }

		/// <summary>
		/// Divides the 16-bit rampnt value by four with integer division: 4096 gives 1024, and 4097
		/// also gives 1024.
		/// </summary>
		public uint MemoryUsed
		{
			get
			{
				if (!IsOpen)
					return uint.MaxValue;
				byte[] buffer = CmdRead(Command.Read, 0x8000 + (uint)Marshal.OffsetOf(typeof(EFI_Header), "rampnt"), 0, 2);
				if (buffer == null)
					return uint.MaxValue;
				return (uint)BitConverter.ToUInt16(buffer, 0) / 4;
			}
		}

		/// <summary>
		/// Multiplies the 16-bit kbytes value by 512: a stored 64 gives 32768.
		/// </summary>
		public uint TotalMemory
		{
			get
			{
				if (!IsOpen)
					return uint.MaxValue;
				byte[] buffer = CmdRead(Command.Read, 0x8000 + (uint)Marshal.OffsetOf(typeof(EFI_Header), "kbytes"), 0, 2);
				if (buffer == null)
					return uint.MaxValue;
				return (uint)BitConverter.ToUInt16(buffer, 0) * 512;
			}
		}

		/// <summary>
		/// Returns the raw 16-bit er_stb field without scaling.
		/// </summary>
		public uint Stbc
		{
			get
			{
				if (!IsOpen)
					return uint.MaxValue;
                byte[] buffer = CmdRead(Command.Read, 0x8000 + (uint)Marshal.OffsetOf(typeof(EFI_Header), "er_stb"), 0, 2);
				if (buffer == null)
					return uint.MaxValue;
				return (uint)BitConverter.ToUInt16(buffer, 0);
			}
		}

		/// <summary>
		/// Splits the 16-bit ecuclk value into hours and minutes and joins them again, so the
		/// result equals that many minutes. For example, 125 gives 2 h 5 min and 1500 gives 1 day 1
		/// h. A closed device or a failed read gives a zero TimeSpan.
		/// </summary>
		public TimeSpan LcuClock
		{
			get
			{
				if (!IsOpen)
					return new TimeSpan();
                byte[] buffer = CmdRead(Command.Read, 0x8000 + (uint)Marshal.OffsetOf(typeof(EFI_Header), "ecuclk"), 0, 2);
				if (buffer == null)
					return new TimeSpan();

				ushort m = (ushort)(BitConverter.ToUInt16(buffer, 0));
				ushort hour = (ushort)(m / 60);
				ushort min = (ushort)(m % 60);

				return (TimeSpan.FromMinutes((double)(hour * 60 + min)));
			}
		}

		/// <summary>
		/// Reads as many bytes as the cfg_id field holds and decodes them as ASCII; Trim removes
		/// only whitespace, so NUL padding is kept. A closed device or a failed read gives an empty
		/// string.
		/// </summary>
		public string ConfigurationId
		{
			get
			{
				if (!IsOpen)
					return "";
                int len = Import.GetFieldSize(typeof(EFI_Header), "cfg_id");
                byte[] buffer = CmdRead(Command.Read, 0x8000 + (uint)Marshal.OffsetOf(typeof(EFI_Header), "cfg_id"), 0, (ushort)len);
                if (buffer == null)
                    return "";
                ASCIIEncoding encodeing = new ASCIIEncoding();
                string data = encodeing.GetString(buffer, 0, len);
				return data.Trim();
			}
		}

		/// <summary>
		/// Same steps as ConfigurationId, applied to the versn field.
		/// </summary>
		public string Version
		{
			get
			{
				if (!IsOpen)
					return "";

                int len = Import.GetFieldSize(typeof(EFI_Header), "versn");
				byte[] buffer = CmdRead(Command.Read, 0x8000 + (uint)Marshal.OffsetOf(typeof(EFI_Header), "versn"), 0, (ushort)len);
				if (buffer == null)
					return "";
                 ASCIIEncoding encodeing = new ASCIIEncoding();
                 string data= encodeing.GetString(buffer, 0, len);
				return data.Trim();
			}
		}

		#endregion

        //#############################################################################################################
        //#############################################################################################################
        //#############################################################################################################
    }
}
