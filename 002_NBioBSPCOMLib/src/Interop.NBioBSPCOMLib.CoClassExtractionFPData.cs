namespace NBioBSPCOMLib {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// NBioBSP coclass interface. It carries the IID of INBioBSP, so casting the object created
    /// from the NBioBSPClass CLSID to this interface queries for INBioBSP.
    /// </summary>
    /// <remarks>
    /// Only the members that callers use are declared. The DispIds and the member order here are
    /// not taken from the type library, so vtable slots and DispIds must be checked against the
    /// real COM server before they are relied on.
    /// </remarks>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("4511B19F-37BC-437B-B18E-2106A9AF7083")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(NBioBSPClass))]
    public interface NBioBSP : INBioBSP, _INBioBSPEvents_Event {
        
        /// <summary>
        /// Device [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        IDevice Device {
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Extraction [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        IExtraction Extraction {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Matching [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        IMatching Matching {
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// FPData [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        IFPData FPData {
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// NSearch [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        INSearch NSearch {
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
    }
    
    /// <summary>
    /// Event interface for NBioBSPClass. The runtime routes calls on it to a new
    /// _INBioBSPEvents_EventProvider, which advises _INBioBSPEvents sinks on the connection point.
    /// The members are the add and remove methods that the provider implements.
    /// </summary>
    [System.Runtime.InteropServices.ComEventInterfaceAttribute(typeof(_INBioBSPEvents), typeof(_INBioBSPEvents_EventProvider))]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public interface _INBioBSPEvents_Event {
        
        void add_OnEnrollEvent(_INBioBSPEvents_OnEnrollEventEventHandler value);
        
        void remove_OnEnrollEvent(_INBioBSPEvents_OnEnrollEventEventHandler value);
        
        void add_OnCaptureEvent(_INBioBSPEvents_OnCaptureEventEventHandler value);
        
        void remove_OnCaptureEvent(_INBioBSPEvents_OnCaptureEventEventHandler value);
    }
    
    /// <summary>
    /// The remaining members of NBioBSPClass. The class has to implement every member of NBioBSP
    /// and _INBioBSPEvents_Event, because the C# compiler does not exempt ComImport classes from
    /// that rule. As for SetSkinResource, each member is an extern that the runtime forwards to
    /// the COM object.
    /// </summary>
    public partial class NBioBSPClass {
        
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern IDevice Device {
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern IExtraction Extraction {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern IMatching Matching {
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern IFPData FPData {
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern INSearch NSearch {
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_OnEnrollEvent(_INBioBSPEvents_OnEnrollEventEventHandler value);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_OnEnrollEvent(_INBioBSPEvents_OnEnrollEventEventHandler value);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_OnCaptureEvent(_INBioBSPEvents_OnCaptureEventEventHandler value);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_OnCaptureEvent(_INBioBSPEvents_OnCaptureEventEventHandler value);
    }
    
    /// <summary>
    /// IExtraction Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("0640A261-0613-4B0E-8B3E-DDF9CFCDBC40")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface IExtraction {
        
        /// <summary>
        /// ErrorCode [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int ErrorCode {
            // Enroll and Capture report failure here rather than by throwing, so it is read after
            // each call.
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// ErrorDescription [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        string ErrorDescription {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// TextEncodeFIR [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        string TextEncodeFIR {
            // This holds the FIR from the last successful Enroll or Capture as text.
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Enroll [Function]
        /// </summary>
        /// <param name="payload" Type="Object">
        /// <para>[in]</para>
        /// </param>
        /// <param name="storedFIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        /// <remarks>
        /// Both arguments are VARIANTs. A caller that has no value passes DBNull.Value (VT_NULL) or
        /// Missing.Value (VT_ERROR, DISP_E_PARAMNOTFOUND).
        /// </remarks>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Enroll([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object payload, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object storedFIR);
        
        /// <summary>
        /// Capture [Function]
        /// </summary>
        /// <param name="nPurpose" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Capture(int nPurpose);
    }
    
    /// <summary>
    /// IFPData Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("98264A53-212F-45DE-ACBA-50EB2FA50F87")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface IFPData {
        
        /// <param name="index" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <remarks>
        /// C# requires every indexer of a type to share one IndexerName, so this default member
        /// is also named FPData. VB reaches it as objFPData(index), and the two-argument FPData
        /// property below by name. The two are told apart by argument count.
        /// </remarks>
        [System.Runtime.CompilerServices.IndexerName("FPData")]
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        int this[int index] {
            // DispId 0 makes this the default member. It returns the finger ID stored at index,
            // for index 0 to TotalFingerCount - 1.
            [System.Runtime.InteropServices.DispIdAttribute(0)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// ErrorCode [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int ErrorCode {
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// ErrorDescription [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        string ErrorDescription {
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// TotalFingerCount [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int TotalFingerCount {
            // This counts the fingers held after the last Export.
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// FPData [Get,]
        /// </summary>
        /// <param name="nFingerID" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nSampleNumber" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.CompilerServices.IndexerName("FPData")]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        object this[int nFingerID, int nSampleNumber] {
            // The exported template data for one finger and sample arrives as a VARIANT.
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// TextEncodeFIR [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        string TextEncodeFIR {
            // This holds the FIR built by the last successful Import as text.
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Import [Function]
        /// </summary>
        /// <param name="bRetVal" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nImportationType" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nType" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nTemplateType" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nDataLength" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="FPData" Type="Object">
        /// <para>[in]</para>
        /// </param>
        /// <param name="extraData" Type="Object">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Import(int bRetVal, int nImportationType, int nType, int nTemplateType, int nDataLength, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object FPData, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object extraData);
        
        /// <summary>
        /// Export [Function]
        /// </summary>
        /// <param name="FIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nExportType" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Export([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object FIR, int nExportType);
    }
}
