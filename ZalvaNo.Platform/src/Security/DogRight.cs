/*
 * Loads the rights tied to a dongle number from FENBEVO_DogUser and expands them into a table of
 * software keys. DogRightItemBiz.GetById sends a DogCriteria through DataPortal.Fetch. Its
 * DataPortal_Fetch reads the encrypted T_CanConnect text, decrypts and splits it into entries, and
 * fills CanEConnect. It then runs one query against T_E_SoftwareList to attach each key's
 * decrypted K1–K4 values and records the server URL and a heartbeat time. DogRightExItemBiz
 * follows the same path but can search several dongle numbers, accepts a row only when its stored
 * server MAC is empty or matches the caller's, and throws when it finds no rights.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.DirectoryServices;
using System.Linq;
using System.Text;
using System.Timers;
using ZalvaNo.Core;
using WCFNet;
using WCFNet.Data;
using Microsoft.Practices.EnterpriseLibrary.Data;
using Database = Microsoft.Practices.EnterpriseLibrary.Data.Database;

namespace ZalvaNo.Platform.Security
{
    #region DogRightItemBiz

    /// <summary>
    /// 加密狗权限信息
    /// </summary>
    [Serializable]
    class DogRightItemBiz : BaseInfoBiz<DogRightItemBiz>, IMannualChannel
    {
        protected const int EventID = 1234;
       
        /// <summary>
        /// Criteria for both fetches; DogRights is used only by the extended fetch to widen the
        /// search, and SerUrl decides whether the URL columns are written.
        /// </summary>
        [Serializable]
        protected class DogCriteria
        {
            private int _DogNo = 0;
            private string _SerUrl;
            private IList<int> _DogRights = null;
            public DogCriteria(int iDogNo, IList<int> iDogRights, string sUrl)
            {
                this.DogNo = iDogNo;
                this.DogRights = iDogRights;
                this.SerUrl = sUrl;
            }
            public int DogNo
            {
                get { return _DogNo; }
                set { _DogNo = value; }
            }
            public string SerUrl
            {
                get { return _SerUrl; }
                set { _SerUrl = value; }
            }
            public IList<int> DogRights
            {
                get { return _DogRights; }
                set { _DogRights = value; }
            }
        }
        #region Properties
        private IChannelFactory _ChannelFactory;
        public IChannelFactory ChannelFactory
        {
            get { return _ChannelFactory; }
            set { _ChannelFactory = value; }
        }
        #endregion
        private int _EDog = 0;//加密狗的ID号

        /// <summary>
        /// Keys are of two kinds: an int lock number mapped to a SoftKeyBiz, or a raw key string
        /// containing '@' mapped to its int connect count. Code reading values must check which
        /// kind it has.
        /// </summary>
        private Hashtable _CanEConnect = null;//可以连接的子功能，不是相应的锁号
        /// <summary>
        /// Holds T_CanConnect exactly as stored, still encrypted; it is decrypted only while
        /// building CanEConnect.
        /// </summary>
        private string _CanBConnect = null;//可以连接的子功能，这个是对应的锁号
        private string _ValidateDay = null;
        public int EDog
        {
            get { return _EDog; }
            set { _EDog = value; }
        }
        public Hashtable CanEConnect
        {
            get { return _CanEConnect; }
            set { _CanEConnect = value; }
        }
        public string CanBConnect
        {
            get { return _CanBConnect; }
            set { _CanBConnect = value; }
        }
        public string ValidateDay
        {
            get { return _ValidateDay; }
            set { _ValidateDay = value; }
        }
        public static DogRightItemBiz GetById(int DogNo,IList<int> DogRight,string Url)
        {
            if (WCFNet.Server.DataPortal.WCFServerDebug)
                SysEventLog.WriteEntry("FENBEVOPlatform4", "DogRightItemBiz GetById " + DogRight.ToString() + " Url=" + Url, System.Diagnostics.EventLogEntryType.Information, EventID);

            return DataPortal.Fetch<DogRightItemBiz>(new DogCriteria(DogNo, DogRight, Url));
        }
        /// <summary>
        /// DogRightExItemBiz's empty constructor implicitly runs this one, so both classes get a
        /// factory of the ESPKPMPlatform4Spt channel type.
        /// </summary>
        public DogRightItemBiz()
        {
            ChannelFactory = new ChanelFactory(ChannelType.ESPKPMPlatform4Spt);
        }
        /// <summary>
        /// Linear scan that matches only keys of the same type and value, so int 2400 and string
        /// "2400" count as different. Callers test with it before Hashtable.Add, which throws on a
        /// duplicate key.
        /// </summary>
        protected bool HaveAddToHash(Hashtable ht, object keyID)
        {
            foreach (object key in ht.Keys)
            {
                if (keyID is int && key is int && (int)keyID == (int)key)
                    return true;
                if (keyID is string && key is string && (string)keyID == (string)key)
                    return true;
            }
            return false;
        }
        protected void DataPortal_Fetch(DogCriteria criteria)
        {
            EDog = criteria.DogNo;

            Database db = DatabaseFactory.CreateDatabase("DBConnect");
            string sqlStr = string.Format("SELECT T_BDate, T_Corporate, T_CanConnect, T_ValidateDay, T_Remark FROM FENBEVO_DogUser WHERE (DogNo = {0})", EDog);
            if (WCFNet.Server.DataPortal.WCFServerDebug)
                SysEventLog.WriteEntry("FENBEVOPlatform4", "DogRightItemBiz Fetch query=" + sqlStr, System.Diagnostics.EventLogEntryType.Information, EventID);
            SafeDataReader reader = new SafeDataReader(db.ExecuteReader(CommandType.Text, sqlStr));

            // If several rows match, each one overwrites the previous values, so the last row
            // wins. With no rows, CanBConnect stays null and all later steps are skipped.
            while (reader.Read())
            {
                //备注：可以连接的表示：如2400;2401
                //该类表示可以有权限连接的子功能；但不意味着已经打开的子功能在线连接
                CanBConnect = reader.GetString("T_CanConnect");

                //失效日期,该时间之前有效
                ValidateDay = reader.GetString("T_ValidateDay");
            }
            if (WCFNet.Server.DataPortal.WCFServerDebug)
                SysEventLog.WriteEntry("FENBEVOPlatform4", "DogRightItemBiz Fetch DogNo=" + EDog.ToString() + " CanBConnect " + CanBConnect, System.Diagnostics.EventLogEntryType.Information, EventID);

            // With no connect text, CanEConnect stays null and no URL or heartbeat update is made.
            if (!string.IsNullOrEmpty(CanBConnect))
            {
                ////描述：可以连接的表示：
                ////如2400;2401
                ////该类表示可以有权限连接的串口随身开功能。
                ////注意此数值为随身开的锁号．
                ////但不意味着已经打开的串口狗的功能连接
                string B = Crypt.DecryptStr(CanBConnect, "", "");
                // Decrypted text is a ';'-separated list of "key#count" entries. The key is either
                // a plain lock number or a string with '@', whose part before '@' is the lock
                // number. For "2400#3;2401@x#1", int 2400 maps to a SoftKeyBiz with CanLogin 3,
                // and the string "2401@x" maps to 1 with lock number 2401.
                string[] arrCanBConnect = B.Split(';');
                #region Format Sql

                int n = 0;
                CanEConnect = new Hashtable();
                string sqlComSofts = string.Format("SELECT KK, KKey FROM T_E_SoftwareList ");
                for (int i = 0; i < arrCanBConnect.Length; i++)
                {
                    string[] canBConnect = arrCanBConnect[i].Split('#');
                    string skeyString = canBConnect[0];
                    int eCanReaderConnect = Convert.ToInt32(canBConnect[1]);
                    int skeyValue = -1;
                    if (!string.IsNullOrEmpty(skeyString) && skeyString.Contains("@"))
                    {
                        string[] strs = skeyString.Split('@');
                        skeyValue = Convert.ToInt32(strs[0]);
                        // A duplicate entry is skipped with continue, so it neither replaces the
                        // first value nor adds another query term.
                        if (!this.HaveAddToHash(CanEConnect, skeyString))
                            CanEConnect.Add(skeyString, eCanReaderConnect);
                        else
                            continue;
                    }
                    else
                    {
                        skeyValue = Convert.ToInt32(skeyString);
                        if (!this.HaveAddToHash(CanEConnect, skeyValue))
                        {
                            SoftKeyBiz softKey = new SoftKeyBiz();
                            softKey.KK = skeyValue;
                            softKey.CanLogin = eCanReaderConnect;
                            softKey.DoMarkAsOld();
                            CanEConnect.Add(skeyValue, softKey);
                        }
                        else
                            continue;
                    }
                    // n counts the terms added, so the first term gets WHERE and later ones get
                    // OR. Lock numbers 2400 and 2401 give "... T_E_SoftwareList WHERE KK=2400  OR
                    // KK=2401".
                    if (!sqlComSofts.Contains(string.Format("KK={0}", skeyValue)))
                    {
                        if (n == 0)
                            sqlComSofts += string.Format("WHERE KK={0} ", skeyValue);
                        else
                            sqlComSofts += string.Format(" OR KK={0}", skeyValue);
                        n++;
                    }
                }
                #endregion

                #region Fetch Soft
                if (WCFNet.Server.DataPortal.WCFServerDebug)
                    SysEventLog.WriteEntry("FENBEVOPlatform4", "DogRightItemBiz Fetch Sql=" + sqlComSofts, System.Diagnostics.EventLogEntryType.Information, EventID);
                // Each returned row completes the SoftKeyBiz stored under its int key. A lock
                // number known only through an '@' string key has no int entry yet, so it gets a
                // new SoftKeyBiz with CanLogin 0, added under the int key.
                reader = new SafeDataReader(db.ExecuteReader(CommandType.Text, sqlComSofts));
                while (reader.Read())
                {
                    int skeyValue = reader.GetInt32("KK");
                    SoftKeyBiz softKey = (SoftKeyBiz)CanEConnect[skeyValue];
                    bool mustAdd = false;
                    if (softKey == null)
                    {
                        softKey = new SoftKeyBiz();
                        softKey.KK = reader.GetInt32("KK");
                        softKey.CanLogin = 0;
                        mustAdd = true;
                    }
                    softKey.KKString = reader.GetString("KKey");
                    // The decrypted key is split on '#'. Only exactly five parts fill K1–K4 from
                    // parts 1 to 4, and part 0 is not used; any other count leaves K1–K4
                    // unchanged.
                    string unKeyStr = Crypt.DecryptStr(softKey.KKString, "", "");
                    string[] allKeys = unKeyStr.Split('#');
                    if (allKeys.Length == 5)
                    {
                        softKey.K1 = Convert.ToInt32(allKeys[1]);
                        softKey.K2 = Convert.ToInt32(allKeys[2]);
                        softKey.K3 = Convert.ToInt32(allKeys[3]);
                        softKey.K4 = Convert.ToInt32(allKeys[4]);
                    }
                    softKey.DoMarkAsOld();
                    if (mustAdd)
                        CanEConnect.Add(softKey.KK, softKey);
                }
                // The URL is sent as a parameter. The heartbeat is local time written as a
                // literal, zero-padded year-month-day hour:minute:second.
                if (!string.IsNullOrEmpty(criteria.SerUrl))
                {
                    DateTime dtNow = DateTime.Now;
                    string curDate = string.Format("{0:D4}-{1:D2}-{2:D2} {3:D2}:{4:D2}:{5:D2}", dtNow.Year, dtNow.Month, dtNow.Day, dtNow.Hour, dtNow.Minute, dtNow.Second);
                    sqlStr = string.Format("UPDATE FENBEVO_DogUser SET T_SerUrl=@SerUrl, [T_HeartBeatDate]='{0}' WHERE (DogNo = {1})", curDate, criteria.DogNo);
                    DbCommand updateCommand = db.GetSqlStringCommand(sqlStr);
                    db.AddInParameter(updateCommand, "@SerUrl", DbType.String, criteria.SerUrl);
                    db.ExecuteNonQuery(updateCommand);
                }
                #endregion
            }
            // This closes the most recently assigned reader, which is the software-list reader
            // when connect text was found.
            reader.Close();
        }
    }
    /// <summary>
    /// 传入的参数表示服务器的MAC地址
    /// </summary>
    [Serializable]
    class DogRightExItemBiz : DogRightItemBiz
    {
        /// <summary>
        /// Adds the caller's server MAC, which decides which dongle row the extended fetch accepts.
        /// </summary>
        [Serializable]
        protected class DogCriteriaEx : DogRightItemBiz.DogCriteria
        {
            private string _ServerMac = string.Empty;
            public DogCriteriaEx(int iDogNo, IList<int> iDogRights, string sUrl, string mServerMac)
                : base(iDogNo, iDogRights, sUrl)
            {
                this.ServerMac = mServerMac;
            }
            public string ServerMac
            {
                get { return _ServerMac; }
                set { _ServerMac = value; }
            }
        }

        /// <summary>
        /// Set to the caller's MAC only when a row is accepted; it stays null otherwise.
        /// </summary>
        private string _ServerMac = null;
        public DogRightExItemBiz()
        {
        }
        public string ServerMac
        {
            get { return _ServerMac; }
            set { _ServerMac = value; }
        }

        public static DogRightExItemBiz GetById(int DogNo, IList<int> DogRight, string Url, string mServerMac)
        {
            if (WCFNet.Server.DataPortal.WCFServerDebug)
                SysEventLog.WriteEntry("FENBEVOPlatform4", "DogRightItemBiz GetById " + DogRight.ToString() + " Url=" + Url, System.Diagnostics.EventLogEntryType.Information, EventID);

            return DataPortal.Fetch<DogRightExItemBiz>(new DogCriteriaEx(DogNo, DogRight, Url, mServerMac));
        }
        protected void DataPortal_Fetch(DogCriteriaEx criteria)
        {
            EDog = criteria.DogNo;
            IList<int> DogRight = criteria.DogRights;

            Database db = DatabaseFactory.CreateDatabase("DBConnect");
            string sqlStr = "SELECT DogNo,T_BDate, T_Corporate, T_CanConnect, T_ValidateDay,T_ServerMac, T_Remark FROM FENBEVO_DogUser WHERE ";
            // The list is searched only when it contains the requested number and has more than
            // one entry. For EDog 5 and rights [5, 7], the filter is "DogNo = 5 OR DogNo = 7 ";
            // otherwise only EDog is used.
            if (DogRight.Contains(EDog) && DogRight.Count > 1)
            {
                for (int i = 0; i < DogRight.Count; i++)
                {
                    if (i == 0)
                        sqlStr += string.Format("DogNo = {0} ", DogRight[i]);
                    else
                        sqlStr += string.Format("OR DogNo = {0} ", DogRight[i]);
                }
            }
            else
                sqlStr += string.Format("(DogNo = {0})", EDog);

            // Unlike the other diagnostics, this query log is always written, at Warning level,
            // whether or not debug is on.
            SysEventLog.WriteEntry("FENBEVOPlatform4", "DogRightExItemBiz Fetch query=" + sqlStr, System.Diagnostics.EventLogEntryType.Warning, EventID);
            // The loop below clears this flag on any row that stores a MAC, even one it then
            // accepts. It therefore stays true only when the first row read has an empty
            // T_ServerMac.
            bool b_CouldRight = true;
            string shareString = null;
            SafeDataReader reader = new SafeDataReader(db.ExecuteReader(CommandType.Text, sqlStr));
            // Rows are taken in reader order, and the first acceptable row wins. A row is
            // acceptable when its stored MAC is empty, contains the caller's MAC (case-sensitive),
            // or equals it ignoring case. A stored "00-11;00-22" accepts caller "00-22". Rejected
            // rows are logged as errors and the search goes on.
            while (reader.Read())
            {
                shareString = reader.GetString("T_ServerMac");
                if (string.IsNullOrEmpty(shareString))
                {
                    EDog = reader.GetInt32("DogNo");
                    CanBConnect = reader.GetString("T_CanConnect");
                    ValidateDay = reader.GetString("T_ValidateDay");
                    ServerMac = criteria.ServerMac;
                    SysEventLog.WriteEntry("FENBEVOPlatform4", string.Format("EDog={0} Accept with no ServerMac limited!", EDog), System.Diagnostics.EventLogEntryType.Information, EventID);
                    break;
                }
                b_CouldRight = false;
                //作为新的分隔符,来打破同一个用户多个狗的授权限制
                if (shareString.Contains(criteria.ServerMac) || (criteria.ServerMac.Equals(shareString, StringComparison.CurrentCultureIgnoreCase)))
                {
                    EDog = reader.GetInt32("DogNo");
                    CanBConnect = reader.GetString("T_CanConnect");
                    ValidateDay = reader.GetString("T_ValidateDay");
                    ServerMac = criteria.ServerMac;
                    SysEventLog.WriteEntry("FENBEVOPlatform4", string.Format("EDog={0} Accept with servermac={1} limits!", EDog, shareString), System.Diagnostics.EventLogEntryType.Information, EventID);
                    break;
                }
                SysEventLog.WriteEntry("FENBEVOPlatform4", string.Format("EDog={0}, Mac {1} Deny!!{2} Can be Access!", EDog, criteria.ServerMac, shareString), System.Diagnostics.EventLogEntryType.Error, EventID);
            }
            reader.Close();
            #region
            if (WCFNet.Server.DataPortal.WCFServerDebug)
            {
                SysEventLog.WriteEntry("FENBEVOPlatform4", "DogRightExItemBiz Fetch DogNo=" + EDog.ToString() + " CanBConnect=" + CanBConnect, System.Diagnostics.EventLogEntryType.Information, EventID);
            }
            //描述：可以连接的表示：
            //如2400;2401
            //该类表示可以有权限连接的串口随身开功能。
            //注意此数值为随身开的锁号．
            //但不意味着已经打开的串口狗的功能连接
            if (!string.IsNullOrEmpty(CanBConnect))
            {
                // Parsing, duplicate handling and the software-key lookup below work the same way
                // as in the base class fetch.
                string sqlComSofts = string.Format("SELECT KK, KKey FROM T_E_SoftwareList ");

                #region Format Sql
                string B = Crypt.DecryptStr(CanBConnect, "", "");
                string[] arrCanBConnect = B.Split(';');

                int n = 0;
                CanEConnect = new Hashtable();
                for (int i = 0; i < arrCanBConnect.Length; i++)
                {
                    string[] canBConnect = arrCanBConnect[i].Split('#');
                    string skeyString = canBConnect[0];
                    int eCanReaderConnect = Convert.ToInt32(canBConnect[1]);
                    int skeyValue = -1;
                    if (!string.IsNullOrEmpty(skeyString) && skeyString.Contains("@"))
                    {
                        string[] strs = skeyString.Split('@');
                        skeyValue = Convert.ToInt32(strs[0]);
                        if (!this.HaveAddToHash(CanEConnect, skeyString))
                            CanEConnect.Add(skeyString, eCanReaderConnect);
                        else
                            continue;
                    }
                    else
                    {
                        skeyValue = Convert.ToInt32(skeyString);
                        if (!this.HaveAddToHash(CanEConnect, skeyValue))
                        {
                            SoftKeyBiz softKey = new SoftKeyBiz();
                            softKey.KK = skeyValue;
                            softKey.CanLogin = eCanReaderConnect;
                            softKey.DoMarkAsOld();
                            CanEConnect.Add(skeyValue, softKey);
                        }
                        else
                            continue;
                    }

                    if (!sqlComSofts.Contains(string.Format("KK={0}", skeyValue)))
                    {
                        if (n == 0)
                            sqlComSofts += string.Format("WHERE KK={0} ", skeyValue);
                        else
                            sqlComSofts += string.Format(" OR KK={0}", skeyValue);
                        n++;
                    }
                }
                #endregion

                if (WCFNet.Server.DataPortal.WCFServerDebug)
                    SysEventLog.WriteEntry("FENBEVOPlatform4", "DogRightExItemBiz Fetch Sql=" + sqlComSofts, System.Diagnostics.EventLogEntryType.Information, EventID);
                reader = new SafeDataReader(db.ExecuteReader(CommandType.Text, sqlComSofts));
                while (reader.Read())
                {
                    int skeyValue = reader.GetInt32("KK");
                    SoftKeyBiz softKey = (SoftKeyBiz)CanEConnect[skeyValue];
                    bool mustAdd = false;
                    if (softKey == null)
                    {
                        softKey = new SoftKeyBiz();
                        softKey.KK = reader.GetInt32("KK");
                        softKey.CanLogin = 0;
                        mustAdd = true;
                    }
                    softKey.KKString = reader.GetString("KKey");
                    string unKeyStr = Crypt.DecryptStr(softKey.KKString, "", "");
                    string[] allKeys = unKeyStr.Split('#');
                    if (allKeys.Length == 5)
                    {
                        softKey.K1 = Convert.ToInt32(allKeys[1]);
                        softKey.K2 = Convert.ToInt32(allKeys[2]);
                        softKey.K3 = Convert.ToInt32(allKeys[3]);
                        softKey.K4 = Convert.ToInt32(allKeys[4]);
                    }
                    softKey.DoMarkAsOld();
                    if (mustAdd)
                        CanEConnect.Add(softKey.KK, softKey);
                }
                reader.Close();
                // The URL and MAC are saved only for a row accepted without a MAC restriction.
                // Both updates target criteria.DogNo, which can differ from the accepted EDog when
                // several numbers were searched.
                if (!string.IsNullOrEmpty(criteria.SerUrl) && b_CouldRight)
                {
                    sqlStr = string.Format("UPDATE FENBEVO_DogUser SET T_SerUrl=@SerUrl,T_ServerMac=@ServerMac WHERE (DogNo = {0})", criteria.DogNo);
                    DbCommand updateCommand = db.GetSqlStringCommand(sqlStr);
                    db.AddInParameter(updateCommand, "@SerUrl", DbType.String, criteria.SerUrl);
                    db.AddInParameter(updateCommand, "@ServerMac", DbType.String, ServerMac ?? string.Empty);
                    db.ExecuteNonQuery(updateCommand);
                }
                // The heartbeat is written whenever rights were found, even when no URL was given.
                DateTime dtNow = DateTime.Now;
                string curDate = string.Format("{0:D4}-{1:D2}-{2:D2} {3:D2}:{4:D2}:{5:D2}", dtNow.Year, dtNow.Month, dtNow.Day, dtNow.Hour, dtNow.Minute, dtNow.Second);
                sqlStr = string.Format("UPDATE FENBEVO_DogUser SET [T_HeartBeatDate]='{0}' WHERE (DogNo = {1})", curDate, criteria.DogNo);
                db.ExecuteNonQuery(CommandType.Text, sqlStr);

                #endregion
            }
            else
            {
                // No accepted row, or an accepted row with empty connect text, ends here; callers
                // of GetById must expect this exception.
                SysEventLog.WriteEntry("FENBEVOPlatform4", string.Format("CanBConnect==NULL"), System.Diagnostics.EventLogEntryType.Error, EventID);
                throw new Exception("Can not find effective dog!");
            }

        }
    }
    #endregion
}
