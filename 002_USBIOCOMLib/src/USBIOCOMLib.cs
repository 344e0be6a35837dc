/*
 * Declares the .NET bindings for a COM USB I/O component. It has a device interface whose calls
 * report back through out Status or count parameters, and an IDispatch callback interface with
 * five notifications. Matching delegates and .NET events wrap those callbacks, a sink class relays
 * each callback to a stored delegate, and enums cover descriptor types, close options and power
 * states. Because USBIOInterface inherits the event interface, callers subscribe with ordinary +=
 * on the same object they call methods on.
 */
using System.Runtime.InteropServices;

namespace USBIOCOMLib
{
	/// <summary>
	/// CoClass lets code write new USBIOInterface(), which creates the USBIOInterfaceClass coclass
	/// behind it; the GUID must match the component's interface ID or the cast to this interface
	/// fails.
	/// </summary>
	[ComImport, Guid("639C6980-EB45-4ECF-AF8A-61880FB1B1E1"), CoClass(typeof(USBIOInterfaceClass))]
	public interface USBIOInterface : _IUSBIOInterfaceEvents_Event
	{
		/// <summary>
		/// The count comes back through NumberOfDevices rather than a return value.
		/// </summary>
		void EnumerateDevices(string GUIDDriverInterface, out int NumberOfDevices);

		void OpenDevice(int DeviceNumber, out int Status);

		void AddInterface(int InterfaceIndex, int AlternateSettingIndex, int MaximumTransferSize, out int Status);

		void SetConfiguration(int ConfigurationIndex, out int Status);

		void Bind(byte EndpointAddress, out int Status);

		void ResetPipe(out int Status);

		void StartReading(int SizeOfBuffer_IN, int NumberOfBuffers_IN, int MaxErrorCount_IN, out int Status);

		void StartWriting(int SizeOfBuffer_IN, int NumberOfBuffers_IN, int MaxErrorCount_IN, int WriteStatus_IN, out int Status);

		/// <summary>
		/// Buffer is passed by ref, so the component may hand back a different array than the one
		/// passed in.
		/// </summary>
		void ReadData(ref System.Array Buffer, out int ByteCount, out int Status);

		void WriteData(ref System.Array Buffer, int UserId, out int Status);

		/// <summary>
		/// StopReading, StopWriting and CloseDevice are the only members here with no out Status to
		/// check.
		/// </summary>
		void StopReading();

		void StopWriting();

		void CloseDevice();
	}

