using System;
using System.IO;
using System.Security.Cryptography;
using System.Text;

namespace DESFile
{
    /// <summary>
    /// Encrypts and decrypts a whole file with DES; the 8-byte key and IV are taken from the
    /// MD5 hash of the password.
    /// </summary>
    public static class DESFileClass
    {
        private static DESCryptoServiceProvider Create(string password)
        {
            byte[] hash;
            using (MD5 md5 = MD5.Create())
                hash = md5.ComputeHash(Encoding.UTF8.GetBytes(password ?? string.Empty));
            DESCryptoServiceProvider des = new DESCryptoServiceProvider();
            des.Key = hash.Take(0, 8);
            des.IV = hash.Take(8, 8);
            return des;
        }

        private static byte[] Take(this byte[] a, int start, int count)
        {
            byte[] r = new byte[count];
            Array.Copy(a, start, r, 0, count);
            return r;
        }

        public static void EncryptFile(string inFile, string outFile, string password)
        {
            using (DESCryptoServiceProvider des = Create(password))
                Transform(inFile, outFile, des.CreateEncryptor());
        }

        public static void DecryptFile(string inFile, string outFile, string password)
        {
            try
            {
                using (DESCryptoServiceProvider des = Create(password))
                    Transform(inFile, outFile, des.CreateDecryptor());
            }
            catch (CryptographicException ex)
            {
                if (File.Exists(outFile)) File.Delete(outFile);
                throw new CryptoHelpException(ex.Message);
            }
        }

        private static void Transform(string inFile, string outFile, ICryptoTransform transform)
        {
            using (FileStream fin = new FileStream(inFile, FileMode.Open, FileAccess.Read))
            using (FileStream fout = new FileStream(outFile, FileMode.Create, FileAccess.Write))
            using (CryptoStream cs = new CryptoStream(fout, transform, CryptoStreamMode.Write))
                fin.CopyTo(cs);
        }
    }
}
