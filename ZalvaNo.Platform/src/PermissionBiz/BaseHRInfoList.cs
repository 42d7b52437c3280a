/*
 * Holds the staff and login records behind permission management. EmployeeQueryList's fetch reads
 * employees joined to their login rows. For any caller other than "admin", it keeps only staff of
 * departments whose WBS starts with one of the caller's own department WBS codes. It then flags
 * the rows already linked to a chosen department, role or software. EmployeeBiz checks the
 * required login fields, then saves the role links, department link, employee row and login row in
 * that order. UserCommand reports whether a login name exists. All database work goes through the
 * connection named "DBConnect".
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Text;
using Microsoft.Practices.EnterpriseLibrary.Data;
using ZalvaNo.Core;
using static ZalvaNo.Core.EnumClass;
using ZalvaNo.Core.PubTool;
using ZalvaNo.Platform.Security;
using WCFNet;
using WCFNet.Core;
using WCFNet.Data;
using Database = Microsoft.Practices.EnterpriseLibrary.Data.Database;

namespace ZalvaNo.Platform.PermissionBiz
{
    /// <summary>
    /// One row of the selection list: an employee with a sex value and a HaveAdded flag that the
    /// list fetch sets for existing members.
    /// </summary>
    [Serializable]
    public sealed class EmployeeQueryBiz : BaseEmployeeBiz<EmployeeQueryBiz>
    {
        /// <summary>
        /// 构造函数
        /// </summary>
        public EmployeeQueryBiz()
            : base()
        {
        }

        /// <summary>
        /// 性别
        /// </summary>
        HSex _Sex;
        /// <summary>
        /// The sex is kept as HSex and exposed as int. The setter casts any int, so a value with no
        /// HSex member is stored as it is, and change notification fires only when the number
        /// differs.
        /// </summary>
        public int Sex
        {
            get { return (int)_Sex; }
            set
            {
                if ((int)_Sex != value)
                {
                    _Sex = (HSex)value;
                    PropertyHasChanged("Sex");
                }
            }
        }
        /// <summary>
        /// Read-only display text for the sex, looked up through EnumInfoAttribute.GetText, so it
        /// follows every change to Sex.
        /// </summary>
        [PropertyBind("性别", 100, true, 5)]
        public string CSex
        {
            get { return EnumInfoAttribute.GetText(_Sex); }
        }
        /// <summary>
        /// 已添加
        /// </summary>
        bool _HaveAdded;
        /// <summary>
        /// Unlike Sex, this setter calls no PropertyHasChanged, so setting the flag reports no
        /// property change.
        /// </summary>
        [PropertyBind("已添加", 100, true, 6)]
        public bool HaveAdded { get => _HaveAdded; set => _HaveAdded = value; }
    }

    /// <summary>
    /// Filled by DataPortal_Fetch. The list's own DeptID, RoleID and SoftName serve as the
    /// criteria, since the fetch receives an EmployeeQueryList.
    /// </summary>
    [Serializable]
    public sealed class EmployeeQueryList : ConChildBizList<EmployeeQueryList, EmployeeQueryBiz>
    {
        #region Static Methods
        /// <summary>
        /// 机构ID
        /// </summary>
        string _DeptID;
        /// <summary>
        /// 机构ID
        /// </summary>
        public string DeptID { get => _DeptID; set => _DeptID = value; }
        /// <summary>
        /// Consulted only when DeptID is empty.
        /// </summary>
        string _RoleID;
        /// <summary>
        /// 角色ID
        /// </summary>
        public string RoleID { get => _RoleID; set => _RoleID = value; }
        /// <summary>
        /// 软件名称
        /// </summary>
        string _SoftName;
        /// <summary>
        /// Consulted only when both DeptID and RoleID are empty.
        /// </summary>
        public string SoftName { get => _SoftName; set => _SoftName = value; }
        /// <summary>
        /// 获取人员信息
        /// </summary>
        /// <param name="criteria"></param>
        private void DataPortal_Fetch(EmployeeQueryList criteria)
        {
            // The login's department decides which staff are visible, so an anonymous call is
            // refused.
            if (ApplicationContext.User == null || ApplicationContext.User.Identity == null || !ApplicationContext.User.Identity.IsAuthenticated) throw new Exception("还未认证身份");
            // Every query in this fetch runs on this one database object.
            Database acc = DatabaseFactory.CreateDatabase("DBConnect");
            // The implicit join on EmployeeID lists only employees that have a login row. The
            // trailing space lets an " and ..." clause be appended directly.
            string proStr = @"Select a.UserName as LoginName,a.MacAddress, a.LoginPass,a.IsLock,a.LockReason,a.TestAccount,a.CanMultiLogin,b.EmployeeID,b.EmployeeName,b.Sex,b.birthday,b.Address,b.Nationality,b.CellPhone,b.Remark,b.CreateDate,a.ValidatedDate From T_E_Sys_Employee b,T_E_Sys_User a  where a.EmployeeID=b.EmployeeID ";
            //查询机构下级的人员
            string id = (ApplicationContext.User.Identity as CIdentity).Id;
            // One LIKE pattern per caller department. The position of a pattern in this list is
            // the number in its @WBS parameter name.
            List<string> wbsPatterns = new List<string>();
            // The "admin" login skips the department filter and sees every employee.
            if (!(ApplicationContext.User.Identity as CIdentity).LoginId.Equals("admin"))
            {
                // Returns the WBS code of each department the caller is linked to, one row per
                // link.
                string sql = "SELECT [T_WBS] FROM [T_E_Department] a Left Join T_E_Sys_DeptEmployee b ON a.T_ID=b.[DeptID] where EmployeeID=@EmployeeID";
                DbCommand cmd = acc.GetSqlStringCommand(sql);
                acc.AddInParameter(cmd, "@EmployeeID", DbType.String, id);
                StringBuilder wbsFilter = new StringBuilder();
                using (IDataReader wbsReader = acc.ExecuteReader(cmd))
                {
                    while (wbsReader.Read())
                    {
                        string sWBS = wbsReader[0] as string;
                        if (!string.IsNullOrEmpty(sWBS))
                        {
                            // The count is read before Add, so the name and the pattern share an
                            // index. For example, WBS codes "01" and "0103" give "T_WBS
                            // Like(@WBS0) OR T_WBS Like(@WBS1)" with patterns "01%" and "0103%".
                            // Null or empty codes add nothing.
                            wbsFilter.Append(wbsFilter.Length == 0 ? "" : " OR ").AppendFormat("T_WBS Like(@WBS{0})", wbsPatterns.Count);
                            wbsPatterns.Add(sWBS + "%");
                        }
                    }
                }
                // Non-admin users see staff of their own departments and of every department
                // below them in the WBS tree; a user in no department sees none.
                proStr += string.Format(" and b.EmployeeID in (Select EmployeeID from T_E_Department a JOIN T_E_Sys_DeptEmployee b ON a.T_ID=b.DeptID WHERE {0})", wbsFilter.Length == 0 ? "1=0" : wbsFilter.ToString());
            }
            // The parameters are bound after the final text is built. For "admin" the pattern list
            // is empty, so none are bound.
            DbCommand listCmd = acc.GetSqlStringCommand(proStr);
            for (int i = 0; i < wbsPatterns.Count; i++)
                acc.AddInParameter(listCmd, "@WBS" + i, DbType.String, wbsPatterns[i]);
            // Columns are read by name through SafeDataReader.
            SafeDataReader dr = new SafeDataReader(acc.ExecuteReader(listCmd));
            // List-change events stay off during the bulk load and are switched back on at the end
            // of the fetch.
            RaiseListChangedEvents = false;
            while (dr.Read())
            {
                EmployeeQueryBiz item = new EmployeeQueryBiz();
                item.Id = dr.GetString("EmployeeID");
                item.LoginName = dr.GetString("LoginName");
                item.MacAddress = dr.GetString("MacAddress");
                item.ValidateDay = dr.GetSmartDate("ValidatedDate");
                item.Name = dr.GetString("EmployeeName");
                item.Sex = dr.GetInt32("Sex");
                item.TestAccount = dr.GetBoolean("TestAccount");
                item.MultiLogin = dr.GetInt32("CanMultiLogin");
                item.Remark = dr.GetString("Remark");
                // Each loaded row is flagged old and child before it joins the list.
                item.DoMarkAsOld();
                item.DoMarkAsChild();
                Add(item);
            }
            // Only one marking source applies, taken in the order department, then role, then
            // software.
            if (!string.IsNullOrEmpty(criteria.DeptID))
            {
                // Member IDs of the chosen department.
                proStr = "SELECT EmployeeID FROM T_E_Sys_DeptEmployee where DeptID= @DeptID";
                DbCommand cmd = acc.GetSqlStringCommand(proStr);
                acc.AddInParameter(cmd, "@DeptID", DbType.String, criteria.DeptID);
                dr = new SafeDataReader(acc.ExecuteReader(cmd));
                while (dr.Read())
                {
                    string employeeID = dr.GetString("EmployeeID");
                    // Only employees already in the list are marked, so members outside the user's
                    // scope are ignored.
                    EmployeeQueryBiz item = GetRcdItem(employeeID);
                    // GetRcdItem gives null for IDs that are not in the list.
                    if (item != null)
                    {
                        item.HaveAdded = true;
                        // DoMarkAsOld is called again after the flag is set, leaving the row in
                        // the same state it had when loaded.
                        item.DoMarkAsOld();
                    }
                }
            }
            else if (!string.IsNullOrEmpty(criteria.RoleID))
            {
                // Same marking as the department branch, but driven by role membership.
                proStr = "SELECT EmployeeID FROM T_E_Sys_RoleEmployee WHERE RoleID=@RoleID";
                DbCommand cmd = acc.GetSqlStringCommand(proStr);
                acc.AddInParameter(cmd, "@RoleID", DbType.String, criteria.RoleID);
                dr = new SafeDataReader(acc.ExecuteReader(cmd));
                while (dr.Read())
                {
                    string employeeID = dr.GetString("EmployeeID");
                    EmployeeQueryBiz item = GetRcdItem(employeeID);
                    if (item != null)
                    {
                        item.HaveAdded = true;
                        item.DoMarkAsOld();
                    }
                }
            }
            else if (!string.IsNullOrEmpty(criteria.SoftName))
            {
                // The software branch marks nothing when the table is missing.
                bool exists = false;
                string tableName = "T_E_Sys_UserSoftlist";
                string sqlText = string.Empty;
                // Table existence is checked first because some databases have no
                // T_E_Sys_UserSoftlist; SQLite returns the count as long and SQL Server as int,
                // hence both tests.
                if (ZalvaNo.Core.Database.DataBaseType == DataBaseType.SQLite)
                    sqlText = string.Format("SELECT Count(tbl_name) FROM sqlite_master WHERE type='table' and tbl_name='{0}'", tableName);
                else
                    sqlText = string.Format("SELECT  Count(*) FROM dbo.SysObjects WHERE ID = object_id(N'[{0}]') AND OBJECTPROPERTY(ID, 'IsTable') = 1", tableName);
                // The existence query is built from the fixed table name above.
                object objExist = acc.ExecuteScalar(CommandType.Text, sqlText);
                // A null result, or any type other than int or long, leaves exists false.
                if (objExist != null && ((objExist is int && (int)objExist > 0) || (objExist is long && (long)objExist > 0)))
                {
                    exists = true;
                }
                if (exists)
                {
                    // T_UserID values are looked up in the list exactly as employee IDs are in the
                    // other branches.
                    proStr = "SELECT T_UserID FROM  T_E_Sys_UserSoftlist WHERE (T_Software = @Software)";
                    DbCommand cmd = acc.GetSqlStringCommand(proStr);
                    acc.AddInParameter(cmd, "@Software", DbType.String, criteria.SoftName);
                    dr = new SafeDataReader(acc.ExecuteReader(cmd));
                    while (dr.Read())
                    {
                        string employeeID = dr.GetString("T_UserID");
                        EmployeeQueryBiz item = GetRcdItem(employeeID);
                        if (item != null)
                        {
                            item.HaveAdded = true;
                            item.DoMarkAsOld();
                        }
                    }
                }
            }
            // Closes the reader held last and turns list-change events back on.
            dr.Close();
            RaiseListChangedEvents = true;
        }
        #endregion
    }

    /// <summary>
    /// 人员详细信息
    /// </summary>
    [Serializable]
    public sealed class EmployeeBiz : BaseEmployeeBiz<EmployeeBiz>, IEmployee
    {
        #region Constructors        
        public EmployeeBiz()
            : base()
        {
        }
        #endregion
        #region Client Set Properties Methods
        /// <summary>
        /// Same int-over-HSex pattern as in EmployeeQueryBiz. It is written to the Sex column when
        /// saving.
        /// </summary>
        private HSex _Sex;
        /// <summary>
        /// 性别
        /// </summary>
        public int Sex
        {
            get { return (int)_Sex; }
            set
            {
                if ((int)_Sex != value)
                {
                    _Sex = (HSex)value;
                    PropertyHasChanged("Sex");
                }
            }
        }
        [PropertyBind("性别", 100, true, 4)]
        public string CSex
        {
            get { return EnumInfoAttribute.GetText(_Sex); }
        }
        /// <summary>
        /// 居住地址
        /// </summary>
        private string _Address = null;
        /// <summary>
        /// String inequality compares by value, so assigning equal text raises no change.
        /// </summary>
        [PropertyBind("地址", 100, true, 15)]
        public string Address
        {
            get { return _Address; }
            set
            {
                if (_Address != value)
                {
                    _Address = value;
                    PropertyHasChanged("Address");
                }
            }
        }
        /// <summary>
        /// 手机
        /// </summary>
        private string _MobilePhone = null;
        /// <summary>
        /// Saved to the Cellphone column and read back from CellPhone in the query list.
        /// </summary>
        [PropertyBind("手机", 100, true, 18)]
        public string MobilePhone
        {
            get { return _MobilePhone; }
            set
            {
                if (_MobilePhone != value)
                {
                    _MobilePhone = value;
                    PropertyHasChanged("MobilePhone");
                }
            }
        }

        private SmartDate? _Birthday = null;
        /// <summary>
        /// 出生日期
        /// </summary>
        [PropertyBind("出生日期", 100, true, 8)]
        public SmartDate? Birthday
        {
            get { return _Birthday; }
            set
            {
                // A null value also ends as null, because Nullable.ToString returns an empty
                // string when there is no value.
                if (_Birthday != value)
                {
                    // A SmartDate whose text is empty is kept as null, so an empty date is saved
                    // as no date.
                    if (string.IsNullOrEmpty(value.ToString()))
                    {
                        _Birthday = null;
                    }
                    else
                        _Birthday = value;

                    PropertyHasChanged("Birthday");
                }
            }
        }

        /// <summary>
        /// 国籍
        /// </summary>
        private string _Nationality = "";
        /// <summary>
        /// Defaults to an empty string rather than null and is saved unchanged to the Nationality
        /// column.
        /// </summary>
        public string Nationality
        {
            get { return _Nationality; }
            set
            {
                if (_Nationality != value)
                {
                    _Nationality = value;
                    PropertyHasChanged("Nationality");
                }
            }
        }
        /// <summary>
        /// 证件号码
        /// </summary>
        private string _IDNumber = null;
        public string IDNumber
        {
            get { return _IDNumber; }
            set
            {
                if (_IDNumber != value)
                {
                    _IDNumber = value;
                    PropertyHasChanged("IDNumber");
                }
            }
        }
        /// <summary>
        /// 创建日期
        /// </summary>
        private SmartDate? _CreateDate = null;
        /// <summary>
        /// Uses the same empty-to-null rule as Birthday. InsertOrUpdateData overwrites it with the
        /// current time on insert only.
        /// </summary>
        public SmartDate? CreateDate
        {
            get { return _CreateDate; }
            set
            {
                if (_CreateDate != value)
                {
                    if (string.IsNullOrEmpty(value.ToString()))
                    {
                        _CreateDate = null;
                    }
                    else
                        _CreateDate = value;
                    PropertyHasChanged("CreateDate");
                }
            }
        }
        /// <summary>
        /// Decides two things: whether DoValidate demands a password, and whether an update
        /// rewrites LoginPass.
        /// </summary>
        private bool _IsReset = false;
        /// <summary>
        /// 是否重设
        /// </summary>
        public bool IsReset
        {
            get { return _IsReset; }
            set
            {
                if (_IsReset != value)
                {
                    _IsReset = value;
                    PropertyHasChanged("IsReset");
                }
            }
        }
        private string _RoleList = string.Empty;
        /// <summary>
        /// Role IDs separated by ';', the format InsertOrUpdateData splits when saving the role
        /// links.
        /// </summary>
        public string RoleList
        {
            get { return _RoleList; }
            set
            {
                // Role lists are compared as split strings so the same roles in another order do
                // not count as a change.
                if (!PubTools.CompareSpliteString(_RoleList, value))
                {
                    _RoleList = value;
                    PropertyHasChanged("RoleList");
                }
            }
        }
        /// <summary>
        /// 检查登录名及密码等必填项，缺少时抛出异常。
        /// </summary>
        public override bool DoValidate()
        {
            // Missing names pile up in one message. With both absent it reads "登录名,密码 为必填项。". With
            // only the login name absent it reads "登录名, 为必填项。".
            string userPrompt = string.Empty;
            if (string.IsNullOrEmpty(LoginName)) userPrompt += "登录名,";
            // A password is demanded only for new accounts or an explicit reset; a plain edit
            // keeps the stored one.
            if (IsNew || IsReset)
            {
                if (string.IsNullOrEmpty(PassWord)) userPrompt += "密码";
            }
            if (userPrompt != string.Empty)
            {
                userPrompt = userPrompt + " 为必填项。";
                throw new Exception(userPrompt);
            }
            // Failure is reported only by the exception, so any return is true.
            return true;
        }
        #endregion
        #region Data Access
        /// <summary>
        /// 保存人员、登录用户、角色及所属机构信息。
        /// </summary>
        protected override void InsertOrUpdateData(bool ExistRecord)
        {
            // Each column array pairs by position with the value array of the same role below:
            // EmployeeSql[i] with EmployeePara[i], and UserSql[i] with UserPara[i]. UserSqlU is
            // UserSql without LoginPass.
            string[]
            EmployeeSql = new string[] { "EmployeeID", "EmployeeName", "Nationality", "Sex", "Birthday",
                "Address", "Cellphone", "CreateDate", "Remark", "UserName", "IsVisual","IsDel" },
            UserSql = new string[] { "UserName", "MacAddress", "ValidatedDate", "SoftwareList", "TestAccount",
                "LoginPass", "EmployeeID", "IsOnLine", "IsLock", "LockReason", "IsDefault", "SignPWD", "LoginType", "CanMultiLogin", "Remark", "CreateDate", "ByUserName" },
            UserSqlU = new string[] { "UserName", "MacAddress", "ValidatedDate", "SoftwareList", "TestAccount", "EmployeeID", "IsOnLine", "IsLock", "LockReason", "IsDefault", "SignPWD", "LoginType",
                "CanMultiLogin", "Remark", "CreateDate", "ByUserName" };
            // The creation date is set only on insert, so updates keep the stored date.
            if (!ExistRecord) CreateDate = (SmartDate)DateTime.Now;
            // The software list is stored encrypted. The cache refresh at the end is given the
            // plain SoftwareList.
            string encSoftwareList = Crypt.EncryptStr(SoftwareList,"");
            // Fixed values: IsVisual 1, IsOnLine 0, IsDefault 1, SignPWD "", LoginType 0 and
            // ByUserName "SuperAdmin". IsDel becomes 1 or 0, and the password passes through
            // Crypt.CryptStr.
            object[]
            EmployeePara = new object[] {Id,Name,Nationality,Sex,
            Birthday,Address,MobilePhone,CreateDate,Remark,LoginName,1,(IsDel ? 1 : 0)},
            UserPara = new object[] { LoginName, MacAddress, ValidateDay, encSoftwareList,
            TestAccount, Crypt.CryptStr(PassWord),Id,0,IsLock, LockReason,1,"",0,MultiLogin,Remark,CreateDate,"SuperAdmin" },
            UserParaU = new object[] { LoginName, MacAddress, ValidateDay, encSoftwareList, TestAccount,Id,0,IsLock,
            LockReason,1,"",0,MultiLogin,Remark,CreateDate,"SuperAdmin" };
            // Filled below with the employee statement and the login statement, both run after the
            // role and department links are updated.
            string sqlStr = "", sqlUserStr = "";
            Database acc = DatabaseFactory.CreateDatabase("DBConnect");
            if (ExistRecord)
            {
                // The employee row is located by EmployeeID, which is Id.
                sqlStr  = ZalvaNo.Core.Database.GetUpdateSQLString("[T_E_Sys_Employee]", EmployeeSql, EmployeeSql[0], (string)EmployeePara[0]);
                // The login row is located by UserName, which is the current LoginName. Only a
                // reset includes LoginPass in the update.
                if (IsReset)
                    sqlUserStr = ZalvaNo.Core.Database.GetUpdateSQLString("[T_E_Sys_User]", UserSql, UserSql[0], (string)UserPara[0]);
                else
                    sqlUserStr = ZalvaNo.Core.Database.GetUpdateSQLString("[T_E_Sys_User]", UserSqlU, UserSqlU[0], (string)UserParaU[0]);
            }
            else
            {
                // A new login name must be unused; the lookup matches the name exactly.
                string sname = (string)UserPara[0];
                DbCommand checkCmd = acc.GetSqlStringCommand("Select UserName from T_E_Sys_User where UserName=@UserName");
                acc.AddInParameter(checkCmd, "@UserName", DbType.String, sname);
                // ExecuteScalar gives null when no row matches. A null cast to string stays null
                // and never equals sname.
                string ch = (string)acc.ExecuteScalar(checkCmd);
                if (ch == sname)
                {
                    throw new Exception("该登录名已经存在。");
                }
                // Insert statements list every column, so a new login always gets the encrypted
                // password.
                sqlStr = ZalvaNo.Core.Database.GetInsertSQLString("[T_E_Sys_Employee]", EmployeeSql);
                sqlUserStr = ZalvaNo.Core.Database.GetInsertSQLString("T_E_Sys_User", UserSql);
            }

            //更新角色
            string oldRoleList = EmployeeList.GetRoleList(acc, Id);
            // Roles are replaced wholesale: all old links are deleted and one row is inserted per
            // non-empty entry split on ';'.
            if (!PubTools.CompareSpliteString(oldRoleList, RoleList))
            {
                DbCommand cmdDel = acc.GetSqlStringCommand("DELETE FROM T_E_Sys_RoleEmployee WHERE EmployeeID = @EmployeeID ");
                acc.AddInParameter(cmdDel, "@EmployeeID", DbType.String, Id);
                acc.ExecuteNonQuery(cmdDel);
                // Split returns at least one element, so the emptiness test inside the loop does
                // the filtering. For example, "r1;;r2;" yields "r1", "", "r2", "" and inserts two
                // links.
                string[] aryRole = RoleList.Split(';');
                if (aryRole.Length > 0)
                {
                    foreach (string i in aryRole)
                    {
                        if (!string.IsNullOrEmpty(i))
                        {
                            DbCommand cmdIns = acc.GetSqlStringCommand("INSERT INTO T_E_Sys_RoleEmployee (RoleEmployeeID, RoleID, EmployeeID) VALUES (@RoleEmployeeID, @RoleID, @EmployeeID)");
                            // Each link row receives a fresh GUID string as its key.
                            acc.AddInParameter(cmdIns, "@RoleEmployeeID", DbType.String, Guid.NewGuid().ToString());
                            acc.AddInParameter(cmdIns, "@RoleID", DbType.String, i);
                            acc.AddInParameter(cmdIns, "@EmployeeID", DbType.String, Id);
                            acc.ExecuteNonQuery(cmdIns);
                        }
                    }
                }
            }
            //更新人员部门

            DbCommand cmdOrg = acc.GetSqlStringCommand("SELECT DeptID FROM T_E_Sys_DeptEmployee WHERE EmployeeID=@EmployeeID");
            acc.AddInParameter(cmdOrg, "@EmployeeID", DbType.String, Id);
            // Only the first department row found is compared, even if several exist for this
            // employee.
            object obOriOrg = acc.ExecuteScalar(cmdOrg);
            if (obOriOrg != null)
            {
                // Department IDs are compared under the current culture, ignoring case, so "D1"
                // and "d1" count as the same department.
                string OriOrgID = (string)obOriOrg;
                // The department link is replaced only when it really moved, compared without
                // case; an empty stored department is left untouched.
                if (!string.IsNullOrEmpty(OriOrgID) && !OriOrgID.Equals(OrganizeID, StringComparison.CurrentCultureIgnoreCase))
                {
                    DbCommand cmdDel = acc.GetSqlStringCommand("DELETE FROM T_E_Sys_DeptEmployee WHERE EmployeeID = @EmployeeID ");
                    acc.AddInParameter(cmdDel, "@EmployeeID", DbType.String, Id);
                    acc.ExecuteNonQuery(cmdDel);
                    DbCommand cmdIns = acc.GetSqlStringCommand("INSERT INTO T_E_Sys_DeptEmployee (DeptEmployeeID, DeptID, EmployeeID) VALUES (@DeptEmployeeID, @DeptID, @EmployeeID)");
                    acc.AddInParameter(cmdIns, "@DeptEmployeeID", DbType.String, Guid.NewGuid().ToString());
                    acc.AddInParameter(cmdIns, "@DeptID", DbType.String, OrganizeID);
                    acc.AddInParameter(cmdIns, "@EmployeeID", DbType.String, Id);
                    acc.ExecuteNonQuery(cmdIns);
                }
            }
            else
            {
                // An employee without a department gets a link only when a department was chosen.
                if (!string.IsNullOrEmpty(OrganizeID))
                {
                    // Same insert as in the moved-department branch.
                    DbCommand cmdIns = acc.GetSqlStringCommand("INSERT INTO T_E_Sys_DeptEmployee (DeptEmployeeID, DeptID, EmployeeID) VALUES (@DeptEmployeeID, @DeptID, @EmployeeID)");
                    acc.AddInParameter(cmdIns, "@DeptEmployeeID", DbType.String, Guid.NewGuid().ToString());
                    acc.AddInParameter(cmdIns, "@DeptID", DbType.String, OrganizeID);
                    acc.AddInParameter(cmdIns, "@EmployeeID", DbType.String, Id);
                    acc.ExecuteNonQuery(cmdIns);
                }
            }
            // The employee and login rows are written last, through the shared helper that binds
            // values to columns by position.
            ZalvaNo.Core.Database.ExecuteNonQuery("DBConnect", sqlStr, EmployeeSql, EmployeePara);
            ZalvaNo.Core.Database.ExecuteNonQuery("DBConnect", sqlUserStr, UserSql, UserPara);
            // On update the cached user record is refreshed so lock, test-account, multi-login,
            // software and validity changes take effect.
            if (ExistRecord) CIdentity.RefreshUserTable(LoginName, IsLock, TestAccount, MultiLogin, SoftwareList, ValidateDay);
            // After the save, the object is flagged as stored.
            MarkOld();
        }
        #endregion
    }
    /// <summary>
    /// Existence check for a login name passed in Id. DataPortal_Execute sets _IsExists.
    /// </summary>
    [Serializable]
    class UserCommand : BaseExistsCommand<UserCommand>
    {
        public UserCommand() : base() { }

        protected override void DataPortal_Execute()
        {
            string sqlStr = "Select UserName from T_E_Sys_User where UserName=@UserName";
            Database acc = DatabaseFactory.CreateDatabase("DBConnect");
            DbCommand cmd = acc.GetSqlStringCommand(sqlStr);
            acc.AddInParameter(cmd, "@UserName", DbType.String, Id);
            // The scalar is null when no row matches, so an unknown name sets _IsExists to false.
            string ch = (string)acc.ExecuteScalar(cmd);
            // The command reports existence when a user row with exactly this name is found.
            if (ch == Id) _IsExists = true;
            else _IsExists = false;

        }
    }

}
