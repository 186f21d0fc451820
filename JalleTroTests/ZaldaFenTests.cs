/*
 * Checks ZaldaFen's DUKPT key derivation, DES and triple DES, CBC-MAC, CMAC and encrypt-then-MAC
 * routines against fixed vectors. H and Hex convert between hex text and bytes, so every key,
 * input and expected output is written and compared as hex. The static routines return an int
 * status, 0 on success, write into buffers the caller supplies, and report errors through a ref
 * string. The instance methods return arrays and throw JalleTroException.
 */
using System;
using System.Security.Cryptography;
using System.Text;
using Xunit;

namespace JalleTro.Tests
{
    public class ZaldaFenTests
    {
        // ANSI X9.24-1 DUKPT example BDK and the KSN register of its first keys.
        const string AnsiBDK = "0123456789ABCDEFFEDCBA9876543210";
        /// <summary>
        /// The IPEK derived from AnsiBDK and the KSN ending in E00000; the current-key tests start
        /// from it instead of deriving it again.
        /// </summary>
        const string AnsiIPEK = "6AC292FAA1315B4D858AB3A3D7D5933A";

        static byte[] H(string hex)
        {
            // Two hex digits make one byte, so an empty string gives an empty array, which the
            // empty CMAC message uses.
            byte[] b = new byte[hex.Length / 2];
            for (int i = 0; i < b.Length; i++)
                b[i] = Convert.ToByte(hex.Substring(i * 2, 2), 16);
            return b;
        }

        static string Hex(byte[] b)
        {
            // BitConverter writes bytes as "6A-C2-…", and removing the dashes gives the uppercase
            // form the vectors use.
            return BitConverter.ToString(b).Replace("-", "");
        }

        [Fact]
        public void DeriveInitialKey_AnsiVector()
        {
            byte[] ipek = new byte[16];
            // The KSN is 10 bytes with a counter of zero, the state from which the initial key is
            // derived.
            Assert.Equal(0, ZaldaFen.DeriveInitialKey(H(AnsiBDK), H("FFFF9876543210E00000"), ipek));
            Assert.Equal(AnsiIPEK, Hex(ipek));
        }

        [Theory]
        [InlineData("FFFF9876543210E00001", DUKPT_KeyVariantType.PIN_ENCRYPTION, "042666B49184CF5C68DE9628D0397B36")]
        [InlineData("FFFF9876543210E00001", DUKPT_KeyVariantType.MAC_REQUEST_OR_BOTHWAYS, "042666B4918430A368DE9628D03984C9")]
        [InlineData("FFFF9876543210E00001", DUKPT_KeyVariantType.MAC_RESPONSE, "042666B46E84CFA368DE96282F397BC9")]
        [InlineData("FFFF9876543210E00001", DUKPT_KeyVariantType.DATA_ENCRYPTION_REQUEST_OR_BOTHWAYS, "448D3F076D8304036A55A3D7E0055A78")]
        [InlineData("FFFF9876543210E00001", DUKPT_KeyVariantType.DATA_ENCRYPTION_RESPONSE, "AD7BFC8B06AD3A08A560B4105CF8D9E5")]
        [InlineData("FFFF9876543210E00002", DUKPT_KeyVariantType.PIN_ENCRYPTION, "C46551CEF9FD244FAA9AD834130D3B38")]
        [InlineData("FFFF9876543210E00003", DUKPT_KeyVariantType.PIN_ENCRYPTION, "0DF3D9422ACA561A47676D07AD6BAD05")]
        [InlineData("FFFF9876543210E00010", DUKPT_KeyVariantType.PIN_ENCRYPTION, "59598DCBD9BD943F94165CE453585FA8")]
        public void DeriveCurrentKey_AnsiVectors(string ksn, DUKPT_KeyVariantType type, string expected)
        {
            byte[] ipek = H(AnsiIPEK);
            byte[] register = new byte[8], left = new byte[8], right = new byte[8];
            byte[] ipekLeft = new byte[8], ipekRight = new byte[8];
            // DeriveCurrentKey takes only the 8 rightmost KSN bytes: FFFF9876543210E00001 becomes
            // 9876543210E00001.
            Buffer.BlockCopy(H(ksn), 2, register, 0, 8);
            Buffer.BlockCopy(ipek, 0, ipekLeft, 0, 8);
            Buffer.BlockCopy(ipek, 8, ipekRight, 0, 8);
            string err = "";
            // Both the IPEK and the resulting key travel as separate 8-byte left and right halves.
            Assert.Equal(0, ZaldaFen.DeriveCurrentKey(type, register, ipekLeft, ipekRight, left, right, ref err));
            // Joining the halves gives the 32-digit double-length key that the vector lists.
            Assert.Equal(expected, Hex(left) + Hex(right));
        }

