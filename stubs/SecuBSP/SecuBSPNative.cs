// Stand-in for the native half of the SecuGen SecuBSP SDK wrapper (the SecuBSP DLL and the
// fingerprint reader it drives), which is a device's software and cannot be had here.
// It holds the SDK's FIR header type and the private calls behind SecuBSP.Verify,
// SecuBSP.VerifyMatch and SecuBSP.CreateTemplate. No reader is attached, so a live capture
// fails with ERROR_DEVICE_NOT_OPENED; two text FIRs match when their texts are equal (read,
// as the native library reads a string, up to the first NUL).
using System;

namespace SecuGen.SecuBSPSDK.Windows
{
	[Serializable]
	public struct gc_secuapi_fir_header
	{
	}

	public partial class SecuBSP
	{
		private BSPError _Verify(CFIRStructure fir, string textfir, int securityLevel)
		{
			m_IsMatched = false;
			m_IsPayload = false;
			m_Payload = null;
			return BSPError.ERROR_DEVICE_NOT_OPENED;
		}

		private BSPError _VerifyMatch(CFIRStructure fir1, CFIRStructure fir2, string textfir1, string textfir2, int securityLevel)
		{
			m_IsMatched = false;
			m_IsPayload = false;
			m_Payload = null;
			if (textfir1 == null || textfir2 == null)
				return BSPError.ERROR_INVALID_POINTER;
			m_IsMatched = NativeText(textfir1).Length > 0 && NativeText(textfir1) == NativeText(textfir2);
			return BSPError.ERROR_NONE;
		}

		private BSPError _CreateTemplate(CFIRStructure fir1, CFIRStructure fir2, string textfir1, string textfir2, string payloaddata, int securityLevel)
		{
			BSPError error = _VerifyMatch(fir1, fir2, textfir1, textfir2, securityLevel);
			if (error != BSPError.ERROR_NONE)
				return error;
			if (!m_IsMatched)
				return BSPError.ERROR_DATA_PROCESS_FAIL;
			m_FIRText = NativeText(textfir1);
			m_IsPayload = !string.IsNullOrEmpty(payloaddata);
			m_Payload = payloaddata;
			return BSPError.ERROR_NONE;
		}

		private static string NativeText(string text)
		{
			int end = text.IndexOf('\0');
			return end < 0 ? text : text.Substring(0, end);
		}
	}
}
