/*
 * Declares the managed view of a COM control's two dispatch-only interfaces: one holds the
 * commands a host calls, and the other lists the events the control raises back. Neither has a
 * managed body, so the runtime forwards each call through IDispatch::Invoke using the member's
 * DispId. DispIds, not names or declaration order, decide which operation runs. Strings cross as
 * BSTRs and object parameters as VARIANTs. Most commands return void, so their outcome is not the
 * call's return value. The parameterless event members match the handler delegates declared
 * alongside.
 */
namespace BIOPLUGINACTXLib
{
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

/// <summary>
/// 4112 is FDispatchable plus FHidden (0x1000 | 0x10), and interface type 2 is
/// InterfaceIsIDispatch. With ComImport, the GUID is the interface identity that the control's
/// object is queried for when cast to this type.
/// </summary>
[TypeLibType (4112)]
[InterfaceType ((short)2)]
[Guid("AD8872CC-7206-4837-97D6-B15A55CEAC76")]
[ComImport()]
public interface _DBioPlugInActX
{
	/// <summary>
	/// DispIds in this interface run from 4 to 55. A new member needs an unused DispId that matches
	/// the control's own numbering, or calls reach the wrong operation.
	/// </summary>
	[DispId(4)]
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	void DoProcess();

	/// <summary>
	/// Both arguments marshal as BSTRs in the order given, action first; swapping them at a call
	/// site is not caught because both are strings.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(5)]
	void ProcessRequest([In, MarshalAs (UnmanagedType.BStr)] string action, [In, MarshalAs (UnmanagedType.BStr)] string ID);

	/// <summary>
	/// The port is a 32-bit int passed by value alongside the BSTR name.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(6)]
	void SetServerInfo([In, MarshalAs (UnmanagedType.BStr)] string name, int port);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(7)]
	void SetImageDisplayMode();

	/// <summary>
	/// This is one of the few commands that return a value, here a 16-bit short whose meaning the
	/// control defines.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(8)]
	short SaveAsBitmap([In, MarshalAs (UnmanagedType.BStr)] string FileName);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(9)]
	void RegisterPrint([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(10)]
	void UpdatePrint([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(11)]
	void RegisterPrintShort([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(12)]
	void UpdatePrintShort([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(13)]
	void RegisterSinglePrint([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(14)]
	void UpdateSinglePrint([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(15)]
	void RegisterSinglePrintShort([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(16)]
	void UpdateSinglePrintShort([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(17)]
	void SetLocationID([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(18)]
	void RegisterControl();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(19)]
	void RegisterCallBack([In, MarshalAs (UnmanagedType.BStr)] string mechanism);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(20)]
	void VerifyPrint([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(21)]
	void VerifySinglePrint([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(22)]
	void VerifyQuick([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(23)]
	void GetScannerStatus();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(24)]
	void DeletePrint([In, MarshalAs (UnmanagedType.BStr)] string ID);

	/// <summary>
	/// Old_ID comes first and New_ID second; both are strings, so a reversed call compiles and is
	/// sent unchanged.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(25)]
	void ChangeID([In, MarshalAs (UnmanagedType.BStr)] string Old_ID, [In, MarshalAs (UnmanagedType.BStr)] string New_ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(26)]
	void IdentifyQuick([In, MarshalAs (UnmanagedType.BStr)] string Location);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(27)]
	void Identify();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(28)]
	void StartActiveIdentification([In, MarshalAs (UnmanagedType.BStr)] string Location);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(29)]
	void StopActiveIdentification();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(30)]
	void RegisterSinglePrintU([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(31)]
	void CancelRegistrationRequest();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(32)]
	void VerifyQuickU([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(33)]
	void GetScannerCount();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(34)]
	void GetScannerList();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(35)]
	void RefreshCache();

	/// <summary>
	/// index is a 16-bit short, so values above 32767 cannot be passed; the result comes back as a
	/// BSTR converted to a managed string.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(36)]
	[return: MarshalAs (UnmanagedType.BStr)]
	string GetScannerID(short index);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(37)]
	void GetLocationID();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(38)]
	void GetServerInfo();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(39)]
	void SetNoMatchFoundValue([In, MarshalAs (UnmanagedType.BStr)] string Value);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(40)]
	void GetNoMatchFoundValue();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(41)]
	void CaptureFingerData();

	/// <summary>
	/// The returned VARIANT is unwrapped into an object whose runtime type depends on what the
	/// control puts in it, so callers should check the type before casting.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(42)]
	[return: MarshalAs (UnmanagedType.Struct)]
	object GetFingerData();

	/// <summary>
	/// FingerData travels as a VARIANT and DataSize as a separate short, so the size is not derived
	/// from the object and must be supplied by the caller.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(43)]
	void VerifyFingerData([In, MarshalAs (UnmanagedType.Struct)] object FingerData, short DataSize);

	/// <summary>
	/// Each data object pairs with the size that follows it: FingerData1 with DataSize1, and
	/// FingerData2 with DataSize2.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(44)]
	void CompareFingerData([In, MarshalAs (UnmanagedType.Struct)] object FingerData1, short DataSize1, [In, MarshalAs (UnmanagedType.Struct)] object FingerData2, short DataSize2);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(45)]
	void IdentifyFingerData([In, MarshalAs (UnmanagedType.Struct)] object FingerData, short DataSize);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(46)]
	void IsRegistered([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(47)]
	void SuppressErrorMessages();

	/// <summary>
	/// GetErrorDetails and GetLastError return their value directly, as a BSTR string and a 16-bit
	/// short respectively.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(48)]
	[return: MarshalAs (UnmanagedType.BStr)]
	string GetErrorDetails();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(49)]
	short GetLastError();

	/// <summary>
	/// Through IDispatch the result arrives as a VARIANT_BOOL, which the interop layer converts to
	/// a managed bool.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(50)]
	bool IsClientInstalled();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(51)]
	bool IsClientRunning();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(52)]
	void UpdateSinglePrintU([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(53)]
	void RegisterSinglePrintShortU([In, MarshalAs (UnmanagedType.BStr)] string ID);

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(54)]
	void UpdateSinglePrintShortU([In, MarshalAs (UnmanagedType.BStr)] string ID);

	/// <summary>
	/// Both finger identifiers are 16-bit shorts passed by value, left before right.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(55)]
	void SetDefaultFinger(short LeftFingerID, short RightFingerID);
}

/// <summary>
/// Only FDispatchable is set here, unlike the command interface. A receiver of these events is
/// called through IDispatch with the DispIds below, numbered independently of the command
/// interface, so DispId 4 here is OnChange, not DoProcess.
/// </summary>
[TypeLibType(TypeLibTypeFlags.FDispatchable)]
[Guid("2347BCBD-B201-46D7-B59B-3F243FB23294")]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
[ComImport()]
public interface _DBioPlugInActXEvents
{
	/// <summary>
	/// Every event member takes no parameters and returns void, so a handler learns only that the
	/// event fired.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(1)]
	void SendResult();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(2)]
	void OnVerify();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(3)]
	void OnDelete();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(4)]
	void OnChange();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(5)]
	void OnIdentify();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(6)]
	void OnRegister();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(7)]
	void OnScannerStatus();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(8)]
	void OnScan();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(9)]
	void OnConfiguration();

	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(10)]
	void OnCapture();

	/// <summary>
	/// OnError carries no error data itself, so any detail must be fetched separately, for example
	/// through GetLastError or GetErrorDetails.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
	[DispId(11)]
	void OnError();
}
}
