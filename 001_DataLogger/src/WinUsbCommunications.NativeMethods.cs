/*
 * Declares the winusb.dll entry points and the descriptor, pipe and setup-packet layouts that
 * WinUsbCommunications and UsbDevice pass to them. The transfer calls in this program pass
 * IntPtr.Zero as Overlapped, so they block until done or timed out. SetLastError lets the Win32
 * error of a failed call be read with Marshal.GetLastWin32Error.
 */
using System;
using Microsoft.Win32.SafeHandles;
using System.Runtime.InteropServices;

namespace DataLogger
{
    internal sealed partial class WinUsbCommunications
    {
        // Note: this is an internal private class, users are using the outer class
        internal static class NativeMethods
        {
            // Miscellaneous constants
            internal const uint DEVICE_SPEED = 0X01;
            /// <summary>
            /// Bit 7 of an endpoint address: set means IN (device to host), clear means OUT; the
            /// direction helpers test it.
            /// </summary>
            internal const byte USB_ENDPOINT_DIRECTION_MASK = 0x80;

            // Enumerations
            internal enum POLICY_TYPE
            {
                /// <summary>
                /// Policy type codes passed to WinUsb_SetPipePolicy; InitializeDevice uses
                /// IGNORE_SHORT_PACKETS and PIPE_TRANSFER_TIMEOUT.
                /// </summary>
                SHORT_PACKET_TERMINATE = 0x01,
                AUTO_CLEAR_STALL = 0x02,
                PIPE_TRANSFER_TIMEOUT = 0x03,
                IGNORE_SHORT_PACKETS = 0x04,
                ALLOW_PARTIAL_READS = 0x05,
                AUTO_FLUSH = 0x06,
                RAW_IO = 0x07
            }

            internal enum USBD_PIPE_TYPE
            {
                /// <summary>
                /// Pipe types reported in WINUSB_PIPE_INFORMATION; InitializeDevice acts only on
                /// Bulk and Interrupt pipes.
                /// </summary>
                UsbdPipeTypeControl = 0,
                UsbdPipeTypeIsochronous = 1,
                UsbdPipeTypeBulk = 2,
                UsbdPipeTypeInterrupt = 3
            }

            internal enum USB_DEVICE_SPEED : int
            {
                UsbLowSpeed = 1,
                UsbFullSpeed = 2,
                UsbHighSpeed = 3
            }

            // Structures
            internal struct USB_CONFIGURATION_DESCRIPTOR
            {
                /// <summary>
                /// Field order and sizes follow the USB configuration descriptor.
                /// </summary>
                internal byte bLength;
                internal byte bDescriptorType;
                internal UInt16 wTotalLength;
                internal byte bNumInterfaces;
                internal byte bConfigurationValue;
                internal byte iConfiguration;
                internal byte bmAttributes;
                internal byte MaxPower;
            }
            internal struct USB_INTERFACE_DESCRIPTOR
            {
                /// <summary>
                /// Filled by WinUsb_QueryInterfaceSettings for alternate setting 0; field order
                /// follows the USB interface descriptor.
                /// </summary>
                internal byte bLength;
                internal byte bDescriptorType;
                internal byte bInterfaceNumber;
                internal byte bAlternateSetting;
                internal byte bNumEndpoints;
                internal byte bInterfaceClass;
                internal byte bInterfaceSubClass;
                internal byte bInterfaceProtocol;
                internal byte iInterface;
            }
            internal struct WINUSB_PIPE_INFORMATION
            {
                /// <summary>
                /// PipeId is the endpoint address, so its bit 7 gives the direction.
                /// </summary>
                internal USBD_PIPE_TYPE PipeType;
                internal byte PipeId;
                internal UInt16 MaximumPacketSize;
                internal byte Interval;
            }
            /// <summary>
            /// Pack = 1 keeps the struct at the 8 bytes of a USB setup packet with no padding;
            /// Length is how many data bytes the transfer's data stage moves.
            /// </summary>
            [StructLayout(LayoutKind.Sequential, Pack = 1)]
            internal struct WINUSB_SETUP_PACKET
            {
                internal byte RequestType;
                internal byte Request;
                internal UInt16 Value;
                internal UInt16 Index;
                internal UInt16 Length;
            }

