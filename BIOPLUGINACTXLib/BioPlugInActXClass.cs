/*
 * Exposes a registered COM ActiveX control to managed code as a runtime-callable wrapper. No
 * method here has a managed body: the runtime forwards each call through COM interop to the native
 * object identified by the class GUID. Strings cross as BSTRs, finger data crosses as VARIANTs,
 * and sizes, indexes, codes and finger IDs are 16-bit shorts. Most methods return void, so inside
 * this class results reach the caller only through the few typed returns, the GetLastError and
 * GetErrorDetails pair, and the declared event source interface. The wrapper holds no fields, so
 * every setting made through it lives inside the native object.
 */
namespace BIOPLUGINACTXLib {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Because of ComImport and this Guid, constructing the class with new asks COM to create the
    /// object registered under that class ID, and construction fails if that control is not
    /// registered on the machine. With ClassInterfaceType.None no extra class interface is
    /// generated, so members are reached through the implemented interfaces. ComSourceInterfaces
    /// ties the class's events to _DBioPlugInActXEvents, so handlers attached through
    /// _DBioPlugInActXEvents_Event connect to that native outgoing interface.
    /// </summary>
    [ComImport()]
    [Guid("05E8280C-D45A-494F-AE42-840A40444AFF")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ComSourceInterfaces(typeof(_DBioPlugInActXEvents))]
    public class BioPlugInActXClass : _DBioPlugInActX, BioPlugInActX, _DBioPlugInActXEvents_Event {
        
        /// <summary>
        /// Every member carries a DispId, and the ids run from 4 here to 55 at the end with no gaps
        /// or duplicates. Late-bound IDispatch callers locate members by these numbers, so each
        /// must keep matching the native type library; an edited id would point at a different
        /// native member or none. The MethodImpl flags mark each body as supplied by the runtime,
        /// so there is no managed code to step into.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DoProcess();
        
        /// <summary>
        /// Both arguments are marshaled as BSTRs; a null string crosses as a null BSTR, not as an
        /// empty one, and the native side sees that difference.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ProcessRequest([MarshalAs(UnmanagedType.BStr)] string action, [MarshalAs(UnmanagedType.BStr)] string ID);
        
        /// <summary>
        /// Only name crosses as a BSTR; port is a 32-bit int passed by value, and the wrapper
        /// applies no range check to it, so any limit is enforced natively if at all.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetServerInfo([MarshalAs(UnmanagedType.BStr)] string name, int port);
        
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetImageDisplayMode();
        
        /// <summary>
        /// The short result is handed back exactly as the native method produces it; nothing here
        /// maps any value to success or failure, so callers must interpret the code themselves.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short SaveAsBitmap([MarshalAs(UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// RegisterPrint through UpdateSinglePrintShort form four register/update pairs. Each takes
        /// only an ID as a BSTR and returns void, so whether the operation succeeded cannot be seen
        /// from the call itself.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RegisterPrint([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void UpdatePrint([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(11)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RegisterPrintShort([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void UpdatePrintShort([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RegisterSinglePrint([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void UpdateSinglePrint([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RegisterSinglePrintShort([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void UpdateSinglePrintShort([MarshalAs(UnmanagedType.BStr)] string ID);
        
