using System;
using System.Runtime.InteropServices;

namespace SecuGen.SecuBSPSDK.Windows
{
	/// <summary>
	/// Serializable so .NET formatters can persist the record; Format, Header and the raw Data
	/// bytes are kept side by side, and a new instance leaves all three at their defaults (0 and
	/// null) until filled.
	/// </summary>
	[Serializable]
	public class CFIRStructure //This is our format after marshaling to C#
	{
		public int Format;
		public gc_secuapi_fir_header Header;
		public byte[] Data;
		public CFIRStructure()
		{

		}
	}

	public enum FIRFormat
	{
		STANDARD = 0x0001,
		SECUIBAS = 0x0002
	}

	/// <summary>
	/// ENCRYPTED (0x0010) lies outside the 0x0000 to 0x0002 range used by the other data types.
	/// </summary>
	public enum FIRDataType
	{
		RAW= 0x0000,
		INTERMEDIATE = 0x0001,
		PROCESSED = 0x0002,
		ENCRYPTED = 0x0010
	}

	public enum FIRPurpose
	{
		VERIFY = 0x0001,
		IDENTIFY = 0x0002,
		ENROLL = 0x0003,
		ENROLL_FOR_VERIFICATION_ONLY = 0x0004,
		ENROLL_FOR_IDENTIFICATION_ONLY = 0x0005,
		AUDIT = 0x0006,
		UPDATE = 0x0010
	}
	public enum WindowStyle
	{
		POPUP = 0,
		INVISIBLE = 1
	}

	/// <summary>
	/// Levels run from 1 for LOWEST to 9 for HIGHEST; the public Verify, VerifyMatch and
	/// CreateTemplate wrappers pass BELOW_NORMAL, which is 4.
	/// </summary>
	public enum SecurityLevel
	{
		HIGHEST = 9,
		HIGHER = 8,
		HIGH = 7,
		ABOVE_NORMAL = 6,
		NORMAL = 5,
		BELOW_NORMAL = 4,
		LOW = 3,
		LOWER = 2,
		LOWEST = 1
	};

	/// <summary>
	/// Codes fall into three numeric bands: 1 to 0x17 for general and initialisation failures,
	/// 0x101 to 0x109 for device problems, and 0x201 to 0x203 for capture timeout and user cancel
	/// or back; ERROR_NONE is 0.
	/// </summary>
	public enum BSPError
	{
		ERROR_CAPTURE_TIMEOUT   =   515, //0x203
		ERROR_USER_BACK         =  514, //0x202
		ERROR_USER_CANCEL       =	513, //0x201
		ERROR_DEVICE_INFO_FAILED = 265, //0x109
		ERROR_DEVICE_GAIN  =    264,	//0x108
		ERROR_DEVICE_CONTRAST = 263,	//0x107
		ERROR_DEVICE_BRIGHTNESS = 262,	//0x106
		ERROR_DEVICE_NOT_OPENED = 261,	//0x105
		ERROR_DEVICE_ALREADY_OPENED =    260,	//0x104
		ERROR_WRONG_DEVICE_ID = 259,	//0x103
		ERROR_INVALID_DEVICE_ID = 258,	//0x102
		ERROR_DEVICE_OPEN_FAIL = 257,	//0x101
		ERROR_INVALID_TEMPLATE = 23,	//0x17
		ERROR_INVALID_MINSIZE  =	22,	//0x16
		ERROR_INIT_SECURITYLEVEL = 21,	//0x15
		ERROR_INIT_IDENTIFYQUALITY = 20, //0x14
		ERROR_INIT_VERIFYQUALITY = 19,	//0x13
		ERROR_INIT_ENROLLQUALITY = 18,	//0x12
		ERROR_INIT_SAMPLESPERFINGER = 17, //0x11
		ERROR_INIT_MAXFINGER = 16,  //0x10
		ERROR_VALIDITY_FAIL = 15,   //0xf
		ERROR_UNKNOWN_VERSION = 14,	//0xe
		ERROR_UNKNOWN_FORMAT = 13, //0xd
		ERROR_ENCRYPTED_DATA_ERROR = 12, //0xc
		ERROR_INTERNAL_CHECKSUM_FAIL = 11, //0xb
		ERROR_MUST_BE_PROCESSED_DATA = 10, //0xa
		ERROR_DATA_PROCESS_FAIL = 9, //0x9
		ERROR_VERIFICATION_OPEN_FAIL = 8, //0x8
		ERROR_EXTRACTION_OPEN_FAIL = 7,  //0x7
		ERROR_ALREADY_PROCESSED  =	6, //0x6
		ERROR_STRUCTTYPE_NOT_MATCHED = 5,  //0x5
		ERROR_FUNCTION_FAIL =	4, //0x4
		ERROR_INVALID_TYPE = 3,			//0x3
		ERROR_INVALID_POINTER = 2,		//0x2
		ERROR_INVALID_HANDLE = 1,		//0x1
		ERROR_NONE = 0,
	}
	/// <summary>
	/// AUTO is 0xff, and GetDeviceName keeps only the low byte, so AUTO maps to DeviceName.UNKNOWN
	/// there.
	/// </summary>
	public enum DeviceID
	{
		AUTO = 0xff,
		USB_0 = 2,
		PARALLEL_0 = 1,
		UNKNOWN = 0
	}
	public enum DeviceName
	{
		FDU02 = 2,
		FDP02 = 1,
		UNKNOWN = 0
	}

