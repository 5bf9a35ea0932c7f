/*
 * Builds and checks license keys made of five dash-separated 4-digit hex segments: product code,
 * expiry as days since the 1970 epoch, user data, and two CRC segments. CreateKey hex-encodes the
 * three data fields and runs a CRC over the licensee, those segments and a private key. It then
 * applies the first m_nSwaps bit rewrites listed in m_Bits and takes a second CRC over the result.
 * ValidateKey splits a key with SplitKey, checks the second CRC, runs the rewrites in reverse
 * order, and chains CRCs over the segments and private key to compare with the first CRC segment.
 * HexWORD and SegmentValue convert between numbers and hex segments for every step, and further
 * helpers read a volume serial number through GetVolumeInformationA and combine digit strings.
 */
using System;
using System.Text;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.InteropServices;

namespace TCLicense
{
    [Serializable()]
    [ClassInterface(ClassInterfaceType.AutoDual)]
    [Guid("1BC3BA4B-98BF-4720-BD26-98C9F49E24D2")]
    public partial class TCLicenseHelper
    {
        public const string g_APPNAME = "MyProduct";
        /// <summary>
        /// Index of each segment in the five-element KeySegs arrays, in the order the segments
        /// appear in a key string.
        /// </summary>
        private enum Segments
        {
            iProdCode = 0,
            iExpire = 1,
            iUserData = 2,
            iCRC = 3,
            iCRC2 = 4
        }

        /// <summary>
        /// One bit rewrite used by SwapBit: iWord1 and iWord2 index KeySegs, so they must stay
        /// within 0 to 4, and iBit1 and iBit2 are bit positions.
        /// </summary>
        private struct TBits
        {
            public byte iWord1;
            public byte iBit1;
            public byte iWord2;
            public byte iBit2;
        }
        public struct sLicenseInfo
        {
            public long ProductCode;
            public string ProductName;
            public int CPUs;
            public int Days;
            public int Uses;
        }

        public bool ExitApp;
        private const string m_PRODUCT_SERIAL = "1234567890";
        /// <summary>
        /// Number of m_Bits entries that CreateKey and ValidateKey apply; m_Bits must hold at least
        /// this many.
        /// </summary>
        private long m_nSwaps;
        private TBits[] m_Bits;
        private sLicenseInfo oLicenseInfo;
        /// <summary>
        /// Cached volume serial; GetDiskSerialNumber treats zero as not yet fetched.
        /// </summary>
        private long m_nVolumeSerialNo;

