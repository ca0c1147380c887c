/*
 * Implements the __ActiveRed event interface as a sink that passes each incoming call to a stored
 * delegate. Each method checks its delegate field for null, so an event with no handler is
 * ignored. The ref arguments let a handler send a cancel or delete decision back. m_dwCookie is
 * only set to zero here and is not read in this class.
 */
namespace VeldaNor {
using System;
using System.Runtime.InteropServices;

	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class __ActiveRed_SinkHelper : __ActiveRed
	{
		public int m_dwCookie;
		public __ActiveRed_DeviceAvailableChangedEventHandler m_DeviceAvailableChangedDelegate;
		public __ActiveRed_SendingEventHandler m_SendingDelegate;
		public __ActiveRed_ReceivingEventHandler m_ReceivingDelegate;
		public __ActiveRed_ReceivedEventHandler m_ReceivedDelegate;

		/// <summary>
		/// Only code in this assembly can create a sink, and it starts with no handlers attached.
		/// </summary>
		internal __ActiveRed_SinkHelper()
		{
			m_dwCookie = 0;
			m_DeviceAvailableChangedDelegate = null;
			m_SendingDelegate = null;
			m_ReceivingDelegate = null;
			m_ReceivedDelegate = null;
		}

		public void DeviceAvailableChanged()
		{
			if (m_DeviceAvailableChangedDelegate != null)
				m_DeviceAvailableChangedDelegate();
		}

		/// <summary>
		/// The ref flag Cancel is passed straight to the handler, so whatever the handler writes there
		/// goes back to the COM caller.
		/// </summary>
		public void Sending(ActiveRedSendFileState State, int PercentComplete, ref Boolean Cancel)
		{
			if (m_SendingDelegate != null)
				m_SendingDelegate(State, PercentComplete, ref Cancel);
		}

		public void Receiving(Boolean DeviceInRange, int ReceivingTime, ref Boolean Cancel)
		{
			if (m_ReceivingDelegate != null)
				m_ReceivingDelegate(DeviceInRange, ReceivingTime, ref Cancel);
		}

		public void Received(String File, String OriginalFilename, ref Boolean DeleteFile)
		{
			if (m_ReceivedDelegate != null)
				m_ReceivedDelegate(File, OriginalFilename, ref DeleteFile);
		}
	}
}
