using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Linq;
using System.Data;
using System.Data.Common;
using System.IO;
using System.Net;
using System.Security.Principal;
using System.ServiceModel;
using System.Text;
using System.Xml;
using Microsoft.Practices.EnterpriseLibrary.Data;
using WCFNet;
using WCFNet.Data;
using Database = Microsoft.Practices.EnterpriseLibrary.Data.Database;

namespace ZalvaNo.Platform.Security
{
    /// <summary>
    /// 登录身份: the identity the sign-in server answers for a login name and password, with the
    /// reason when it refuses. The static members keep this process's table of signed-in users
    /// and the rights read from the licence key and the database.
    /// </summary>
    [Serializable]
    public class CIdentity : ReadOnlyBase<CIdentity>, IIdentity
    {
        #region 身份
        private bool _IsAuthenticated;
        private string _Id = string.Empty;
        private string _LoginId = string.Empty;
        private string _Name = string.Empty;
        private string _Password = string.Empty;
        private string _MacAddress = string.Empty;
        private int _ISoftwareType;
        private bool _TestAccount;
        private DateTime _CheckTime;
        private string _UnAuthenticatedReson = string.Empty;
        private string _SoftwareList = string.Empty;
        private int _IsLock;
        private int _MultiLogin;
        private SmartDate? _ValidateDay;
        private double _AccountLeftSecond;
        private int _AccountLeftConnect;

        protected CIdentity() { }

        public string AuthenticationType { get { return "CIdentity"; } }
        public bool IsAuthenticated { get { return _IsAuthenticated; } }
        /// <summary>Real name of the user.</summary>
        public string Name { get { return _Name; } }
        /// <summary>Employee id of the user.</summary>
        public string Id { get { return _Id; } }
        /// <summary>Login name.</summary>
        public string LoginId { get { return _LoginId; } }
        /// <summary>Password the user signed in with (the lock screen compares it).</summary>
        public string Password { get { return _Password; } }
        public string MacAddress { get { return _MacAddress; } }
        /// <summary>Software (key) number the login was made for.</summary>
        public int ISoftwareType { get { return _ISoftwareType; } }
        /// <summary>试用帐户: the account is a trial account.</summary>
        public bool TestAccount { get { return _TestAccount; } }
        /// <summary>Server time of the successful login.</summary>
        public DateTime CheckTime { get { return _CheckTime; } }
        /// <summary>Why the server refused the login.</summary>
        public string UnAuthenticatedReson { get { return _UnAuthenticatedReson; } }
        public string SoftwareList { get { return _SoftwareList; } }
        #endregion

        #region 登录
        /// <summary>What a login sends to the server.</summary>
        [Serializable]
        protected class LoginCriteria
        {
            public string LoginId;
            public string Password;
            public string MacAddress;
            public int DogType;
            public string SubSoftVersion;
            public int SoftwareType;
        }

        /// <summary>An identity that is not signed in, with the reason given.</summary>
        internal static CIdentity UnauthenticatedIdentity(string reason)
        {
            CIdentity id = new CIdentity();
            id._UnAuthenticatedReson = reason ?? string.Empty;
            return id;
        }

        /// <summary>Asks the sign-in server at DataPortal.Address for the identity of this login.</summary>
        internal static CIdentity GetIdentity(string loginId, string password, string mac, int dogType, string subSoftVersion, int softwareType)
        {
            return DataPortal.Fetch<CIdentity>(new LoginCriteria
            {
                LoginId = loginId,
                Password = password,
                MacAddress = mac ?? string.Empty,
                DogType = dogType,
                SubSoftVersion = subSoftVersion ?? string.Empty,
                SoftwareType = softwareType
            });
        }

