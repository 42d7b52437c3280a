/*
 * Defines tree items for signed software and a list of them built for the current user.
 * GradeSignedSoftList reads the signed software table and a multiple from CIdentity. It then gives
 * each entry a grade connection count: admin gets the entry's CanConnect value, and any other user
 * gets a value decrypted from T_E_Sys_UserGradeNode. Only entries with a positive count are added,
 * and each gets a three-digit sequential Wbs.
 */
using System;

using WCFNet;
using WCFNet.Data;
using System.Collections;
using System.Security.Principal;

using ZalvaNo.Core;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Data.Common;
using System.Data;

namespace ZalvaNo.Platform.Security
{
    [Serializable]
    public class BaseSignedSoftItem<T> : ModifyTreeInfo<T>
        where T : BaseSignedSoftItem<T>
    {
        [PropertyBind("软件", 140, true, 1)]
        public override string Name
        {
            get { return _Name; }
            // PropertyHasChanged is raised only when the value actually changes.
            set
            {
                if (_Name != value)
                {
                    _Name = value;
                    PropertyHasChanged("Name");
                }
            }
        }

        private int canConnect;
        public int CanConnect
        {
            get { return canConnect; }
            set { canConnect = value; }
        }

        private int softNo;
        [PropertyBind("软件号", 50, true, 5)]
        public int SoftNo
        {
            get { return softNo; }
            set { softNo = value; }
        }
    }

    [Serializable]
    public class GradeSignedSoftItem : BaseSignedSoftItem<GradeSignedSoftItem>
    {
        private int gradeConnect;
        [PropertyBind("分级连结数", 60, true, 2)]
        public int GradeConnect
        {
            get { return gradeConnect; }
            set { gradeConnect = value; }
        }

        private decimal multiple;
        public decimal Multiple
        {
            get { return multiple; }
            set { multiple = value; }
        }
    }

    [Serializable]
    public class GradeSignedSoftList : ConChildBizList<GradeSignedSoftList, GradeSignedSoftItem>
    {
        protected override void DataPortal_Fetch(object criteria)
        {
            // The identity's LoginId and Id are used below, so an authenticated user is required.
            if (ApplicationContext.User == null || ApplicationContext.User.Identity == null || !ApplicationContext.User.Identity.IsAuthenticated) throw new Exception("还未认证身份");

            Decimal multiple = new Decimal(0);
            // GetSignedSoftList fills multiple through ref, and every item later gets that same
            // value.
            Hashtable signedHash = CIdentity.GetSignedSoftList(ref multiple);

            if (signedHash == null)
            {
                SysEventLog.WriteEntry("FENBEVOPlatform4", "CIdentity.GetSignedSoftList()=null.", System.Diagnostics.EventLogEntryType.Information, 1234);
                // A null table leaves the list empty after logging; change events have not been
                // suspended yet.
                return;
            }

            this.RaiseListChangedEvents = false;
            Microsoft.Practices.EnterpriseLibrary.Data.Database db = DatabaseFactory.CreateDatabase("DBConnect");
            int i = 0;

            string loginId = (ApplicationContext.User.Identity as CIdentity).LoginId;
            string employeeId = (ApplicationContext.User.Identity as CIdentity).Id;
            foreach (object key in signedHash.Keys)
            {
                GradeSignedSoftItem item = new GradeSignedSoftItem();

                if (key is int)
                {
                    // An int key is the software number, and its value is a SoftKeyBiz whose
                    // CanLogin gives CanConnect.
                    item.Name = CIdentity.GetSoftNameByNum((int)key);
                    item.SoftNo = (int)key;
                    item.CanConnect = (int)((SoftKeyBiz)signedHash[key]).CanLogin;
                }
                else if (key is string)
                {
                    // A string key has the form "number@suffix" and its value is an int. Without
                    // '@' or a leading number, str[1] or Convert.ToInt32 throws.
                    string[] str = ((string)key).Split(new char[] { '@' });
                    item.SoftNo = Convert.ToInt32(str[0]);
                    item.Name = CIdentity.GetSoftNameByNum(item.SoftNo) + "@" + str[1];
                    item.CanConnect = (int)signedHash[key];
                }
                // The comparison with "admin" is case-sensitive; admin gets CanConnect as its
                // grade count.
                if (loginId.Equals("admin"))
                    item.GradeConnect = item.CanConnect;
                else
                {
                    string sql = string.Format("SELECT T_GradeNode FROM T_E_Sys_UserGradeNode WHERE T_UserID={0} AND T_Software={1}", db.BuildParameterName("T_UserID"), db.BuildParameterName("T_Software"));
                    DbCommand command = db.GetSqlStringCommand(sql);
                    db.AddInParameter(command, "T_UserID", DbType.String, employeeId);
                    // The whole key text is matched, such as "5" for an int key or "5@x" for a
                    // string key.
                    db.AddInParameter(command, "T_Software", DbType.String, key.ToString());
                    object cryptObj = db.ExecuteScalar(command);
                    if (cryptObj == null)
                        item.GradeConnect = 0;
                    else
                    {
                        string str = (string)cryptObj;
                        // The stored value was encrypted with the default key, so no username is
                        // passed. If decryption fails, DecryptStr returns "" and Convert.ToInt32
                        // throws FormatException.
                        string decrypt = Crypt.DecryptStr(str);
                        item.GradeConnect = Convert.ToInt32(decrypt);
                    }
                }

                item.Multiple = multiple;
                if (item.GradeConnect > 0)
                {
                    // i advances only for added items, so Wbs runs "000", "001", … with no gaps; i
                    // = 12 gives "012".
                    item.Wbs = i.ToString("D3");
                    item.DoMarkClean();
                    this.Add(item);
                    i = i + 1;
                }
            }
            this.RaiseListChangedEvents = true;
        }
    }
}
