/*
 * Network helpers: a wininet P/Invoke that reports whether the machine is connected, a classifier
 * that labels an IPv4 string as internal or external, a list of the machine's own IPv4 addresses,
 * and a lookup of the public address scraped from a web page. The methods are independent and
 * share no state.
 */
using System;
using System.Collections.Generic;
using System.Net;
using System.Runtime.InteropServices;
using System.Collections.Specialized;
using System.Net.Sockets;

namespace ZalvaNo.Core.PubTool
{
    /// <summary>
    /// 判断外网网络是否通畅（判断内网ip是否畅通、判断外网ip是否畅通--判断本机内网IP、判断本机外网IP）
    /// </summary>
    public sealed class InternetState
    {
        /// <summary>
        /// windwos 系统函数判断是否连接到网络
        /// </summary>
        /// <param name="connectionDescription"></param>
        /// <param name="reservedValue"></param>
        /// <returns></returns>
        [DllImport("wininet")]
        public extern static bool InternetGetConnectedState(out int connectionDescription, int reservedValue);

        /// <summary>
        /// 区分IP地址是内网ip还是外网ip
        /// </summary>
        /// <param name="sIP"></param>
        /// <returns>1：外网ip；0：内网ip --1：null；-1：N/P</returns>
        public static int IsInternetIP(string sIP)
        {
            // Returns -1 for null or empty input, for a string that does not parse, for a non-IPv4
            // address, and for any exception thrown along the way.
            if (string.IsNullOrEmpty(sIP))
                return -1;
            IPAddress ipAddress = null;
            try
            {
                ipAddress = IPAddress.Parse(sIP);
                if (ipAddress.AddressFamily == AddressFamily.InterNetwork)
                {
                    if (sIP.Substring(0, 3) != "10." && sIP.Substring(0, 7) != "192.168" && sIP.Substring(0, 7) != "172.16.")
                    {
                        // 属于外网ip
                        return 1;
                    }
                    else
                    {
                        // 属于内网ip
                        return 0;
                    }
                }
                else
                {
                    // 不是网络IPV4类型，既：AddressFamily.InterNetwork
                    return -1;
                }
            }
            catch (Exception)
            {
                return -1;
            }
        }

        public static string[] GetLocalIpv4()
        {   //获取本机所有ip。包含内外网的IP
            //初始化IP
            IPAddress[] addressList = Dns.GetHostAddresses(Dns.GetHostName());
            StringCollection ip = new StringCollection();
            foreach (IPAddress add in addressList)
            {
                // Only IPv4 addresses are kept; IPv6 entries of the host are skipped, so the array
                // can be empty.
                if (add.AddressFamily == AddressFamily.InterNetwork)
                    ip.Add(add.ToString());
            }
            string[] IP = new string[ip.Count];
            ip.CopyTo(IP, 0);
            return IP;
        }

        public static string GetWebIP()
        {
            System.Net.WebClient client = new WebClient();
            // Needs outbound HTTP access; a network failure propagates as a WebException because
            // nothing here catches it.
            string html = client.DownloadString("http://ip.qq.com/");    //这里返回的是网页代码，然后写一个正则表达式 取出IP
            System.Text.RegularExpressions.Regex regex = new System.Text.RegularExpressions.Regex(@"((25[0-5]|2[0-4]\d|1\d\d|[1-9]\d|\d)\.){3}(25[0-5]|2[0-4]\d|1\d\d|[1-9]\d|[1-9])");
            System.Text.RegularExpressions.Match mather = regex.Match(html);
            // Takes the first dotted-quad match in the page; when nothing matches, Groups[0].Value
            // is an empty string.
            string ip = mather.Groups[0].Value;
            return ip;
        }

    }
}
