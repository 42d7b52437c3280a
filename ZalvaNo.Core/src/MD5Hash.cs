/*
 * Computes a file's MD5 hash as 32 uppercase hex characters, with the dashes removed from
 * BitConverter output. A missing file returns null. Any exception returns the exception's text
 * instead of a hash, so callers see a non-hash string rather than an exception. The finally block
 * closes the stream on every path.
 */
using System;
using System.IO;
using System.Security.Cryptography;

namespace ZalvaNo.Core
{
    /// <summary>
    /// 实现MD5校验
    /// </summary>
    public sealed class MD5Hash
    {
        /// <summary>
        /// 根据文件路径创建md5码
        /// </summary>
        /// <param name="path"></param>
        /// <returns></returns>
        public static string MD5_hash(string path)
        {
            FileStream file = null;
            try
            {
                if (!File.Exists(path))
                    return null;

                file = new FileStream(path, FileMode.Open, FileAccess.Read, FileShare.Read);
                MD5CryptoServiceProvider md5 = new MD5CryptoServiceProvider();
                Byte[] HashBytes = md5.ComputeHash(file);
                string retVal = System.BitConverter.ToString(HashBytes);
                retVal = retVal.Replace("-", "");
                return retVal;
            }
            catch (Exception msg)
            {
                return msg.ToString();
            }
            finally
            {
                if (file != null)
                    file.Close();
            }
        }
    }
}