	public class DeviceList
	{
		public int DeviceID;
		public string DeviceName;
		public int DeviceInstance;
	}
	/// <summary>
	/// Defaults fill every setting. SecurityLevel needs the global:: qualifier because the field
	/// named SecurityLevel hides the enum inside this class. It is stored as int 5, NORMAL.
	/// </summary>
	public class BSPInitInfo
	{
		public int MaxFingersForEnroll;
		public int SamplesPerFinger;
		public int DefaultTimeout;
		public int EnrollImageQuality;
		public int VerifyImageQuality;
		public int IdentifyImageQuality;
		public int SecurityLevel;

		public BSPInitInfo()
		{
			MaxFingersForEnroll = 10;
			SamplesPerFinger = 2;
			DefaultTimeout = 10000;
			EnrollImageQuality = 50;
			VerifyImageQuality = 30;
			IdentifyImageQuality = 50;
			SecurityLevel = (int) global::SecuGen.SecuBSPSDK.Windows.SecurityLevel.NORMAL;
		}
	}

	public partial class SecuBSP
	{
		/// <summary>
		/// Settings stay plain ints and bools. WindowStyle uses global:: in the constructor because
		/// the property of the same name hides the enum. Defaults are a POPUP window with the
		/// welcome page and fingerprint image shown. Finger and parent window are 0.
		/// </summary>
		public class WindowOption
		{
			private Int32 m_WindowStyle;
			private Int32 m_FingerWindow;
			private Int32 m_ParentWindow;
			private bool m_ShowFPImage;
			private bool m_WelcomePage;
			public WindowOption()
			{
				m_WelcomePage = true;
				m_WindowStyle = (int) global::SecuGen.SecuBSPSDK.Windows.WindowStyle.POPUP;
				m_ShowFPImage = true;
				m_FingerWindow = 0;
				m_ParentWindow = 0;
			}

			public int WindowStyle
			{ 
				get{return m_WindowStyle;} 
				set{m_WindowStyle = value;}
			}
			public int FingerWindow
			{
				get{return m_FingerWindow;}
				set{m_FingerWindow = value;}
			}
			public int ParentWindow
			{
				get{return m_ParentWindow;}
				set{m_ParentWindow = value;}
			}

			public bool WelcomePage
			{
				get{return m_WelcomePage;}
				set{m_WelcomePage = value;}
			}

			public bool ShowFPImage
			{
				get{return m_ShowFPImage;}
				set{m_ShowFPImage = value;}
			}
		}
		/// <summary>
		/// Both fields are public and start out null, since the shown code never assigns them.
		/// </summary>
		public WindowOption EnrollWindowOption;
		public WindowOption CaptureWindowOption;

		private Int32 m_hLib; //Used to store the SecuBSP module we dynamically load
		private uint m_hBSP;
	
		private uint m_dErrorNum;
		private Int32 m_LastError;
		private string m_BSPVersion;
		private string m_Version;
		private short m_DeviceID;
		private int m_DeviceNum;
		private DeviceList m_DeviceList;
		private int[] m_EnDeviceID;
		private string[] m_EnDeviceName;
		private int[] m_EnDeviceInstance;
		private int m_FIRLength;
		private string m_FIRText;
		private CFIRStructure m_GCFIR;
		private FIRInformation m_FIRInfo;
		private string m_Payload;
		private bool m_IsPayload;
		private bool m_IsMatched;
		private bool m_IsWideChar;
		private Int32 m_WSEnroll;
		private Int32 m_WSCapture;
		private Int32 m_ParentWnd;
		private Int32 m_FingerWnd;

		/// <summary>
		/// An index at or past DeviceNum yields 0, the same value as DeviceID.UNKNOWN, rather than
		/// an error.
		/// </summary>
		public Int16 GetDeviceID(int index)
		{
			if(index >= m_DeviceNum)
				return 0;
			else
				return (short)m_EnDeviceID[index];
		}
		public string BSPVersion
		{
			get { return m_BSPVersion;}
		}

