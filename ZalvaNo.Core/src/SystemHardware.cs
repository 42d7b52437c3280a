/*
 * Gathers machine information. The instance method sysid builds a time-and-random identifier: it
 * packs the date and time into hex, appends hex for the seconds and milliseconds and eight hex
 * characters from a new GUID, then re-encodes two slices of that 21-character hex string in base
 * 36. IntToHex, ChangStr, CheckID and HexTo36 are the helpers it uses. The static methods query
 * WMI for CPU, disk, media, adapter and memory details, and GetMobileDec hashes disk models, a
 * serial and CPU IDs to compare against a registry value.
 */
using System;
using System.Text;
using System.Management;
using Microsoft.Win32;
using System.Security.Cryptography;

namespace ZalvaNo.Core
{
    /// <summary>
    /// 机器硬件信息
    /// </summary>
    public sealed class SystemHardware
    {
        public SystemHardware()
        {
        }

        /// <summary>
        /// 获取系统ID
        /// </summary>
        /// <returns></returns>
        public string sysid()
        {
            string sRes;
            string sTemp;
            string sTemp1;
            string sTemp2;
            string strYear = System.DateTime.Now.Year.ToString();
            string strDay = System.DateTime.Now.DayOfYear.ToString();
            string strHour = System.DateTime.Now.Hour.ToString();
            string strMin = System.DateTime.Now.Minute.ToString();
            string strSec = System.DateTime.Now.Second.ToString();
            string strMS = System.DateTime.Now.Millisecond.ToString();
            // A four-digit year keeps only its last two digits, for example "2024" becomes "24".
            if (strYear.Length == 4)
            {
                strYear = strYear.Substring(2, 2);
            }
            Int64 iTemp;
            sRes = "";
            sTemp1 = "";
            // Nine decimal digits: year (2), day of year (3), hour (2) and second (2). For the
            // 45th day, hour 9, second 7 of 2024 this is "240450907".
            sTemp1 += this.ChangStr(true, strYear, "0", 2);
            sTemp1 += this.ChangStr(true, strDay, "0", 3);
            sTemp1 += this.ChangStr(true, strHour, "0", 2);
            sTemp1 += this.ChangStr(true, strSec, "0", 2);
            iTemp = Convert.ToInt64(sTemp1);
            sTemp1 = "";
            // 240450907 becomes "E54FD5B", padded to "0E54FD5B"; the largest possible value,
            // 993662359, still fits in eight hex digits.
            sTemp1 = this.IntToHex(iTemp, 8);
            sTemp = this.ChangStr(true, strSec, "0", 2);
            iTemp = Convert.ToInt64(sTemp);
            // Seconds up to 59 fit in two hex digits and milliseconds up to 999 fit in three, so
            // sTemp1 is now 13 characters long.
            sTemp1 += this.IntToHex(iTemp, 2);
            sTemp1 += this.IntToHex(Convert.ToInt64(strMS), 3);
            sTemp = System.Guid.NewGuid().ToString();
            sTemp2 = sTemp.Substring(0, 8);
            // The first eight characters of a GUID are hex digits, so once upper-cased CheckID
            // keeps them unchanged and sTemp1 ends up 21 characters long.
            sTemp2 = this.CheckID(sTemp2);
            sTemp1 += this.ChangStr(true, sTemp2, "0", 8);
            sTemp = "";
            // Characters 1 to 8, skipping the first, feed a six-character base-36 part; characters
            // 8 to 20 feed the ten-character part, so character 8 is used by both.
            sTemp = sTemp1.Substring(1, 8);
            sRes = this.HexTo36(sTemp, 6);
            sTemp = sTemp1.Substring(8, 13);
            // HexTo36 only pads short results, so an eight-hex slice above 36^6 gives seven
            // characters and the ID is at least 16 characters long.
            sRes += this.HexTo36(sTemp, 10);
            return sRes;
        }

