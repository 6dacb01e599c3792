/*
 * Declares managed COM interop views of a native component so .NET code can call it through
 * runtime callable wrappers. There are two collection-style interfaces, each with a default
 * indexer, an enumerator, and add, remove, save and load members, plus an interface of int and
 * string settings and void comparison functions. It also declares a creatable class with one shown
 * method and an IDispatch event interface with two matching delegates. A call goes through the
 * wrapper by vtable slot or by dispatch id and returns marshalled ints, BSTR strings or VARIANT
 * objects. Without PreserveSig, a failing HRESULT is thrown as an exception.
 */
namespace NBioBSPCOMLib {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// IIndexSearch Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("3E4D5091-3C8E-4F1C-977B-2B90EF1F9A18")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface IIndexSearch : System.Collections.IEnumerable {
        
        /// <param name="index" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        object this[int index] {
            // Dispatch id 0 is DISPID_VALUE, which makes this indexer the interface's default
            // member, so late-bound callers can index the object without naming a property. The
            // element comes back as a VARIANT unwrapped to object. An empty VARIANT becomes null
            // and a SAFEARRAY becomes a managed array, so callers must test for null and cast to
            // whatever type the native side stored.
            [System.Runtime.InteropServices.DispIdAttribute(0)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Dispatch id -4 is DISPID_NEWENUM. The custom marshaler takes the native IEnumVARIANT
        /// returned here and wraps it in a managed IEnumerator, which is what lets foreach walk the
        /// collection. The new modifier hides IEnumerable.GetEnumerator with an identical
        /// signature, so calls made through this interface bind to the marshalled version and not
        /// to the base declaration.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// ErrorCode [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int ErrorCode {
            // Getter-only, so managed code cannot reset the value; it changes only on the native
            // side. IMatching and INSearch also use id 1 for an ErrorCode, but dispatch ids are
            // resolved per interface, so each read reports on the object it is made against.
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// ErrorDescription [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        string ErrorDescription {
            // The marshaler copies the returned BSTR into a managed string and then frees the
            // BSTR, so the caller is left owning no unmanaged memory. A null BSTR arrives as a
            // null string rather than an empty one, so test for null before using the text.
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// PresearchRate [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int PresearchRate {
            // Getter and setter share dispatch id 3. A late-bound caller tells them apart by the
            // DISPATCH_PROPERTYGET or DISPATCH_PROPERTYPUT flag, while an early-bound call goes to
            // two separate vtable slots taken in declaration order.
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // The In attribute sends the value only into the native side. Managed code applies no
            // range check, so zero, negatives and values near int.MaxValue all reach the component
            // unchanged, and any limits are the component's to enforce.
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// GetDataCountFromDB [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        int GetDataCountFromDB {
            // Despite its method-like name, this is a getter-only property and is read without
            // parentheses. Each read is a fresh call across the COM boundary, so a loop bound that
            // reads it on every iteration pays that call each time; hold the value in a local when
            // the count should stay fixed.
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// CheckDataExistFromDB [Get,]
        /// </summary>
        /// <param name="nUserID" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nFingerID" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nSampleNumber" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int get_CheckDataExistFromDB(int nUserID, int nFingerID, int nSampleNumber);
        
        /// <summary>
        /// UserID [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        int UserID {
            // The member declared just above, get_CheckDataExistFromDB, carries SpecialName and id
            // 5. It stands for a three-argument parameterized property that C# cannot declare by
            // name, so managed code calls it as an ordinary method with nUserID, nFingerID and
            // nSampleNumber. UserID itself is a plain getter-only int at id 6.
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// FingerID [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        int FingerID {
            // FingerID at id 7 sits between UserID and SampleNumber. These three read-only ints
            // share their names with the three parameters taken by get_CheckDataExistFromDB and
            // RemoveData, but nothing in the declarations ties their values to any particular
            // call.
            [System.Runtime.InteropServices.DispIdAttribute(7)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// SampleNumber [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        int SampleNumber {
            // Read-only int at id 8. For a dual interface the managed declaration order fixes the
            // vtable slots. If this getter were moved above FingerID, early-bound reads of either
            // property would land on the other's native slot while late-bound reads by id would
            // still be correct, which makes the mismatch hard to spot.
            [System.Runtime.InteropServices.DispIdAttribute(8)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Count [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        int Count {
            // Count at id 9 and the default indexer are separate native calls. Between them, the
            // function members declared next (AddFIR, RemoveData, RemoveUser, IdentifyUser,
            // ClearDB, SaveDBToFile, LoadDBFromFile) run against the same object, so a Count read
            // before any of them may not match the collection afterwards.
            [System.Runtime.InteropServices.DispIdAttribute(9)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// AddFIR [Function]
        /// </summary>
        /// <param name="FIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nUserID" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AddFIR([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object FIR, int nUserID);
        
        /// <summary>
        /// RemoveData [Function]
        /// </summary>
        /// <param name="nUserID" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nFingerID" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nSampleNumber" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoveData(int nUserID, int nFingerID, int nSampleNumber);
        
        /// <summary>
        /// RemoveUser [Function]
        /// </summary>
        /// <param name="nUserID" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoveUser(int nUserID);
        
        /// <summary>
        /// IdentifyUser [Function]
        /// </summary>
        /// <param name="storedFIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nSecuLevel" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void IdentifyUser([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object storedFIR, int nSecuLevel);
        
        /// <summary>
        /// ClearDB [Function]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ClearDB();
        
        /// <summary>
        /// SaveDBToFile [Function]
        /// </summary>
        /// <param name="bszFilePath" Type="string">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveDBToFile([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bszFilePath);
        
        /// <summary>
        /// LoadDBFromFile [Function]
        /// </summary>
        /// <param name="bszFilePath" Type="string">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadDBFromFile([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bszFilePath);
        
        /// <summary>
        /// MaxSearchTime [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        int MaxSearchTime {
            // The functions above take their FIR arguments marshalled as VARIANT, so the managed
            // object passed decides the variant type: a byte array travels as a SAFEARRAY and a
            // string as a BSTR. File paths travel as BSTR, and a null path reaches the component
            // as a null BSTR. MaxSearchTime's getter uses id 17.
            [System.Runtime.InteropServices.DispIdAttribute(17)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // This is the last slot of IIndexSearch. The interface has to list exactly the native
            // slots in their native order, so inserting a member anywhere above shifts this setter
            // and every member after the insertion point onto the wrong native entries.
            [System.Runtime.InteropServices.DispIdAttribute(17)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
    }
    
    /// <summary>
    /// IMatching Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("51C9F6C0-FE11-42E2-B0FD-32287D33FDAC")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface IMatching {
        
        /// <summary>
        /// ErrorCode [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int ErrorCode {
            // IMatching neither derives from IEnumerable nor has a member at id 0, so unlike the
            // two collection interfaces it offers no default value and no foreach support. Its
            // ErrorCode reuses id 1 within its own id space.
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// ErrorDescription [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        string ErrorDescription {
            // Marshalled from BSTR like the other string getters, with the same null handling.
            // FDual on IMatching means this getter can be reached through its vtable slot and also
            // through IDispatch::Invoke with id 2.
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// MatchingResult [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int MatchingResult {
            // Getter-only int at id 3. Verify, VerifyMatch, FakeTest and CompareTwo further down
            // all return void, so whatever they produce can only come back through object state
            // read by getters, or as an exception from a failing HRESULT.
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// ExistPayload [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        int ExistPayload {
            // Typed as int rather than bool, so the marshaler performs no boolean conversion and
            // the caller sees the raw native integer. Compare it against the exact values the
            // component returns rather than treating it as a C# bool.
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// TextEncodePayload [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        string TextEncodePayload {
            // String form at id 5, copied out of a BSTR. payload at id 7 is typed as a
            // VARIANT-backed object instead, so the two getters follow different marshalling paths
            // even though both carry data out of the component.
            [System.Runtime.InteropServices.DispIdAttribute(5)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// PayloadLength [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        int PayloadLength {
            // Int at id 6, read-only. The declarations state no relation between this number and
            // the object returned by payload, so code that sizes buffers or slices arrays should
            // check the actual array length rather than rely on this value alone.
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// payload [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        object payload {
            // The lower-case name is kept exactly as declared; early-bound C# code must use it,
            // and late-bound callers reach it by id 7. The VARIANT is unwrapped to object, so a
            // SAFEARRAY of bytes arrives as byte[] and an empty VARIANT arrives as null.
            [System.Runtime.InteropServices.DispIdAttribute(7)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// MaxFingerForEnroll [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        int MaxFingerForEnroll {
            // From here through WindowStyle, ids 8 to 15 are plain int get/set pairs. In each pair
            // the getter and setter share one dispatch id and occupy two adjacent vtable slots,
            // getter first, and that ordering must stay as declared.
            [System.Runtime.InteropServices.DispIdAttribute(8)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // The value goes in through an In parameter with no managed validation. Setting a
            // property here is an immediate native call on the wrapped object, so there is no
            // batching and no rollback if a later assignment fails.
            [System.Runtime.InteropServices.DispIdAttribute(8)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// SamplesPerFinger [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        int SamplesPerFinger {
            // Getter at id 9. Each read asks the native object for its current value rather than
            // returning anything cached on the managed side.
            [System.Runtime.InteropServices.DispIdAttribute(9)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Setter at id 9, which takes effect on the native object as soon as the assignment
            // executes.
            [System.Runtime.InteropServices.DispIdAttribute(9)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// DefaultTimeout [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        int DefaultTimeout {
            // Getter at id 10. Its unit and range are not stated in this declaration, so the int
            // is handed back exactly as the component reports it.
            [System.Runtime.InteropServices.DispIdAttribute(10)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Setter at id 10. The int is passed unconverted, so the caller is responsible for
            // using the unit the component expects.
            [System.Runtime.InteropServices.DispIdAttribute(10)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// EnrollImageQuality [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        int EnrollImageQuality {
            // Ids 11, 12 and 13 hold three parallel int settings. They are independent properties,
            // so assigning one sets nothing for the others on the managed side.
            [System.Runtime.InteropServices.DispIdAttribute(11)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Setter at id 11, taking its value through an In parameter like the other setters in
            // this block.
            [System.Runtime.InteropServices.DispIdAttribute(11)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// VerifyImageQuality [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        int VerifyImageQuality {
            // Getter at id 12, the second of the three parallel int settings.
            [System.Runtime.InteropServices.DispIdAttribute(12)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Setter at id 12. Managed code applies no bounds, so an out-of-range int is passed
            // through to the component as given.
            [System.Runtime.InteropServices.DispIdAttribute(12)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// IdentifyImageQuality [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        int IdentifyImageQuality {
            // Getter at id 13, the last of the three parallel settings.
            [System.Runtime.InteropServices.DispIdAttribute(13)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Setter at id 13, which occupies the slot just before SecurityLevel's getter in
            // vtable order.
            [System.Runtime.InteropServices.DispIdAttribute(13)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// SecurityLevel [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        int SecurityLevel {
            // SecurityLevel is a persistent int property on IMatching. IdentifyUser on
            // IIndexSearch and INSearch instead takes an nSecuLevel argument on each call, so the
            // two are separate inputs on separate objects.
            [System.Runtime.InteropServices.DispIdAttribute(14)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Setter at id 14. The int goes straight to the component with no managed check.
            [System.Runtime.InteropServices.DispIdAttribute(14)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// WindowStyle [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        int WindowStyle {
            // Getter at id 15, the last of the plain int get/set pairs in this block.
            [System.Runtime.InteropServices.DispIdAttribute(15)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Setter at id 15. After it the interface switches to an indexed property, then to
            // handle-like ints and string properties.
            [System.Runtime.InteropServices.DispIdAttribute(15)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <param name="nOption" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <summary>
        /// WindowOption [Get,Set]
        /// </summary>
        [System.Runtime.CompilerServices.IndexerName("WindowOption")]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        int this[int nOption] {
            // IndexerName gives this C# indexer the COM name WindowOption with one int nOption
            // argument. Managed code writes obj[nOption], while late-bound code uses id 16.
            // SetProperty_WindowOption and GetProperty_WindowOption at ids 26 and 27 are
            // separately declared functions that take the same nOption argument.
            [System.Runtime.InteropServices.DispIdAttribute(16)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // For an indexed propput, the index comes first and the assigned value last. The
            // marshaler passes nOption and then the new int, both as inputs.
            [System.Runtime.InteropServices.DispIdAttribute(16)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// ParentWnd [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        int ParentWnd {
            // Getter at id 17, declared as a 32-bit int on both accessors, so the marshaler passes
            // the number through without converting it to or from any handle type.
            [System.Runtime.InteropServices.DispIdAttribute(17)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Setter at id 17, which takes a plain int through an In parameter.
            [System.Runtime.InteropServices.DispIdAttribute(17)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// FingerWnd [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        int FingerWnd {
            // Getter at id 18, declared with the same int shape as ParentWnd above.
            [System.Runtime.InteropServices.DispIdAttribute(18)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Setter at id 18. The value passes through unconverted.
            [System.Runtime.InteropServices.DispIdAttribute(18)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// CaptionMsg [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        string CaptionMsg {
            // String getters and setters start here. On read, the returned BSTR is copied into a
            // managed string and freed, and a null BSTR becomes null.
            [System.Runtime.InteropServices.DispIdAttribute(19)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // The setter carries both In and BStr marshalling: the managed string is copied into a
            // new BSTR for the duration of the call, and a null string is sent as a null BSTR.
            [System.Runtime.InteropServices.DispIdAttribute(19)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// CancelMsg [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        string CancelMsg {
            // Getter at id 20, with the same BSTR copy-and-free handling as CaptionMsg.
            [System.Runtime.InteropServices.DispIdAttribute(20)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Setter at id 20. The text is copied into a temporary BSTR, so changing the managed
            // string afterwards does not affect what the component received.
            [System.Runtime.InteropServices.DispIdAttribute(20)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// FPForeColor [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        string FPForeColor {
            // Strings rather than numeric colour values. Whatever text format the component
            // accepts is checked natively; managed code passes the string as it is.
            [System.Runtime.InteropServices.DispIdAttribute(21)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Setter at id 21, marshalled as an input BSTR.
            [System.Runtime.InteropServices.DispIdAttribute(21)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// FPBackColor [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        string FPBackColor {
            // Getter at id 22, the last string property before the parameterized
            // DisableFingerForEnroll pair.
            [System.Runtime.InteropServices.DispIdAttribute(22)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // After this setter, get_ and set_DisableFingerForEnroll share id 23 as a
            // propget/propput pair written as SpecialName methods, because C# cannot name an
            // indexed property. SetProperty_ and GetProperty_DisableFingerForEnroll at ids 28 and
            // 29 take the same nFingerID as separate functions.
            [System.Runtime.InteropServices.DispIdAttribute(22)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// DisableFingerForEnroll [Get,Set]
        /// </summary>
        /// <param name="nFingerID" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [System.Runtime.CompilerServices.SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int get_DisableFingerForEnroll(int nFingerID);
        
        /// <summary>
        /// DisableFingerForEnroll [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [System.Runtime.CompilerServices.SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void set_DisableFingerForEnroll(int nFingerID, [System.Runtime.InteropServices.In()] int pVal);
        
        /// <summary>
        /// Verify [Function]
        /// </summary>
        /// <param name="storedFIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Verify([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object storedFIR);
        
        /// <summary>
        /// VerifyMatch [Function]
        /// </summary>
        /// <param name="processedFIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        /// <param name="storedFIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void VerifyMatch([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object processedFIR, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object storedFIR);
        
        /// <summary>
        /// SetProperty_WindowOption [Function]
        /// </summary>
        /// <param name="nOption" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="newVal" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetProperty_WindowOption([System.Runtime.InteropServices.In()] int nOption, [System.Runtime.InteropServices.In()] int newVal);
        
        /// <summary>
        /// GetProperty_WindowOption [Function]
        /// </summary>
        /// <param name="nOption" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetProperty_WindowOption([System.Runtime.InteropServices.In()] int nOption);
        
        /// <summary>
        /// SetProperty_DisableFingerForEnroll [Function]
        /// </summary>
        /// <param name="nFingerID" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="newVal" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetProperty_DisableFingerForEnroll([System.Runtime.InteropServices.In()] int nFingerID, [System.Runtime.InteropServices.In()] int newVal);
        
        /// <summary>
        /// GetProperty_DisableFingerForEnroll [Function]
        /// </summary>
        /// <param name="nFingerID" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetProperty_DisableFingerForEnroll([System.Runtime.InteropServices.In()] int nFingerID);
        
        /// <summary>
        /// FakeTest [Function]
        /// </summary>
        /// <param name="processedFIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        /// <param name="storedFIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FakeTest([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object processedFIR, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object storedFIR);
        
        /// <summary>
        /// CompareTwo [Function]
        /// </summary>
        /// <param name="processedFIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        /// <param name="storedFIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CompareTwo([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object processedFIR, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object storedFIR);
        
        /// <summary>
        /// MatchScore [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        int MatchScore {
            // Getter-only int at id 32, declared after CompareTwo at id 31. Ids and slots here are
            // not grouped by kind, with properties placed after functions, so this position has to
            // stay as declared for early-bound calls to reach the right entry.
            [System.Runtime.InteropServices.DispIdAttribute(32)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// HitNum [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        int HitNum {
            // Final slot of IMatching at id 33, with no setter, so the value is produced only by
            // the component.
            [System.Runtime.InteropServices.DispIdAttribute(33)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
    }
    
    /// <summary>
    /// INBioBSP Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("4511B19F-37BC-437B-B18E-2106A9AF7083")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface INBioBSP {
        
        /// <param name="bszSkinPath" Type="string">
        /// <para>[in]</para>
        /// </param>
        /// <summary>
        /// SetSkinResource [Function]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetSkinResource([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bszSkinPath);
    }
    
    /// <summary>
    /// INSearch Interface
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("78141587-F586-4541-BC01-D6F7D7224A88")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface INSearch : System.Collections.IEnumerable {
        
        /// <param name="index" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        object this[int index] {
            // INSearch has the same collection shape as IIndexSearch: a default indexer at id 0
            // that returns a VARIANT as object, which callers must null-check and cast.
            [System.Runtime.InteropServices.DispIdAttribute(0)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Same DISPID_NEWENUM enumerator and custom marshaler as in IIndexSearch, so foreach over
        /// an INSearch walks the native IEnumVARIANT through a managed IEnumerator.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// ErrorCode [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        int ErrorCode {
            // ErrorCode at id 1, getter-only, resolved within INSearch's own id space.
            [System.Runtime.InteropServices.DispIdAttribute(1)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// ErrorDescription [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        string ErrorDescription {
            // BSTR getter at id 2, copied into a managed string and freed, with null preserved.
            [System.Runtime.InteropServices.DispIdAttribute(2)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// MaxCandidatenumber [Get,Set]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int MaxCandidatenumber {
            // Id 3 here is MaxCandidatenumber, while IIndexSearch uses id 3 for PresearchRate.
            // Dispatch ids therefore cannot be carried from one interface to the other in
            // late-bound code.
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Setter at id 3, taking the int through an In parameter with no managed range check.
            [System.Runtime.InteropServices.DispIdAttribute(3)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// GetDataCountFromDB [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        int GetDataCountFromDB {
            // A property read without parentheses despite its name. Each read is a separate native
            // call, as it is on IIndexSearch.
            [System.Runtime.InteropServices.DispIdAttribute(4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// CheckDataExistFromDB [Get,]
        /// </summary>
        /// <param name="nUserID" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nFingerID" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nSampleNumber" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int get_CheckDataExistFromDB(int nUserID, int nFingerID, int nSampleNumber);
        
        /// <summary>
        /// UserID [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        int UserID {
            // UserID is at id 6 as in IIndexSearch, but INSearch declares no FingerID or
            // SampleNumber properties. As a result, Count drops to id 7 and the functions after it
            // sit two ids lower than their IIndexSearch counterparts.
            [System.Runtime.InteropServices.DispIdAttribute(6)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Count [g---]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        int Count {
            // Count at id 7 is the last property. It is followed by AddFIR through LoadDBFromFile,
            // by SearchData at id 11, which IIndexSearch lacks, and by ImportIndexSearchDB at id
            // 16, the final slot, which takes a file path as a BSTR.
            [System.Runtime.InteropServices.DispIdAttribute(7)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// AddFIR [Function]
        /// </summary>
        /// <param name="FIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nUserID" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AddFIR([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object FIR, int nUserID);
        
        /// <summary>
        /// RemoveData [Function]
        /// </summary>
        /// <param name="nUserID" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nFingerID" Type="int">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nSampleNumber" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoveData(int nUserID, int nFingerID, int nSampleNumber);
        
        /// <summary>
        /// RemoveUser [Function]
        /// </summary>
        /// <param name="nUserID" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoveUser(int nUserID);
        
        /// <summary>
        /// SearchData [Function]
        /// </summary>
        /// <param name="storedFIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SearchData([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object storedFIR);
        
        /// <summary>
        /// IdentifyUser [Function]
        /// </summary>
        /// <param name="storedFIR" Type="Object">
        /// <para>[in]</para>
        /// </param>
        /// <param name="nSecuLevel" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void IdentifyUser([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object storedFIR, int nSecuLevel);
        
        /// <summary>
        /// ClearDB [Function]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ClearDB();
        
        /// <summary>
        /// SaveDBToFile [Function]
        /// </summary>
        /// <param name="bszFilePath" Type="string">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveDBToFile([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bszFilePath);
        
        /// <summary>
        /// LoadDBFromFile [Function]
        /// </summary>
        /// <param name="bszFilePath" Type="string">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadDBFromFile([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bszFilePath);
        
        /// <summary>
        /// ImportIndexSearchDB [Function]
        /// </summary>
        /// <param name="bszFilePath" Type="string">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ImportIndexSearchDB([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bszFilePath);
    }
    
    /// <summary>
    /// NBioBSPClass Class
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.GuidAttribute("F66B9251-67CA-4D78-90A3-28C2BFAE89BF")]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("NBioBSPCOMLib._INBioBSPEvents\0\0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public partial class NBioBSPClass : INBioBSP, NBioBSP, _INBioBSPEvents_Event {
        
        /// <param name="bszSkinPath" Type="string">
        /// <para>[in]</para>
        /// </param>
        /// <summary>
        /// SetSkinResource [Function]
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetSkinResource([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bszSkinPath);
    }
    
    /// <summary>
    /// Source Interface for Class
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("E9E0119B-AB00-41CE-B176-F382DF81A052")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface _INBioBSPEvents {
        
        /// <param name="EventID" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnEnrollEvent([In()] int EventID);
        
        /// <param name="Quality" Type="int">
        /// <para>[in]</para>
        /// </param>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnCaptureEvent([In()] int Quality);
    }
    
    /// <param name="EventID" Type="int">
    /// <para>[in]</para>
    /// </param>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _INBioBSPEvents_OnEnrollEventEventHandler([In()] int EventID);
    
    /// <param name="Quality" Type="int">
    /// <para>[in]</para>
    /// </param>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _INBioBSPEvents_OnCaptureEventEventHandler([In()] int Quality);
}