        /// <summary>
        /// ANSI Win32 volume query; the VBByRefStr strings are passed as by-reference buffers, and
        /// a zero return means failure.
        /// </summary>
        [DllImport("kernel32", EntryPoint = "GetVolumeInformationA", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
        private static extern long GetVolumeInformation([MarshalAs(UnmanagedType.VBByRefStr)] ref string lpRootPathName, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpVolumeNameBuffer, long nVolumeNameSize, long lpVolumeSerialNumber, long lpMaximumComponentLength, long lpFileSystemFlags, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpFileSystemNameBuffer, long nFileSystemNameSize);

        // NOTE: sLicenseInfo cannot be initialized with a value
        public sLicenseInfo LicenseInfo
        {
            // Returns a copy because sLicenseInfo is a struct, so changing a field of the result
            // leaves the stored value unchanged.
            get { return oLicenseInfo; }
            set { this.oLicenseInfo = value; }
        }

        /// <summary>
        /// Produces the uppercased key string from the licensee, private key and three data values;
        /// the private key enters only the first CRC, so the same key can only be checked by a
        /// caller who knows it.
        /// </summary>
        public string CreateKey(string PrivateKey, string Licensee, int ProductCode, DateTime ExpireDate, int UserData)
        {
            string KeyString, @string;
            string[] KeySegs = new string[5];

            try
            {
                KeySegs[(int)Segments.iProdCode] = HexWORD(ProductCode);
                // Whole-day difference from the 1970 epoch to ExpireDate's date part; HexWORD
                // keeps only the low 16 bits, so 20000 days becomes 4e20 and counts above 65535
                // wrap.
                KeySegs[(int)Segments.iExpire] = HexWORD((int)DateAndTime.DateDiff("d", DateAndTime.DateValue((new System.DateTime(
                        1970, 1, 1, 0, 0, 0, 0)).ToString()), DateAndTime.DateValue(ExpireDate.ToString())));
                KeySegs[(int)Segments.iUserData] = HexWORD(UserData);
                // The first CRC input is uppercased so that letter case in the licensee or private
                // key does not change the result, then encoded as UTF-16LE bytes.
                KeyString = Licensee + KeySegs[(int)Segments.iProdCode] + KeySegs[(int)Segments.iExpire] +
                            KeySegs[(int)Segments.iUserData] + PrivateKey;
                KeyString = KeyString.ToUpper();
                // '----- Generate first CRC -----
                Encoding Ue = Encoding.Unicode;
                Byte[] bArray1 = Ue.GetBytes(KeyString);
                KeySegs[(int)Segments.iCRC] = HexWORD(CRC(bArray1, 0));
                long i = 0;

                // '----- Swap Random Bits -----
                for (i = 0; i <= m_nSwaps - 1; i++)
                {
                    // Rewrites run after the first CRC is stored, so the CRC segment at index 3
                    // can be rewritten too; ValidateKey applies them in reverse order.
                    SwapBit(m_Bits[(int)i], KeySegs);
                }

                // '----- Generate Final CRC -----
                KeyString = Licensee + KeySegs[(int)Segments.iProdCode] + KeySegs[(int)Segments.iExpire] +
                            KeySegs[(int)Segments.iUserData] + KeySegs[(int)Segments.iCRC];
                // The second CRC covers the licensee and the four segments after the rewrites, but
                // not the private key.
                KeyString = KeyString.ToUpper();
                Byte[] bArray2 = Ue.GetBytes(KeyString);
                KeySegs[(int)Segments.iCRC2] = HexWORD(CRC(bArray2, 0));
                // Layout is five 4-character hex segments joined by dashes, such as
                // 012c-4e20-0000-xxxx-xxxx before UCase.
                @string = KeySegs[(int)Segments.iProdCode] + "-" + KeySegs[(int)Segments.iExpire] + "-" + KeySegs[(int)Segments.iUserData] + "-" + KeySegs[(int)Segments.iCRC] + "-" + KeySegs[(int)Segments.iCRC2];
                string sLicenseKey = Strings.UCase(@string);
                return sLicenseKey;
            }
            catch (Exception e)
            {
                // Any failure is recorded with ProjectData and rethrown to the caller.
                ProjectData.SetProjectError(e);
                Exception ex = e;
                throw ex;
            }
        }



        /// <summary>
        /// Returns true only when both CRC checks pass for the given licensee, private key and
        /// product code; otherwise it returns false and never throws.
        /// </summary>
        public bool ValidateKey(string LicenseKey, string PrivateKey, string Licensee, int ProductCode, [Optional] [System.Runtime.CompilerServices.DateTimeConstant(
                    3155063616000000000L)] DateTime ExpireDate, int UserData = 0)
        {
            bool functionReturnValue = false;
            var KeySegs = new string[5];
            string KeyString;
            System.Text.Encoding Ue;
            long i;
            long CRC1, CRC2;
            long CRC3, CRC4, KeyCRC;

            try
            {
                Ue = new System.Text.UnicodeEncoding();
                // SplitKey returns null for a malformed key; indexing that null throws, and the
                // catch below turns it into false.
                KeySegs = SplitKey(LicenseKey);

                //'Get CRCs
                KeyString = Strings.UCase(Licensee) + KeySegs[(int)Segments.iProdCode] +
                            KeySegs[(int)Segments.iExpire] + KeySegs[(int)Segments.iUserData] +
                            KeySegs[(int)Segments.iCRC];
                // Recomputes the second CRC the way CreateKey built it, from the licensee and the
                // segments exactly as they appear in the key.
                CRC1 = CRC(Ue.GetBytes(KeyString), 0);
                KeyString = KeySegs[(int)Segments.iCRC2];
                KeyCRC = CRC(Ue.GetBytes(KeyString), 0);

                //'Primary CRC check
                if (CRC1 == SegmentValue(KeySegs[(int)Segments.iCRC2]))
                {
                    //' Undo Random Bit Swaps
                    for (i = m_nSwaps - 1; i >= 0; i--)
                    {
                        // Walking m_Bits backwards reverses the order in which CreateKey applied
                        // the rewrites.
                        SwapBit(m_Bits[(int)i], KeySegs);
                    }

                    // When the product code matches, CRC1 is replaced by a CRC of the licensee
                    // alone; otherwise the chain below starts from the CRC1 computed above.
                    if (ProductCode == SegmentValue(KeySegs[(int)Segments.iProdCode]))
                    {
                        if (SegmentValue(KeySegs[(int)Segments.iCRC2]) == CRC1)
                        {
                            CRC1 = CRC(Ue.GetBytes(Strings.UCase(Licensee)), 0);
                        }
                    }

                    //'Secondary CRC check
                    CRC1 = CRC(Ue.GetBytes(Strings.UCase(KeySegs[(int)Segments.iProdCode])), CRC1);
                    // Each CRC is seeded with the previous result, ending with the private key,
                    // and the final value must equal the first CRC segment.
                    CRC2 = CRC(Ue.GetBytes(Strings.UCase(KeySegs[(int)Segments.iExpire])), CRC1);
                    CRC3 = CRC(Ue.GetBytes(Strings.UCase(KeySegs[(int)Segments.iUserData])), CRC2);
                    CRC4 = CRC(Ue.GetBytes(Strings.UCase(PrivateKey)), CRC3);
                    if (CRC4 == SegmentValue(KeySegs[(int)Segments.iCRC]))
                    {
                        // On success the expiry is rebuilt as that many days after the 1970 epoch,
                        // and the user data segment is parsed; both are assigned to the
                        // parameters.
                        ExpireDate = DateAndTime.DateAdd("d", System.Convert.ToDouble(SegmentValue(KeySegs[(int)Segments.iExpire])),
                        (new System.DateTime(1970, 1, 1, 0, 0, 0, 0)));
                        UserData = (int)SegmentValue(KeySegs[(int)Segments.iUserData]);
                        functionReturnValue = true;
                    }
                    else
                    {
                        functionReturnValue  = false;
                    }
                }
            }
            catch (Exception e)
            {
                ProjectData.SetProjectError(e);
                Exception ex = e;
                // Any exception, including one caused by a null split, yields false and clears the
                // recorded project error.
                functionReturnValue = false;
                ProjectData.ClearProjectError();
            }

            // Still false when the primary CRC check failed.
            return functionReturnValue;
        }

        /// <summary>
        /// Joins the fixed product serial and the disk serial, each passed through a ten-digit
        /// format pattern.
        /// </summary>
        private string GetCombinedSerialNumber()
        {
            string @string;

            @string = Strings.Format(m_PRODUCT_SERIAL, "0000000000") + Strings.Format(GetDiskSerialNumber(), "0000000000");

            return @string;
        }

        private string GetDiskSerialNumber()
        {
            long lRet;
            string sVolumeSerialNo;
            long MaxComponentLength = 0;
            string sVolumeName;
            long FileSystemFlags = 0;
            string sFileSystemType;

            // Windows is queried only while the cached value is zero.
            if (m_nVolumeSerialNo == 0)
            {
                sVolumeName = Strings.Space(1024);
                sFileSystemType = Strings.Space(1024);
                sVolumeSerialNo = null;
                // Passes a null root path and 1024-space buffers for the volume name and file
                // system type, with their lengths as the buffer sizes.
                lRet = GetVolumeInformation(ref sVolumeSerialNo, ref sVolumeName, Strings.Len(sVolumeName), m_nVolumeSerialNo, MaxComponentLength, FileSystemFlags, ref sFileSystemType, Strings.Len(sFileSystemType));

                if (lRet == 0)
                {
                    // A zero return surfaces as an ApplicationException rather than a Win32 error
                    // code.
                    throw new System.ApplicationException("Error getting system information.");
                }
            }

            // The result is the cached field formatted with a ten-digit pattern.
            return Strings.Format(m_nVolumeSerialNo, "0000000000");
        }

        /// <summary>
        /// Digit-wise cipher: each plaintext digit is added to the matching key digit modulo 10,
        /// and an empty key returns null.
        /// </summary>
        private string Encrypt(string plaintext, string key)
        {
            long i, j, @char, KeyChar, CryptChar;
            string CryptText = "";

            if (Strings.Len(key) < 1)
            {
                return null;
            }
            // The key is doubled until it is at least as long as the text, so key 9 with text 123
            // becomes 9999, giving 0, 1, 2 and so 012.
            while (Strings.Len(key) < Strings.Len(plaintext))
            {
                key += key;
            }
            for (i = 1; i <= Strings.Len(plaintext); i++)
            {
                // Every character of both strings must be a digit, or Conversions.ToLong throws.
                @char = Conversions.ToLong(Strings.Mid(plaintext, (int)i, 1));
                KeyChar = Conversions.ToLong(Strings.Mid(key, (int)i, 1));
                CryptChar = (@char + KeyChar) % 10;
                CryptText = CryptText + Strings.Format(CryptChar, "");
            }

            return CryptText;
        }

        /// <summary>
        /// Renders the low 16 bits as four lowercase hex digits after Prefix, so 300 becomes 012c.
        /// </summary>
        private string HexWORD(long WORD, string Prefix = "")
        {
            var bBytes = new byte[4];
            var bWORD = new byte[2];
            long i;

            // BitConverter returns the little-endian bytes of the 64-bit value, and only the first
            // two, the low 16 bits, are copied.
            bBytes = BitConverter.GetBytes(WORD);
            Array.Copy(bBytes, bWORD, bWORD.Length);
            var @string = Prefix;
            // Walks the two bytes from high to low and pads each to two hex digits, so -1 gives
            // ffff.
            for (i = Information.UBound(bWORD, 1); i >= Information.LBound(bWORD, 1); i += -1)
            {
                if (Strings.Len(Conversion.Hex(bWORD[(int)i])) == 1)
                {
                    @string = @string + "0" + Strings.LCase(Conversion.Hex(bWORD[(int)i]));
                }
                else
                {
                    @string = @string + Strings.LCase(Conversion.Hex(bWORD[(int)i]));
                }
            }

            return @string;
        }

        /// <summary>
        /// KeySegs is accessed through late binding, so any indexable object works, and each
        /// segment is read with SegmentValue and written back through HexWORD.
        /// </summary>
        private void SwapBit(TBits BitList, object KeySegs)
        {
            // Tests bit iBit2 of segment iWord1 and writes the segment back with that bit set or
            // cleared to match the test result.
            if ((SegmentValue(Conversions.ToString(NewLateBinding.LateIndexGet(KeySegs, new object[] { BitList.iWord1 }, null))) & (long)Math.Round(Math.Pow(2, BitList.iBit2))) ==
                   Math.Pow(2, BitList.iBit2))
            {
                NewLateBinding.LateIndexSet(KeySegs, new object[] { BitList.iWord1, HexWORD(SegmentValue(Conversions.ToString(NewLateBinding.LateIndexGet(KeySegs, new object[] { BitList.iWord1 }, null))) | (long)Math.Round(Math.Pow(2, BitList.iBit2))) },
                    null);
            }
            else
            {
                NewLateBinding.LateIndexSet(KeySegs, new object[] { BitList.iWord1, HexWORD(SegmentValue(Conversions.ToString(NewLateBinding.LateIndexGet(KeySegs, new object[] { BitList.iWord1 }, null))) & ~(long)Math.Round(Math.Pow(2, BitList.iBit2))) },
                    null);
            }
            // Same step for bit iBit1 of segment iWord2; each write also normalizes the segment to
            // four lowercase hex digits.
            if ((SegmentValue(Conversions.ToString(NewLateBinding.LateIndexGet(KeySegs, new object[] { BitList.iWord2 }, null))) & (long)Math.Round(Math.Pow(2, BitList.iBit1))) ==
                   Math.Pow(2, BitList.iBit1))
            {
                NewLateBinding.LateIndexSet(KeySegs, new object[] { BitList.iWord2, HexWORD(SegmentValue(Conversions.ToString(NewLateBinding.LateIndexGet(KeySegs, new object[] { BitList.iWord2 }, null))) | (long)Math.Round(Math.Pow(2, BitList.iBit1))) },
                    null);
            }
            else
            {
                NewLateBinding.LateIndexSet(KeySegs, new object[] { BitList.iWord2, HexWORD(SegmentValue(Conversions.ToString(NewLateBinding.LateIndexGet(KeySegs, new object[] { BitList.iWord2 }, null))) & ~(long)Math.Round(Math.Pow(2, BitList.iBit1))) },
                    null);
            }
        }

        /// <summary>
        /// Parses up to eight hex digits as a 32-bit little-endian integer; odd-length input or
        /// input longer than eight characters returns 0.
        /// </summary>
        private long SegmentValue(string HexString)
        {
            long i = default, j = default, Value = default;
            Byte[] Hex;
            Byte[] Bytes;

            // '--------------------------------
            // ' Return decimal value of key string
            // '--------------------------------

            Hex = new Byte[4];

            // '----- Only an even number of characters allowed. -----
            if (Strings.Len(HexString) % 2 != 0)
            {
                return Value;
            }
                


            // '----- Only 8 characters (32 bits) allowed. -----
            if (Strings.Len(HexString) > 8)
            {
                return Value;
            }

            checked
            {
                // Pairs are read from the right end, so the last pair lands in byte 0: 012C stores
                // 2C, then 01, and yields 300; an empty string skips the loop and gives 0.
                for (i = Strings.Len(HexString); i >= 1; i += -2)
                {
                    Hex[(int)j] = Conversions.ToByte("&H" + Strings.Mid(HexString, (int)(i - 1), 2));
                    j++;
                }
            }

            Bytes = new byte[4];
            Array.Copy(Hex, Bytes, 4);

            checked
            {
                // Eight digits with the top bit set produce a negative result, such as FFFFFFFF
                // giving -1.
                Value = BitConverter.ToInt32(Bytes, 0);
            }

            return Value;
        }

        /// <summary>
        /// Rejects keys without a dash, turns o and O into zero because the replace uses text
        /// comparison, then uppercases the key and splits it into at most five parts.
        /// </summary>
        private string[] SplitKey(string LicenseKey)
        {
            string[] Split;
            // '----- Filter for dashes -----
            if (Strings.InStr(LicenseKey, "-", CompareMethod.Binary) == 0)
            {
                return null;
            }
            // '----- Replace "o" with zero -----
            LicenseKey = Strings.Replace(LicenseKey, "o", "0", 1, -1, CompareMethod.Text);

            // '----- Break key into 5 parts -----
            Split = Strings.Split(Strings.UCase(LicenseKey), "-", 5, CompareMethod.Binary);
            // '----- Make sure that we have 5 elements -----
            if (Information.UBound(Split, 1) != 4)
            {
                // The split is capped at five parts, so extra dashes stay inside the last part,
                // and fewer than five parts returns null.
                return null;
            }


            return Split;
        }
    }
}