        private void DataPortal_Fetch(LoginCriteria criteria)
        {
            NameValueCollection form = new NameValueCollection();
            form["LoginId"] = criteria.LoginId ?? string.Empty;
            form["Password"] = criteria.Password ?? string.Empty;
            form["MacAddress"] = criteria.MacAddress;
            form["DogType"] = criteria.DogType.ToString();
            form["SubSoftVersion"] = criteria.SubSoftVersion;
            form["SoftwareType"] = criteria.SoftwareType.ToString();
            XmlElement answer = Post("Login", form);

            _LoginId = criteria.LoginId ?? string.Empty;
            _MacAddress = criteria.MacAddress;
            _ISoftwareType = criteria.SoftwareType;
            _IsAuthenticated = answer.GetAttribute("IsAuthenticated") == "true";
            _UnAuthenticatedReson = answer.GetAttribute("Reason");
            if (!_IsAuthenticated) return;
            _Password = criteria.Password ?? string.Empty;
            _Id = answer.GetAttribute("Id");
            _Name = answer.GetAttribute("Name");
            _TestAccount = answer.GetAttribute("TestAccount") == "true";
            _SoftwareList = answer.GetAttribute("SoftwareList");
            _CheckTime = XmlConvert.ToDateTime(answer.GetAttribute("CheckTime"), XmlDateTimeSerializationMode.Local);
            _AccountLeftSecond = ToDouble(answer.GetAttribute("AccountLeftSecond"));
            _AccountLeftConnect = (int)ToDouble(answer.GetAttribute("AccountLeftConnect"));
            lock (UserTable) UserTable[_LoginId] = this;
        }

        private static double ToDouble(string s)
        {
            double d;
            return double.TryParse(s, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out d) ? d : 0;
        }

        /// <summary>
        /// Posts a form to the service at DataPortal.Address and returns the root element of its
        /// XML answer. A server that cannot be reached gives a CommunicationException, as a WCF
        /// channel does.
        /// </summary>
        internal static XmlElement Post(string operation, NameValueCollection form)
        {
            if (string.IsNullOrEmpty(DataPortal.Address))
                throw new CommunicationException("The server address is not set");
            byte[] reply;
            try
            {
                using (WebClient client = new WebClient())
                {
                    client.Encoding = Encoding.UTF8;
                    reply = client.UploadValues(DataPortal.Address + operation, "POST", form);
                }
            }
            catch (WebException ex)
            {
                throw new CommunicationException(ex.Message, ex);
            }
            XmlDocument doc = new XmlDocument();
            try
            {
                using (MemoryStream ms = new MemoryStream(reply))
                    doc.Load(ms);
            }
            catch (XmlException ex)
            {
                throw new CommunicationException("The server's answer is not understood", ex);
            }
            return doc.DocumentElement;
        }

        /// <summary>找回密码: the password the server sends back for this login name, or empty.</summary>
        public static string FindPassword(string loginName)
        {
            NameValueCollection form = new NameValueCollection();
            form["LoginId"] = loginName ?? string.Empty;
            return Post("FindPassword", form).GetAttribute("Password");
        }
        #endregion

        #region 已登录用户表
        private static readonly Hashtable UserTable = new Hashtable();

        /// <summary>Signed-in users of this process, by login name.</summary>
        public static Hashtable GetUserList()
        {
            lock (UserTable) return (Hashtable)UserTable.Clone();
        }

        internal static void RemoveUser(string loginId)
        {
            lock (UserTable) UserTable.Remove(loginId ?? string.Empty);
        }

        private static CIdentity FindUser(string loginOrId)
        {
            lock (UserTable)
            {
                foreach (CIdentity c in UserTable.Values)
                    if (c._LoginId == loginOrId || c._Id == loginOrId) return c;
            }
            return null;
        }

        /// <summary>Seconds left on the user's account, as the server gave them at login; 0 when unknown.</summary>
        public static double GetAccountLeftSecond(string userId)
        {
            CIdentity c = FindUser(userId);
            return c == null ? 0 : c._AccountLeftSecond;
        }

        /// <summary>Connections left on the user's account, as the server gave them at login; 0 when unknown.</summary>
        public static int GetAccountLeftConnect(string userId)
        {
            CIdentity c = FindUser(userId);
            return c == null ? 0 : c._AccountLeftConnect;
        }

        /// <summary>Takes an edited user's lock, trial, multi-login, software and validity into the table.</summary>
        public static void RefreshUserTable(string loginName, int isLock, bool testAccount, int multiLogin, string softwareList, SmartDate? validateDay)
        {
            CIdentity c = FindUser(loginName);
            if (c == null) return;
            c._IsLock = isLock;
            c._TestAccount = testAccount;
            c._MultiLogin = multiLogin;
            c._SoftwareList = softwareList ?? string.Empty;
            c._ValidateDay = validateDay;
        }

