/*
 * Bridges COM connection-point events to .NET delegates and declares two COM interfaces used
 * through runtime interop. A provider wraps an object that exposes connection points. The first
 * handler added looks up the connection point for _INBioBSPEvents. Every add then creates a
 * separate sink helper, advises it, and keeps it in a list together with its cookie. The COM
 * source calls OnEnrollEvent or OnCaptureEvent on each sink, and the sink forwards the int
 * argument to its one stored delegate. Removing the last sink, or calling Dispose, unadvises and
 * releases the connection point, which returns the provider to its initial state.
 */
namespace NBioBSPCOMLib
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Threading;

    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class _INBioBSPEvents_SinkHelper : _INBioBSPEvents
    {
        /// <summary>
        /// The provider gives each sink exactly one of these two delegates; the other stays null,
        /// so the sink drops events of the other kind.
        /// </summary>
        public _INBioBSPEvents_OnEnrollEventEventHandler m_OnEnrollEventDelegate;
        public _INBioBSPEvents_OnCaptureEventEventHandler m_OnCaptureEventDelegate;
        /// <summary>
        /// Cookie returned by Advise for this sink; the provider passes it back to Unadvise to
        /// break this one connection, and it stays 0 until Advise succeeds.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Called by the COM source; on a capture-only sink the delegate is null and the call is
        /// dropped.
        /// </summary>
        public void OnEnrollEvent(int a)
        {
            if (this.m_OnEnrollEventDelegate != null)
            {
                this.m_OnEnrollEventDelegate(a);
                
            }
        }

        /// <summary>
        /// Called by the COM source; on an enrollment-only sink the delegate is null and the call
        /// is dropped.
        /// </summary>
        public void OnCaptureEvent(int a)
        {
            if (this.m_OnCaptureEventDelegate != null)
            {
                this.m_OnCaptureEventDelegate(a);
                
            }
        }
        /// <summary>
        /// Internal, so only code in this assembly, such as the provider, creates sinks; the
        /// explicit assignments match the default field values.
        /// </summary>
        internal _INBioBSPEvents_SinkHelper()
        {

            this.m_dwCookie = 0;
            this.m_OnEnrollEventDelegate = null;
            this.m_OnCaptureEventDelegate = null;
        }
    }

    internal sealed partial class _INBioBSPEvents_EventProvider : _INBioBSPEvents_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor; the connection point is looked up from it lazily, on the
        /// first add.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink per successful add, in add order; it is null before the first add and
        /// again after the last removal or Dispose.
        /// </summary>
        ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means no handler is attached; the add methods test this to decide whether to call
        /// Init.
        /// </summary>
        System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the connection point by the GUID of the event interface and starts a fresh sink
        /// list. It is only called under the lock while m_ConnectionPoint is null, so the list and
        /// the connection point are always created together.
        /// </summary>
        void Init()
        {
            Guid iid = typeof(_INBioBSPEvents).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref iid, out m_ConnectionPoint);
            
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Every call makes a new sink and a new advise connection, even for a delegate already
        /// added; adding the same handler twice gives two sinks, and each event then reaches that
        /// handler twice.
        /// </summary>
        public void add_OnEnrollEvent(_INBioBSPEvents_OnEnrollEventEventHandler value)
        {
            _INBioBSPEvents_SinkHelper sink;
            int cookie = 0;
            try
            {
                // All accessors and Dispose lock on the provider itself, so adds, removes and
                // teardown never interleave on the list or the connection point.
                Monitor.Enter(this);
                
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                sink = new _INBioBSPEvents_SinkHelper();
                cookie = 0;
                // The sink is recorded only after Advise returns; if Advise throws, nothing is
                // added and the finally block still releases the lock.
                this.m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_OnEnrollEventDelegate = value;
                m_aEventSinkHelpers.Add(sink);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Finds the first sink whose enrollment delegate equals value, unadvises it and stops. A
        /// handler added twice needs two removes, and a null or unknown value changes nothing.
        /// </summary>
        public void remove_OnEnrollEvent(_INBioBSPEvents_OnEnrollEventEventHandler value)
        {
            int i, cnt;
            _INBioBSPEvents_SinkHelper sink;
            try
            {
                Monitor.Enter(this);
                
                if (m_aEventSinkHelpers != null)
                {
                    cnt = m_aEventSinkHelpers.Count;
                    for (i = 0; i < cnt; i++)
                    {
                        sink = (_INBioBSPEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((sink.m_OnEnrollEventDelegate != null) && (sink.m_OnEnrollEventDelegate.Equals(value) == true))
                        {
                            // Removing while indexing is harmless here because the loop breaks
                            // right after.
                            m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                            // cnt is the count before removal, so 1 means the list is now empty.
                            // Example: with one enroll and one capture handler attached, removing
                            // the enroll handler leaves one sink and keeps the connection point;
                            // removing the capture handler then releases it and nulls the list, so
                            // the next add calls Init again.
                            if (cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }

                }

               
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same flow as add_OnEnrollEvent, but the new sink carries only the capture delegate.
        /// </summary>
        public void add_OnCaptureEvent(_INBioBSPEvents_OnCaptureEventEventHandler value)
        {
            _INBioBSPEvents_SinkHelper sink;
            int cookie = 0;
            try
            {
                Monitor.Enter(this);

                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                sink = new _INBioBSPEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_OnCaptureEventDelegate = value;
                m_aEventSinkHelpers.Add(sink);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Mirrors remove_OnEnrollEvent but matches only the capture delegate, so an enrollment
        /// sink never matches, even if it holds the same delegate instance.
        /// </summary>
        public void remove_OnCaptureEvent(_INBioBSPEvents_OnCaptureEventEventHandler value)
        {
            int i, cnt;
            _INBioBSPEvents_SinkHelper sink;
            try
            {
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    cnt = m_aEventSinkHelpers.Count;
                    for (i = 0; i < cnt; i++)
                    {
                        sink = (_INBioBSPEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((sink.m_OnCaptureEventDelegate != null) && (sink.m_OnCaptureEventDelegate.Equals(value) == true))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                            // Whichever kind of sink is removed last triggers this release of the
                            // shared connection point.
                            if (cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }

                }


            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Stores the container without calling it; the cast throws InvalidCastException if the
        /// object does not expose IConnectionPointContainer.
        /// </summary>
        public _INBioBSPEvents_EventProvider(Object container)
        {
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }
        /// <summary>
        /// Unadvises every remaining sink, releases the connection point and clears the list,
        /// leaving the provider as it was after construction. A second call, or a call with no
        /// handler ever added, does nothing because m_ConnectionPoint is null.
        /// </summary>
        public void Dispose()
        {
            try
            {
                Monitor.Enter(this);

                if (m_ConnectionPoint != null)
                {
                    // The list is non-null here because Init and every teardown path set or clear
                    // it together with m_ConnectionPoint.
                    for (int i = 0; i < m_aEventSinkHelpers.Count; i++)
                    {
                        this.m_ConnectionPoint.Unadvise(((_INBioBSPEvents_SinkHelper)m_aEventSinkHelpers[i]).m_dwCookie);
                    }
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
            System.GC.SuppressFinalize(this);
        }
    }


    /// <summary>
    /// Read-only interface; each getter is dispatched to the native object under the DispId shown
    /// on it.
    /// </summary>
    [ComImport, TypeLibType(0x1040), Guid("8219FA9D-78B9-4E1F-A300-4BC6ECB38AF9")]
    public interface ICandidateList
    {
        [DispId(1)]
        int UserID { [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] get; }
        [DispId(2)]
        int FingerID { [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] get; }
        [DispId(3)]
        int SampleNumber { [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] get; }
        [DispId(4)]
        int ConfidenceLevel { [MethodImpl(MethodImplOptions.InternalCall), DispId(4)] get; }
    }

    /// <summary>
    /// For a ComImport interface the runtime binds members to native vtable slots in declaration
    /// order. Reordering, inserting or removing members therefore changes which native method a
    /// call reaches, even though the DispIds stay the same.
    /// </summary>
    [ComImport, TypeLibType(0x1040), Guid("5CE7E823-C269-415A-9F05-7593540AB065")]
    public interface IDevice
    {
        [DispId(1)]
        int ErrorCode { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), DispId(1)] get; }
        [DispId(2)]
        string ErrorDescription { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), DispId(2)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(3)]
        int EnumCount { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), DispId(3)] get; }
        /// <summary>
        /// The indexer compiles to get_EnumDeviceID(int), so other COM clients see a parameterized
        /// EnumDeviceID property; it takes an enumeration index, with EnumCount giving the number
        /// of entries.
        /// </summary>
        [IndexerName("EnumDeviceID"), DispId(4)]
        int this[int nIndex] { [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; }
        [DispId(5)]
        int OpenedDeviceID { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), DispId(5)] get; }
        /// <summary>
        /// SpecialName get_ and set_ methods that share a DispId express parameterized properties,
        /// which C# cannot declare directly. For example, get_Brightness and set_Brightness both
        /// use DispId 11 and take the device ID as their first argument.
        /// </summary>
        [DispId(6), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        int get_GetDeviceName(int nDeviceID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), SpecialName, DispId(7)]
        int get_GetDeviceNumber(int nDeviceID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), SpecialName, DispId(8)]
        int get_MakeDeviceID(int nDeviceName, int nDeviceNumber);
        [DispId(9), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        int get_ImageWidth(int nDeviceID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), SpecialName, DispId(10)]
        int get_ImageHeight(int nDeviceID);
        [DispId(11), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        int get_Brightness(int nDeviceID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), SpecialName, DispId(11)]
        void set_Brightness(int nDeviceID, [In] int pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), SpecialName, DispId(12)]
        int get_Contrast(int nDeviceID);
        [DispId(12), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void set_Contrast(int nDeviceID, [In] int pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), SpecialName, DispId(13)]
        int get_Gain(int nDeviceID);
        [DispId(13), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void set_Gain(int nDeviceID, [In] int pVal);
        [DispId(14)]
        int WindowStyle { [DispId(14), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), DispId(14)] set; }
        /// <summary>
        /// SetProperty_WindowOption and GetProperty_WindowOption further down are separate members
        /// with their own DispIds, not aliases of these accessors.
        /// </summary>
        [DispId(15), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        int get_WindowOption(int nOption);
        [DispId(15), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void set_WindowOption(int nOption, [In] int pVal);
        [DispId(0x10)]
        int ParentWnd { [DispId(0x10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), DispId(0x10)] [param: In] set; }
        [DispId(0x11)]
        int FingerWnd { [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), DispId(0x11)] [param: In] set; }
        /// <summary>
        /// BStr marshaling converts between .NET strings and COM BSTRs in both directions for these
        /// string properties.
        /// </summary>
        [DispId(0x12)]
        string CaptionMsg { [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x13)]
        string CancelMsg { [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(20)]
        string FPForeColor { [DispId(20), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(20), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x15)]
        string FPBackColor { [DispId(0x15), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x15), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// Keyed by finger ID rather than by device ID; the SetProperty_ and
        /// GetProperty_DisableFingerForEnroll methods below take the same key as separate members.
        /// </summary>
        [DispId(0x16), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        int get_DisableFingerForEnroll(int nFingerID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), SpecialName, DispId(0x16)]
        void set_DisableFingerForEnroll(int nFingerID, [In] int pVal);
        [DispId(0x17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void Open(int nDeviceID);
        [DispId(0x18), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void Close(int nDeviceID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), DispId(0x19)]
        void Enumerate();
        [DispId(0x1a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void Adjust();
        [DispId(0x1b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void SetProperty_WindowOption([In] int nOption, [In] int newVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), DispId(0x1c)]
        int GetProperty_WindowOption([In] int nOption);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), DispId(0x1d)]
        void SetProperty_DisableFingerForEnroll([In] int nFingerID, [In] int newVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), DispId(30)]
        int GetProperty_DisableFingerForEnroll([In] int nFingerID);
        [DispId(0x1f)]
        int CheckFinger { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), DispId(0x1f)] get; }
        [DispId(0x20), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        int get_EnumDeviceNameID(int nIndex);
        [DispId(0x21), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        int get_EnumDeviceInstance(int nIndex);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), SpecialName, DispId(0x22)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_EnumDeviceName(int nIndex);
        [DispId(0x23), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_EnumDeviceDescription(int nIndex);
        [DispId(0x24), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_EnumDeviceDll(int nIndex);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), SpecialName, DispId(0x25)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_EnumDeviceSys(int nIndex);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), SpecialName, DispId(0x26)]
        int get_EnumDeviceAutoOn(int nIndex);
        [DispId(0x27), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        int get_EnumDeviceBrightness(int nIndex);
        [DispId(40), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        int get_EnumDeviceContrast(int nIndex);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), SpecialName, DispId(0x29)]
        int get_EnumDeviceGain(int nIndex);
        /// <summary>
        /// WriteData and ReadData pass plain int index and value pairs; the native object gives
        /// them their meaning.
        /// </summary>
        [DispId(0x2a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        void WriteData([In] int nIndex, [In] int nData);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native), DispId(0x2b)]
        int ReadData([In] int nIndex);
        /// <summary>
        /// UnmanagedType.Struct marshals the argument and the return value as VARIANTs, so the
        /// runtime type of inBuffer decides which VARIANT type is sent.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x2c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Native)]
        object DeviceIoControl([In] int dwIoControlCode, [MarshalAs(UnmanagedType.Struct), In] object inBuffer);
    }
}