            /// <summary>
            /// The setup packet is passed by value; Buffer supplies or receives up to BufferLength
            /// bytes, and LengthTransferred reports how many moved.
            /// </summary>
            [DllImport("winusb.dll", SetLastError = true)]
            internal static extern bool WinUsb_ControlTransfer(WinUsbCommunications.SafeWinUsbHandle InterfaceHandle, WINUSB_SETUP_PACKET SetupPacket, byte[] Buffer, uint BufferLength, ref uint LengthTransferred, IntPtr Overlapped);

            /// <summary>
            /// Called from SafeWinUsbHandle.ReleaseHandle with the raw handle value.
            /// </summary>
            [DllImport("winusb.dll", SetLastError = true)]
            internal static extern bool WinUsb_Free(IntPtr InterfaceHandle);

            /// <summary>
            /// Creates the interface handle from a file handle opened with CreateFile on the device
            /// path and writes it through InterfaceHandle.
            /// </summary>
            [DllImport("winusb.dll", SetLastError = true)]
            internal static extern bool WinUsb_Initialize(SafeFileHandle DeviceHandle, ref WinUsbCommunications.SafeWinUsbHandle InterfaceHandle);

            [DllImport("winusb.dll", SetLastError = true)]
            internal static extern bool WinUsb_QueryDeviceInformation(WinUsbCommunications.SafeWinUsbHandle InterfaceHandle, uint InformationType, ref uint BufferLength, ref byte Buffer);

            [DllImport("winusb.dll", SetLastError = true)]
            internal static extern bool WinUsb_QueryInterfaceSettings(WinUsbCommunications.SafeWinUsbHandle InterfaceHandle, byte AlternateInterfaceNumber, ref NativeMethods.USB_INTERFACE_DESCRIPTOR UsbAltInterfaceDescriptor);

            /// <summary>
            /// PipeIndex counts from zero within the given alternate setting.
            /// </summary>
            [DllImport("winusb.dll", SetLastError = true)]
            internal static extern bool WinUsb_QueryPipe(WinUsbCommunications.SafeWinUsbHandle InterfaceHandle, byte AlternateInterfaceNumber, byte PipeIndex, ref NativeMethods.WINUSB_PIPE_INFORMATION PipeInformation);

            [DllImport("winusb.dll", SetLastError = true)]
            internal static extern bool WinUsb_ReadPipe(WinUsbCommunications.SafeWinUsbHandle InterfaceHandle, byte PipeID, byte[] Buffer, uint BufferLength, ref uint LengthTransferred, IntPtr Overlapped);

            /// <summary>
            /// Binding for one-byte policy values, called with ValueLength 1.
            /// </summary>
            [DllImport("winusb.dll", SetLastError = true)]
            internal static extern bool WinUsb_SetPipePolicy(WinUsbCommunications.SafeWinUsbHandle InterfaceHandle, byte PipeID, uint PolicyType, uint ValueLength, ref byte Value);

            /// <summary>
            /// The same native function bound under another name with a uint value, for four-byte
            /// policies such as the transfer timeout.
            /// </summary>
            [DllImport("winusb.dll", EntryPoint = "WinUsb_SetPipePolicy", SetLastError = true)]
            internal static extern bool WinUsb_SetPipePolicy1(WinUsbCommunications.SafeWinUsbHandle InterfaceHandle, byte PipeID, uint PolicyType, uint ValueLength, ref uint Value);

            /// <summary>
            /// Sends Buffer on the given OUT pipe; LengthTransferred reports how many bytes were
            /// written.
            /// </summary>
            [DllImport("winusb.dll", SetLastError = true)]
            internal static extern bool WinUsb_WritePipe(WinUsbCommunications.SafeWinUsbHandle InterfaceHandle, byte PipeID, byte[] Buffer, uint BufferLength, ref uint LengthTransferred, IntPtr Overlapped);

        }
    }
}
