/*
 * Declares the managed view of a COM interface for an infrared file-transfer component, so .NET
 * code can call it through a runtime-callable wrapper. Each member has a dispatch ID and an
 * InternalCall implementation, so calls go to the COM object rather than to managed code. The
 * members cover device polling settings, sending and receiving files, cancellation, transfer state
 * and license queries.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VeldaNor
{
	/// <summary>
	/// ComImport with this Guid binds the interface to the COM type by its interface ID, so the
	/// GUID must match the registered interface or casting the COM object fails. FHidden keeps it
	/// out of type browsers.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden), DefaultMember("InfraredAvailable"), Guid("94686716-C97D-4CC5-A825-E8E6EDE1698D")]
	[ComImport]
	public interface clsActiveRed___v1
	{
		[DispId(1745027086)]
		bool AutoRefreshDevice { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027086)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027086)] [param: In] set; }

		[DispId(1745027085)]
		int AutoRefreshInterval { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027085)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027085)] [param: In] set; }

		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610809359)]
		void CancelSendReceive();

		[DispId(1745027084)]
		bool DeviceAvailable { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027084)] get; }

		/// <summary>
		/// DispId 0 makes this the default member, matching the DefaultMember attribute on the
		/// interface.
		/// </summary>
		[DispId(0)]
		bool InfraredAvailable { [MethodImpl(MethodImplOptions.InternalCall), DispId(0)] get; }

		[DispId(1745027083)]
		string LicenseKey { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027083)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027083)] [param: In] [param: MarshalAs(UnmanagedType.BStr)] set; }

		[DispId(1745027082)]
		bool EnableReceiving { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027082)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027082)] [param: In] set; }

		/// <summary>
		/// If a C# caller omits the argument, true is passed.
		/// </summary>
		[DispId(1610809361), MethodImpl(MethodImplOptions.InternalCall)]
		ActiveRedReceiveFileResult ReceiveFile([In] bool Hide_IR_TaskbarIcon = true);

		/// <summary>
		/// -552 is the standard dispatch ID for showing an About box.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
		void ShowAbout();

		[DispId(1610809362), MethodImpl(MethodImplOptions.InternalCall)]
		bool RefreshDevice();

		[DispId(1610809363), MethodImpl(MethodImplOptions.InternalCall)]
		ActiveRedSendFileResult SendFile([MarshalAs(UnmanagedType.BStr), In] string File, [In] bool Hide_IR_TaskbarIcon = true);

		[DispId(1745027092)]
		ActiveRedSendReceiveState SendReceiveState { [DispId(1745027092), MethodImpl(MethodImplOptions.InternalCall)] get; }

		[DispId(1745027093)]
		ActiveRedLicense License { [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027093)] get; }
	}
}
