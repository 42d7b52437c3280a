/*
 * Provides static helpers for login-related string handling: an MD5 digest in Base64, DES
 * encryption and decryption keyed by an optional username, splitting out marked plain sections
 * before encryption, and entity escaping. EncryptStr and DecryptStr both build their key through
 * GetKey, so text decrypts only with the same username it was encrypted with. Get_EncryptStr uses
 * GetSubStr to lift [UNCRYPT] sections out of the input, encrypts the rest and appends those
 * sections unencrypted. DecryptStr and Get_EncryptStr pass their results through HtmlTransForXML,
 * which turns entities back into characters.
 */
using System;
using System.Security.Cryptography;
using System.IO;
using System.Text;
using System.Linq;

namespace ZalvaNo.Platform
{
    /// <summary>
    /// 本类实现用户登录系统时用户加密功能
    /// </summary>
    public sealed class Crypt
    {
        /// <summary>
        /// Every member is static, so an instance carries no state.
        /// </summary>
        public Crypt()
        {
           
        }

        /// <summary>
        /// 字符串md5加密
        /// </summary>
        /// <param name="str"></param>
        /// <returns></returns>
        public static string CryptStr(string str)
        {
            MD5CryptoServiceProvider md5CSP = new MD5CryptoServiceProvider();
            // Encoding.GetBytes throws ArgumentNullException on a null str; an empty string still
            // hashes.
            byte[] oByte = md5CSP.ComputeHash(Encoding.UTF8.GetBytes(str));
            // MD5 yields 16 bytes, so the Base64 result is always 24 characters ending in "==".
            return Convert.ToBase64String(oByte);
        }


        /// <summary>
        /// 本方法对字符串进行加密，参数为首先被加密的字符串
        /// </summary>
        /// <param name="strText" type="string">
        ///     <para>
        ///         待加密的字符串
        ///     </para>
        /// </param>
        /// <returns>
        /// 返回String类型的值，为加密过的字符串
        /// </returns>
        public static string EncryptStr(string strText, string username = "")
        {
            // Null or empty input returns an empty string before any key is built.
            if (string.IsNullOrEmpty(strText)) return string.Empty;

            byte[] _key = null;
            byte[] _vector = { 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00 };
            MemoryStream memStream = null;
            CryptoStream cryptoStream = null;
            string key = "";
            try
            {
                key = GetKey(username);
                // Only the first 8 UTF-8 bytes become the DES key, so usernames whose first 8
                // bytes agree give the same key.
                _key = Encoding.UTF8.GetBytes(key).Take(8).ToArray();
                DESCryptoServiceProvider desCryptoServiceProvider = new DESCryptoServiceProvider();

                byte[] output = Encoding.UTF8.GetBytes(strText);

                memStream = new MemoryStream();

                cryptoStream = new CryptoStream(memStream, desCryptoServiceProvider.CreateEncryptor(_key, _vector), CryptoStreamMode.Write);

                cryptoStream.Write(output, 0, output.Length);

                // FlushFinalBlock pads and writes the last block; without it memStream would lack
                // the final block.
                cryptoStream.FlushFinalBlock();

                // Base64 never produces 'ü', so DecryptStr can turn every 'ü' back into '+'
                // exactly.
                return Convert.ToBase64String(memStream.ToArray()).Replace("+", "ü");
            }
            catch 
            {
                // Any failure, including GetKey throwing on a long username, becomes this generic
                // exception with no inner exception attached.
                throw new Exception("Can not finish EncryptStr");
            }

        }

