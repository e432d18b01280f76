/*
 * AES decryption of a Base64 payload into UTF-8 text, plus a Base64 SHA-256 hash that
 * GetLicenseByTPCRN uses as the cloud site key.
 */
using System;
using System.Security.Cryptography;
using System.Text;

namespace PrideTor
{
    public static class TPCrypto
    {
        public static string AesDecryptBase64ToUTF8(string respLoad, string key)
        {
            using (var crypto = new AesManaged())
            {
                crypto.Padding = PaddingMode.PKCS7;
                crypto.Mode = CipherMode.ECB;
                var cipherText = Convert.FromBase64String(respLoad);
                // ECB mode uses no IV, so null is passed. The Base64 key must decode to 16, 24 or
                // 32 bytes, or CreateDecryptor throws.
                var decryptor = crypto.CreateDecryptor(Convert.FromBase64String(key), null);
                return Encoding.UTF8.GetString(decryptor.TransformFinalBlock(cipherText, 0, cipherText.Length));
            }
        }
        public static string GetHashKey(string data)
        {
            using (SHA256 sh256 = SHA256.Create())
            {
                return Convert.ToBase64String(sh256.ComputeHash(Encoding.UTF8.GetBytes(data)));
            }
        }
    }
}
