using System;
using System.Collections.Generic;
using System.Text;
using System.Security.Cryptography;
using System.Runtime.InteropServices;

namespace JalleTro
{
    public class ZaldaFen : IZaldaFen
    {
        /// <summary>
        /// Size of the scratch buffer that DES fills block by block, so the non-final output of one
        /// DES call can be at most 10240 bytes.
        /// </summary>
        private const int MAX_BUF_SIZE = 10240;
        private const byte BLOCK_BYTES = 0x08;
        private const int BLOCK_SIZE_8 = BLOCK_BYTES;
        /// <summary>
        /// 16 bytes, the double-length key size that DUKPT_DeriveCurrentKey requires for the BDK
        /// and uses for the IPEK and variant keys.
        /// </summary>
        private const int BLOCK_SIZE_16 = (BLOCK_SIZE_8 << 1);
        /// <summary>
        /// Filled by SetSessionKey; the encrypt and decrypt methods below take their keys as
        /// parameters and do not read this field.
        /// </summary>
        public byte[] SessionKey = new byte[24];
        public byte[] SessionCMACKey = new byte[24];

        System.Security.Cryptography.TripleDES tdes = System.Security.Cryptography.TripleDES.Create();

        /// <summary>
        /// Copies key into the start of the 24-byte SessionKey. A key longer than 24 bytes or a
        /// null key makes the copy throw, which is turned into false; a shorter key overwrites only
        /// the leading bytes and leaves the rest as they were.
        /// </summary>
        public bool SetSessionKey(byte[] key)
        {
            try
            {
                Buffer.BlockCopy(key, 0, SessionKey, 0, key.Length);
            }
            catch (Exception)
            {
                return false;
            }
            return true;
        }

        /// <summary>
        /// Same rules as SetSessionKey, applied to SessionCMACKey: true on copy, false if the copy
        /// throws.
        /// </summary>
        public bool SetSessionCMACKey(byte[] key)
        {
            try
            {
                Buffer.BlockCopy(key, 0, SessionCMACKey, 0, key.Length);
            }
            catch (Exception)
            {
                return false;
            }
            return true;
        }

        /// <summary>
        /// The SessionKey and SessionCMACKey parameters hide the fields of the same name, so the
        /// keys passed in are the ones used. Output layout: Triple DES CBC ciphertext of (2-byte
        /// length + data), followed by 8 CMAC bytes. Example: 300 data bytes become 302, are
        /// zero-padded to 304 by the cipher, and the result is 304 + 8 = 312 bytes.
        /// </summary>
        public byte[] EncryptandCmac(byte[] SessionKey, byte[] SessionCMACKey, byte[] data)
        {
            // A fresh instance only gives access to the private EncryptData; it holds no state
            // that the result depends on.
            ZaldaFen zaldaFen = new ZaldaFen();
            try
            {
                int len = data.Length;
                /// Append 2 bytes to the start of data, these two bytes will indicate the length 
                /// of the data encrypted and its used by the Aquierer.
                byte[] enc_in_data = new byte[len + 2];
                // Little-endian length: for 300 (0x012C) byte 0 is 0x2C and byte 1 is 0x01. Only
                // the low 16 bits are kept, so the prefix can describe at most 65535 bytes.
                enc_in_data[0] = (byte)((len >> 0) & 0xFF);
                enc_in_data[1] = (byte)((len >> 8) & 0xFF);
                Buffer.BlockCopy(data, 0, enc_in_data, 2, len);

                // Encrypt first, then MAC the ciphertext; DecryptData depends on this order
                // because it verifies the MAC before decrypting.
                byte[] enc_out_data = zaldaFen.EncryptData(SessionKey, enc_in_data);
                // The MAC covers every ciphertext byte, including the zero padding added by the
                // cipher.
                byte[] cmac_generated = zaldaFen.CMAC_Generate(SessionCMACKey, enc_out_data, enc_out_data.Length);
                if (cmac_generated == null)
                {
                    throw new JalleTroException("Invalid Aquierer master key");
                }

                // The ciphertext comes first and the 8-byte MAC last, which is where DecryptData
                // splits them.
                byte[] finalArray = new byte[enc_out_data.Length + cmac_generated.Length];
                enc_out_data.CopyTo(finalArray, 0);
                cmac_generated.CopyTo(finalArray, (enc_out_data.Length));
                return finalArray;
            }
            catch (Exception ex)
            {
                throw new JalleTroException(ex.Message);
            }
        }
        /// <summary>
        /// Reverses EncryptandCmac: the last 8 bytes are taken as the MAC and the rest as
        /// ciphertext. Returns null when SessionCMACKey is null. Because CMAC_Verify throws on a
        /// mismatch, this method otherwise either returns the plaintext or throws. Input shorter
        /// than 8 bytes gives a negative array size and throws.
        /// </summary>
        public byte[] DecryptData(byte[] SessionKey, byte[] SessionCMACKey, byte[] encdata)
        {
            ZaldaFen zaldaFen = new ZaldaFen();
            byte[] enc_in_data = new byte[encdata.Length - 8];
            byte[] received_mac = new byte[8];
            byte[] dec_buf = null;
            /// Check CMAC - whether data is tampered or not
            Buffer.BlockCopy(encdata, 0, enc_in_data, 0, enc_in_data.Length);
            // The trailing 8 bytes are the MAC appended by EncryptandCmac.
            Buffer.BlockCopy(encdata, encdata.Length - 8, received_mac, 0, 8);
            if (SessionCMACKey != null)
            {
                if (zaldaFen.CMAC_Verify(SessionCMACKey, enc_in_data, enc_in_data.Length, received_mac))
                {
                    // Zero padding is not stripped on decryption, so the buffer still ends with
                    // the padding zeros; the length prefix is what recovers the true size.
                    enc_in_data = zaldaFen.TDES_OPT2_Decrypt(SessionKey, enc_in_data);
                    // Joins byte 1 and byte 0 as hex digits to rebuild the little-endian prefix;
                    // bytes 0x2C, 0x01 give "012C", which is 300.
                    int orglen =
                        int.Parse(enc_in_data[1].ToString("X2") + enc_in_data[0].ToString("X2"),
                          System.Globalization.NumberStyles.HexNumber);
                    dec_buf = new byte[orglen];
                    // Skips the 2 prefix bytes and drops the zero padding that follows the
                    // original data.
                    Buffer.BlockCopy(enc_in_data, 2, dec_buf, 0, orglen);
                }
            }
            return dec_buf;
        }
        /// <summary>
        /// Recomputes the CMAC over the first length bytes and compares all 8 bytes with
        /// received_mac. It returns true on a match and throws JalleTroException on the first
        /// differing byte, so it never returns false.
        /// </summary>
        public bool CMAC_Verify(byte[] key, byte[] input, int length, byte[] received_mac)
        {
            byte[] mac = CMAC_Generate(key, input, length);
            for (int i = 0; i < mac.Length; i++)
            {
                if (mac[i] != received_mac[i])
                {
                    throw new JalleTroException("MAC doesnt match.");
                }
            }
            return true;
        }
        /// <summary>
        /// CMAC subkey step: L is the Triple DES ECB encryption of an all-zero block under key. K1
        /// is L shifted left one bit, XORed with const_Rb when L's top bit was set, and K2 is
        /// derived from K1 by the same rule. K1 and K2 must each be at least 8 bytes and are filled
        /// in place.
        /// </summary>
        private void CMAC_generate_subkey(byte[] key, byte[] K1, byte[] K2)
        {
            // Reduction constant for a 64-bit block; only its last byte is nonzero, so the XOR
            // changes only the lowest byte of the shifted value.
            byte[] const_Rb = { 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x1b };
            byte[] L = new byte[8];
            byte[] zeroVector = new byte[8];
            byte[] tempBuff = new byte[8];

            try
            {

                for (int i = 0; i < 8; i++)
                {
                    zeroVector[i] = 0x00;
                }
                byte[] tempOut = TDES_OPT2(key, zeroVector);

                Buffer.BlockCopy(tempOut, 0, L, 0, 8);

                // If the top bit of L is clear, a plain shift is enough; otherwise the bit shifted
                // out is folded back in by XORing const_Rb.
                if ((L[0] & 128) != 128)
                {
                    CMAC_leftshift_onebit(L, K1);
                }
                else
                {
                    CMAC_leftshift_onebit(L, tempBuff);
                    CMAC_xor_64(tempBuff, const_Rb, K1);
                }
                // K2 follows the same rule, with K1 as its input.
                if ((K1[0] & 128) != 128)
                {
                    CMAC_leftshift_onebit(K1, K2);
                }
                else
                {
                    CMAC_leftshift_onebit(K1, tempBuff);
                    CMAC_xor_64(tempBuff, const_Rb, K2);
                }
            }
            catch (Exception ex)
            {
                throw new JalleTroException(
                    String.Format("IPAD Command {0} failed with device error = 0x{1:X2}", "CMAC_generate_subkey", ex.Message));
            }
        }
        /// <summary>
        /// Shifts an 8-byte big-endian value left by one bit into output. It walks from byte 7 down
        /// to byte 0 so each byte's top bit can be carried into the next lower-index byte; the top
        /// bit of byte 0 is dropped. Example: byte 1 = 0x80 becomes 0x00 and sets bit 0 of byte 0.
        /// </summary>
        private void CMAC_leftshift_onebit(byte[] input, byte[] output)
        {
            int i;
            byte overflow = 0;
            try
            {
                for (i = 7; i >= 0; i--)
                {
                    output[i] = (byte)(input[i] << 1);
                    // overflow still holds the top bit of the byte to the right, which was
                    // processed in the previous iteration.
                    output[i] |= overflow;
                    if ((input[i] & 0x80) == 0x80)
                    {
                        overflow = 1;
                    }
                    else
                    {
                        overflow = 0;
                    }
                }
            }
            catch (Exception ex)
            {
                throw new JalleTroException(
                    String.Format("IPAD Command {0} failed with device error = 0x{1:X2}", "CMAC_leftshift_onebit", ex.Message));
            }
        }
        /// <summary>
        /// XORs the first 8 bytes of a and b into Out; arrays shorter than 8 throw, and Out may be
        /// the same array as a or b.
        /// </summary>
        public void CMAC_xor_64(byte[] a, byte[] b, byte[] Out)
        {
            try
            {
                for (int i = 0; i < 8; i++)
                {
                    Out[i] = (byte)(a[i] ^ b[i]);
                }
            }
            catch (Exception ex)
            {
                throw new JalleTroException(
                    String.Format("IPAD Command {0} failed with device error = 0x{1:X2}", "CMAC_xor_64", ex.Message));
            }
        }