        /// <summary>
        /// 本方法对字符串进行解密，参数为首先被解密的字符串
        /// </summary>
        /// <param name="strText" type="string">
        ///     <para>
        ///         待解密的字符串
        ///     </para>
        /// </param>
        /// <returns>
        /// 返回String类型的值，为解密过的字符串
        /// </returns>
        public static string DecryptStr(string strText, string username = "",string parasrc = "")
        {
            if (string.IsNullOrEmpty(strText)) return string.Empty;
            
            byte[] _key = null;
            byte[] _vector = { 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00, 0x00 };
            byte[] input = new byte[strText.Length];

            string key = "";
            string res = "";
            try
            {
                // The key must be derived from the same username that EncryptStr used.
                key = GetKey(username);
                _key = Encoding.UTF8.GetBytes(key).Take(8).ToArray();
                DESCryptoServiceProvider desCryptoServiceProvider = new DESCryptoServiceProvider();

                // Restores the '+' characters that EncryptStr replaced before decoding.
                input = Convert.FromBase64String(strText.Replace("ü", "+"));

                MemoryStream memStream = new MemoryStream();

                CryptoStream cryptoStream = new CryptoStream(memStream, desCryptoServiceProvider.CreateDecryptor(_key, _vector), CryptoStreamMode.Write);

                cryptoStream.Write(input, 0, input.Length);
                
                // With a wrong key the padding check usually fails here, which ends in the catch
                // and an empty result.
                cryptoStream.FlushFinalBlock();

                Encoding chr = new UTF8Encoding();

                res = chr.GetString(memStream.ToArray());
                // Without parasrc the decrypted text is returned after entity unescaping.
                if (string.IsNullOrEmpty(parasrc)) return HtmlTransForXML(res);
                // The raw decrypted text must equal the trimmed parasrc; any difference returns an
                // empty string.
                if (res != parasrc.Trim())
                    return "";
                else return HtmlTransForXML(res);
            }
            catch
            {
                // Every failure yields "", so callers cannot tell a failure from empty plaintext.
                return "";
            }
        }

        //生成加密的key
        private static string GetKey(string username)
        {
            string key = "CRYPT_KEY_PLACEHOLDER_0000000000";
            if(!string.IsNullOrEmpty(username))
                key = username + key.Substring(username.Length,key.Length - username.Length);
            return key;
        }

        /// <summary>
        /// 本方法对字符串进行加密，参数为首先被加密的字符串
        /// </summary>
        /// <param name="cryptStr" type="string">
        ///     <para>
        ///         待加密的字符串
        ///     </para>
        /// </param>
        /// <param name="cryptKey" type="string">
        ///     <para>
        ///         加密的密钥
        ///     </para>
        /// </param>
        /// <returns>
        /// 返回String类型的值，为加密过的字符串
        /// </returns>
        public static string Get_EncryptStr(string cryptStr, string cryptKey)
        {
            string decStr = "";
            string sQuote = cryptStr;
            string tempstr = "";
            // Each pass removes one [UNCRYPT]…[/UNCRYPT] section from sQuote; a section with no
            // closing marker makes GetSubStr throw.
            while (sQuote.IndexOf("[UNCRYPT]") != -1)
            {
                tempstr = GetSubStr(sQuote, "[UNCRYPT]", "[/UNCRYPT]", out sQuote);
                // One leading and one trailing '&' are dropped so that joining with "&" does not
                // double them.
                if (tempstr.StartsWith("&"))
                {
                    tempstr = tempstr.Remove(0, 1);
                }
                if (tempstr.EndsWith("&"))
                {
                    tempstr = tempstr.Remove(tempstr.Length - 1, 1);
                }

                decStr = decStr + "&" + tempstr;
            }
            // Example: "a=1&[UNCRYPT]&b=2[/UNCRYPT]" leaves sQuote "a=1&" and decStr "&b=2",
            // giving EncryptStr("a=1&", cryptKey) + "&b=2". cryptKey acts as the username, so
            // decryption needs the same value.
            return HtmlTransForXML(EncryptStr(sQuote, cryptKey) + decStr);
        }

