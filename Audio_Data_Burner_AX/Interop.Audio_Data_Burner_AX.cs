/*
 * Declares the managed side of a COM component. _cAudioDataBurner is the dual interface used to
 * call into the component. __cAudioDataBurner is the dispatch interface the component calls back
 * on to raise its five events. The sink helper implements that callback interface and forwards
 * each incoming call to one of its delegate fields, typed by the matching delegate declared below.
 * Control therefore runs from the component, into a sink method, then to the stored delegate when
 * one is set. All dispatch ids and signatures must agree with the component's type library,
 * because the runtime routes calls by those ids and marshals arguments as declared here.
 */
namespace Audio_Data_Burner_AX
{
    /// <summary>
    /// ClassInterfaceType.None stops the runtime from making a class interface for this type, so
    /// COM sees it only through __cAudioDataBurner. The FHidden flag keeps it out of type browsers.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __cAudioDataBurner_SinkHelper :
        Audio_Data_Burner_AX.__cAudioDataBurner
    {
        /// <summary>
        /// Handler for ClosingSession. It is a public field rather than an event, so assigning to
        /// it replaces any handler already stored, while += combines handlers into one multicast
        /// delegate.
        /// </summary>
        public Audio_Data_Burner_AX.__cAudioDataBurner_ClosingSessionEventHandler m_ClosingSessionDelegate;

        /// <summary>
        /// Handler for Finished, with the same replace-on-assign behaviour as the other delegate
        /// fields.
        /// </summary>
        public Audio_Data_Burner_AX.__cAudioDataBurner_FinishedEventHandler m_FinishedDelegate;

        /// <summary>
        /// Handler for StartBurning. It stays null until a caller assigns it, and while it is null
        /// the matching sink call does nothing.
        /// </summary>
        public Audio_Data_Burner_AX.__cAudioDataBurner_StartBurningEventHandler m_StartBurningDelegate;

        /// <summary>
        /// Handler for BurnProgress. It receives the short value the component passes, unchanged.
        /// </summary>
        public Audio_Data_Burner_AX.__cAudioDataBurner_BurnProgressEventHandler m_BurnProgressDelegate;

        /// <summary>
        /// Handler for Error. It receives the numeric code and the description string exactly as
        /// they arrive from the component.
        /// </summary>
        public Audio_Data_Burner_AX.__cAudioDataBurner_ErrorEventHandler m_ErrorDelegate;

        /// <summary>
        /// Place holder for the event sink's cookie.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Event firing entry point for the <see cref="__cAudioDataBurner.ClosingSession"/> event.
        /// </summary>
        public void ClosingSession()
        {
            // With no handler stored, the callback returns without doing anything, so events that
            // arrive before a handler is assigned are dropped rather than raising a
            // NullReferenceException back into the component.
            if (this.m_ClosingSessionDelegate != null)
            {
                // Runs on whatever thread the component uses to make the callback. An exception
                // thrown by the handler propagates out of this method toward the caller on the COM
                // side.
                this.m_ClosingSessionDelegate();
                return;
            }
        }

        /// <summary>
        /// Event firing entry point for the <see cref="__cAudioDataBurner.Finished"/> event.
        /// </summary>
        public void Finished()
        {
            // Same pattern as ClosingSession: Finished is forwarded only when a handler is
            // present, and is otherwise ignored.
            if (this.m_FinishedDelegate != null)
            {
                // The delegate takes no arguments, so any result of the finished operation must be
                // obtained from the component through other calls.
                this.m_FinishedDelegate();
                return;
            }
        }

        /// <summary>
        /// Event firing entry point for the <see cref="__cAudioDataBurner.StartBurning"/> event.
        /// </summary>
        public void StartBurning()
        {
            // Same pattern as the other callbacks: StartBurning is ignored while no handler is
            // stored.
            if (this.m_StartBurningDelegate != null)
            {
                this.m_StartBurningDelegate();
                return;
            }
        }

        /// <summary>
        /// Event firing entry point for the <see cref="__cAudioDataBurner.BurnProgress"/> event.
        /// </summary>
        public void BurnProgress(short nPercent)
        {
            // The progress value goes straight to the handler. No range check or clamping is done
            // here; for example, a value of 150 would reach the handler as 150.
            if (this.m_BurnProgressDelegate != null)
            {
                // Because the value is passed through unchanged, handlers that draw progress
                // should bound it themselves.
                this.m_BurnProgressDelegate(nPercent);
                return;
            }
        }

        /// <summary>
        /// Event firing entry point for the <see cref="__cAudioDataBurner.Error"/> event.
        /// </summary>
        public void Error(int errNum, string errDescription)
        {
            // Error is forwarded only when a handler is set. Otherwise both the code and the
            // description are discarded without a trace.
            if (this.m_ErrorDelegate != null)
            {
                // The description has already been converted from a BSTR to a managed string by
                // the marshaller, as the interface declaration specifies.
                this.m_ErrorDelegate(errNum, errDescription);
                return;
            }
        }

        /// <summary>
        /// Being internal, the constructor lets only code in this assembly create sinks, so user
        /// code cannot build one directly.
        /// </summary>
        internal __cAudioDataBurner_SinkHelper()
        {
            // Starts the cookie at zero. Nothing in this class reads or changes it afterward, so
            // it keeps whatever value the code that connects the sink stores in it.
            this.m_dwCookie = 0;
            // These assignments match the defaults the runtime already gives the fields. They
            // leave every callback inactive until a handler is assigned.
            this.m_ClosingSessionDelegate = null;
            this.m_FinishedDelegate = null;
            this.m_StartBurningDelegate = null;
            this.m_BurnProgressDelegate = null;
            this.m_ErrorDelegate = null;
        }
    }