        /// <summary>
        /// Builds the final CMAC block from a partial block: the first length bytes of lastb, then
        /// 0x80, then zeros. Example: length 3 gives b0 b1 b2 80 00 00 00 00; length 0 gives 80
        /// followed by seven zeros. Length must be below 8 for the 0x80 marker to fit.
        /// </summary>
        private byte[] CMAC_padding(byte[] lastb, int length)
        {
            int i;
            byte[] tmp = new byte[8];
            try
            {
                for (i = 0; i < 8; i++)
                {
                    if (i < length)
                    {
                        tmp[i] = lastb[i];
                    }
                    else if (i == length)
                    {
                        tmp[i] = 0x80;
                    }
                    else
                    {
                        tmp[i] = 0x00;
                    }
                }
            }
            catch (Exception ex)
            {
                throw new JalleTroException(
                    String.Format("IPAD Command {0} failed with device error = 0x{1:X2}", "CMAC_padding", ex.Message));
            }
            return tmp;
        }

        /// <summary>
        /// Triple DES in CBC mode with an all-zero IV and zero padding, so the output is the input
        /// length rounded up to a multiple of 8. The key must be a length Triple DES accepts (16 or
        /// 24 bytes), or setting it throws and is rethrown as JalleTroException.
        /// </summary>
        private byte[] EncryptData(byte[] key, byte[] Y)
        {
            byte[] C;
            try
            {
                TripleDESCryptoServiceProvider tdesProvider = new TripleDESCryptoServiceProvider();
                tdesProvider.Key = key;
                tdesProvider.Mode = System.Security.Cryptography.CipherMode.CBC;
                tdesProvider.Padding = System.Security.Cryptography.PaddingMode.Zeros;
                tdesProvider.IV = new byte[8];
                try
                {
                    ICryptoTransform encryptor = tdesProvider.CreateEncryptor();
                    C = encryptor.TransformFinalBlock(Y, 0, Y.Length);
                }
                finally
                {
                    // Clear releases the provider's key material whether or not the transform
                    // succeeded.
                    tdesProvider.Clear();
                }
            }
            catch (Exception ex)
            {
                throw new JalleTroException(
                    String.Format("IPAD Command {0} failed with device error = 0x{1:X2}", "EncryptData", ex.Message));
            }
            return C;
        }