		public int DeviceNum
		{
			get{ return m_DeviceNum;}
		}
		public short DeviceID
		{
			get { return m_DeviceID;}
			set {m_DeviceID = value;}
		}
		
		// Text format of the Fingerprint data
		public string FIRTextData
		{
			get {return m_FIRText;}
		}
		//GCFIR format of the Fingerprint record.
		public CFIRStructure FIRStructure
		{
			get { return m_GCFIR;}
		}
		
		public FIRInformation FIRInfo
		{
			get { return m_FIRInfo;}
		}
		// Verify Capture 
		public BSPError Verify(string textfir)
		{
			return _Verify(null, textfir, (int)SecurityLevel.BELOW_NORMAL);
		}
		public BSPError VerifyMatch(string textfir1, string textfir2)
		{
			return _VerifyMatch(null, null, textfir1, textfir2, (int)SecurityLevel.BELOW_NORMAL);
		}
		
		public BSPError CreateTemplate(string textfir1, string textfir2, string payloaddata)
		{
			return _CreateTemplate(null, null, textfir1, textfir2, payloaddata, (int)SecurityLevel.BELOW_NORMAL);
		}

		// This function returns the DeviceName (i.e. FDP02, FDU02, UNKNOWN)
		public DeviceName GetDeviceName(Int16 DeviceID)
		{
			DeviceName device = DeviceName.UNKNOWN;
			
			short type = (short)(DeviceID & 0xff);
			switch (type)
			{
				case (short)DeviceName.FDP02:
					device = DeviceName.FDP02;
					break;
				case (short)DeviceName.FDU02:
					device = DeviceName.FDU02;
					break;
				default:
					break;
			}				
			return device;
		}
		// This function returns instance index (i.e. 0,1 ..., n of a connected device
		public byte GetDeviceInstanceNum(Int16 DeviceID)
		{
			return (byte) (DeviceID >> 8);
		}
		
		/// <summary>
		/// Read-only here; nothing in the shown code sets m_IsMatched, so it reads false until
		/// another method assigns it.
		/// </summary>
		public bool IsMatched
		{
			get {return m_IsMatched;}
		}

		public bool IsWideChar
		{
			get{return m_IsWideChar;}
			set {m_IsWideChar = value;}
		}
		
		public bool IsPayload
		{
			get{return m_IsPayload;}
		}
		
		public string PayloadData
		{
			get {return m_Payload;}
		}

		private bool IsValidModule()
		{
			
			bool invalid = false;
			return invalid;
		}
	}

	/// <summary>
	/// Every field starts at 0. DataType and Purpose hold the numeric FIRDataType and FIRPurpose
	/// values as Int16, not the enums.
	/// </summary>
	[Serializable]
	public class FIRInformation
	{
		public int Format;
		public Int16 Version;
		public Int16 DataType;
		public Int16 Purpose;
		public Int16 Quality;
		public FIRInformation()
		{
		Format = 0;
		Version = 0;
		DataType = 0;
		Purpose = 0;
		Quality = 0;
		}
	}

	/// <summary>
	/// DeviceSN is a fixed 16-byte buffer, zeroed in the constructor. The numeric fields start at
	/// 0, which lets a caller spot an unfilled record.
	/// </summary>
	public class DeviceInfo
	{
	public int ImageWidth;
	public int ImageHeight;

	public int Brightness;
	public int Contrast;
	public int Gain;
	
	public int ImageDPI;

	public int FWVersion;
	public byte[] DeviceSN;
	
	public DeviceInfo()
	{
		ImageWidth = 0;
		ImageHeight = 0;

		Brightness = 0;
		Contrast = 0;
		Gain = 0;
		
		ImageDPI = 0;
		FWVersion = 0;
		DeviceSN = new byte[16];
		DeviceSN.Initialize();
		for(int i=0;i<16;i++)
		DeviceSN[i] = 0;
		
	}
	}
}

/// <summary>
/// These are raw Win32 imports for loading a library at run time. LoadLibrary returns IntPtr.Zero
/// on failure, GetProcAddress returns IntPtr.Zero when the export is missing, and FreeLibrary
/// returns nonzero on success. Callers must check these results and pair each successful load with
/// one FreeLibrary.
/// </summary>
internal class Module
{
	[DllImport("kernel32.dll")]
	public static extern IntPtr LoadLibrary(String lpLibFileName);
	[DllImport("kernel32.dll")]
	public static extern IntPtr GetProcAddress(IntPtr hModule, String procName);
	[DllImport("kernel32.dll")]
	public static extern int FreeLibrary(IntPtr hModule);
}
