/*
 * Declares a managed class that stands for a COM control, with no method bodies in managed code:
 * each extern call is routed by the runtime to the COM object through its DispId, and the four
 * events come from the __ActiveRed source interface. SendFile and ReceiveFile return status enums,
 * while progress and completion arrive through the Sending, Receiving and Received events.
 */
namespace VeldaNor {
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Reflection;

	[ComImport, Guid("8566A2E5-6350-45B5-8327-7F9EDCD0E4F1")]
	[ComSourceInterfaces("VeldaNor.__ActiveRed\0\0")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FControl)]
	[DefaultMember("InfraredAvailable")]
	public class ActiveRedClass : _ActiveRed, ActiveRed, __ActiveRed_Event
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809358)]
		public virtual extern void CancelSendReceive();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809359)]
		public virtual extern ActiveRedReceiveFileResult ReceiveFile([In] bool Hide_IR_TaskbarIcon = true);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809360)]
		public virtual extern bool RefreshDevice();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809361)]
		public virtual extern ActiveRedSendFileResult SendFile([In, MarshalAs(UnmanagedType.BStr)] String File, [In] bool Hide_IR_TaskbarIcon = true);

		/// <summary>
		/// DispId -552 is the standard dispatch identifier for showing an About box.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-552)]
		public virtual extern void ShowAbout();

		public virtual extern event __ActiveRed_DeviceAvailableChangedEventHandler DeviceAvailableChanged;

		public virtual extern event __ActiveRed_SendingEventHandler Sending;

		public virtual extern event __ActiveRed_ReceivingEventHandler Receiving;

		public virtual extern event __ActiveRed_ReceivedEventHandler Received;
	}
}
