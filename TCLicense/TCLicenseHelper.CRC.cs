using System;

namespace TCLicense
{
    // The other half of TCLicenseHelper: the CRC that keys are checked with, and the bit-swap table.
    public partial class TCLicenseHelper
    {
        public TCLicenseHelper()
        {
            m_Bits = new TBits[]
            {
                new TBits { iWord1 = 0, iBit1 = 3, iWord2 = 1, iBit2 = 12 },
                new TBits { iWord1 = 1, iBit1 = 7, iWord2 = 2, iBit2 = 1 },
                new TBits { iWord1 = 2, iBit1 = 14, iWord2 = 3, iBit2 = 5 },
                new TBits { iWord1 = 3, iBit1 = 9, iWord2 = 0, iBit2 = 10 }
            };
            m_nSwaps = m_Bits.Length;
        }

        // CRC-16 (polynomial 0x1021) of the data, continued from Seed, so that a CRC over
        // a + b equals the CRC over b seeded with the CRC over a.
        private long CRC(byte[] Data, long Seed)
        {
            int crc = (int)(Seed & 0xFFFF);
            foreach (byte b in Data)
            {
                crc ^= b << 8;
                for (int i = 0; i < 8; i++)
                    crc = (crc & 0x8000) != 0 ? ((crc << 1) ^ 0x1021) & 0xFFFF : (crc << 1) & 0xFFFF;
            }
            return crc;
        }
    }
}
