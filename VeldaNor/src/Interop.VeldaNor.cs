/*
 * Declares the COM interop types through which managed code drives two components, ActiveRed and
 * clsActiveRed, that transfer files and report on a device. Writing new clsActiveRed() or new
 * ActiveRed() creates clsActiveRedClass or ActiveRedClass through the CoClass attribute, and each
 * call then passes through the runtime to the COM object, which holds all state. Calls on dual
 * interfaces bind by vtable slot, so declaration order and DispIds must both match the component.
 * Events run the other way: the component invokes an IDispatch-only source interface, and handlers
 * registered on the matching _Event interface receive the call, with ref bool parameters carrying
 * answers back.
 */
namespace VeldaNor
{
    /// <summary>
    /// FHidden marks the interface hidden. Without an InterfaceType attribute, a ComImport
    /// interface is treated as dual, so member order and dispatch IDs both have to match the
    /// component's type library.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Reflection.DefaultMember("InfraredAvailable")]
    [System.Runtime.InteropServices.Guid("57431705-4399-4F50-B580-2629960754A1")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface ActiveRed___v0
    {
        /// <summary>
        /// EnableReceiving uses DispId 1745027085 here and on ActiveRed___v1, but 1745027082 on
        /// clsActiveRed___v0. A late-bound caller must use the DispId of the interface it actually
        /// holds, because the same name does not map to the same id across the two component
        /// families.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027085)]
        bool EnableReceiving
        {
            // In a dual interface the getter and setter each take their own vtable slot, in
            // declaration order, getter first. Swapping the two accessors, or giving one a DispId
            // that differs from the property's, would route calls to the wrong entry.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027085)]
            get;
            // The In attribute marks the value as flowing only into the component. This bool
            // carries no MarshalAs, so it uses the COM interop default for bool, a VARIANT_BOOL.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027085)]
            [param: System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// AutoRefreshDevice is 1745027084 on this interface and on ActiveRed___v1, while
        /// _clsActiveRed, clsActiveRed___v0 and clsActiveRedClass use 1745027086 for a property of
        /// the same name.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027084)]
        bool AutoRefreshDevice
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027084)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027084)]
            [param: System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// AutoRefreshInterval is a plain Int32 with no range or unit given in this declaration, so
        /// whatever value the caller sets is passed to the component as is, and any checking
        /// happens on the component's side.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027083)]
        int AutoRefreshInterval
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027083)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027083)]
            [param: System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// CancelSendReceive has no PreserveSig, so the runtime treats the COM method as returning
        /// an HRESULT; a failure code from the component is raised as a managed exception, not
        /// returned.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809358)]
        void CancelSendReceive();

        /// <summary>
        /// DeviceAvailable declares only a getter, so it has a single slot here. Adding a setter
        /// would insert a slot and move every later member of this interface to a new position.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027082)]
        bool DeviceAvailable
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027082)]
            get;
        }

        /// <summary>
        /// DispId 0 is the standard DISPID_VALUE, so InfraredAvailable is what a late-bound caller
        /// reads when it asks for the object's value. The DefaultMember attribute on the interface
        /// names the same property for managed reflection.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0)]
        bool InfraredAvailable
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(0)]
            get;
        }

        /// <summary>
        /// LicenseKey travels as a BSTR in both directions. On the getter the runtime turns the
        /// returned BSTR into a managed string and frees the BSTR; on the setter a null string is
        /// passed as a null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027081)]
        string LicenseKey
        {
            // FNonBrowsable marks the accessor non-browsable, so it is hidden from property
            // browsers but can still be called. The same property on clsActiveRed___v0 carries no
            // such flag.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FNonBrowsable)]
            [System.Runtime.InteropServices.DispId(1745027081)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            // The setter repeats the FNonBrowsable flag of the getter, so both accessors stay
            // hidden from browsers while remaining callable by code.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027081)]
            [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FNonBrowsable)]
            [param: System.Runtime.InteropServices.In]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// When a C# caller omits Hide_IR_TaskbarIcon, the compiler inserts true at the call site.
        /// Changing this default here only affects callers that are rebuilt against the new
        /// declaration. The result is an ActiveRedReceiveFileResult value supplied by the
        /// component.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809359)]
        VeldaNor.ActiveRedReceiveFileResult ReceiveFile([System.Runtime.InteropServices.In] bool Hide_IR_TaskbarIcon = true);

        /// <summary>
        /// RefreshDevice returns a bool through the COM default VARIANT_BOOL; a failing HRESULT is
        /// raised as an exception, so false reports the component's answer, not a call failure.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809360)]
        bool RefreshDevice();

        /// <summary>
        /// File is sent first and as a BSTR, then Hide_IR_TaskbarIcon. Both are In only, so
        /// SendFile reports its outcome only through the returned ActiveRedSendFileResult or an
        /// exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        VeldaNor.ActiveRedSendFileResult SendFile([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string File, [System.Runtime.InteropServices.In] bool Hide_IR_TaskbarIcon = true);

        /// <summary>
        /// DispId -552 is the standard DISPID_ABOUTBOX, the id that OLE containers invoke to ask a
        /// control to show its About box.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        void ShowAbout();

        /// <summary>
        /// SendReceiveState is read-only and uses DispId 1745027090 here; the clsActiveRed
        /// interfaces and class use 1745027092 for the property of the same name.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027090)]
        VeldaNor.ActiveRedSendReceiveState SendReceiveState
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027090)]
            get;
        }

        /// <summary>
        /// License is read-write on this interface and on ActiveRed___v1, while clsActiveRed___v0
        /// declares only a getter for a property of the same name, under DispId 1745027093.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027091)]
        VeldaNor.ActiveRedLicense License
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027091)]
            get;
            // The License setter takes an ActiveRedLicense value passed In only; as the last
            // declared accessor it occupies the final vtable slot of this interface.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027091)]
            [param: System.Runtime.InteropServices.In]
            set;
        }
    }

    /// <summary>
    /// ActiveRed___v1 declares the same members, in the same order and with the same DispIds, as
    /// ActiveRed___v0, but under its own GUID. Casting a COM object to either one makes the runtime
    /// query the component for that GUID, and the cast fails with InvalidCastException if the
    /// component does not answer to it.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Reflection.DefaultMember("InfraredAvailable")]
    [System.Runtime.InteropServices.Guid("36F743BD-71DE-456F-BE97-F43AA990ACC8")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface ActiveRed___v1
    {
        /// <summary>
        /// Declaration order in this interface follows ActiveRed___v0 exactly; since both are dual,
        /// keeping the two lists in step keeps each slot meaning the same member on either
        /// interface.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027085)]
        bool EnableReceiving
        {
            // As on ActiveRed___v0, the getter precedes the setter, so the read call binds to the
            // earlier of the two slots.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027085)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027085)]
            [param: System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// Same DispId 1745027084 as the AutoRefreshDevice of ActiveRed___v0.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027084)]
        bool AutoRefreshDevice
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027084)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027084)]
            [param: System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// Same DispId 1745027083 and Int32 type as on ActiveRed___v0; no range is imposed here.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027083)]
        int AutoRefreshInterval
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027083)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027083)]
            [param: System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// No PreserveSig here either, so a failing HRESULT from CancelSendReceive becomes a
        /// managed exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809358)]
        void CancelSendReceive();

        /// <summary>
        /// Read-only, with a single getter slot, matching ActiveRed___v0.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027082)]
        bool DeviceAvailable
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027082)]
            get;
        }

        /// <summary>
        /// DispId 0 again makes InfraredAvailable the default value for late-bound callers, in line
        /// with the DefaultMember attribute.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0)]
        bool InfraredAvailable
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(0)]
            get;
        }

        /// <summary>
        /// LicenseKey keeps DispId 1745027081 and BSTR marshaling in both directions, as on
        /// ActiveRed___v0.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027081)]
        string LicenseKey
        {
            // The attributes appear in a different order than on the ActiveRed___v0 getter;
            // attribute order has no effect, and both carry the same DispId and FNonBrowsable
            // flag.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027081)]
            [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FNonBrowsable)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            // The setter is also non-browsable; a null string reaches the component as a null
            // BSTR.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FNonBrowsable)]
            [System.Runtime.InteropServices.DispId(1745027081)]
            [param: System.Runtime.InteropServices.In]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// Omitting Hide_IR_TaskbarIcon makes the C# compiler pass true at the call site.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809359)]
        VeldaNor.ActiveRedReceiveFileResult ReceiveFile([System.Runtime.InteropServices.In] bool Hide_IR_TaskbarIcon = true);

        /// <summary>
        /// The bool result uses the COM default VARIANT_BOOL marshaling, as do the other bool
        /// members here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809360)]
        bool RefreshDevice();

        /// <summary>
        /// File goes in as a BSTR before the flag; the outcome comes back only as an
        /// ActiveRedSendFileResult.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        VeldaNor.ActiveRedSendFileResult SendFile([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string File, [System.Runtime.InteropServices.In] bool Hide_IR_TaskbarIcon = true);

        /// <summary>
        /// DispId -552 again marks the standard About-box entry.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        void ShowAbout();

        /// <summary>
        /// Read-only state with DispId 1745027090, the same as on ActiveRed___v0.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027090)]
        VeldaNor.ActiveRedSendReceiveState SendReceiveState
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027090)]
            get;
        }

        /// <summary>
        /// Read-write License with DispId 1745027091, matching ActiveRed___v0.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027091)]
        VeldaNor.ActiveRedLicense License
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027091)]
            get;
            // The setter is the last slot of this interface, as on ActiveRed___v0.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027091)]
            [param: System.Runtime.InteropServices.In]
            set;
        }
    }

    /// <summary>
    /// These flags mark this interface dispatchable, non-extensible, dual and hidden. As a
    /// dual ComImport interface it is also called through its vtable, so the member order here must
    /// match the component's slot order. Reordering, inserting or removing a member shifts every
    /// later call onto the wrong slot.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Reflection.DefaultMember("InfraredAvailable")]
    [System.Runtime.InteropServices.Guid("9211759D-7393-4F63-AF3B-DE9437EEE413")]
    public interface _ActiveRed
    {
        /// <summary>
        /// _ActiveRed declares only these five methods and no properties, so properties such as
        /// EnableReceiving or LicenseKey have to be reached by casting the object to ActiveRed___v0
        /// or ActiveRed___v1.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809358)]
        void CancelSendReceive();

        /// <summary>
        /// ReceiveFile is 1610809359 here but 1610809361 on _clsActiveRed, so DispIds cannot be
        /// shared between the ActiveRed and clsActiveRed families even where names match.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809359)]
        VeldaNor.ActiveRedReceiveFileResult ReceiveFile([System.Runtime.InteropServices.In] bool Hide_IR_TaskbarIcon = true);

        /// <summary>
        /// RefreshDevice is 1610809360 here and 1610809362 on the clsActiveRed types.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809360)]
        bool RefreshDevice();

        /// <summary>
        /// SendFile is 1610809361 here and 1610809363 on the clsActiveRed types; note that
        /// 1610809361 is ReceiveFile there.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        VeldaNor.ActiveRedSendFileResult SendFile([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string File, [System.Runtime.InteropServices.In] bool Hide_IR_TaskbarIcon = true);

        /// <summary>
        /// ShowAbout is the last of the five slots here, whereas _clsActiveRed places it between
        /// ReceiveFile and RefreshDevice.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        void ShowAbout();
    }

    /// <summary>
    /// Because __ActiveRed is IDispatch-only, the component reaches handlers through
    /// IDispatch::Invoke by DispId, so the DispIds 1 to 4 below must match what the component
    /// raises, while declaration order does not affect binding.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.Guid("92A0252A-C238-40E8-8AEE-1F1FF40F2904")]
    public interface __ActiveRed
    {
        /// <summary>
        /// PreserveSig keeps each sink method's signature exactly as written, with no HRESULT
        /// rewriting. DeviceAvailableChanged carries no arguments, so a handler learns only that
        /// the event was raised.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1)]
        void DeviceAvailableChanged();

        /// <summary>
        /// Cancel is In and Out by reference: the handler receives the component's current value,
        /// and whatever it leaves there is marshaled back to the component when the handler
        /// returns.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2)]
        void Sending([System.Runtime.InteropServices.In] VeldaNor.ActiveRedSendFileState State, [System.Runtime.InteropServices.In] int PercentComplete, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool Cancel);

        /// <summary>
        /// Receiving passes DeviceInRange and an Int32 ReceivingTime whose unit is not stated here,
        /// then a Cancel flag that is marshaled back like the one in Sending.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3)]
        void Receiving([System.Runtime.InteropServices.In] bool DeviceInRange, [System.Runtime.InteropServices.In] int ReceivingTime, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool Cancel);

        /// <summary>
        /// Received passes two BSTR strings, File and OriginalFilename, and a DeleteFile flag; the
        /// value the handler leaves in DeleteFile is marshaled back to the component.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(4)]
        void Received([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string File, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string OriginalFilename, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool DeleteFile);
    }

    /// <summary>
    /// These delegates are ComVisible(false), so they stay out of COM type information and exist
    /// only as managed handler types for the __ActiveRed events.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __ActiveRed_DeviceAvailableChangedEventHandler();

    /// <summary>
    /// The parameter list mirrors __ActiveRed.Received parameter for parameter, including BSTR
    /// marshaling and the In and Out ref DeleteFile.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __ActiveRed_ReceivedEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string File, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string OriginalFilename, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool DeleteFile);

    /// <summary>
    /// Mirrors __ActiveRed.Receiving, with Cancel passed by reference.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __ActiveRed_ReceivingEventHandler([System.Runtime.InteropServices.In] bool DeviceInRange, [System.Runtime.InteropServices.In] int ReceivingTime, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool Cancel);

    /// <summary>
    /// Mirrors __ActiveRed.Sending; State is an ActiveRedSendFileState value and Cancel is passed
    /// by reference.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __ActiveRed_SendingEventHandler([System.Runtime.InteropServices.In] VeldaNor.ActiveRedSendFileState State, [System.Runtime.InteropServices.In] int PercentComplete, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool Cancel);

    /// <summary>
    /// __clsActiveRed carries the four events of __ActiveRed plus PropertyChanged at DispId 1,
    /// which moves the others up by one: DeviceAvailableChanged 2, Sending 3, Receiving 4, Received
    /// 5. A sink written for one source interface therefore cannot serve the other.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.Guid("6C835248-884D-473A-81D6-226D4115F7FA")]
    public interface __clsActiveRed
    {
        /// <summary>
        /// PropertyChanged passes the property name as a BSTR. This library defines no set of
        /// names, so handlers should tolerate unexpected values.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1)]
        void PropertyChanged([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Property);

        /// <summary>
        /// DispId 2 here against 1 on __ActiveRed, for an event of the same name and shape.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2)]
        void DeviceAvailableChanged();

        /// <summary>
        /// DispId 3 here; Cancel is returned to the component as in __ActiveRed.Sending.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3)]
        void Sending([System.Runtime.InteropServices.In] VeldaNor.ActiveRedSendFileState State, [System.Runtime.InteropServices.In] int PercentComplete, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool Cancel);

        /// <summary>
        /// DispId 4 here; the ReceivingTime unit is not defined by this declaration.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(4)]
        void Receiving([System.Runtime.InteropServices.In] bool DeviceInRange, [System.Runtime.InteropServices.In] int ReceivingTime, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool Cancel);

        /// <summary>
        /// DispId 5 here; the DeleteFile value left by the handler is marshaled back to the
        /// component.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(5)]
        void Received([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string File, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string OriginalFilename, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool DeleteFile);
    }

    /// <summary>
    /// ComVisible(false) keeps these handler types out of COM; each matches one __clsActiveRed sink
    /// method exactly.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __clsActiveRed_DeviceAvailableChangedEventHandler();

    /// <summary>
    /// Takes the single BSTR property name that PropertyChanged delivers.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __clsActiveRed_PropertyChangedEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Property);

    /// <summary>
    /// Mirrors __clsActiveRed.Received, including the In and Out ref DeleteFile.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __clsActiveRed_ReceivedEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string File, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string OriginalFilename, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool DeleteFile);

    /// <summary>
    /// Mirrors __clsActiveRed.Receiving, including the In and Out ref Cancel.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __clsActiveRed_ReceivingEventHandler([System.Runtime.InteropServices.In] bool DeviceInRange, [System.Runtime.InteropServices.In] int ReceivingTime, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool Cancel);

    /// <summary>
    /// Mirrors __clsActiveRed.Sending, including the In and Out ref Cancel.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __clsActiveRed_SendingEventHandler([System.Runtime.InteropServices.In] VeldaNor.ActiveRedSendFileState State, [System.Runtime.InteropServices.In] int PercentComplete, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool Cancel);

    /// <summary>
    /// _clsActiveRed shares its GUID with the clsActiveRed coclass interface and, being dual, binds
    /// by slot; member order and DispIds here must stay in step with clsActiveRedClass and the
    /// component.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.Guid("F2BA4F3A-5ADA-4D6B-8059-757C7C967B1B")]
    [System.Reflection.DefaultMember("InfraredAvailable")]
    public interface _clsActiveRed
    {
        /// <summary>
        /// AutoRefreshDevice is the first member here, so its getter and setter take the first two
        /// slots after the IDispatch ones.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027086)]
        bool AutoRefreshDevice
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027086)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027086)]
            [param: System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// CancelSendReceive is 1610809359 here, one above the _ActiveRed value; a failing HRESULT
        /// becomes an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809359)]
        void CancelSendReceive();

        /// <summary>
        /// DeviceAvailable is read-only, with DispId 1745027084, which is AutoRefreshDevice's id on
        /// the ActiveRed interfaces.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027084)]
        bool DeviceAvailable
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027084)]
            get;
        }

        /// <summary>
        /// DispId 0 makes InfraredAvailable the default value, matching the DefaultMember
        /// attribute.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0)]
        bool InfraredAvailable
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(0)]
            get;
        }

        /// <summary>
        /// ReceiveFile uses DispId 1610809361 here; omitting the argument passes true.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        VeldaNor.ActiveRedReceiveFileResult ReceiveFile([System.Runtime.InteropServices.In] bool Hide_IR_TaskbarIcon = true);

        /// <summary>
        /// ShowAbout sits between ReceiveFile and RefreshDevice; clsActiveRed___v0 and
        /// clsActiveRedClass keep the same position.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        void ShowAbout();

        /// <summary>
        /// RefreshDevice returns a VARIANT_BOOL-marshaled bool under DispId 1610809362.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809362)]
        bool RefreshDevice();

        /// <summary>
        /// SendFile passes the path as a BSTR under DispId 1610809363.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809363)]
        VeldaNor.ActiveRedSendFileResult SendFile([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string File, [System.Runtime.InteropServices.In] bool Hide_IR_TaskbarIcon = true);

        /// <summary>
        /// SendReceiveState is read-only and the last member, so nothing follows its getter slot.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027092)]
        VeldaNor.ActiveRedSendReceiveState SendReceiveState
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027092)]
            get;
        }
    }

    /// <summary>
    /// FCanCreate marks the class as creatable. ClassInterfaceType.None means no class interface is
    /// generated, so callers reach members only through the implemented interfaces. Only the five
    /// methods, the four properties of _clsActiveRed and the events are declared on the class, so
    /// properties such as EnableReceiving or LicenseKey have to be reached through a typed
    /// interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("8AD5B5E3-1206-4C86-8554-D2E227F4C3D9")]
    [System.Reflection.DefaultMember("InfraredAvailable")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfaces("VeldaNor.__clsActiveRed\0\0")]
    public class clsActiveRedClass : VeldaNor._clsActiveRed, VeldaNor.clsActiveRed, VeldaNor.__clsActiveRed_Event
    {
        /// <summary>
        /// Each member is extern virtual with InternalCall, so the runtime supplies the body and
        /// forwards the call to the wrapped COM object; the DispIds repeat those of _clsActiveRed.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027086)]
        public extern virtual bool AutoRefreshDevice
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027086)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027086)]
            [param: System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// Forwarded to the COM object's CancelSendReceive; a failure HRESULT surfaces as an
        /// exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809359)]
        public extern virtual void CancelSendReceive();

        /// <summary>
        /// Read-only and forwarded; the class declares no setter.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027084)]
        public extern virtual bool DeviceAvailable
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027084)]
            get;
        }

        /// <summary>
        /// DispId 0 marks InfraredAvailable as the default value, matching the class's
        /// DefaultMember attribute.
        /// </summary>
        [System.Runtime.InteropServices.DispId(0)]
        public extern virtual bool InfraredAvailable
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(0)]
            get;
        }

        /// <summary>
        /// The default true for Hide_IR_TaskbarIcon is applied by the C# compiler when the argument
        /// is left out.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        public extern virtual VeldaNor.ActiveRedReceiveFileResult ReceiveFile([System.Runtime.InteropServices.In] bool Hide_IR_TaskbarIcon = true);

        /// <summary>
        /// DispId -552 is the standard About-box id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public extern virtual void ShowAbout();

        /// <summary>
        /// Returns the component's bool answer; failure HRESULTs are raised instead.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809362)]
        public extern virtual bool RefreshDevice();

        /// <summary>
        /// File is passed as a BSTR; the result type comes from the component.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809363)]
        public extern virtual VeldaNor.ActiveRedSendFileResult SendFile([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string File, [System.Runtime.InteropServices.In] bool Hide_IR_TaskbarIcon = true);

        /// <summary>
        /// Read-only; the enum value is produced by the component.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027092)]
        public extern virtual VeldaNor.ActiveRedSendReceiveState SendReceiveState
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027092)]
            get;
        }

        /// <summary>
        /// Adding or removing a handler goes through __clsActiveRed_Event, whose ComEventInterface
        /// attribute names __clsActiveRed_EventProvider as the type that serves these events.
        /// </summary>
        public extern virtual event VeldaNor.__clsActiveRed_PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Raised with no arguments when the component invokes DispId 2 of __clsActiveRed.
        /// </summary>
        public extern virtual event VeldaNor.__clsActiveRed_DeviceAvailableChangedEventHandler DeviceAvailableChanged;

        /// <summary>
        /// The handler may set Cancel, which is marshaled back to the component.
        /// </summary>
        public extern virtual event VeldaNor.__clsActiveRed_SendingEventHandler Sending;

        /// <summary>
        /// The handler may set Cancel, which is marshaled back to the component.
        /// </summary>
        public extern virtual event VeldaNor.__clsActiveRed_ReceivingEventHandler Receiving;

        /// <summary>
        /// The handler may set DeleteFile, which is marshaled back to the component.
        /// </summary>
        public extern virtual event VeldaNor.__clsActiveRed_ReceivedEventHandler Received;
    }

    /// <summary>
    /// clsActiveRed___v0 is a dual interface by default and uses the _clsActiveRed DispIds for
    /// shared members, adding AutoRefreshInterval, LicenseKey, EnableReceiving and a read-only
    /// License under ids of its own.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Reflection.DefaultMember("InfraredAvailable")]
    [System.Runtime.InteropServices.Guid("B355E11A-C3DC-47D7-8B60-D4EC6D699904")]
    public interface clsActiveRed___v0
    {
        [System.Runtime.InteropServices.DispId(1745027086)]
        bool AutoRefreshDevice
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027086)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027086)]
            [param: System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// AutoRefreshInterval is 1745027085 here, the id EnableReceiving has on the ActiveRed
        /// interfaces.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027085)]
        int AutoRefreshInterval
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027085)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027085)]
            [param: System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// Same DispId 1610809359 as on _clsActiveRed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809359)]
        void CancelSendReceive();

        [System.Runtime.InteropServices.DispId(1745027084)]
        bool DeviceAvailable
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027084)]
            get;
        }

        [System.Runtime.InteropServices.DispId(0)]
        bool InfraredAvailable
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(0)]
            get;
        }

        /// <summary>
        /// LicenseKey is 1745027083 here, the id AutoRefreshInterval has on the ActiveRed
        /// interfaces; strings travel as BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027083)]
        string LicenseKey
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027083)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027083)]
            [param: System.Runtime.InteropServices.In]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// EnableReceiving is 1745027082 here, the id DeviceAvailable has on the ActiveRed
        /// interfaces.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027082)]
        bool EnableReceiving
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027082)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027082)]
            [param: System.Runtime.InteropServices.In]
            set;
        }

        /// <summary>
        /// ReceiveFile keeps DispId 1610809361, as on _clsActiveRed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        VeldaNor.ActiveRedReceiveFileResult ReceiveFile([System.Runtime.InteropServices.In] bool Hide_IR_TaskbarIcon = true);

        /// <summary>
        /// ShowAbout keeps its place between ReceiveFile and RefreshDevice, matching _clsActiveRed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        void ShowAbout();

        /// <summary>
        /// RefreshDevice keeps DispId 1610809362.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809362)]
        bool RefreshDevice();

        /// <summary>
        /// SendFile keeps DispId 1610809363.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809363)]
        VeldaNor.ActiveRedSendFileResult SendFile([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string File, [System.Runtime.InteropServices.In] bool Hide_IR_TaskbarIcon = true);

        /// <summary>
        /// SendReceiveState keeps DispId 1745027092.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027092)]
        VeldaNor.ActiveRedSendReceiveState SendReceiveState
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027092)]
            get;
        }

        /// <summary>
        /// License has only a getter here, so code holding this interface can read it but must use
        /// an ActiveRed interface to set one.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027093)]
        VeldaNor.ActiveRedLicense License
        {
            // This getter is the last slot of the interface.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispId(1745027093)]
            get;
        }
    }

    /// <summary>
    /// Coclass interface of ActiveRedClass: its default interface together with the events of the
    /// __ActiveRed source interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("9211759D-7393-4F63-AF3B-DE9437EEE413")]
    [System.Runtime.InteropServices.CoClass(typeof(VeldaNor.ActiveRedClass))]
    public interface ActiveRed : VeldaNor._ActiveRed, VeldaNor.__ActiveRed_Event
    {
    }

    /// <summary>
    /// Managed events of the __ActiveRed source interface, served by __ActiveRed_EventProvider.
    /// </summary>
    [System.Runtime.InteropServices.ComEventInterface(typeof(VeldaNor.__ActiveRed), typeof(VeldaNor.__ActiveRed_EventProvider))]
    [System.Runtime.InteropServices.ComVisible(false)]
    public interface __ActiveRed_Event
    {
        /// <summary>
        /// Because ActiveRed joins _ActiveRed with this interface and names ActiveRedClass as its
        /// coclass, new ActiveRed() yields an object exposing both the five methods and these
        /// events.
        /// </summary>
        event VeldaNor.__ActiveRed_DeviceAvailableChangedEventHandler DeviceAvailableChanged;
        /// <summary>
        /// Sending handlers receive State, PercentComplete and a Cancel flag passed by reference.
        /// </summary>
        event VeldaNor.__ActiveRed_SendingEventHandler Sending;
        /// <summary>
        /// Receiving handlers receive DeviceInRange, ReceivingTime and a Cancel flag passed by
        /// reference.
        /// </summary>
        event VeldaNor.__ActiveRed_ReceivingEventHandler Receiving;
        /// <summary>
        /// Received handlers receive the file names and a DeleteFile flag passed by reference.
        /// </summary>
        event VeldaNor.__ActiveRed_ReceivedEventHandler Received;
    }

    /// <summary>
    /// Coclass interface of clsActiveRedClass: its default interface together with the events of
    /// the __clsActiveRed source interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("F2BA4F3A-5ADA-4D6B-8059-757C7C967B1B")]
    [System.Runtime.InteropServices.CoClass(typeof(VeldaNor.clsActiveRedClass))]
    public interface clsActiveRed : VeldaNor._clsActiveRed, VeldaNor.__clsActiveRed_Event
    {
    }

    /// <summary>
    /// Managed events of the __clsActiveRed source interface, served by
    /// __clsActiveRed_EventProvider.
    /// </summary>
    [System.Runtime.InteropServices.ComEventInterface(typeof(VeldaNor.__clsActiveRed), typeof(VeldaNor.__clsActiveRed_EventProvider))]
    [System.Runtime.InteropServices.ComVisible(false)]
    public interface __clsActiveRed_Event
    {
        /// <summary>
        /// PropertyChanged exists only on the clsActiveRed side; __ActiveRed_Event has no matching
        /// event.
        /// </summary>
        event VeldaNor.__clsActiveRed_PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// DeviceAvailableChanged takes no arguments.
        /// </summary>
        event VeldaNor.__clsActiveRed_DeviceAvailableChangedEventHandler DeviceAvailableChanged;
        /// <summary>
        /// Sending passes Cancel by reference back to the component.
        /// </summary>
        event VeldaNor.__clsActiveRed_SendingEventHandler Sending;
        /// <summary>
        /// Receiving passes Cancel by reference back to the component.
        /// </summary>
        event VeldaNor.__clsActiveRed_ReceivingEventHandler Receiving;
        /// <summary>
        /// Received passes DeleteFile by reference back to the component.
        /// </summary>
        event VeldaNor.__clsActiveRed_ReceivedEventHandler Received;
    }
}