        [Fact]
        public void PinKeyOfFirstKsn_EncryptsAnsiPinBlock()
        {
            // X9.24-1: PIN 1234, PAN 4012345678909, KSN FFFF9876543210E00001.
            byte[] key = H("042666B49184CF5C68DE9628D0397B36");
            byte[] block = new byte[8];
            int len = 0;
            // The PIN key from the first vector encrypts one 8-byte block in ECB mode, and len
            // receives the output length.
            Assert.Equal(0, ZaldaFen.TripleEncryptDataECB(key, H("041274EDCBA9876F"), 8, block, ref len));
            Assert.Equal("1B9C1845EB993A7A", Hex(block));
        }

        // DUKPT_Derive* only take the BDK that validateKey accepts; the expected key was
        // computed with an independent DUKPT implementation over OpenSSL.
        [Theory]
        [InlineData("3D401E64EA84D0C7D7B2FEF372742F03", 0, "358A39AC6E091720A3617E7D9AC7F4B1", "")]
        [InlineData(AnsiBDK, 7, "00000000000000000000000000000000", "Unsupported key")]
        public void DukptDeriveCurrentPINeKey(string bdk, int result, string expected, string error)
        {
            // The buffers start at zero; the refused case expects them untouched, with status 7
            // and the text "Unsupported key".
            byte[] left = new byte[8], right = new byte[8];
            string err = "";
            // Here the full 10-byte KSN is passed, unlike DeriveCurrentKey, where the test cuts
            // out the register.
            Assert.Equal(result, ZaldaFen.DUKPT_DeriveCurrentPINeKey(H("FFFF9876543210E00001"), H(bdk), left, right, ref err));
            Assert.Equal(expected, Hex(left) + Hex(right));
            Assert.Equal(error, err);
        }

        // DES: FIPS 81 ECB/CBC; TDES ECB: SP 800-67 example ("qufck" as published);
        // TDES CBC: computed with OpenSSL.
        [Theory]
        [InlineData(DES_Type.SINGLE_DES, CipherMode.ECB, "0123456789ABCDEF", "4E6F77206973207468652074696D6520666F7220616C6C20",
            "3FA40E8A984D48156A271787AB8883F9893D51EC4B563B53")]
        [InlineData(DES_Type.SINGLE_DES, CipherMode.CBC, "0123456789ABCDEF", "4E6F77206973207468652074696D6520666F7220616C6C20",
            "E5C7CDDE872BF27C43E934008C389C0F683788499A7C05F6")]
        [InlineData(DES_Type.TRIPLE_DES, CipherMode.ECB, "0123456789ABCDEF23456789ABCDEF01456789ABCDEF0123",
            "54686520717566636B2062726F776E20666F78206A756D70", "A826FD8CE53B855FCCE21C8112256FE668D5C05DD9B6B900")]
        [InlineData(DES_Type.TRIPLE_DES, CipherMode.CBC, "0123456789ABCDEF23456789ABCDEF01456789ABCDEF0123",
            "54686520717569636B2062726F776E20666F78206A756D70", "63693C3D378A862F8051AE7C2934A296AA6C3102B6E5B79E")]
        public void DES_KnownAnswers(DES_Type type, CipherMode mode, string key, string plain, string cipher)
        {
            // ECB gets no IV, and CBC uses a different IV for the single and the triple DES
            // vectors.
            byte[] iv = mode == CipherMode.CBC ? H(type == DES_Type.SINGLE_DES ? "1234567890ABCDEF" : "F69F2445DF4F9B17") : null;
            // 24 bytes hold three 8-byte blocks; the same buffer is reused to decrypt the
            // ciphertext back to the plaintext.
            byte[] output = new byte[24];
            int len = 0;
            // A triple DES key here is 24 bytes, three 8-byte DES keys.
            Assert.Equal(0, ZaldaFen.DES(H(key), iv, type, DES_Operation.Encrypt, mode, H(plain), 24, output, ref len));
            Assert.Equal(cipher, Hex(output));
            Assert.Equal(0, ZaldaFen.DES(H(key), iv, type, DES_Operation.Decrypt, mode, H(cipher), 24, output, ref len));
            Assert.Equal(plain, Hex(output));
        }