        /// <summary>
        /// Raw Triple DES ECB with no padding, used as the block cipher inside the CMAC; Y must be
        /// a whole number of 8-byte blocks or the transform throws.
        /// </summary>
        public byte[] TDES_OPT2(byte[] key, byte[] Y)
        {
            byte[] C;
            try
            {
                TripleDES tdes = TripleDES.Create();
                tdes.Key = key;
                tdes.Mode = CipherMode.ECB;
                tdes.Padding = PaddingMode.None;
                ICryptoTransform encryptor = tdes.CreateEncryptor();
                C = encryptor.TransformFinalBlock(Y, 0, Y.Length);
            }
            catch (Exception ex)
            {
                throw new JalleTroException(
                    String.Format("IPAD Command {0} failed with device error = 0x{1:X2}", "TDES_OPT2", ex.Message));
            }
            return C;
        }
        /// <summary>
        /// CBC decryption with the same zero IV and zero-padding settings as EncryptData, so it
        /// inverts that method block for block. Zero padding is not removed here; callers need
        /// their own length information to trim the output.
        /// </summary>
        public byte[] TDES_OPT2_Decrypt(byte[] key, byte[] Y)
        {
            byte[] C;
            try
            {
                TripleDESCryptoServiceProvider tdesProvider = new TripleDESCryptoServiceProvider();
                tdesProvider.Key = key;
                tdesProvider.Mode = System.Security.Cryptography.CipherMode.CBC;
                tdesProvider.Padding = System.Security.Cryptography.PaddingMode.Zeros;
                tdesProvider.IV = new byte[8];
                try
                {
                    ICryptoTransform decryptor = tdesProvider.CreateDecryptor();
                    C = decryptor.TransformFinalBlock(Y, 0, Y.Length);
                }
                finally
                {
                    tdesProvider.Clear();
                }
            }
            catch (Exception ex)
            {
                throw new JalleTroException(
                    String.Format("IPAD Command {0} failed with device error = 0x{1:X2}", "TDES_OPT2_Decrypt", ex.Message));
            }
            return C;

        }
        /// <summary>
        /// Returns 0 when key equals, byte for byte, the built-in table of the same length: the
        /// 16-byte table for 16-byte keys and the leading bytes of the 24-byte table for any other
        /// length. Returns 7 on the first differing byte, and -1 when the key is longer than 24
        /// bytes and indexing throws. An empty key compares nothing and returns 0.
        /// </summary>
        public static int validateKey(byte[] key)
        {
            byte[] _16Key =
			{
				0x12, 0x6F, 0x2A, 0x29, 0xF3, 0xA8, 0x84, 0x94,
				0xcb, 0xc8, 0x84, 0xE6, 0x71, 0x5F, 0x75, 0x48 
			};
            byte[] _24Key =
			{
				0x01, 0x23, 0x45, 0x67, 0x89, 0xab, 0xcd, 0xef,
				0x23, 0x45, 0x67, 0x89, 0xab, 0xcd, 0xef, 0x01,
				0x45, 0x67, 0x89, 0xab, 0xcd, 0xef, 0x01, 0x23

			};
            int keysize = key.Length;
            byte[] default24bukey = new byte[keysize];
            int i = 0;
            int result = 0;
            try
            {
                // The table is chosen by length alone, so a 24-byte key is always compared against
                // the 24-byte table.
                if (keysize == BLOCK_SIZE_16)
                {
                    for (i = 0; i < keysize; i++)
                        default24bukey[i] = _16Key[i];
                }
                else
                {
                    for (i = 0; i < keysize; i++)
                        default24bukey[i] = _24Key[i];
                }
                for (i = 0; i < (keysize); i++)
                {
                    if (key[i] != default24bukey[i])
                    {
                        result = 7;
                        break;
                    }
                }
            }
            catch (Exception)
            {
                result = -1;
            }
            return result;
        }
        /// <summary>
        /// XORs a and b into Out over the length of a; b and Out must be at least as long, or the
        /// error is rethrown as a plain Exception.
        /// </summary>
        private static void Xor_64(byte[] a, byte[] b, byte[] Out)
        {
            try
            {
                for (int i = 0; i < a.Length; i++)
                {
                    Out[i] = (byte)(a[i] ^ b[i]);
                }
            }
            catch (Exception ex)
            {
                throw new Exception("Error while Xor two byte arrays\n" + ex.Message);
            }
        }
        /// <summary>
        /// Compares key with the XOR of the two built-in 24-byte tables, returning 0 on a full
        /// match of key's bytes, 7 on the first difference, and -1 if key is longer than 24 bytes.
        /// </summary>
        public static int validateCMACKey(byte[] key)
        {
            byte[] _24Key =
			{
				0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00,
				0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00,
				0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00
			};

            byte[] def8key =
			{
				0x01, 0x23, 0x45, 0x67, 0x89, 0xab, 0xcd, 0xef,
				0x23, 0x45, 0x67, 0x89, 0xab, 0xcd, 0xef, 0x01,
				0x45, 0x67, 0x89, 0xab, 0xcd, 0xef, 0x01, 0x23

			};

            byte[] CalculatedKey = new byte[_24Key.Length];
            Xor_64(_24Key, def8key, CalculatedKey);
            int result = 0;
            try
            {
                for (int i = 0; i < (key.Length); i++)
                {
                    if (key[i] != CalculatedKey[i])
                    {
                        result = 7;
                        break;
                    }
                }
            }
            catch (Exception)
            {
                result = -1;
            }
            return result;
        }

