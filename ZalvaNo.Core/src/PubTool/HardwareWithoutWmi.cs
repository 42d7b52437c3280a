using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;

namespace ZalvaNo.Core.PubTool
{
    /// <summary>
    /// The processor and network adapter identity where WMI is not available (Mono): read from
    /// /proc/cpuinfo and from the network interfaces, in the forms WMI gives them.
    /// </summary>
    internal static class HardwareWithoutWmi
    {
        private static readonly string[] CpuKeys = { "vendor_id", "cpu family", "model", "stepping",
            "CPU implementer", "CPU architecture", "CPU variant", "CPU part", "CPU revision" };

        /// <summary>The identifying fields of each processor in /proc/cpuinfo, joined; empty when there is none.</summary>
        public static string GetCpuID()
        {
            if (!File.Exists("/proc/cpuinfo")) return string.Empty;
            List<string> parts = new List<string>();
            foreach (string line in File.ReadAllLines("/proc/cpuinfo"))
            {
                int colon = line.IndexOf(':');
                if (colon < 0) continue;
                string key = line.Substring(0, colon).Trim();
                if (CpuKeys.Contains(key)) parts.Add(line.Substring(colon + 1).Trim());
            }
            return string.Join("", parts.ToArray());
        }

        /// <summary>MAC address (00:11:22:33:44:55) of the first working adapter with an IP address, or empty.</summary>
        public static string GetFirstNetworkMac()
        {
            foreach (NetworkInterface ni in NetworkInterface.GetAllNetworkInterfaces())
            {
                if (ni.NetworkInterfaceType == NetworkInterfaceType.Loopback || ni.OperationalStatus != OperationalStatus.Up) continue;
                byte[] mac = ni.GetPhysicalAddress().GetAddressBytes();
                if (mac.Length == 0 || ni.GetIPProperties().UnicastAddresses.Count == 0) continue;
                return string.Join(":", mac.Select(b => b.ToString("X2")).ToArray());
            }
            return string.Empty;
        }
    }
}