        private string IntToHex(Int64 num, int len)
        {
            const string Hex = "0123456789ABCDEF";
            string retStr;
            int yu = 0;
            retStr = "";
            // Zero or a negative number skips the loop and yields an empty string, which is then
            // padded with zeros up to len.
            for (; num > 0; num /= 16)
            {
                yu = (int)(num % 16);
                retStr = Hex.Substring(yu, 1) + retStr;
            }
            int iTemp = retStr.Length;
            // Results longer than len are returned as they are, not truncated.
            if (iTemp < len)
                retStr = this.ChangStr(true, retStr, "0", len);
            return retStr;
        }
        /// <summary>
        /// 在左边或右边添加字符
        /// </summary>
        /// <param name="bISF"></param>
        /// <param name="strHex"></param>
        /// <param name="subStr"></param>
        /// <returns></returns>
        private string ChangStr(bool bISF, string strHex, string subStr, int len)
        {
            // True,在左边加
            // False,在右边加
            int iCount = len - strHex.Length;
            // When the string is already len or longer, iCount is zero or negative and nothing is
            // added.
            int i;
            for (i = 0; i < iCount; i++)
            {
                if (bISF)
                    strHex = subStr + strHex;
                else
                    strHex = strHex + subStr;
            }
            return strHex;
        }

        private string CheckID(string str)
        {
            string Res = "";
            str = str.ToUpper();
            char c;
            int Len = str.Length;
            for (int i = 0; i < Len; i++)
            {
                c = str[i];
                // Digits and ':' and ';' are kept, as are the letters A to F; any other character
                // is replaced by the hex of its code, for example 'G' becomes "47".
                if ((c >= '0' && c <= ';') || (c >= 'A' && c <= 'F'))
                {
                    Res = Res + c;
                }
                else
                    Res = Res + this.IntToHex((Int16)c, 0);
            }
            // Replacements can lengthen the result, so it is cut back to the first eight
            // characters.
            if (Res.Length > 8)
                Res = Res.Substring(0, 8);
            return Res;
        }

        private string HexTo36(string strHex, int len)
        {
            string strRes;
            const string sTemple = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ";
            strRes = "";
            int yu = 0;
            Int64 num = 0;
            Int64 iTemp = 1;
            strHex = strHex.ToUpper();
            int Len;
            Len = strHex.Length;
            while (Len > 0)
            {
                char cTemp = strHex[Len - 1];
                // Digits are read from the right with a running power of 16, so "1F" gives 15 +
                // 1*16 = 31. Changing iTemp on the last digit has no effect because the loop then
                // ends.
                num = num + (sTemple.IndexOf(cTemp) * iTemp);
                if (Len == 1)
                    iTemp = 16;
                else
                    iTemp = iTemp * 16;
                Len--;
            }
            strRes = "";
            // Thirteen hex digits need at most 52 bits, so num fits in Int64. An input worth zero
            // gives an empty string before padding.
            for (; num > 0; num /= 36)
            {
                yu = (int)(num % 36);
                strRes = sTemple.Substring(yu, 1) + strRes;
            }
            Len = strRes.Length;
            if (Len < len)
            {
                strRes = this.ChangStr(true, strRes, "0", len);
            }
            return strRes;
        }


        #region 获取硬件信息
        /// <summary>
        /// CpuID
        /// </summary>
        /// <returns></returns>
        public static string GetCpuID()
        {
            string cpuInfo = string.Empty;
            ManagementObjectCollection moc;
            try
            {
                ManagementClass cimobject = new ManagementClass("win32_processor");
                moc = cimobject.GetInstances();
            }
            catch (NotImplementedException)
            {
                // If WMI throws NotImplementedException, the value comes from
                // HardwareWithoutWmi.GetCpuID instead.
                return PubTool.HardwareWithoutWmi.GetCpuID();
            }
            foreach (ManagementObject mo in moc)
            {
                // Processor IDs of all processors are joined with no separator.
                cpuInfo += mo["processorid"].ToString();
            }
            return cpuInfo;
        }

        /// <summary>
        /// 物理介质序列号
        /// </summary>
        /// <returns></returns>
        public static string GetBoardID()
        {
            string HDInfo = string.Empty;
            ManagementObjectSearcher searcher = new ManagementObjectSearcher("SELECT * FROM Win32_PhysicalMedia");
            foreach (ManagementObject share in searcher.Get())
            {
                // Serial numbers are trimmed and joined with no separator.
                HDInfo += share["SerialNumber"].ToString().Trim();
            }
            return HDInfo;
        }