        /// <summary>
        /// CMAC over 8-byte blocks: derives K1/K2, prepares the last block (XOR K1 when it is
        /// complete, pad and XOR K2 when it is partial or the input is empty), then CBC-chains the
        /// earlier blocks from a zero state and encrypts the prepared last block. The result is the
        /// whole final 8-byte state. length should equal input.Length, because the block count uses
        /// length while the last block is cut using input.Length.
        /// </summary>
        public byte[] CMAC_Generate(byte[] key, byte[] input, int length)
        {
            byte[] mac = new byte[8];
            byte[] Y = new byte[8];
            byte[] X = new byte[8];
            byte[] M_last;
            byte[] tempBuffer = new byte[8];
            byte[] K1 = new byte[8];
            byte[] K2 = new byte[8];

            try
            {
                CMAC_generate_subkey(key, K1, K2);

                // n is the number of 8-byte blocks, rounded up: length 20 gives n = 3, length 16
                // gives n = 2, and length 0 gives n = 0, which is raised to 1 below.
                int n = (length + 7) / 8;
                int j;
                byte flag;
                // Empty input is treated as one padded block (80 00 .. 00) XORed with K2.
                if (n == 0)
                {
                    n = 1;
                    flag = 0;
                }
                else
                {
                    if ((length % 8) == 0)
                        flag = 1;
                    else
                        flag = 0;
                }

                byte[] tmp;
                // Complete last block: the final 8 bytes are copied to the start of tmp, and
                // CMAC_xor_64 reads only those 8 bytes.
                if (flag == 1)
                {
                    tmp = new byte[input.Length];
                    Buffer.BlockCopy(input, 8 * (n - 1), tmp, 0, input.Length - 8 * (n - 1));
                    CMAC_xor_64(tmp, K1, tempBuffer);
                }
                else
                {
                    // Partial last block, for example the last 4 bytes of a 20-byte input, is
                    // padded to 8 bytes before being XORed with K2.
                    tmp = new byte[input.Length - 8 * (n - 1)];
                    Buffer.BlockCopy(input, 8 * (n - 1), tmp, 0, input.Length - 8 * (n - 1));
                    M_last = CMAC_padding(tmp, length % 8);
                    CMAC_xor_64(M_last, K2, tempBuffer);
                }

                for (j = 0; j < 8; j++)
                {
                    X[j] = 0;
                }

                // Standard CBC chaining over every block except the last: X = E(X XOR block),
                // starting from the zero X set just above.
                for (j = 0; j < n - 1; j++)
                {
                    tmp = new byte[8];
                    Buffer.BlockCopy(input, 8 * j, tmp, 0, tmp.Length);
                    CMAC_xor_64(X, tmp, Y);
                    byte[] encdata = TDES_OPT2(key, Y);
                    Buffer.BlockCopy(encdata, 0, X, 0, 8);
                }
                // The prepared last block, already XORed with its subkey, is chained in and
                // encrypted once more to give the MAC.
                CMAC_xor_64(X, tempBuffer, Y);
                byte[] enc = TDES_OPT2(key, Y);
                Buffer.BlockCopy(enc, 0, X, 0, 8);
                for (j = 0; j < 8; j++)
                {
                    mac[j] = X[j];
                }
            }
            catch (Exception ex)
            {
                throw new JalleTroException(
                    String.Format("IPAD Command {0} failed with device error = 0x{1:X2}", "CMAC_Generate", ex.Message));
            }
            return mac;
        }

        
        /// <summary>
        /// Overwrites every byte with zero in place; returns 0, or -1 if Data is null.
        /// </summary>
        public static int ZeroizeByteArray(Byte[] Data)
        {
            int result = 0;
            try
            {
                for (int i = 0; i < Data.Length; i++)
                {
                    Data[i] = 0x00;
                }
            }
            catch (Exception)
            {
                result = -1;
            }
            return result;
        }

        /// <summary>
        /// Shared engine for the single and Triple DES wrappers. Return codes: 0 success, 2 empty
        /// input, empty key or decrypt input not a multiple of 8, 3 key length not a multiple of 8,
        /// 1 unknown operation, 5 unknown DES type, -1 on any exception. inputLen is not read; the
        /// whole inputData is processed. outputData must hold the full result, and outputLen
        /// receives its length.
        /// </summary>
        public static int DES(byte[] key, byte[] IV, DES_Type enumDESType, DES_Operation enumDESOp,
            System.Security.Cryptography.CipherMode cipherMode, byte[] inputData, int inputLen, byte[] outputData, ref int outputLen)
        {
            int result = 0;
            try
            {
                int padLen = 0;
                if (inputData.Length == 0 || key.Length == 0)
                    return 2;

                if (key.Length % 8 != 0)
                    return 3;

                // Decryption requires whole blocks. Encryption pads with zeros to the next
                // multiple of 8; for example 13 bytes get padLen 3 and become 16.
                if (enumDESOp == DES_Operation.Decrypt)
                {
                    if (inputData.Length % 8 != 0) // the input_data should be 8 byte alligned
                        return 2;
                }
                else if (enumDESOp == DES_Operation.Encrypt)
                {
                    int remainder = inputData.Length % 8;
                    if (remainder > 0)
                        padLen = 8 - remainder;
                }
                else
                {
                    return 1;
                }

                // Input is copied into a separate buffer before any transform, so callers may pass
                // the same array as inputData and outputData.
                byte[] data = new byte[inputData.Length + padLen];
                Buffer.BlockCopy(inputData, 0, data, 0, inputData.Length);
                SymmetricAlgorithm desProvider;

                if (enumDESType == DES_Type.TRIPLE_DES) // TRIPLE DES
                {
                    desProvider = new TripleDESCryptoServiceProvider();
                }
                else if (enumDESType == DES_Type.SINGLE_DES) // SINGLE DES
                {
                    desProvider = new DESCryptoServiceProvider();
                }
                else
                {
                    return 5;
                }

                desProvider.Key = key;
                desProvider.Mode = cipherMode;
                // An IV is set only for CBC; in ECB the IV argument may be null, as the ECB
                // wrappers pass.
                if (cipherMode == System.Security.Cryptography.CipherMode.CBC)
                    desProvider.IV = IV;
                // Padding is already applied by hand above, so zero padding here adds nothing for
                // input that is already block-aligned.
                desProvider.Padding = PaddingMode.Zeros;

                ICryptoTransform cT;

                if (enumDESOp == DES_Operation.Encrypt)
                    cT = desProvider.CreateEncryptor();
                else if (enumDESOp == DES_Operation.Decrypt)
                    cT = desProvider.CreateDecryptor();
                else
                    return 1;

                // Blocks returned by TransformBlock are gathered here; if the non-final output
                // exceeds 10240 bytes, the write throws and the method returns -1.
                byte[] rgbBlocks = new byte[MAX_BUF_SIZE];

                int inputOffset = 0;
                int inputLength = cT.InputBlockSize;

                int o_outputlen = 0;
                int o_ret;
                // Processes one block per pass while more than one block remains, then hands the
                // rest to TransformFinalBlock. Example: 16 bytes give one TransformBlock over
                // bytes 0..7 and a final call over bytes 8..15. The input is always at least 8
                // bytes here because it is non-empty and block-aligned.
                do
                {
                    o_ret = cT.TransformBlock(data, inputOffset, inputLength, rgbBlocks, o_outputlen);
                    inputOffset += inputLength;
                    o_outputlen += o_ret;

                }
                while ((data.Length - inputOffset) > cT.InputBlockSize);

                byte[] last = cT.TransformFinalBlock(data, inputOffset, (data.Length - inputOffset));

                byte[] toRetVal = new byte[o_outputlen + last.Length];
                Array.Copy(rgbBlocks, 0, toRetVal, 0, o_outputlen);
                Array.Copy(last, 0, toRetVal, o_outputlen, last.Length);
                outputLen = toRetVal.Length;
                // outputData receives the block output followed by the final-block output.
                Array.Copy(toRetVal, 0, outputData, 0, toRetVal.Length);
            }
            catch (Exception)
            {
                result = -1;
            }
            return result;
        }
        /// <summary>
        /// Single DES ECB decrypt through DES; same return codes as DES.
        /// </summary>
        public static int SDecryptDataECB(byte[] key, byte[] inputData, int inputLen, byte[] outputData, ref int outputLen)
        {
            return DES(key, null, DES_Type.SINGLE_DES, DES_Operation.Decrypt,
                                CipherMode.ECB, inputData, inputLen, outputData, ref outputLen);
        }

