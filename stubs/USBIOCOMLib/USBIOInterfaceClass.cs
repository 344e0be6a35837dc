// Stand-in for the USB-IO driver's COM server and its boards (a device, not rebuilt here); it is
// compiled into the USBIOCOMLib assembly, whose USBIOInterface names it as its CoClass.
// The folder named by the environment variable USBIO_DEVICES plays the boards: in it, a folder per
// driver interface GUID (braces included) holds one folder per board, and in a board's folder the
// file ep<address> is that endpoint. WriteData appends to it; the bytes that others append to it are
// what ReadData hands over, one buffer at a time.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Threading;

namespace USBIOCOMLib
{
	public class USBIOInterfaceClass : USBIOInterface
	{
		/// <summary>
		/// The driver keeps one list of boards for the whole program, so an object that did not
		/// enumerate can still open a board that another one found.
		/// </summary>
		private static string[] devices = new string[0];

		private readonly List<_IUSBIOInterfaceEvents_SinkHelper> sinks = new List<_IUSBIOInterfaceEvents_SinkHelper>();

		private readonly object sync = new object();

		private string device;

		private string endpoint;

		/// <summary>
		/// The buffer sizes given to StartReading and StartWriting; 0 while that direction is stopped.
		/// </summary>
		private int readSize, writeSize;

		private long readOffset;

		private bool readPending;

		private Timer poll;

		private SynchronizationContext context;

		public event _IUSBIOInterfaceEvents_ReadCompleteEventHandler ReadComplete
		{
			add { Advise(new _IUSBIOInterfaceEvents_SinkHelper { m_ReadCompleteDelegate = value }); }
			remove { Unadvise(sink => sink.m_ReadCompleteDelegate == value); }
		}

		public event _IUSBIOInterfaceEvents_WriteCompleteEventHandler WriteComplete
		{
			add { Advise(new _IUSBIOInterfaceEvents_SinkHelper { m_WriteCompleteDelegate = value }); }
			remove { Unadvise(sink => sink.m_WriteCompleteDelegate == value); }
		}

		public event _IUSBIOInterfaceEvents_WriteStatusAvailableEventHandler WriteStatusAvailable
		{
			add { Advise(new _IUSBIOInterfaceEvents_SinkHelper { m_WriteStatusAvailableDelegate = value }); }
			remove { Unadvise(sink => sink.m_WriteStatusAvailableDelegate == value); }
		}

		public event _IUSBIOInterfaceEvents_PnPAddNotificationEventHandler PnPAddNotification
		{
			add { Advise(new _IUSBIOInterfaceEvents_SinkHelper { m_PnPAddNotificationDelegate = value }); }
			remove { Unadvise(sink => sink.m_PnPAddNotificationDelegate == value); }
		}

		public event _IUSBIOInterfaceEvents_PnPRemoveNotificationEventHandler PnPRemoveNotification
		{
			add { Advise(new _IUSBIOInterfaceEvents_SinkHelper { m_PnPRemoveNotificationDelegate = value }); }
			remove { Unadvise(sink => sink.m_PnPRemoveNotificationDelegate == value); }
		}

		public void EnumerateDevices(string GUIDDriverInterface, out int NumberOfDevices)
		{
			string root = Environment.GetEnvironmentVariable("USBIO_DEVICES");
			string folder = root == null ? null : Path.Combine(root, GUIDDriverInterface);
			devices = folder != null && Directory.Exists(folder)
				? Directory.GetDirectories(folder).OrderBy(name => name, StringComparer.Ordinal).ToArray()
				: new string[0];
			NumberOfDevices = devices.Length;
		}

		public void OpenDevice(int DeviceNumber, out int Status)
		{
			if (device != null)
				Status = (int)_USBIOCOM_ERR_CODES.USBIO_ERR_DEVICE_ALREADY_OPEN;
			else if (DeviceNumber < 0 || DeviceNumber >= devices.Length)
				Status = (int)_USBIOCOM_ERR_CODES.USBIO_ERR_NO_SUCH_DEVICE_INSTANCE;
			else
			{
				device = devices[DeviceNumber];
				Status = 0;
			}
		}

		public void AddInterface(int InterfaceIndex, int AlternateSettingIndex, int MaximumTransferSize, out int Status)
		{
			Status = OpenStatus();
		}

		public void SetConfiguration(int ConfigurationIndex, out int Status)
		{
			Status = OpenStatus();
		}

		public void Bind(byte EndpointAddress, out int Status)
		{
			Status = OpenStatus();
			if (Status == 0)
				endpoint = Path.Combine(device, "ep" + EndpointAddress);
		}