        /// <summary>
        /// 硬盘号
        /// </summary>
        /// <returns></returns>
        public static string GetHardwareID()
        {
            string HDInfo = string.Empty;
            ManagementClass cimobject = new ManagementClass("Win32_DiskDrive");
            ManagementObjectCollection moc = cimobject.GetInstances();
            foreach (ManagementObject mo in moc)
            {
                // Drive model strings are joined with no separator; GetMobileDec hashes this
                // value.
                HDInfo += mo.Properties["Model"].Value.ToString();
            }
            return HDInfo;
        }

        /// <summary>
        /// Mac网卡地址
        /// </summary>
        /// <returns></returns>
        public static string GetNetworkMac()
        {
            string HDInfo = string.Empty;
            ManagementClass mc = new ManagementClass("Win32_NetworkAdapterConfiguration");
            ManagementObjectCollection moc = mc.GetInstances();
            foreach (ManagementObject mo in moc)
            {
                // Only adapters with IP enabled add their MAC address, joined with no separator.
                if ((bool)mo["IPEnabled"] == true)
                    HDInfo += mo["MacAddress"].ToString();
                mo.Dispose();
            }
            return HDInfo;
        }

        /// <summary>
        /// Mac网卡地址
        /// </summary>
        /// <returns></returns>
        public static string GetFirstNetworkMac()
        {
            ManagementObjectCollection moc;
            try
            {
                ManagementClass mc = new ManagementClass("Win32_NetworkAdapterConfiguration");
                moc = mc.GetInstances();
            }
            catch (NotImplementedException)
            {
                // Same fallback as GetCpuID when WMI throws NotImplementedException.
                return PubTool.HardwareWithoutWmi.GetFirstNetworkMac();
            }
            foreach (ManagementObject mo in moc)
            {
                if ((bool)mo["IPEnabled"] == true)
                {
                    string u = mo["MacAddress"].ToString();
                    mo.Dispose();
                    // Returns the MAC of the first IP-enabled adapter in enumeration order; with
                    // none, the result is an empty string.
                    return u;
                }
                mo.Dispose();
            }
            return string.Empty;
        }

        /// <summary>
        /// 内存容量
        /// </summary>
        /// <returns></returns>
        public static string GetRomID()
        {
            string HDInfo = string.Empty;
            ManagementClass cimobject = new ManagementClass("Win32_OperatingSystem");
            ManagementObjectCollection moc = cimobject.GetInstances();
            foreach (ManagementObject mo in moc)
            {
                // TotalVisibleMemorySize is the visible physical memory in kilobytes, not a
                // storage identifier.
                if (mo.Properties["TotalVisibleMemorySize"].Value != null)
                {
                    HDInfo += mo.Properties["TotalVisibleMemorySize"].Value.ToString();
                }
            }
            return HDInfo;
        }   

        /// <summary>
        ///  判断该程序是否已授权使用
        /// </summary>
        /// <param name="SoftwareSN">产品注册码</param>
        /// <returns>是否授权，布尔类型</returns>
        public static bool GetMobileDec(string SoftwareSN)
        {
            string HardID = GetHardwareID();
            string CpuID = GetCpuID();

            MD5CryptoServiceProvider md5 = new MD5CryptoServiceProvider();
            // The hashed input is the drive models, then the serial, then the CPU IDs, so changing
            // a disk or a CPU changes the expected value.
            byte[] hexdata = md5.ComputeHash(Encoding.UTF8.GetBytes(HardID + SoftwareSN + CpuID));
            string EncyStr = Convert.ToBase64String(hexdata);

            // The expected value is read from a subkey of HKEY_LOCAL_MACHINE\SOFTWARE, named by
            // the serial itself.
            RegistryKey local = Registry.LocalMachine;
            RegistryKey software = local.OpenSubKey("SOFTWARE");
            bool retStr = false;
            try
            {
                RegistryKey RegKey = software.OpenSubKey("PKPM");
                if (RegKey != null)
                {
                    // A missing value, a mismatch or any exception leaves the result false; a
                    // missing subkey is also false.
                    string RegValue = RegKey.GetValue(SoftwareSN).ToString();
                    if (EncyStr == RegValue)
                    {
                        retStr = true;
                    }
                }
            }
            catch (Exception)
            {
            }
            return retStr;
        }
        #endregion
    }
}
