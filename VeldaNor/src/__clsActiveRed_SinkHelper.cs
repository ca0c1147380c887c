/*
 * Passes calls on the __clsActiveRed event interface to delegate fields in the same way as the
 * other sink, and adds a PropertyChanged event that carries a property name. A null field means
 * there is no subscriber, and the call does nothing. The Sending and Receiving signatures match
 * the other sink, so a handler written for one fits the other.
 */
namespace VeldaNor {
using System;
using System.Runtime.InteropServices;

	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class __clsActiveRed_SinkHelper : __clsActiveRed
	{
		public int m_dwCookie;
		public __clsActiveRed_PropertyChangedEventHandler m_PropertyChangedDelegate;
		public __clsActiveRed_DeviceAvailableChangedEventHandler m_DeviceAvailableChangedDelegate;
		public __clsActiveRed_SendingEventHandler m_SendingDelegate;
		public __clsActiveRed_ReceivingEventHandler m_ReceivingDelegate;
		public __clsActiveRed_ReceivedEventHandler m_ReceivedDelegate;

		internal __clsActiveRed_SinkHelper()
		{
			m_dwCookie = 0;
			m_PropertyChangedDelegate = null;
			m_DeviceAvailableChangedDelegate = null;
			m_SendingDelegate = null;
			m_ReceivingDelegate = null;
			m_ReceivedDelegate = null;
		}

		/// <summary>
		/// The property name reaches the handler as it is, with no check for null or empty text.
		/// </summary>
		public void PropertyChanged(String Property)
		{
			if (m_PropertyChangedDelegate != null)
				m_PropertyChangedDelegate(Property);
		}

		public void DeviceAvailableChanged()
		{
			if (m_DeviceAvailableChangedDelegate != null)
				m_DeviceAvailableChangedDelegate();
		}

		/// <summary>
		/// PercentComplete is forwarded unchecked. A handler that sets Cancel to true passes that
		/// value back to the caller.
		/// </summary>
		public void Sending(ActiveRedSendFileState State, int PercentComplete, ref Boolean Cancel)
		{
			if (m_SendingDelegate != null)
				m_SendingDelegate(State, PercentComplete, ref Cancel);
		}

		/// <summary>
		/// DeviceInRange and ReceivingTime pass through unchanged, and Cancel returns to the caller
		/// with the value the handler last assigned.
		/// </summary>
		public void Receiving(Boolean DeviceInRange, int ReceivingTime, ref Boolean Cancel)
		{
			if (m_ReceivingDelegate != null)
				m_ReceivingDelegate(DeviceInRange, ReceivingTime, ref Cancel);
		}

		/// <summary>
		/// Both strings and the ref flag pass through unchanged; a value the handler assigns to
		/// DeleteFile is returned to the COM caller.
		/// </summary>
		public void Received(String File, String OriginalFilename, ref Boolean DeleteFile)
		{
			if (m_ReceivedDelegate != null)
				m_ReceivedDelegate(File, OriginalFilename, ref DeleteFile);
		}
	}
}
