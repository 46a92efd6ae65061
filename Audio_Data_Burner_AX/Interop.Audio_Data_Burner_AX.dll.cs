/*
 * Lets .NET code create a COM burning control, call its methods and handle its events. Callers
 * write `new cAudioDataBurner()`; the CoClass attribute turns that into creating a
 * cAudioDataBurnerClass. From then on the runtime forwards every extern member to the COM object,
 * so no managed logic runs here. Events travel the other way: the component raises them on its
 * __cAudioDataBurner source interface, and __cAudioDataBurner_Event turns them into managed add
 * and remove. FilesGet and FilesCount take no arguments, so they report on state held inside the
 * component instance.
 */
namespace Audio_Data_Burner_AX
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Reflection;
    using System.Reflection.Emit;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security;
    using VBA;
    using _Missing = System.Reflection.Missing;

    /// <summary>
    /// The Guid is the interface ID, and ComImport marks the type as defined by COM rather than by
    /// .NET. The interface declares no members of its own and inherits all of them from
    /// _cAudioDataBurner.
    /// </summary>
    [ComImport, CoClass(typeof(cAudioDataBurnerClass)), Guid("0D209E87-B6FE-4748-9314-5BC370F195D4"), CompilerGenerated, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FHidden)]
    public interface cAudioDataBurner : _cAudioDataBurner
    {
    }
}