	/// <summary>
	/// The component fires these notifications through IDispatch rather than a vtable interface.
	/// </summary>
	[ComImport, Guid("26EAA9EB-E171-435E-A175-17722523FB79"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface _IUSBIOInterfaceEvents
	{
		void ReadComplete(object a);

		void WriteComplete(object a);

		void WriteStatusAvailable(object a);

		void PnPAddNotification(object a);

		void PnPRemoveNotification(object a);
	}

	/// <summary>
	/// ComVisible(false) keeps these delegates and the event interface on the managed side only;
	/// COM never sees them.
	/// </summary>
	[ComVisible(false)]
	public delegate void _IUSBIOInterfaceEvents_ReadCompleteEventHandler(object a);

	[ComVisible(false)]
	public delegate void _IUSBIOInterfaceEvents_WriteCompleteEventHandler(object a);

	[ComVisible(false)]
	public delegate void _IUSBIOInterfaceEvents_WriteStatusAvailableEventHandler(object a);

	[ComVisible(false)]
	public delegate void _IUSBIOInterfaceEvents_PnPAddNotificationEventHandler(object a);

	[ComVisible(false)]
	public delegate void _IUSBIOInterfaceEvents_PnPRemoveNotificationEventHandler(object a);

	[ComVisible(false)]
	public interface _IUSBIOInterfaceEvents_Event
	{
		event _IUSBIOInterfaceEvents_ReadCompleteEventHandler ReadComplete;

		event _IUSBIOInterfaceEvents_WriteCompleteEventHandler WriteComplete;

		event _IUSBIOInterfaceEvents_WriteStatusAvailableEventHandler WriteStatusAvailable;

		event _IUSBIOInterfaceEvents_PnPAddNotificationEventHandler PnPAddNotification;

		event _IUSBIOInterfaceEvents_PnPRemoveNotificationEventHandler PnPRemoveNotification;
	}

	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _IUSBIOInterfaceEvents_SinkHelper : _IUSBIOInterfaceEvents
	{
		/// <summary>
		/// Each delegate field is null from construction until some code assigns it.
		/// </summary>
		public _IUSBIOInterfaceEvents_ReadCompleteEventHandler m_ReadCompleteDelegate;

		public _IUSBIOInterfaceEvents_WriteCompleteEventHandler m_WriteCompleteDelegate;

		public _IUSBIOInterfaceEvents_WriteStatusAvailableEventHandler m_WriteStatusAvailableDelegate;

		public _IUSBIOInterfaceEvents_PnPAddNotificationEventHandler m_PnPAddNotificationDelegate;

		public _IUSBIOInterfaceEvents_PnPRemoveNotificationEventHandler m_PnPRemoveNotificationDelegate;

		/// <summary>
		/// m_dwCookie starts at 0 and is public, so code outside this class can store a value in
		/// it.
		/// </summary>
		public int m_dwCookie;

		public void ReadComplete(object a)
		{
			// A notification with no delegate set is dropped without error; the same check guards
			// all five callbacks.
			if (this.m_ReadCompleteDelegate != null)
			{
				this.m_ReadCompleteDelegate(a);
			}
		}

		public void WriteComplete(object a)
		{
			if (this.m_WriteCompleteDelegate != null)
			{
				this.m_WriteCompleteDelegate(a);
			}
		}

		public void WriteStatusAvailable(object a)
		{
			if (this.m_WriteStatusAvailableDelegate != null)
			{
				this.m_WriteStatusAvailableDelegate(a);
			}
		}

		public void PnPAddNotification(object a)
		{
			if (this.m_PnPAddNotificationDelegate != null)
			{
				this.m_PnPAddNotificationDelegate(a);
			}
		}

		public void PnPRemoveNotification(object a)
		{
			if (this.m_PnPRemoveNotificationDelegate != null)
			{
				this.m_PnPRemoveNotificationDelegate(a);
			}
		}

		/// <summary>
		/// The internal constructor means only this assembly can create sinks.
		/// </summary>
		internal _IUSBIOInterfaceEvents_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_ReadCompleteDelegate = null;
			this.m_WriteCompleteDelegate = null;
			this.m_WriteStatusAvailableDelegate = null;
			this.m_PnPAddNotificationDelegate = null;
			this.m_PnPRemoveNotificationDelegate = null;
		}
	}

	/// <summary>
	/// The values follow the USB standard descriptor type codes: 1 to 5 in order by implicit
	/// increment, and HID at 33 (0x21).
	/// </summary>
	public enum USBIOCOM_DESCRIPTOR_TYPE
	{
		USB_DeviceDescriptorType = 1,
		USB_ConfigurationDescriptorType,
		USB_StringDescriptorType,
		USB_InterfaceDescriptorType,
		USB_EndpointDescriptorType,
		USB_HID_DescriptorType = 33
	}

	/// <summary>
	/// The values are powers of two, so options combine with bitwise OR; for example, 1 | 4 resets
	/// the device on close and enables remote wakeup.
	/// </summary>
	public enum USBIOCOM_DEVICE_OPTION_FLAGS
	{
		USBIOCOM_RESET_DEVICE_ON_CLOSE = 1,
		USBIOCOM_UNCONFIGURE_ON_CLOSE,
		USBIOCOM_ENABLE_REMOTE_WAKEUP = 4
	}

	/// <summary>
	/// D0 through D3 take the values 0 to 3 by implicit increment.
	/// </summary>
	public enum USBIOCOM_DEVICE_POWER_STATE
	{
		USBIOCOM_DevicePowerStateD0 = 0,
		USBIOCOM_DevicePowerStateD1,
		USBIOCOM_DevicePowerStateD2,
		USBIOCOM_DevicePowerStateD3
	}
}