        /// <summary>
        /// Single DES CBC decrypt with the caller's IV; same return codes as DES.
        /// </summary>
        public static int SDecryptDataCBC(byte[] key, byte[] IV, byte[] inputData, int inputLen, byte[] outputData, ref int outputLen)
        {
            return DES(key, IV, DES_Type.SINGLE_DES, DES_Operation.Decrypt,
                                CipherMode.CBC, inputData, inputLen, outputData, ref outputLen);
        }

        /// <summary>
        /// Single DES ECB encrypt; key must be 8 bytes for single DES or setting it throws, giving
        /// -1.
        /// </summary>
        public static int SEncryptDataECB(byte[] key, byte[] inputData, int inputLen, byte[] outputData, ref int outputLen)
        {
            return DES(key, null, DES_Type.SINGLE_DES, DES_Operation.Encrypt,
                    CipherMode.ECB, inputData, inputLen, outputData, ref outputLen);
        }

        /// <summary>
        /// Encrypts one 64-bit value with single DES ECB. key and data_in are turned into
        /// big-endian bytes, so 0x0123456789ABCDEF becomes 01 23 45 67 89 AB CD EF, and the 8
        /// cipher bytes are read back the same way. enc_data_out changes only on success.
        /// </summary>
        public static int DoSingDesEncryption(ulong key, ulong data_in, ref ulong enc_data_out)
        {
            int result = 0;

            try
            {
                byte[] key_buf = ConvertIntToByteArray(key);
                byte[] data_buf = ConvertIntToByteArray(data_in);
                byte[] enc_data_buf = new byte[8];
                int outlen = 0;
                result = SEncryptDataECB(key_buf, data_buf, data_buf.Length, enc_data_buf, ref outlen);
                if (result != 0)
                {
                    return result;
                }
                enc_data_out = ConvertByteArrayToUInt64(enc_data_buf);

            }
            catch (Exception)
            {
                result = -1;
            }
            return result;
        }

        /// <summary>
        /// Single DES CBC encrypt with the caller's IV; same return codes as DES.
        /// </summary>
        public static int SEncryptDataCBC(byte[] key, byte[] IV, byte[] inputData, int inputLen, byte[] outputData, ref int outputLen)
        {
            return DES(key, IV, DES_Type.SINGLE_DES, DES_Operation.Encrypt,
                                CipherMode.CBC, inputData, inputLen, outputData, ref outputLen);
        }

   
        /// <summary>
        /// Triple DES ECB encrypt; the DUKPT code relies on this for 8- and 16-byte blocks.
        /// </summary>
        public static int TripleEncryptDataECB(byte[] key, byte[] inputData, int inputLen, byte[] outputData, ref int outputLen)
        {
            return DES(key, null, DES_Type.TRIPLE_DES, DES_Operation.Encrypt,
                                CipherMode.ECB, inputData, inputLen, outputData, ref outputLen);
        }

        
        /// <summary>
        /// Triple DES ECB decrypt; same return codes as DES.
        /// </summary>
        public static int TrippleDecryptDataECB(byte[] key, byte[] inputData, int inputLen, byte[] outputData, ref int outputLen)
        {
            return DES(key, null, DES_Type.TRIPLE_DES, DES_Operation.Decrypt,
                                CipherMode.ECB, inputData, inputLen, outputData, ref outputLen);
        }

        /// <summary>
        /// Triple DES CBC encrypt with the caller's IV.
        /// </summary>
        public static int TripleEncryptDataCBC(byte[] key, byte[] IV, byte[] inputData, int inputLen, byte[] outputData, ref int outputLen)
        {
            return DES(key, IV, DES_Type.TRIPLE_DES, DES_Operation.Encrypt,
                                CipherMode.CBC, inputData, inputLen, outputData, ref outputLen);
        }

        
        /// <summary>
        /// Triple DES CBC decrypt with the caller's IV.
        /// </summary>
        public static int TripleDecryptDataCBC(byte[] key, byte[] IV, byte[] inputData, int inputLen, byte[] outputData, ref int outputLen)
        {
            return DES(key, IV, DES_Type.TRIPLE_DES, DES_Operation.Decrypt,
                                CipherMode.CBC, inputData, inputLen, outputData, ref outputLen);
        }

        /// <summary>
        /// Two-key form: reuses pubKeyLeft as the final encryption key, so the last block is
        /// encrypted under left, decrypted under right, then encrypted under left again. The
        /// padding count is computed but not returned.
        /// </summary>
        public static int CalculateCBC_MAC(byte[] pubKeyLeft, byte[] pubKeyRight,
            byte[] IV,
            byte [] pubData2bMACed,
            byte [] pubPaddedMACMsg,
            byte []pubMAC)
        {
            int paddinglen = 0;
            byte[] pubKeyLast = new byte[pubKeyLeft.Length];
            Buffer.BlockCopy(pubKeyLeft, 0, pubKeyLast, 0, pubKeyLeft.Length);
            return CalculateCBC_MAC(pubKeyLeft, pubKeyRight,pubKeyLast, IV, pubData2bMACed, pubPaddedMACMsg,ref paddinglen,pubMAC);
        }