		public void ResetPipe(out int Status)
		{
			Status = BoundStatus();
		}

		public void StartReading(int SizeOfBuffer_IN, int NumberOfBuffers_IN, int MaxErrorCount_IN, out int Status)
		{
			Status = BoundStatus();
			if (Status != 0)
				return;
			StopReading();
			readSize = SizeOfBuffer_IN;
			context = SynchronizationContext.Current ?? new SynchronizationContext();
			poll = new Timer(Poll, null, 0, 50);
		}

		public void StartWriting(int SizeOfBuffer_IN, int NumberOfBuffers_IN, int MaxErrorCount_IN, int WriteStatus_IN, out int Status)
		{
			Status = BoundStatus();
			if (Status == 0)
				writeSize = SizeOfBuffer_IN;
		}

		public void ReadData(ref Array Buffer, out int ByteCount, out int Status)
		{
			ByteCount = 0;
			lock (sync)
			{
				Status = StartedStatus(readSize, _USBIOCOM_ERR_CODES.USBIO_ERR_READ_NOT_STARTED);
				if (Status == 0 && Unread() < readSize)
					Status = (int)_USBIOCOM_ERR_CODES.USBIO_ERR_NO_DATA;
				if (Status != 0)
					return;
				byte[] data = new byte[readSize];
				using (FileStream stream = new FileStream(endpoint, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
				{
					stream.Position = readOffset;
					stream.Read(data, 0, readSize);
				}
				readOffset += readSize;
				readPending = false;
				Buffer = data;
				ByteCount = readSize;
			}
		}

		public void WriteData(ref Array Buffer, int UserId, out int Status)
		{
			Status = StartedStatus(writeSize, _USBIOCOM_ERR_CODES.USBIO_ERR_WRITE_NOT_STARTED);
			if (Status != 0)
				return;
			using (FileStream stream = new FileStream(endpoint, FileMode.Append, FileAccess.Write, FileShare.ReadWrite))
				stream.Write((byte[])Buffer, 0, Buffer.Length);
		}

		public void StopReading()
		{
			lock (sync)
			{
				if (poll != null)
					poll.Dispose();
				poll = null;
				readSize = 0;
				readPending = false;
			}
		}

		public void StopWriting()
		{
			writeSize = 0;
		}

		public void CloseDevice()
		{
			StopReading();
			StopWriting();
			device = null;
			endpoint = null;
		}

		private int OpenStatus()
		{
			return device == null ? (int)_USBIOCOM_ERR_CODES.USBIO_ERR_DEVICE_NOT_OPEN : 0;
		}

		private int BoundStatus()
		{
			int status = OpenStatus();
			return status == 0 && endpoint == null ? (int)_USBIOCOM_ERR_CODES.USBIO_ERR_NOT_BOUND : status;
		}

		private int StartedStatus(int size, _USBIOCOM_ERR_CODES notStarted)
		{
			int status = BoundStatus();
			return status == 0 && size == 0 ? (int)notStarted : status;
		}

		private long Unread()
		{
			FileInfo file = new FileInfo(endpoint);
			return file.Exists ? file.Length - readOffset : 0;
		}

		/// <summary>
		/// Runs on a timer thread: once a whole buffer stands unread, ReadComplete is raised once, on
		/// the thread that called StartReading unless reading stopped meanwhile, and again only after
		/// ReadData took that buffer.
		/// </summary>
		private void Poll(object state)
		{
			lock (sync)
			{
				if (readSize == 0 || readPending || Unread() < readSize)
					return;
				readPending = true;
			}
			context.Post(delegate
			{
				if (readSize != 0)
					Raise(sink => sink.ReadComplete(this));
			}, null);
		}

		private void Advise(_IUSBIOInterfaceEvents_SinkHelper sink)
		{
			lock (sinks)
				sinks.Add(sink);
		}

		private void Unadvise(Predicate<_IUSBIOInterfaceEvents_SinkHelper> holds)
		{
			lock (sinks)
			{
				int index = sinks.FindIndex(holds);
				if (index >= 0)
					sinks.RemoveAt(index);
			}
		}

		private void Raise(Action<_IUSBIOInterfaceEvents_SinkHelper> call)
		{
			_IUSBIOInterfaceEvents_SinkHelper[] called;
			lock (sinks)
				called = sinks.ToArray();
			foreach (_IUSBIOInterfaceEvents_SinkHelper sink in called)
				call(sink);
		}
	}
}
