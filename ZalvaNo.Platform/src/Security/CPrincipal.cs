using System;
using System.Collections.Specialized;
using System.Security.Principal;
using WCFNet;
using ZalvaNo.Core;

namespace ZalvaNo.Platform.Security
{
    /// <summary>
    /// 登录主体: signs in at the sign-in server and puts the answered identity into
    /// ApplicationContext.User, authenticated or not (then with the server's reason).
    /// </summary>
    [Serializable]
    public class CPrincipal : IPrincipal
    {
        private readonly CIdentity _Identity;

        protected CPrincipal(CIdentity identity) { _Identity = identity; }

        public IIdentity Identity { get { return _Identity; } }
        public bool IsInRole(string role) { return false; }

        /// <summary>Signs in without a machine or key.</summary>
        public static bool Login(string loginId, string password, string url)
        {
            return Login(loginId, password, string.Empty, 0, string.Empty, 0, url);
        }

        /// <summary>Signs in from this machine (its MAC address) for a software number.</summary>
        public static bool Login(string loginId, string password, string mac, int dogType, int softwareType, string url)
        {
            return Login(loginId, password, mac, dogType, string.Empty, softwareType, url);
        }

        /// <summary>
        /// Signs in at the server at url. Returns whether the server accepted the login; the
        /// identity (with the reason of a refusal) is in ApplicationContext.User either way. A
        /// server that cannot be reached throws CommunicationException.
        /// </summary>
        public static bool Login(string loginId, string password, string mac, int dogType, string subSoftVersion, int softwareType, string url)
        {
            SetAddress(url);
            CIdentity identity = CIdentity.GetIdentity(loginId, password, mac, dogType, subSoftVersion, softwareType);
            ApplicationContext.User = new CPrincipal(identity);
            return identity.IsAuthenticated;
        }

        /// <summary>Signs out here and at the server; the user is then not authenticated.</summary>
        public static void Logout()
        {
            CIdentity identity = ApplicationContext.User.Identity as CIdentity;
            if (identity != null && identity.IsAuthenticated)
            {
                CIdentity.RemoveUser(identity.LoginId);
                NameValueCollection form = new NameValueCollection();
                form["LoginId"] = identity.LoginId;
                try
                {
                    CIdentity.Post("Logout", form);
                }
                catch (System.ServiceModel.CommunicationException)
                {
                    // The server forgets an unreachable session by itself.
                }
            }
            ApplicationContext.User = new CPrincipal(CIdentity.UnauthenticatedIdentity(string.Empty));
        }

        /// <summary>
        /// Asks the server whether its network licence key grants this software number. Only the
        /// key's answer counts.
        /// </summary>
        public static bool CheckNetworkDog(int softwareType, string mac)
        {
            NameValueCollection form = new NameValueCollection();
            form["SoftwareType"] = softwareType.ToString();
            form["MacAddress"] = mac ?? string.Empty;
            return CIdentity.Post("CheckNetworkDog", form).GetAttribute("Granted") == "true";
        }

        /// <summary>Points the data portal at the business service under the server address.</summary>
        private static void SetAddress(string url)
        {
            if (string.IsNullOrEmpty(url)) return;
            string baseAddress = url.Trim();
            if (baseAddress.IndexOf("://") < 1) baseAddress = "http://" + baseAddress;
            baseAddress = baseAddress.TrimEnd('/');
            DataPortal.Address = string.Format("{0}/{1}/", baseAddress, ChanelFactory.BizWCFServiceName);
            DataPortal.TFileAddress = string.Format("{0}/{1}/", baseAddress, ChanelFactory.BizFileWCFName);
        }
    }
}