        /// <summary>Reads again, for each signed-in user, the software granted to him (T_E_Sys_UserSoftlist).</summary>
        public static void RefreshVipUserTable()
        {
            List<CIdentity> users;
            lock (UserTable) users = new List<CIdentity>(UserTable.Values.Cast<CIdentity>());
            if (users.Count == 0) return;
            Database db = DatabaseFactory.CreateDatabase("DBConnect");
            foreach (CIdentity c in users)
            {
                DbCommand cmd = db.GetSqlStringCommand("SELECT T_Software FROM T_E_Sys_UserSoftlist WHERE T_UserID=@UserID");
                db.AddInParameter(cmd, "@UserID", DbType.String, c._Id);
                List<string> soft = new List<string>();
                using (SafeDataReader dr = new SafeDataReader(db.ExecuteReader(cmd)))
                    while (dr.Read()) soft.Add(dr.GetString("T_Software"));
                c._SoftwareList = string.Join(";", soft.ToArray());
            }
        }
        #endregion

        #region 加密锁权限与机构授权
        private static Hashtable _DogRights;
        private static readonly Hashtable OrgGrades = new Hashtable();

        /// <summary>
        /// Reads the rights of the licence key again. The key number comes from the key itself
        /// (iptnet.dll); with no key, or a key that refuses, there are no rights.
        /// </summary>
        public static void DoSpeedGetDogRight()
        {
            _DogRights = null;
            int dogNo;
            try
            {
                dogNo = DogLock.checkkey();
            }
            catch (DllNotFoundException)
            {
                return;
            }
            catch (EntryPointNotFoundException)
            {
                return;
            }
            if (dogNo <= 0) return;
            _DogRights = DogRightItemBiz.GetById(dogNo, new List<int> { dogNo }, null).CanEConnect;
        }

        /// <summary>
        /// The modules the licence key grants (module number → SoftKeyBiz, "number@name" →
        /// connections), or null when there is no key.
        /// </summary>
        public static Hashtable GetSignedSoftList(ref decimal multiple)
        {
            if (_DogRights == null) DoSpeedGetDogRight();
            multiple = _DogRights == null ? 0 : 1;
            return _DogRights;
        }

        /// <summary>Software name of a module number (T_E_SoftwareList).</summary>
        public static string GetSoftNameByNum(int softNo)
        {
            Database db = DatabaseFactory.CreateDatabase("DBConnect");
            DbCommand cmd = db.GetSqlStringCommand("SELECT T_SoftwareName FROM T_E_SoftwareList WHERE KK=@KK");
            db.AddInParameter(cmd, "@KK", DbType.Int32, softNo);
            return db.ExecuteScalar(cmd) as string ?? softNo.ToString();
        }

        /// <summary>Connections granted to each department (WBS → count) for a software, read once and kept.</summary>
        public static Hashtable GetOrgGradeList(string softName)
        {
            lock (OrgGrades)
            {
                Hashtable grades = OrgGrades[softName ?? string.Empty] as Hashtable;
                if (grades != null) return grades;
                grades = new Hashtable();
                Database db = DatabaseFactory.CreateDatabase("DBConnect");
                DbCommand cmd = db.GetSqlStringCommand("SELECT T_DeptWBS, T_GradeNode FROM T_E_Sys_DeptGradeNode WHERE T_Software=@Software");
                db.AddInParameter(cmd, "@Software", DbType.String, softName ?? string.Empty);
                using (SafeDataReader dr = new SafeDataReader(db.ExecuteReader(cmd)))
                    while (dr.Read())
                        grades[dr.GetString("T_DeptWBS")] = Convert.ToInt32(Crypt.DecryptStr(dr.GetString("T_GradeNode"), ""));
                OrgGrades[softName ?? string.Empty] = grades;
                return grades;
            }
        }

        /// <summary>Drops the kept department grants, so they are read again.</summary>
        public static void RefreshOrganizeNodeList()
        {
            lock (OrgGrades) OrgGrades.Clear();
        }
        #endregion
    }
}