namespace Audio_Data_Burner_AX
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Reflection;
    using System.Reflection.Emit;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security;
    using VBA;
    using _Missing = System.Reflection.Missing;

    /// <summary>
    /// The Guid here is the class ID the runtime uses to create the COM object. ComSourceInterfaces
    /// names the event source interface in a null-separated list ended by a double null.
    /// ClassInterface None exposes no automatic class interface, so COM clients reach the members
    /// through the implemented interfaces.
    /// </summary>
    [ComImport, ComSourceInterfaces("Audio_Data_Burner_AX.__cAudioDataBurner\0\0"), Guid("C7B60F29-7A74-4319-9AB4-7AE4C511CA37"), TypeLibType(TypeLibTypeFlags.FControl), ClassInterface(ClassInterfaceType.None)]
    public class cAudioDataBurnerClass : _cAudioDataBurner, cAudioDataBurner, __cAudioDataBurner_Event
    {
        /// <summary>
        /// None of the extern InternalCall members has a managed body; the runtime routes each call
        /// into the COM object. DispId gives the number that late-bound IDispatch callers use for
        /// that member.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809351)]
        public virtual extern void About();
        /// <summary>
        /// sKey is optional and travels as a BSTR. The int result comes straight from the
        /// component, which defines what each value means.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809352)]
        public virtual extern int Init([In, Optional, MarshalAs(UnmanagedType.BStr)] string sKey);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809353)]
        public virtual extern int DeInit();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809354)]
        public virtual extern bool FileRemove([In, MarshalAs(UnmanagedType.BStr)] string sFileName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809355)]
        public virtual extern bool FileAdd([In, MarshalAs(UnmanagedType.BStr)] string sFileName);
        /// <summary>
        /// The result arrives as a COM SAFEARRAY and is exposed as System.Array, so callers must
        /// cast the elements themselves.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809356)]
        public virtual extern Array FilesGet();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809357)]
        public virtual extern int FilesCount();
        /// <summary>
        /// Marshaling the return as Struct means it comes back as a VARIANT, which is unwrapped
        /// into the managed object matching its variant type. Burn returns its result the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809358)] [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object Cancel();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809359)]
        public virtual extern bool IsDriveReady([In, MarshalAs(UnmanagedType.BStr)] string sDrvID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809360)]
        public virtual extern bool IsEmptyMedia([In, MarshalAs(UnmanagedType.BStr)] string sDrvID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809361)]
        public virtual extern bool IsCDRWriter([In, MarshalAs(UnmanagedType.BStr)] string sDrvID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809362)]
        public virtual extern int DiskSize([In, MarshalAs(UnmanagedType.BStr)] string sDrvID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809363)]
        public virtual extern int DiskCapacity([In, MarshalAs(UnmanagedType.BStr)] string sDrvID);
        /// <summary>
        /// cSpeeds passes a COM interface pointer by reference in both directions, so the component
        /// may fill the caller's VBA.Collection or hand back a different one. GetCds uses the same
        /// pattern for cCds.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809364)]
        public virtual extern int GetSpeeds([In, MarshalAs(UnmanagedType.BStr)] string sDrvID, [In, MarshalAs(UnmanagedType.Interface), Out] ref VBA.Collection cSpeeds);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809365)]
        public virtual extern int GetSpeedsX([In, MarshalAs(UnmanagedType.BStr)] string sDrvID);
        /// <summary>
        /// Takes only an index and no drive ID, so this call does not choose which drive the index
        /// refers to.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809366)]
        public virtual extern int GetSpeedsXVal([In] int lSpeedIndex);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809367)]
        public virtual extern int GetCdsX();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809368)] [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetCdsXVal([In] int lCDIndex);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809369)]
        public virtual extern int GetCds([In, MarshalAs(UnmanagedType.Interface), Out] ref VBA.Collection cCds);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809371)]
        public virtual extern bool IsDriveOpened([In, MarshalAs(UnmanagedType.BStr)] string sDrvID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809372)]
        public virtual extern int CloseDrive([In, MarshalAs(UnmanagedType.BStr)] string sDrvID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809373)] [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object Burn([In, MarshalAs(UnmanagedType.BStr)] string sDrvID, [In] int lSpeed);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809376)]
        public virtual extern int OpenDrive([In, MarshalAs(UnmanagedType.BStr)] string sDrvID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809350)]
        public virtual extern void DisplayRegistration();
        /// <summary>
        /// DispId -552 is the standard ActiveX about-box ID, which hosts use to offer an About
        /// command.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void ShowAboutBox();
        /// <summary>
        /// The string properties move as BSTRs in both directions. Each get and each set is a
        /// separate forwarded call that shares the property's DispId.
        /// </summary>
        [DispId(1073938432)]
        public virtual extern string VolumeID { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(1073938433)]
        public virtual extern string SystemID { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(1073938434)]
        public virtual extern string PublisherID { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(1073938435)]
        public virtual extern string AppID { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(1073938436)]
        public virtual extern bool EjectAfterWrite { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        /// <summary>
        /// These extern events have no managed storage behind them; the runtime handles
        /// subscription through the event interface. A handler runs only while it is added and
        /// stops once it is removed.
        /// </summary>
        public virtual extern event __cAudioDataBurner_ClosingSessionEventHandler ClosingSession;
        public virtual extern event __cAudioDataBurner_FinishedEventHandler Finished;
        public virtual extern event __cAudioDataBurner_StartBurningEventHandler StartBurning;
        public virtual extern event __cAudioDataBurner_BurnProgressEventHandler BurnProgress;
        public virtual extern event __cAudioDataBurner_ErrorEventHandler Error;
    }
}

namespace Audio_Data_Burner_AX
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Managed view of the __cAudioDataBurner source interface: each event is added and removed
    /// through __cAudioDataBurner_EventProvider, which advises a sink on the component's
    /// connection point.
    /// </summary>
    [ComEventInterface(typeof(__cAudioDataBurner), typeof(__cAudioDataBurner_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface __cAudioDataBurner_Event
    {
        /// <summary>
        /// Because ComVisible(false) is set on this interface, it is left out of anything exported
        /// to COM and serves only managed subscribers.
        /// </summary>
        event __cAudioDataBurner_ClosingSessionEventHandler ClosingSession;
        event __cAudioDataBurner_FinishedEventHandler Finished;
        event __cAudioDataBurner_StartBurningEventHandler StartBurning;
        event __cAudioDataBurner_BurnProgressEventHandler BurnProgress;
        event __cAudioDataBurner_ErrorEventHandler Error;
    }
}