        /// <summary>
        /// The matching GetLocationID returns void, so a value stored here cannot be read back
        /// through a return value.
        /// </summary>
        [DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetLocationID([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(18)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RegisterControl();
        
        /// <summary>
        /// mechanism is passed through as an opaque BSTR; no allowed values are defined in managed
        /// code.
        /// </summary>
        [DispId(19)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RegisterCallBack([MarshalAs(UnmanagedType.BStr)] string mechanism);
        
        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void VerifyPrint([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(21)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void VerifySinglePrint([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(22)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void VerifyQuick([MarshalAs(UnmanagedType.BStr)] string ID);
        
        /// <summary>
        /// Like GetScannerCount and GetScannerList, this query returns void, so its answer is not
        /// available as a return value; GetScannerID is the only scanner query here with a typed
        /// result.
        /// </summary>
        [DispId(23)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetScannerStatus();
        
        [DispId(24)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DeletePrint([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(25)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ChangeID([MarshalAs(UnmanagedType.BStr)] string Old_ID, [MarshalAs(UnmanagedType.BStr)] string New_ID);
        
        [DispId(26)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void IdentifyQuick([MarshalAs(UnmanagedType.BStr)] string Location);
        
        [DispId(27)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Identify();
        
        /// <summary>
        /// Start and StopActiveIdentification exchange no handle, so a running identification is
        /// tracked only by the native object behind this one instance. Stop must be called on the
        /// same instance that started it.
        /// </summary>
        [DispId(28)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void StartActiveIdentification([MarshalAs(UnmanagedType.BStr)] string Location);
        
        [DispId(29)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void StopActiveIdentification();
        
        [DispId(30)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RegisterSinglePrintU([MarshalAs(UnmanagedType.BStr)] string ID);
        
        /// <summary>
        /// No ID or handle is passed, so the call cannot name a specific request; which request is
        /// cancelled is decided inside the native object.
        /// </summary>
        [DispId(31)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void CancelRegistrationRequest();
        
        [DispId(32)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void VerifyQuickU([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(33)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetScannerCount();
        
        [DispId(34)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetScannerList();
        
        [DispId(35)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RefreshCache();
        
        /// <summary>
        /// index is a signed 16-bit short, so values above 32767 cannot be passed. The returned
        /// BSTR becomes a managed string, and a null BSTR comes back as null.
        /// </summary>
        [DispId(36)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetScannerID(short index);
        
        /// <summary>
        /// GetLocationID, GetServerInfo and GetNoMatchFoundValue all return void, so none of them
        /// returns the value set through SetLocationID, SetServerInfo or SetNoMatchFoundValue.
        /// </summary>
        [DispId(37)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetLocationID();
        
        [DispId(38)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetServerInfo();
        
        [DispId(39)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetNoMatchFoundValue([MarshalAs(UnmanagedType.BStr)] string Value);
        
        [DispId(40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetNoMatchFoundValue();
        
        [DispId(41)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void CaptureFingerData();
        
        /// <summary>
        /// The VARIANT result is unmarshaled into an object whose runtime type depends on what the
        /// native side stores. It is the same marshaled kind that the FingerData parameters of
        /// VerifyFingerData, CompareFingerData and IdentifyFingerData accept.
        /// </summary>
        [DispId(42)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetFingerData();
        
        /// <summary>
        /// The data and its size travel separately. DataSize is a signed short, so the largest size
        /// it can state is 32767, and nothing here checks it against the real length of FingerData.
        /// </summary>
        [DispId(43)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void VerifyFingerData(
                        [MarshalAs(UnmanagedType.Struct)] object FingerData, 
                        short DataSize);
        
        /// <summary>
        /// Each buffer carries its own size argument. Swapping DataSize1 and DataSize2 would not be
        /// detected here, because the wrapper never relates a size to its data.
        /// </summary>
        [DispId(44)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void CompareFingerData(
                        [MarshalAs(UnmanagedType.Struct)] object FingerData1, 
                        short DataSize1, 
                        [MarshalAs(UnmanagedType.Struct)] object FingerData2, 
                        short DataSize2);
        
        [DispId(45)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void IdentifyFingerData(
                        [MarshalAs(UnmanagedType.Struct)] object FingerData, 
                        short DataSize);
        
        [DispId(46)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void IsRegistered([MarshalAs(UnmanagedType.BStr)] string ID);
        
        /// <summary>
        /// Takes no flag, and no member shown here turns error messages back on.
        /// </summary>
        [DispId(47)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SuppressErrorMessages();
        
        /// <summary>
        /// GetErrorDetails and GetLastError carry failure information the void methods cannot
        /// return: a BSTR text here and a short code below. How long either value stays tied to a
        /// given call is decided natively.
        /// </summary>
        [DispId(48)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetErrorDetails();
        
        [DispId(49)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short GetLastError();
        
        /// <summary>
        /// IsClientInstalled and IsClientRunning are the only members returning bool. Both take no
        /// arguments, and the runtime's interop marshaling converts the native result.
        /// </summary>
        [DispId(50)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool IsClientInstalled();
        
        [DispId(51)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool IsClientRunning();
        
        [DispId(52)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void UpdateSinglePrintU([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(53)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RegisterSinglePrintShortU([MarshalAs(UnmanagedType.BStr)] string ID);
        
        [DispId(54)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void UpdateSinglePrintShortU([MarshalAs(UnmanagedType.BStr)] string ID);
        
        /// <summary>
        /// Both finger IDs are 16-bit shorts passed by value. No mapping from numbers to fingers is
        /// defined here, so the valid values come from the native control.
        /// </summary>
        [DispId(55)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetDefaultFinger(short LeftFingerID, short RightFingerID);
    }
}
