/*
 * Holds an employee and his login settings as a generic business object that implements
 * PermissionBiz.IAccount. Each property setter stores the new value and calls PropertyHasChanged
 * only when it differs from the current one. EmployeeList.GetRoleList reads the role ids linked to
 * an employee in T_E_Sys_RoleEmployee and joins them by semicolons.
 */
using System;
using System.Data;
using System.Data.Common;
using WCFNet;
using WCFNet.Data;
using ZalvaNo.Core;

namespace ZalvaNo.Platform
{
    /// <summary>
    /// 人员与登录用户: an employee (T_E_Sys_Employee) together with his login (T_E_Sys_User).
    /// </summary>
    [Serializable]
    public class BaseEmployeeBiz<T> : BaseInfoBiz<T>, PermissionBiz.IAccount where T : BaseEmployeeBiz<T>
    {
        /// <summary>
        /// String fields start empty rather than null, so a new object reads back empty text.
        /// </summary>
        private string _Name = string.Empty;
        private string _LoginName = string.Empty;
        private string _PassWord = string.Empty;
        private bool _TestAccount;
        private int _IsLock;
        private string _LockReason = string.Empty;
        private bool _IsDel;
        private int _MultiLogin;
        private string _MacAddress = string.Empty;
        /// <summary>
        /// ValidateDay is nullable: no value means no validity date is set.
        /// </summary>
        private SmartDate? _ValidateDay;
        private string _SoftwareList = string.Empty;
        private string _OrganizeID = string.Empty;
        private string _Remark = string.Empty;

        public BaseEmployeeBiz() { }

        [PropertyBind("姓名", 100, true, 2)]
        public virtual string Name
        {
            get { return _Name; }
            // The field is stored before PropertyHasChanged is called, so the change is reported
            // after the new value is in place.
            set { if (_Name != value) { _Name = value; PropertyHasChanged("Name"); } }
        }
        [PropertyBind("登录名", 100, true, 1)]
        public string LoginName
        {
            get { return _LoginName; }
            set { if (_LoginName != value) { _LoginName = value; PropertyHasChanged("LoginName"); } }
        }
        public string PassWord
        {
            get { return _PassWord; }
            set { if (_PassWord != value) { _PassWord = value; PropertyHasChanged("PassWord"); } }
        }
        public bool TestAccount
        {
            get { return _TestAccount; }
            set { if (_TestAccount != value) { _TestAccount = value; PropertyHasChanged("TestAccount"); } }
        }
        public int IsLock
        {
            get { return _IsLock; }
            set { if (_IsLock != value) { _IsLock = value; PropertyHasChanged("IsLock"); } }
        }
        public string LockReason
        {
            get { return _LockReason; }
            set { if (_LockReason != value) { _LockReason = value; PropertyHasChanged("LockReason"); } }
        }
        public bool IsDel
        {
            get { return _IsDel; }
            set { if (_IsDel != value) { _IsDel = value; PropertyHasChanged("IsDel"); } }
        }
        public int MultiLogin
        {
            get { return _MultiLogin; }
            set { if (_MultiLogin != value) { _MultiLogin = value; PropertyHasChanged("MultiLogin"); } }
        }
        public string MacAddress
        {
            get { return _MacAddress; }
            set { if (_MacAddress != value) { _MacAddress = value; PropertyHasChanged("MacAddress"); } }
        }
        public SmartDate? ValidateDay
        {
            get { return _ValidateDay; }
            // Nullable Equals treats two missing dates as equal and a missing date as different
            // from any set date, so setting null over null reports no change.
            set { if (!_ValidateDay.Equals(value)) { _ValidateDay = value; PropertyHasChanged("ValidateDay"); } }
        }
        public string SoftwareList
        {
            get { return _SoftwareList; }
            set { if (_SoftwareList != value) { _SoftwareList = value; PropertyHasChanged("SoftwareList"); } }
        }
        /// <summary>Department (T_E_Department.T_ID) of the employee.</summary>
        public string OrganizeID
        {
            get { return _OrganizeID; }
            set { if (_OrganizeID != value) { _OrganizeID = value; PropertyHasChanged("OrganizeID"); } }
        }
        [PropertyBind("备注", 120, true, 20)]
        public string Remark
        {
            get { return _Remark; }
            set { if (_Remark != value) { _Remark = value; PropertyHasChanged("Remark"); } }
        }
    }

    /// <summary>Lookups on the employees' links.</summary>
    public static class EmployeeList
    {
        /// <summary>Role ids of an employee (T_E_Sys_RoleEmployee), joined by ';'.</summary>
        public static string GetRoleList(Microsoft.Practices.EnterpriseLibrary.Data.Database db, string employeeId)
        {
            // The parameter is written with @ in the SQL text, so the query needs a provider whose
            // parameters use that prefix.
            DbCommand cmd = db.GetSqlStringCommand("SELECT RoleID FROM T_E_Sys_RoleEmployee WHERE EmployeeID=@EmployeeID");
            // A null employee id is sent as empty text, so it matches only rows whose EmployeeID
            // is empty.
            db.AddInParameter(cmd, "@EmployeeID", DbType.String, employeeId ?? string.Empty);
            System.Collections.Generic.List<string> roles = new System.Collections.Generic.List<string>();
            using (SafeDataReader dr = new SafeDataReader(db.ExecuteReader(cmd)))
                while (dr.Read()) roles.Add(dr.GetString("RoleID"));
            // Ids are joined in read order, so R1 and R2 give R1;R2, and no rows give an empty
            // string.
            return string.Join(";", roles.ToArray());
        }
    }
}
