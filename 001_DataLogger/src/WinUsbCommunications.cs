/*
 * Builds and releases the native handles that WinUSB access needs. GetDeviceHandle opens the
 * device path with CreateFile, and InitializeDevice turns that file handle into a
 * SafeWinUsbHandle. InitializeDevice also sorts the first two pipes of the interface by type and
 * direction, stores their ids in DeviceInfo and sets a short-packet policy and a timeout on each.
 * UsbDevice calls GetDeviceHandle and then InitializeDevice from Open, calls CloseDeviceHandle
 * from Dispose, and uses the handle and pipe ids for its transfers.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.ConstrainedExecution;
using Microsoft.Win32.SafeHandles;
using System.Security.Permissions;
namespace DataLogger
{
    internal sealed partial class WinUsbCommunications
    {
        //#############################################################################################################
        //#############################################################################################################
        //#############################################################################################################
        [SecurityPermission(SecurityAction.Demand, UnmanagedCode = true), SecurityPermission(SecurityAction.InheritanceDemand, UnmanagedCode = true)]
        internal class SafeWinUsbHandle : SafeHandleZeroOrMinusOneIsInvalid
        {

            /// <summary>
            /// Starts with handle zero, which IsInvalid treats as invalid, so the object cannot be
            /// used until WinUsb_Initialize writes a real value through its ref parameter.
            /// base(true) makes SafeHandle call ReleaseHandle on dispose or finalization, and only
            /// for a valid handle.
            /// </summary>
            internal SafeWinUsbHandle()
                : base(true)
            {

                SetHandle(handle);
                handle = new IntPtr(0);

            }


            /// <summary>
            /// Frees the interface handle with WinUsb_Free and zeroes the field; the bool result
            /// tells SafeHandle whether the release worked.
            /// </summary>
            [ReliabilityContract(Consistency.WillNotCorruptState, Cer.MayFail)]
            protected override bool ReleaseHandle()
            {
                bool returnValue = NativeMethods.WinUsb_Free(handle);
                handle = new IntPtr(0);

                return returnValue;
            }

            /// <summary>
            /// Zero (never set or already freed) and -1 both count as invalid; SetPipePolicy checks
            /// this before calling into WinUSB.
            /// </summary>
            public override bool IsInvalid
            {

                get
                {

                    if (handle == new IntPtr(0))
                    {
                        return true;
                    }

                    if (handle == new IntPtr(-1))
                    {
                        return true;
                    }

                    return false;
                }
            }

        }
        //#############################################################################################################
        //#############################################################################################################
        //#############################################################################################################
        // Device info required to read and write to device
        public class DeviceInfo
        {
            /// <summary>
            /// Endpoint addresses set by InitializeDevice; a pipe type it does not find keeps the
            /// field's earlier value, which is zero on a new object.
            /// </summary>
            internal byte BulkInPipe;
            internal byte BulkOutPipe;
            internal byte InterruptInPipe;
            internal byte InterruptOutPipe;
        }

        //#############################################################################################################
        //#############################################################################################################
        //#############################################################################################################
        internal void CloseDeviceHandle(SafeFileHandle deviceHandle, SafeWinUsbHandle winUsbHandle)
        {
            // Releases the WinUSB handle before the file handle it was built from; a null or
            // invalid file handle is skipped.
            winUsbHandle.Close();
            if (deviceHandle != null)
            {
                if (!deviceHandle.IsInvalid)
                {
                    deviceHandle.Close();
                }

            }
        }

        /// <summary>
        /// Opens the device for read and write, shared, existing only, with the overlapped flag;
        /// the handle may be invalid, so the caller must test IsInvalid, as Open does.
        /// </summary>
        internal SafeFileHandle GetDeviceHandle(string devicePathName)
        {

            const uint accessRights = (Import.GENERIC_READ | Import.GENERIC_WRITE);
            SafeFileHandle handelValue = null;
            handelValue = Import.CreateFile(devicePathName, accessRights, Import.FILE_SHARE_READ | Import.FILE_SHARE_WRITE, System.IntPtr.Zero, Import.OPEN_EXISTING, Import.FILE_ATTRIBUTE_NORMAL | Import.FILE_FLAG_OVERLAPPED, IntPtr.Zero);

            return handelValue;

        }

        /// <summary>
        /// The result reflects only WinUsb_Initialize and WinUsb_QueryInterfaceSettings; the pipe
        /// loop does not change it. Only pipe indices 0 and 1 of alternate setting 0 are examined,
        /// so any further pipes are not set up.
        /// </summary>
        internal bool InitializeDevice(SafeFileHandle deviceHandle, ref SafeWinUsbHandle winUsbHandle, ref DeviceInfo myDeviceInfo, uint pipeTimeout)
        {
            NativeMethods.USB_INTERFACE_DESCRIPTOR ifaceDescriptor = new NativeMethods.USB_INTERFACE_DESCRIPTOR();
            NativeMethods.WINUSB_PIPE_INFORMATION pipeInformation = new NativeMethods.WINUSB_PIPE_INFORMATION();

            bool success = NativeMethods.WinUsb_Initialize(deviceHandle, ref winUsbHandle);
            if (success)
            {
                int i;
                success = NativeMethods.WinUsb_QueryInterfaceSettings(winUsbHandle, 0, ref ifaceDescriptor);
                if (success)
                {
                    // Get the pipe information
                    for (i = 0; i <= 1; i++)
                    {
                        NativeMethods.WinUsb_QueryPipe(winUsbHandle, 0, System.Convert.ToByte(i), ref pipeInformation);
                        // Each pipe falls into at most one branch: a bulk pipe with PipeId 0x81
                        // becomes BulkInPipe, and one with 0x02 becomes BulkOutPipe. The single &
                        // evaluates both sides, which costs only an extra direction test.
                        if (pipeInformation.PipeType == NativeMethods.USBD_PIPE_TYPE.UsbdPipeTypeBulk & UsbEndpointDirectionIn(pipeInformation.PipeId))
                        {
                            // Set the pipe's ignore short packets feature to false
                            myDeviceInfo.BulkInPipe = pipeInformation.PipeId;
                            // Convert.ToByte(false) is 0, so short packets are not ignored; this
                            // overload sends the value as one byte.
                            SetPipePolicy(winUsbHandle, myDeviceInfo.BulkInPipe, (uint)NativeMethods.POLICY_TYPE.IGNORE_SHORT_PACKETS, System.Convert.ToByte(false));

                            // Set the pipe's transfer timeout (in ms)
                            SetPipePolicy(winUsbHandle, myDeviceInfo.BulkInPipe, (uint)NativeMethods.POLICY_TYPE.PIPE_TRANSFER_TIMEOUT, pipeTimeout);
                        }
                        else if (pipeInformation.PipeType == NativeMethods.USBD_PIPE_TYPE.UsbdPipeTypeBulk & UsbEndpointDirectionOut(pipeInformation.PipeId))
                        {
                            // Set the pipe's ignore short packets feature to false
                            myDeviceInfo.BulkOutPipe = pipeInformation.PipeId;
                            SetPipePolicy(winUsbHandle, myDeviceInfo.BulkOutPipe, (uint)NativeMethods.POLICY_TYPE.IGNORE_SHORT_PACKETS, System.Convert.ToByte(false));

                            // Set the pipe's transfer timeout (in ms)
                            SetPipePolicy(winUsbHandle, myDeviceInfo.BulkOutPipe, (uint)NativeMethods.POLICY_TYPE.PIPE_TRANSFER_TIMEOUT, pipeTimeout);
                        }
                        else if (pipeInformation.PipeType == NativeMethods.USBD_PIPE_TYPE.UsbdPipeTypeInterrupt & UsbEndpointDirectionIn(pipeInformation.PipeId))
                        {
                            // Interrupt pipes get the same two policies as the bulk pipes.
                            myDeviceInfo.InterruptInPipe = pipeInformation.PipeId;
                            SetPipePolicy(winUsbHandle, myDeviceInfo.InterruptInPipe, (uint)NativeMethods.POLICY_TYPE.IGNORE_SHORT_PACKETS, System.Convert.ToByte(false));
                            SetPipePolicy(winUsbHandle, myDeviceInfo.InterruptInPipe, (uint)NativeMethods.POLICY_TYPE.PIPE_TRANSFER_TIMEOUT, pipeTimeout);
                        }
                        else if (pipeInformation.PipeType == NativeMethods.USBD_PIPE_TYPE.UsbdPipeTypeInterrupt & UsbEndpointDirectionOut(pipeInformation.PipeId))
                        {
                            myDeviceInfo.InterruptOutPipe = pipeInformation.PipeId;
                            SetPipePolicy(winUsbHandle, myDeviceInfo.InterruptOutPipe, (uint)NativeMethods.POLICY_TYPE.IGNORE_SHORT_PACKETS, System.Convert.ToByte(false));
                            SetPipePolicy(winUsbHandle, myDeviceInfo.InterruptOutPipe, (uint)NativeMethods.POLICY_TYPE.PIPE_TRANSFER_TIMEOUT, pipeTimeout);
                        }
                    }
                }
            }
            return success;
        }

        /// <summary>
        /// Returns false without a native call when the handle is invalid; otherwise it passes
        /// value as a one-byte policy.
        /// </summary>
        private bool SetPipePolicy(SafeWinUsbHandle winUsbHandle, byte pipeId, uint policyType, byte value)
        {
            bool success = false;
            if (!winUsbHandle.IsInvalid)
            {
                success = NativeMethods.WinUsb_SetPipePolicy(winUsbHandle, pipeId, policyType, 0X01, ref value);
            }
            return success;
        }

        /// <summary>
        /// Same check, for four-byte values such as the timeout in milliseconds, sent through the
        /// uint binding with length 4.
        /// </summary>
        private bool SetPipePolicy(SafeWinUsbHandle winUsbHandle, byte pipeId, uint policyType, uint value)
        {
            bool success = false;
            if (!winUsbHandle.IsInvalid)
            {
                success = NativeMethods.WinUsb_SetPipePolicy1(winUsbHandle, pipeId, policyType, 0X04, ref value);
            }
            return success;
        }

        /// <summary>
        /// Worked example: 0x81 &amp; 0x80 = 0x80, so the endpoint is IN; 0x02 &amp; 0x80 = 0, so
        /// it is not.
        /// </summary>
        private bool UsbEndpointDirectionIn(int endpointAddress)
        {
            bool directionIn = false;
            // If the direction bit is set in the endpoint address, the direction is IN
            if ((endpointAddress & NativeMethods.USB_ENDPOINT_DIRECTION_MASK) == NativeMethods.USB_ENDPOINT_DIRECTION_MASK)
            {
                directionIn = true;
            }
            return directionIn;
        }

        /// <summary>
        /// Exact complement of UsbEndpointDirectionIn: 0x02 counts as OUT, 0x81 does not.
        /// </summary>
        private bool UsbEndpointDirectionOut(int addr)
        {
            bool directionOut = false;
            // If the direction bit is not set in the endpoint address, the direction is Out
            if ((addr & NativeMethods.USB_ENDPOINT_DIRECTION_MASK) == 0)
            {
                directionOut = true;
            }
            return directionOut;
        }

    }

    //------------------------------------------------------------------------------
}