        [Theory]
        [InlineData("0123456789ABCD", "0011223344556677", DES_Operation.Encrypt, 3)]
        [InlineData("0123456789ABCDEF", "0011223344", DES_Operation.Decrypt, 2)]
        public void DES_RefusesBadKeyOrLength(string key, string input, DES_Operation op, int result)
        {
            int len = 0;
            // The first case gives a 7-byte key and expects 3; the second gives 5 bytes of input,
            // not a whole block, and expects 2.
            Assert.Equal(result, ZaldaFen.DES(H(key), null, DES_Type.SINGLE_DES, op, CipherMode.ECB, H(input), input.Length / 2, new byte[16], ref len));
        }

        // Right key = left key gives the plain DES CBC-MAC; a distinct right key the X9.19
        // retail MAC (both computed with OpenSSL). 20 bytes of data are zero padded to 24.
        [Theory]
        [InlineData("0123456789ABCDEF", "FABF5BEBFD1410BE")]
        [InlineData("FEDCBA9876543210", "9B8ABD3814AB5BD0")]
        public void CalculateCBC_MAC(string right, string expected)
        {
            byte[] padded = new byte[24], mac = new byte[8];
            // The IV is 8 zero bytes, and padded receives the data as it was MACed.
            Assert.Equal(0, ZaldaFen.CalculateCBC_MAC(H("0123456789ABCDEF"), H(right), new byte[8], Encoding.ASCII.GetBytes("Now is the time for "), padded, mac));
            Assert.Equal(expected, Hex(mac));
            Assert.Equal("4E6F77206973207468652074696D6520666F722000000000", Hex(padded));
        }

        // NIST SP 800-38B, TDEA examples: three-key and two-key.
        [Theory]
        [InlineData("8AA83BF8CBDA10620BC1BF19FBB6CD58BC313D4A371CA8B5", "", "B7A688E122FFAF95")]
        [InlineData("8AA83BF8CBDA10620BC1BF19FBB6CD58BC313D4A371CA8B5", "6BC1BEE22E409F96", "8E8F293136283797")]
        [InlineData("8AA83BF8CBDA10620BC1BF19FBB6CD58BC313D4A371CA8B5", "6BC1BEE22E409F96E93D7E117393172AAE2D8A57", "743DDBE0CE2DC2ED")]
        [InlineData("8AA83BF8CBDA10620BC1BF19FBB6CD58BC313D4A371CA8B5",
            "6BC1BEE22E409F96E93D7E117393172AAE2D8A571E03AC9C9EB76FAC45AF8E51", "33E6B1092400EAE5")]
        [InlineData("4CF15134A2850DD58A3D10BA80570D38", "6BC1BEE22E409F96E93D7E117393172AAE2D8A57", "62DD1B471902BD4E")]
        public void CMAC_GenerateAndVerify(string key, string message, string tag)
        {
            ZaldaFen zf = new ZaldaFen();
            byte[] m = H(message);
            // The message length is passed separately; the empty message covers zero-length input.
            Assert.Equal(tag, Hex(zf.CMAC_Generate(H(key), m, m.Length)));
            Assert.True(zf.CMAC_Verify(H(key), m, m.Length, H(tag)));
        }

        [Fact]
        public void EncryptandCmac_DecryptData_RoundTrip()
        {
            // The data and MAC request keys of the first ANSI KSN.
            byte[] key = H("448D3F076D8304036A55A3D7E0055A78"), macKey = H("042666B4918430A368DE9628D03984C9");
            // Thirteen ASCII bytes, so the ciphertext must round up to two 8-byte blocks.
            byte[] data = Encoding.ASCII.GetBytes("4012345678909");
            ZaldaFen zf = new ZaldaFen();
            byte[] enc = zf.EncryptandCmac(key, macKey, data);
            // 16 bytes of ciphertext followed by an 8-byte MAC.
            Assert.Equal(16 + 8, enc.Length);
            Assert.Equal(data, zf.DecryptData(key, macKey, enc));

            // Flipping one bit inside the ciphertext must make DecryptData throw instead of
            // returning altered data.
            enc[3] ^= 0x01;
            JalleTroException ex = Assert.Throws<JalleTroException>(() => zf.DecryptData(key, macKey, enc));
            Assert.Equal("MAC doesnt match.", ex.Message);
        }

        [Fact]
        public void EncryptandCmac_BadKey_Throws()
        {
            // A 10-byte data key is refused with an exception rather than a status code.
            Assert.Throws<JalleTroException>(() => new ZaldaFen().EncryptandCmac(new byte[10], H(AnsiIPEK), new byte[4]));
        }
    }
}