        /// <summary>
        /// Zero-pads the data to a multiple of 8, runs single DES CBC under pubKeyLeft with IV,
        /// then takes the last cipher block, decrypts it under pubKeyRight and encrypts it under
        /// pubKeyLast (all ECB). The 8-byte result goes to pubMAC and the padded message to
        /// pubPaddedMACMsg. Empty data returns 2; any DES failure code is passed up unchanged.
        /// </summary>
        public static int CalculateCBC_MAC(byte[] pubKeyLeft, byte[] pubKeyRight,
            byte[] pubKeyLast,
            byte[] IV,
            byte[] pubData2bMACed,
            byte[] pubPaddedMACMsg,
            ref int iPaddingBytes,
            byte[] pubMAC)
        {
            int result = 0;
            iPaddingBytes = 0;

            if(pubData2bMACed.Length == 0) {
                return 2;
            }
            //padding
            if (pubData2bMACed.Length > 0)
            {
                // Example: 13 bytes give iPaddingBytes = 3 and padDataLen = 16; data that is
                // already aligned gets no padding.
                if (pubData2bMACed.Length % 8 > 0)
                    iPaddingBytes = 8 - (pubData2bMACed.Length % 8);
            }

            int padDataLen = pubData2bMACed.Length + iPaddingBytes;
            byte[] padData = new byte[padDataLen];
            result = ZeroizeByteArray(padData);
            if (result != 0) return result;
            Buffer.BlockCopy(pubData2bMACed, 0, padData, 0, pubData2bMACed.Length);
            // 8 spare bytes are always enough, because padding adds at most 7.
            byte[] desOutData = new byte[pubData2bMACed.Length + 8];

            // block chaining
            int tempOutLen = 0;
            result = SEncryptDataCBC(pubKeyLeft, IV,
              padData, padData.Length, desOutData, ref tempOutLen);
            if (result != 0) return result;
            // Trims to the real CBC output length so that the last 8 bytes are the final chaining
            // block.
            System.Array.Resize(ref desOutData, tempOutLen);
            byte[] lastBlock = new byte[8];
            System.Array.Copy(desOutData, tempOutLen - 8, lastBlock, 0, 8);
            // last block
            result = SDecryptDataECB(pubKeyRight,
                  lastBlock, lastBlock.Length, lastBlock, ref tempOutLen);
            if (result != 0) return result;
            result = SEncryptDataECB(pubKeyLast,
                      lastBlock, lastBlock.Length, lastBlock, ref tempOutLen);
            if (result != 0) return result;
            // pubMAC needs at least 8 bytes and pubPaddedMACMsg at least padDataLen bytes, or
            // these copies throw.
            System.Array.Copy(lastBlock, 0, pubMAC, 0, lastBlock.Length);
            Buffer.BlockCopy(padData, 0, pubPaddedMACMsg, 0, padData.Length);
            return 0;
            }
        /// <summary>
        /// Swaps the byte order on little-endian hosts and leaves the value unchanged on big-endian
        /// ones, turning a value read from big-endian bytes into a native number and back again.
        /// </summary>
        public static ulong ntohll(ulong iNumber)
        {
            ulong retu64 = iNumber;
            try
            {
                if (BitConverter.IsLittleEndian)
                {
                    byte[] b = System.BitConverter.GetBytes(retu64);
                    Array.Reverse(b);
                    retu64 = System.BitConverter.ToUInt64(b, 0);
                }
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
            return retu64;
        }
        /// <summary>
        /// Returns the 8 bytes of UI64 in big-endian order on either host: on little-endian hosts
        /// the value is swapped first, so GetBytes emits its most significant byte first.
        /// </summary>
        public static byte[] ConvertIntToByteArray(ulong UI64)
        {
            ulong locUI64 = UI64;
            try
            {
                if (BitConverter.IsLittleEndian)
                {
                    locUI64 = ntohll(UI64);
                }
                return BitConverter.GetBytes(locUI64);
            }
            catch (Exception)
            {
                return null;
            }
        }

        /// <summary>
        /// Reads the first 8 bytes of b as a big-endian ulong. Any exception, such as b being null
        /// or shorter than 8, is swallowed and 0 is returned.
        /// </summary>
        public static ulong ConvertByteArrayToUInt64(byte[] b)
        {
            ulong ret = 0;
            try
            {
                ret = BitConverter.ToUInt64(b, 0);
                ret = ntohll(ret);

            }
            catch (Exception)
            {
            }
            return ret;
        }

        /// <summary>
        /// Derives the 16-byte initial key into pIEK. The left half is the Triple DES ECB
        /// encryption of the masked first 8 KSN bytes under bdk; the right half is the same
        /// encryption under a copy of bdk whose first 4 bytes in each 8-byte half are XORed with
        /// 0xC0. bdk must be at least 16 bytes and pIEK at least 16.
        /// </summary>
        public static int DeriveInitialKey(byte[] bdk, byte[] ksn_in, byte[] pIEK)
        {
            // Step 1: derive IEK
            int result = 0;
            byte[] ksn;
            byte[] masked_ksn;
            int outlen;
            byte[] IEK_left;
            byte[] IEK_right;
            //Default KSN is 10 bytes
            ksn = new byte[10];
            // Only the first 8 bytes of the KSN are used; the last two bytes of the 10-byte buffer
            // stay zero and are not read.
            Buffer.BlockCopy(ksn_in, 0, ksn, 0, 8);

            // Clears the low 5 bits of byte 7, the part of the 21-bit counter that lies within the
            // first 8 bytes, so every counter value gives the same initial key.
            ksn[7] &= 0xE0;
            masked_ksn = new byte[8];

            Buffer.BlockCopy(ksn, 0, masked_ksn, 0, 8);
            IEK_left = new byte[8];
            IEK_right = new byte[8];
            outlen = 0;
            result = TripleEncryptDataECB(bdk, masked_ksn, masked_ksn.Length, IEK_left, ref outlen);
            if (result != 0)
            {
                return result;
            }

            // Copy the left register to the output buffer
            Buffer.BlockCopy(IEK_left, 0, pIEK, 0, 8);

            // Step 2: derive IEK_RIGHT
            byte[] bdk__for_right = new byte[BLOCK_SIZE_16];
            Buffer.BlockCopy(bdk, 0, bdk__for_right, 0, BLOCK_SIZE_16);
            // Only bytes 0..3 and 8..11 change; for example 0x11 becomes 0xD1.
            for (int i = 0; i < 4; ++i)
            {
                bdk__for_right[i] ^= 0xC0;
                bdk__for_right[i + 8] ^= 0xC0;
            }

            result = TripleEncryptDataECB(bdk__for_right, masked_ksn, masked_ksn.Length, IEK_right, ref outlen);
            if (result != 0)
            {
                return result;
            }

            // combine left and right part of IEK
            Buffer.BlockCopy(IEK_right, 0, pIEK, 8, 8);
            return result;
        }
        /// <summary>
        /// Walks the 21-bit transaction counter from its highest bit down. For each set bit it adds
        /// that bit to j and replaces both key halves using two single DES steps, then XORs the
        /// variant mask into both halves. pIKSN is the 8 rightmost KSN bytes. Returns 6 for an
        /// unknown variant, a DES failure code, or -1 if the data-key encryption fails.
        /// </summary>
        public static int DeriveCurrentKey(DUKPT_KeyVariantType eKeyType,
            byte[] pIKSN, byte[] pLeftILPK,
            byte[] pRightILPK,
            byte[] pResultKeyLeft,
            byte[] pResultKeyRight,
            ref string errstr)
        {
            ulong mask = 0;
            int result = 0;
            ulong j, k, l;
            uint skr;
            uint shift_reg;
            ulong curkeyleft, curkeyright, SSC;
            // The data-encryption variant: the masked key, encrypted under itself into data_key.
            byte[] variant_key = new byte[BLOCK_SIZE_16];
            byte[] variant_key_copy = new byte[BLOCK_SIZE_16];
            byte[] data_key = new byte[BLOCK_SIZE_16];

            switch (eKeyType)
            {
                case DUKPT_KeyVariantType.PIN_ENCRYPTION:
                    // part of the mask for the master/pin key; Mask version 6. See Table 23-5 technote.
                    mask = 0xFF;
                    break;
                case DUKPT_KeyVariantType.MAC_REQUEST_OR_BOTHWAYS:

                    // part of the mask for the request and odd bi-directional key; Mask version 7. See Table 23-5 technote.
                    mask = 0xFF00;
                    break;
                case DUKPT_KeyVariantType.MAC_RESPONSE:

                    // part of the mask for the response and even bi-directional key. Mask version 5. See Table 23-5 technote.
                    mask = 0xFF000000;
                    break;
                case DUKPT_KeyVariantType.DATA_ENCRYPTION_REQUEST_OR_BOTHWAYS:

                    // part of the mask for encryption key (request and odd bi-directional key). Mask version 8. See Table 23-5 technote.
                    mask = 0xFF0000;
                    break;
                case DUKPT_KeyVariantType.DATA_ENCRYPTION_RESPONSE:

                    // part of the mask for encryption key (response and even bi-directioinal key). Mask version 9. See Table 23-5 technote.
                    mask = 0xFF00000000;
                    break;
                default:
                    errstr = "Unknown DUKPT variant type";
                    return 6;
            }

            // Both halves and the KSN tail are read as big-endian 64-bit values, so bit operations
            // on the ulongs match the byte order.
            curkeyleft = System.BitConverter.ToUInt64(pLeftILPK, 0);
            curkeyright = System.BitConverter.ToUInt64(pRightILPK, 0);
            curkeyleft = ntohll(curkeyleft);
            curkeyright = ntohll(curkeyright);

            SSC = System.BitConverter.ToUInt64(pIKSN, 0); 
            SSC = ntohll(SSC);

            // j keeps the KSN bits above the counter; skr holds the 21 counter bits. Counter bits
            // are added to j one at a time as the loop handles them.
            j = SSC;
            j &= 0xFFFFFFFFFFE00000;			// j = SSC & ~0x1FFFFF;
            skr = (uint)SSC & 0x1FFFFF;			// skr = SSC & 0x1FFFFF;
            // Starts at bit 20, the top bit of the 21-bit counter, and shifts right until all 21
            // bits have been checked.
            shift_reg = 0x100000;

            // Example: counter 5 (binary 101) gives two steps, first with bit 2 added to j and
            // then with bits 2 and 0. A counter of 0 gives no steps, so the initial key is used
            // directly before the mask.
            do
            {
                if (((shift_reg & skr) > 0))
                {
                    j |= shift_reg;
                    // New right half: DES-encrypt (right XOR j) under the left half, then XOR with
                    // the old right half.
                    k = curkeyright ^ j;

                    ulong res = 0;
                    result = DoSingDesEncryption(curkeyleft, k, ref res);
                    if (result != 0)
                    {
                        errstr = " DoSingDesEncryption for r8a error ";
                        return result;
                    }
                    k = res;
                    k ^= curkeyright;

                    // Now the right key. Swapping things around. We do it now to avoid double swap afterwards.
                    curkeyleft ^= 0xC0C0C0C000000000;
                    curkeyright ^= 0xC0C0C0C000000000;

                    // New left half: the same operation, but with both halves first XORed with
                    // 0xC0C0C0C0 in their top four bytes.
                    l = curkeyright ^ j;

                    ulong res1 = 0;
                    result = DoSingDesEncryption(curkeyleft, l, ref res1);
                    if (result != 0)
                    {
                        errstr = " DoSingDesEncryption for r8b error ";
                        return result;
                    }
                    l = res1;
                    l ^= curkeyright;

                    // k and l were both computed from the halves as they stood before this step;
                    // assigning them only now keeps the two computations independent.
                    curkeyright = k;
                    curkeyleft = l;

                }
                shift_reg >>= 1;
            }
            while ((shift_reg != 0));

            // The mask acts on the low-order bytes of each big-endian half; for example 0xFF flips
            // the last byte of each half.
            curkeyleft ^= mask;
            curkeyright ^= mask;
            int outlen = 0;
            byte[] keyleft = ConvertIntToByteArray(curkeyleft);
            byte[] keyright = ConvertIntToByteArray(curkeyright);

            // The data-encryption variants go one step further: the 16-byte masked key is Triple
            // DES ECB encrypted under itself, and that result is the output.
            if ((eKeyType == DUKPT_KeyVariantType.DATA_ENCRYPTION_REQUEST_OR_BOTHWAYS) ||
                (eKeyType == DUKPT_KeyVariantType.DATA_ENCRYPTION_RESPONSE))
            {
                Buffer.BlockCopy(keyleft, 0, variant_key, 0, 8);
                Buffer.BlockCopy(keyright, 0, variant_key, 8, 8);
                Buffer.BlockCopy(variant_key, 0, variant_key_copy, 0, BLOCK_SIZE_16);
                result = TripleEncryptDataECB(variant_key, variant_key_copy, variant_key_copy.Length, data_key, ref outlen);
                if (result != 0)
                {
                    errstr = " TDES_Encrypt_ECB error ";
                    return -1;
                }

                Buffer.BlockCopy(data_key, 0, pResultKeyLeft, 0, 8);
                Buffer.BlockCopy(data_key, 8, pResultKeyRight, 0, 8);
            }
            else
            {
                Buffer.BlockCopy(keyleft, 0, pResultKeyLeft, 0, 8);
                Buffer.BlockCopy(keyright, 0, pResultKeyRight, 0, 8);
            }
            return result;
        }
        /// <summary>
        /// Shifts a byte array right by one bit from index 0 upward, carrying each byte's low bit
        /// into the top bit of the next; the last byte's low bit is dropped. Example: {0x01, 0x00}
        /// becomes {0x00, 0x80}. Returns -1 if output is shorter than input.
        /// </summary>
        public static int ShiftByteArrayRighOnebit(byte[] input, byte[] output)
        {
            int i;
            byte overflow = 0;
            try
            {
                for (i = 0; i < input.Length; i++)
                {
                    output[i] = (byte)(input[i] >> 1);
                    output[i] |= overflow;
                    if ((input[i] & 0x01) == 0x01)
                    {
                        overflow = 0x80;
                    }
                    else
                    {
                        overflow = 0;
                    }
                }
            }
            catch (Exception)
            {
                return -1;
            }
            return 0;
        }

        /// <summary>
        /// Entry point for DUKPT: validates, derives the initial key from the BDK and KSN, then
        /// derives the current key for eKeyType into the two 8-byte outputs. Return codes:
        /// validateKey's 7 or -1, 2 for a KSN that is not 10 bytes, 3 for a BDK that is not 16
        /// bytes, any code from the derivation steps, or -1 with errstr set on an exception.
        /// </summary>
        public static int DUKPT_DeriveCurrentKey(
            DUKPT_KeyVariantType eKeyType,
            byte[] pKSN,
            byte[] pBDK,
            byte[] pCurKeyLeft,
            byte[] pCurKeyRight,
            ref string errstr)
        {
            byte[] ksn_right = new byte[8];
            byte[] ipek_left_register = new byte[8];
            byte[] ipek_right_register = new byte[8];
            byte[] ipek_keyblock = new byte[BLOCK_SIZE_16];
            int result = 0;

            try
            {
                // Runs before the length checks, so it only passes when pBDK matches the built-in
                // table of its length; a matching 24-byte key then fails the 16-byte check and
                // returns 3.
                result = validateKey(pBDK);
                if (result != 0)
                {
                    errstr = "Unsupported key";
                    return result;
                }
                if (!(pKSN.Length == 10))
                {
                    errstr = "Invalid KSN length";
                    return 2;

                }

                if (!(pBDK.Length == BLOCK_SIZE_16))
                {
                    errstr = "Invalid BDK length";
                    return 3;
                }

                // The initial key must be derived before DeriveCurrentKey, because its two halves
                // are the starting key registers.
                result = DeriveInitialKey(pBDK, pKSN, ipek_keyblock);
                if (result != 0)
                {
                    errstr = "Failed to derive initial key.";
                    return result;
                }

                Buffer.BlockCopy(ipek_keyblock, 0, ipek_left_register, 0, 8);
                Buffer.BlockCopy(ipek_keyblock, 8, ipek_right_register, 0, 8);
                // KSN bytes 2..9 hold the upper KSN bits and the 21-bit counter that
                // DeriveCurrentKey reads.
                Buffer.BlockCopy(pKSN, 2, ksn_right, 0, 8);
                result = DeriveCurrentKey(eKeyType,
                            ksn_right, ipek_left_register, ipek_right_register,
                                pCurKeyLeft, pCurKeyRight, ref errstr);
            }
            catch (Exception ex)
            {
                errstr = ex.Message;
                result = -1;
            }
            return result;
        }
        /// <summary>
        /// Derives the MAC request (or both-ways) key variant; same inputs and return codes as
        /// DUKPT_DeriveCurrentKey.
        /// </summary>
        public static int DUKPT_DeriveCurrentMACReqKey(
            byte[] pKSN,
            byte[] pBDK,
            byte[] pCurKeyLeft,
            byte[] pCurKeyRight,
            ref string errstr)
        {
            int result = 0;
            try
            {
                result = DUKPT_DeriveCurrentKey(DUKPT_KeyVariantType.MAC_REQUEST_OR_BOTHWAYS,
                            pKSN, pBDK, pCurKeyLeft, pCurKeyRight, ref errstr);
            }
            catch (Exception ex)
            {
                errstr = ex.Message;
                result = -1;
            }
            return result;
        }

        /// <summary>
        /// Derives the MAC response key variant; same inputs and return codes as
        /// DUKPT_DeriveCurrentKey.
        /// </summary>
        public static int DUKPT_DeriveCurrentMACResponseKey(
            byte[] pKSN,
            byte[] pBDK,
            byte[] pCurKeyLeft,
            byte[] pCurKeyRight,
            ref string errstr)
        {
            int result = 0;
            try
            {
                result = DUKPT_DeriveCurrentKey(DUKPT_KeyVariantType.MAC_RESPONSE,
                            pKSN, pBDK, pCurKeyLeft, pCurKeyRight, ref errstr);
            }
            catch (Exception ex)
            {
                errstr = ex.Message;
                result = -1;
            }
            return result;
        }

        /// <summary>
        /// Derives the PIN encryption key variant; same inputs and return codes as
        /// DUKPT_DeriveCurrentKey.
        /// </summary>
        public static int DUKPT_DeriveCurrentPINeKey(
            byte[] pKSN,
            byte[] pBDK,
            byte[] pCurKeyLeft,
            byte[] pCurKeyRight,
            ref string errstr)
        {
            int result = 0;
            try
            {
                result = DUKPT_DeriveCurrentKey(DUKPT_KeyVariantType.PIN_ENCRYPTION,
                            pKSN, pBDK, pCurKeyLeft, pCurKeyRight, ref errstr);
            }
            catch (Exception ex)
            {
                errstr = ex.Message;
                result = -1;
            }
            return result;
        }
        /// <summary>
        /// Derives the data-encryption request key, which also gets the extra self-encryption step
        /// in DeriveCurrentKey.
        /// </summary>
        public static int DUKPT_DeriveCurrentDataRequesteKey(
            byte[] pKSN,
            byte[] pBDK,
            byte[] pCurKeyLeft,
            byte[] pCurKeyRight,
            ref string errstr)
        {
            int result = 0;
            try
            {
                result = DUKPT_DeriveCurrentKey(DUKPT_KeyVariantType.DATA_ENCRYPTION_REQUEST_OR_BOTHWAYS,
                            pKSN, pBDK, pCurKeyLeft, pCurKeyRight, ref errstr);
            }
            catch (Exception ex)
            {
                errstr = ex.Message;
                result = -1;
            }
            return result;
        }
        
    }
}