    /// <summary>
    /// ComImport combined with InterfaceIsIDispatch means the component reaches these methods only
    /// through IDispatch::Invoke using the dispatch ids below. The ids therefore matter, while the
    /// order of declaration does not.
    /// </summary>
    [System.Runtime.InteropServices.ComImport, System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden), System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch), System.Runtime.InteropServices.Guid("33D01665-BB67-469F-BFE8-4FCA873694DE")]
    public interface __cAudioDataBurner
    {
        /// <summary>
        /// PreserveSig keeps the void signature exactly as the component expects, so the runtime
        /// adds no HRESULT-to-exception translation for this callback.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClosingSession();

        /// <summary>
        /// Dispatch id 2 must match the id the component uses when it fires Finished. A different
        /// id would deliver the call to another sink method or to none at all.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Finished();

        /// <summary>
        /// Dispatch id 3 ties StartBurning to the sink method of the same name.
        /// </summary>
        [System.Runtime.InteropServices.DispId(3)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StartBurning();

        /// <summary>
        /// The 16-bit short must stay short. Widening it would change how the dispatched argument
        /// converts into this parameter.
        /// </summary>
        [System.Runtime.InteropServices.DispId(4)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void BurnProgress([System.Runtime.InteropServices.In] short nPercent);

        /// <summary>
        /// The only callback that carries two arguments. The order shown, code first and then
        /// description, is the order in which they are dispatched.
        /// </summary>
        [System.Runtime.InteropServices.DispId(5)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Error(
            [System.Runtime.InteropServices.In] int ErrNum,
            [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
            string ErrDescription);
    }

    /// <summary>
    /// ComVisible(false) hides these delegate types from COM. They exist only so that managed code
    /// can store handlers in the sink's fields.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __cAudioDataBurner_BurnProgressEventHandler(
        [System.Runtime.InteropServices.In] short nPercent);

    /// <summary>
    /// Its signature matches ClosingSession in the sink, so the sink can invoke it directly.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __cAudioDataBurner_ClosingSessionEventHandler();

    /// <summary>
    /// The MarshalAs on the description mirrors the interface method. Only managed code invokes
    /// this delegate, so the attribute has no effect on those calls.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __cAudioDataBurner_ErrorEventHandler(
        [System.Runtime.InteropServices.In] int ErrNum,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] 
        string ErrDescription);

    /// <summary>
    /// Its signature matches Finished in the sink.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __cAudioDataBurner_FinishedEventHandler();

    /// <summary>
    /// Its signature matches StartBurning in the sink.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __cAudioDataBurner_StartBurningEventHandler();

    /// <summary>
    /// FDual means the interface can be called both through its vtable and through IDispatch. With
    /// no InterfaceType attribute, the runtime treats it as dual, so the order of members fixes
    /// their vtable slots and reordering them would call the wrong native functions. These members
    /// lack PreserveSig, so a failing HRESULT is raised as a COMException and each declared return
    /// value is the method's retval.
    /// </summary>
    [System.Runtime.InteropServices.ComImport, System.Runtime.InteropServices.Guid("8A767DFC-F25E-4706-AC49-643D728B19FF"), System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface _cAudioDataBurner
    {
        /// <summary>
        /// Takes nothing and returns nothing, so any effect it has stays inside the component.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809350)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void DisplayRegistration();

        [System.Runtime.InteropServices.DispId(1610809351)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void About();

        /// <summary>
        /// The key parameter is marked Optional and travels as a BSTR. The int result is passed
        /// back to the caller as is, without interpretation here.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809352)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Init([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sKey);

        /// <summary>
        /// Returns an int status from the component, which the caller must inspect.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809353)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int DeInit();

        /// <summary>
        /// The bool return is marshalled as a VARIANT_BOOL, the default for bool in COM interop
        /// methods, and reports the component's answer for the given file name.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809354)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool FileRemove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sFileName);

        /// <summary>
        /// The file name is sent as a BSTR. The result is a VARIANT_BOOL converted to bool.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809355)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool FileAdd([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sFileName);

        /// <summary>
        /// The result arrives as a System.Array whose rank and element type this declaration does
        /// not fix. Callers must check both before casting.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809356)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        System.Array FilesGet();

        /// <summary>
        /// Returns a plain int count from the component.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809357)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int FilesCount();

        /// <summary>
        /// UnmanagedType.Struct marshals the result as a VARIANT, so the returned object can be any
        /// type that converts from a variant, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809358)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object Cancel();

        /// <summary>
        /// Like the other drive queries, this one identifies the drive by a BSTR id string and
        /// returns a VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809359)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool IsDriveReady([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sDrvID);

        [System.Runtime.InteropServices.DispId(1610809360)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool IsEmptyMedia([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sDrvID);

        [System.Runtime.InteropServices.DispId(1610809361)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool IsCDRWriter([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sDrvID);

        /// <summary>
        /// Returns an int, so the value cannot exceed Int32.MaxValue whatever it measures.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809362)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int DiskSize([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sDrvID);

        [System.Runtime.InteropServices.DispId(1610809363)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int DiskCapacity([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sDrvID);

        /// <summary>
        /// With In and Out on a ref parameter, the component may replace the collection object in
        /// the caller's variable. Callers should therefore read the variable again after the call
        /// instead of keeping the old reference.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809364)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetSpeeds(
            [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sDrvID, 
            [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
            ref VBA.Collection cSpeeds);

        /// <summary>
        /// Returns an int computed from the drive id alone. The collection-based GetSpeeds returns
        /// its results through a ref argument instead.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809365)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetSpeedsX([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sDrvID);

        /// <summary>
        /// Only an index crosses the boundary here, and the component receives no drive id in this
        /// call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809366)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetSpeedsXVal([System.Runtime.InteropServices.In] int lSpeedIndex);

        [System.Runtime.InteropServices.DispId(1610809367)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetCdsX();

        /// <summary>
        /// The index is passed as is, and the string comes back as a BSTR converted to a managed
        /// string.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809368)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetCdsXVal([System.Runtime.InteropServices.In] int lCDIndex);

        /// <summary>
        /// As with GetSpeeds, the ref collection may be replaced by the component, so callers
        /// should re-read it after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809369)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetCds(
            [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] 
            ref VBA.Collection cCds);

        [System.Runtime.InteropServices.DispId(1610809371)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool IsDriveOpened([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sDrvID);

        [System.Runtime.InteropServices.DispId(1610809372)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CloseDrive([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sDrvID);

        /// <summary>
        /// Returns a VARIANT as object, like Cancel, so callers must check its runtime type before
        /// using it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809373)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object Burn(
            [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sDrvID, 
            [System.Runtime.InteropServices.In] int lSpeed);

        [System.Runtime.InteropServices.DispId(1610809376)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int OpenDrive([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sDrvID);

        /// <summary>
        /// Unlike the other methods, this one uses a negative dispatch id, which must be kept
        /// exactly as declared.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-552)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ShowAboutBox();

        /// <summary>
        /// Each property is a get/set pair. The getter and setter share this dispatch id and are
        /// distinguished by the kind of dispatch call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1073938432)]
        string VolumeID
        {
            // The getter returns a BSTR that is converted to a managed string.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            // The setter sends the string as an In-only BSTR, so the component cannot change the
            // caller's value through it.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }

        [System.Runtime.InteropServices.DispId(1073938433)]
        string SystemID
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }

        [System.Runtime.InteropServices.DispId(1073938434)]
        string PublisherID
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }

        [System.Runtime.InteropServices.DispId(1073938435)]
        string AppID
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// The only non-string property. It is read and written as a VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1073938436)]
        bool EjectAfterWrite
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            // The setter passes the bool by value, marked In only.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In]
            set;
        }
    }
}
