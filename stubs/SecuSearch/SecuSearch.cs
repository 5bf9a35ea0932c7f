// Stand-in for SecuSearchAPI.dll, the vendor's native 1:N fingerprint search engine that
// SecuSearch and SecuSearch2 wrap. The engine cannot be had here, so InitializeEngine answers
// FPS_ERROR_SECUSEARCH_DLL_UNLOADED and every other call FPS_ERROR_NOT_INIT; the server then
// matches one to one through SecuBSP, as it does when the engine fails to start.
namespace NorveRia
{
	public class SecuSearch
	{
		public enum SecuSearchError
		{
			FPS_ERROR_NONE = 0,
			FPS_ERROR_NOT_INIT = 1,
			FPS_ERROR_IDENTIFICATION_FAIL = 202,
			FPS_ERROR_SECUSEARCH_DLL_UNLOADED = 601,
			FPS_ERROR_ALREADY_IN_DB = 701,
			FPS_ERROR_NOT_IN_DB = 702
		}

		public struct EngineParam
		{
			public int CandidateNumber;
		}

		public struct IDUserInfo
		{
			public int ID;
			public byte FingerNumber;
			public byte SampleNumber;
		}

		public int InitializeEngine(EngineParam engineParam)
		{
			return (int)SecuSearchError.FPS_ERROR_SECUSEARCH_DLL_UNLOADED;
		}

		public static int SecuSrchAPI_LoadFPDB(string fileName)
		{
			return (int)SecuSearchError.FPS_ERROR_NOT_INIT;
		}

		public static int SecuSrchAPI_RegisterFPEx(string szFIR, ref IDUserInfo idInfo)
		{
			return (int)SecuSearchError.FPS_ERROR_NOT_INIT;
		}

		public int RegisterFPEx(string szFIR, IDUserInfo idInfo)
		{
			return SecuSrchAPI_RegisterFPEx(szFIR, ref idInfo);
		}

		public int IdentifyFPEx(string szFIR, byte securityLevel, ref IDUserInfo idInfo)
		{
			return (int)SecuSearchError.FPS_ERROR_NOT_INIT;
		}

		public int RemoveFP(IDUserInfo idInfo)
		{
			return (int)SecuSearchError.FPS_ERROR_NOT_INIT;
		}
	}

	public class SecuSearch2
	{
		public struct FP_Info
		{
			public byte FingerNumber;
			public byte SampleNumber;
		}

		public class FIR_Info
		{
			public byte FingerCount;
			public FP_Info[] FPInfo;
		}

		public int GetFIRInfo(string szFIR, FIR_Info firInfo)
		{
			return (int)SecuSearch.SecuSearchError.FPS_ERROR_NOT_INIT;
		}
	}
}