        /// <summary>
        /// 本方法用于实现截取中间字符串并且去掉剩余部分字符串
        /// </summary>
        /// <param name="originalStr" type="string">
        /// 原字符串
        /// </param>
        /// <param name="startStr" type="string">
        /// 起始标识字符串
        /// </param>
        /// <param name="endStr" type="string">
        /// 结束标识字符串
        /// </param>
        /// <param name="returnStr" type="string">
        ///     <para>
        ///         截取之后剩余的字符串
        ///     </para>
        /// </param>
        /// <returns>
        /// 返回截取的中间字符串
        /// 并输出截取之后剩余的字符串
        /// </returns>
        public static string GetSubStr(string originalStr, string startStr, string endStr, out string returnStr)
        {
            string tempStr = "";
            // Both markers are found by their first occurrence from the start of the string.
            int startIndex = originalStr.IndexOf(startStr);
            int endIndex = originalStr.IndexOf(endStr);

            if (endIndex - startIndex < 0)
            {
                // The out parameter must be assigned before throwing.
                returnStr = "";
                throw new ArgumentException("第一个标识符在第二个标识之后，无法截取中间的字符串！");
            }
            else
            {
                tempStr = originalStr.Substring(startIndex + startStr.Length, endIndex - startIndex - startStr.Length);
                // Example: ("x[a]yz[/a]", "[a]", "[/a]") gives start 1 and end 6, returns
                // Substring(4, 2) = "yz", and outputs Remove(1, 9) = "x".
                returnStr = originalStr.Remove(startIndex, endIndex - startIndex + endStr.Length);
            }
            return tempStr;
        }

        /// <summary>
        /// 本方法用于实现截取中间字符串，不改变原字符串
        /// </summary>
        /// <param name="originalStr" type="string">
        /// 原字符串
        /// </param>
        /// <param name="startStr" type="string">
        /// 起始标识字符串
        /// </param>
        /// <param name="endStr" type="string">
        /// 结束标识字符串
        /// </param>
        /// <returns>
        /// 返回截取的中间字符串
        /// </returns>
        public static string GetSubStr(string originalStr, string startStr, string endStr)
        {
            string tempStr = "";
            int startIndex = originalStr.IndexOf(startStr);
            int endIndex = originalStr.IndexOf(endStr);

            // Unlike the overload above, an equal difference also throws, which includes both
            // markers being absent (both indices -1).
            if (endIndex - startIndex > 0)
            {
                tempStr = originalStr.Substring(startIndex + startStr.Length, endIndex - startIndex - startStr.Length);
            }
            else
            {
                throw new ArgumentException("第一个标识符在第二个标识之后，无法截取中间的字符串！");
            }
            return tempStr;
        }

        /// <summary>
        /// 本方法用于实现将XML字符串转化为Html字符串
        /// </summary>	
        /// <param name="p_sStr" type="string">XML字符串</param>
        /// <returns>返回Html字符串</returns>
        public static string XMLTransForHtml(string p_sStr)
        {
            // The ampersand is replaced first so that the entities added by the later replacements
            // are not escaped again.
            string returnStr = p_sStr;
            //将字符串转换成html语言
            returnStr = returnStr.Replace("&", "&amp;");
            returnStr = returnStr.Replace("<", "&lt;");
            returnStr = returnStr.Replace(">", "&gt;");
            // Only a pair of consecutive double quotes becomes &quot;; a single double quote is
            // left as is.
            returnStr = returnStr.Replace("\"\"", "&quot;");
            returnStr = returnStr.Replace("'", "&apos;");
            return returnStr;
        }
        /// <summary>
        /// 本方法用于实现将Html字符串转化为XML字符串
        /// </summary>
        /// <param name="p_sStr" type="string">Html字符串</param>
        /// <returns>返回XML字符串</returns>
        public static string HtmlTransForXML(string p_sStr)
        {
            string returnStr = p_sStr;
            // Because &amp; is decoded first, text such as "&amp;lt;" becomes "&lt;" and then "<".
            returnStr = returnStr.Replace("&amp;", "&");
            returnStr = returnStr.Replace("&lt;", "<");
            returnStr = returnStr.Replace("&gt;", ">");
            // &quot; becomes two double quotes, matching the pair that XMLTransForHtml replaces.
            returnStr = returnStr.Replace("&quot;", "\"\"");
            returnStr = returnStr.Replace("&apos;", "'");
            returnStr = returnStr.Replace("&nbsp;;", " ");
            return returnStr;
        }
    }
}
