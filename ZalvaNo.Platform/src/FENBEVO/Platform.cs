/*
 * Defines business objects that load and save their rows through an Enterprise Library Database
 * named "DBConnect" or the Core.Database helpers. MobileRegistBiz replaces all registration rows
 * for one pair of hardware serials and reads them back into hashtables keyed by software code.
 * CLogs filters messages by level and saves each accepted one as a RecordLog. AccountBiz reads
 * remaining time and connections for the signed-in login, and ModifyPasswordCommand changes a
 * password only when the old one matches. RolePermissionSettingList loads every function node
 * together with a role's four-character limit string into RolePermissionSettingBiz children, which
 * write that string back; SoftByEmployeeBiz stores software grants per employee, and DogLock only
 * declares native entry points.
 */
using System;
using System.Collections;
using System.Data;
using System.Xml.XPath;
using System.Runtime.InteropServices;
using ZalvaNo.Platform.FENBEVO;
using ZalvaNo.Core;
using WCFNet;
using WCFNet.Data;
using Microsoft.Practices.EnterpriseLibrary.Data;
using Database = Microsoft.Practices.EnterpriseLibrary.Data.Database;

namespace ZalvaNo.Platform.FENBEVO
{
    /// <summary>
    /// Registration data for one pair of hardware serial numbers. Three hashtables share software
    /// codes as keys and map them to the registration serial, the registration time and the remark.
    /// Saving replaces every stored row for the pair, and fetching rebuilds all three tables from
    /// those rows.
    /// </summary>
    [Serializable]
    public class MobileRegistBiz : BusinessBase<MobileRegistBiz>, IMannualChannel
    {
        public MobileRegistBiz()
        {
            // A new instance starts with a main-channel factory; callers can replace it through
            // ChannelFactory.
            ChannelFactory = new ZalvaNo.Core.ChanelFactory(ChannelType.MainChannel);
        }
        private IChannelFactory chanelFactory;
        public IChannelFactory ChannelFactory
        {
            get
            {
                return chanelFactory;
            }
            set
            {
                chanelFactory = value;
            }
        }
        #region Biz field
        private string hardSN1;       //硬件序列号1
        private string hardSN2;       //硬件序列号2
        /// <summary>
        /// Saving writes one row per key of this table; the other two tables are never the source
        /// of keys, and the saved registration time comes from the clock rather than from
        /// softRegistTime.
        /// </summary>
        private Hashtable softRegList;//软件注册序列号集合
        private Hashtable softRegistTime;//软件注册日期集合
        private Hashtable remarks;   //备注集合
        #endregion
        #region Property Region

        /// <summary>
        /// 硬件序列号1属性
        /// </summary>
        public string HardSN1
        {
            get { return hardSN1; }
            set { hardSN1 = value; }
        }
        /// <summary>
        /// 硬件序列号2属性
        /// </summary>
        public string HardSN2
        {
            get { return hardSN2; }
            set { hardSN2 = value; }
        }
        /// <summary>
        /// 软件注册序列号集合属性
        /// </summary>
        public Hashtable SoftRegList
        {
            get { return softRegList; }
            set { softRegList = value; }
        }
        /// <summary>
        /// 软件注册日期时间集合属性
        /// </summary>
        public Hashtable SoftRegistTime
        {
            get { return softRegistTime; }
            set { softRegistTime = value; }
        }
        /// <summary>
        /// 备注集合属性
        /// </summary>
        /// <remarks>备注集合为空，或集合项对应的值为空认为没有备注</remarks>
        public Hashtable Remarks
        {
            get { return remarks; }
            set { remarks = value; }
        }
        #endregion

        #region DataPortal

        /// <summary>
        /// Used for both insert and update, because both replace the whole set: all rows for
        /// HardSN1/HardSN2 are deleted, then one row is inserted per entry in SoftRegList.
        /// </summary>
        private void DoInsert_Or_Update()
        {
            Database dataBase = DatabaseFactory.CreateDatabase("DBConnect");
            //先清除
            string sql = "DELETE FROM [FENBEVO_ＭobileRegist] WHERE T_HardSN1=@HardSN1 AND T_HardSN2=@HardSN2";
            System.Data.Common.DbCommand deleteCommand = dataBase.GetSqlStringCommand(sql);
            // Null serials are bound as empty strings, so the delete then matches rows stored with
            // empty serials.
            dataBase.AddInParameter(deleteCommand, "@HardSN1", DbType.String, HardSN1 ?? string.Empty);
            dataBase.AddInParameter(deleteCommand, "@HardSN2", DbType.String, HardSN2 ?? string.Empty);
            dataBase.ExecuteNonQuery(deleteCommand);

            string[] Columns = { "T_ID", "T_HardSN1", "T_HardSN2", "T_SoftCode", "T_RegistSN", "T_RegistDate", "T_Remark" };
            //再插入
            foreach (string SoftCode in this.SoftRegList.Keys)
            {
                // The clock is read inside the loop, so rows written in one save can carry
                // timestamps a second apart.
                DateTime date = DateTime.Now;
                // Four-digit year, two-digit month and day, then a 24-hour time; for example hour
                // 9, minute 5, second 7 becomes "09:05:07".
                string dateTime = string.Format("{0:D4}-{1:D2}-{2:D2} {3:D2}:{4:D2}:{5:D2}",
                    date.Date.Year, date.Date.Month, date.Date.Day, date.Hour, date.Minute, date.Second);
                // The remark is an empty string when Remarks is null or has no entry for this
                // code; a value that is not a string comes out as null through the as cast.
                string remarkValue = this.Remarks == null || this.Remarks[SoftCode] == null ? "" : this.Remarks[SoftCode] as string;
                // Values must stay in the same order as Columns, because the helper pairs them by
                // position; T_ID gets a fresh GUID on every save.
                object[] Values = new object[] { Guid.NewGuid().ToString(),
                    HardSN1, HardSN2, SoftCode, this.SoftRegList[SoftCode], dateTime, remarkValue };
                sql = Core.Database.GetInsertSQLString("[FENBEVO_ＭobileRegist]", Columns);
                Core.Database.ExecuteNonQuery("DBConnect", sql, Columns, Values);
            }
        }

        /// <summary>
        /// The attribute asks the data portal for a TransactionScope around the delete-then-insert
        /// sequence of DoInsert_Or_Update.
        /// </summary>
        [WCFNet.Transactional(TransactionalTypes.TransactionScope)]
        protected override void DataPortal_Insert()
        {
            DoInsert_Or_Update();
        }

        [WCFNet.Transactional(TransactionalTypes.TransactionScope)]
        protected override void DataPortal_Update()
        {
            DoInsert_Or_Update();
        }
        /// <summary>
        /// The criteria must be a MobileRegistBiz carrying the two serials to look up; this
        /// instance copies those serials and is refilled from the matching rows.
        /// </summary>
        protected override void DataPortal_Fetch(object criteria)
        {
            MobileRegistBiz Current = criteria as MobileRegistBiz;

            Database dataBase = DatabaseFactory.CreateDatabase("DBConnect");
            string sql = "SELECT T_ID, T_SoftCode, T_RegistSN, T_RegistDate, T_Remark FROM FENBEVO_ＭobileRegist WHERE T_HardSN1=@HardSN1 AND T_HardSN2=@HardSN2";
            System.Data.Common.DbCommand selectCommand = dataBase.GetSqlStringCommand(sql);
            dataBase.AddInParameter(selectCommand, "@HardSN1", DbType.String, Current.HardSN1 ?? string.Empty);
            dataBase.AddInParameter(selectCommand, "@HardSN2", DbType.String, Current.HardSN2 ?? string.Empty);
            SafeDataReader EnumReader = new SafeDataReader(dataBase.ExecuteReader(selectCommand));

            this.hardSN1 = Current.hardSN1;
            this.hardSN2 = Current.hardSN2;
            // New tables are created rather than cleared, so nothing from an earlier state
            // survives a fetch.
            this.SoftRegList = new Hashtable(); //真正的 Software列表
            this.SoftRegistTime = new Hashtable();//真正的 RegistDateList 列表
            this.Remarks = new Hashtable();//真正的 Remark列表
            while (EnumReader.Read())
            {
                // Hashtable.Add throws ArgumentException on a duplicate key, so two stored rows
                // with the same software code for one pair make the fetch fail.
                SoftRegList.Add(EnumReader.GetString("T_SoftCode"), EnumReader.GetString("T_RegistSN"));
                SoftRegistTime.Add(EnumReader.GetString("T_softCode"), EnumReader.GetSmartDate("T_RegistDate"));
                Remarks.Add(EnumReader.GetString("T_softCode"), EnumReader.GetString("T_Remark"));
            }
            EnumReader.Close();
        }
        #endregion

    }
}

namespace ZalvaNo.Platform
{
    #region Biz Definition

    /// <summary>
    /// Five independent switches, all on by default, gate the log levels. Each level method passes
    /// its own switch to RecordMessage, which also checks the global level before saving anything.
    /// </summary>
    [Serializable]
    public sealed class CLogs
    {
        private bool _IsFatalEnabled = true;     //应用程序不能执行，错误不能忽略，导致崩溃推出！
        private bool _IsErrorEnabled = true;     //严重的事件，会显示error提示，但不会导致崩溃退出。
        private bool _IsWarnEnabled = true;      //可能导致应用不能正常工作的警告，需要系统管理员及时了解。
        private bool _IsInfoEnabled = true;      //程序如何运行的信息，会记录系统管理员需要知道的应用程序运行事件，粒度比warn的更细。
        private bool _IsDebugEnabled = true;     //粒度比info等级更低，详细事件信息。
        public CLogs()
        {
        }
        public bool IsFatalEnabled
        {
            get { return _IsFatalEnabled; }
            set { _IsFatalEnabled = value; }
        }
        /// <summary>
        /// Only the exception's Message is recorded, not its type or stack trace.
        /// </summary>
        public void Fatal(MyContext Context, Exception ex)
        {
            RecordMessage(Context, ex.Message, LogType.Fatal, _IsFatalEnabled);
        }
        public void Fatal(Exception ex)
        {
            RecordMessage(ex.Message, LogType.Fatal, _IsFatalEnabled);
        }
        public bool IsErrorEnabled
        {
            get { return _IsErrorEnabled; }
            set { _IsErrorEnabled = value; }
        }
        public void Error(MyContext Context, Exception ex)
        {
            RecordMessage(Context, ex.Message, LogType.Fatal, _IsErrorEnabled);
        }
        public void Error(Exception ex)
        {
            RecordMessage(ex.Message, LogType.Fatal, _IsErrorEnabled);
        }
        public bool IsWarnEnabled
        {
            get { return _IsWarnEnabled; }
            set { _IsWarnEnabled = value; }
        }
        public void Warn(MyContext Context, string msg, Exception ex)
        {
            RecordMessage(Context, msg, LogType.Warn, _IsWarnEnabled);
        }
        public void Warn(string msg, Exception ex)
        {
            RecordMessage(msg, LogType.Warn, _IsWarnEnabled);
        }
        public bool IsInfoEnabled
        {
            get { return _IsInfoEnabled; }
            set { _IsInfoEnabled = value; }
        }
        public void Info(MyContext Context, string msg)
        {
            RecordMessage(Context, msg, LogType.Info, _IsInfoEnabled);
        }
        public void Info(string msg)
        {
            RecordMessage(msg, LogType.Info, _IsInfoEnabled);
        }
        public bool IsDebugEnabled
        {
            get { return _IsDebugEnabled; }
            set { _IsDebugEnabled = value; }
        }
        public void Debug(MyContext Context, string msg)
        {
            RecordMessage(Context, msg, LogType.Debug, _IsDebugEnabled);
        }
        public void Debug(string msg)
        {
            RecordMessage(msg, LogType.Debug, _IsDebugEnabled);
        }

        /// <summary>
        /// A message is saved only when its LogType's numeric value does not exceed that of
        /// GlobalParam.Default.LogLevel and the level's switch is on; for example, if LogLevel were
        /// 3, a type numbered 4 would be dropped even with its switch on.
        /// </summary>
        private void RecordMessage(MyContext Context, string msg, LogType mType, bool canRecord)
        {
            if (((int)GlobalParam.Default.LogLevel >= (int)mType) && canRecord)
            {
                // The braces after the constructor form an ordinary statement block, not an object
                // initializer; the assignments run after construction.
                RecordLog enBiz = new RecordLog(Context); {
                    enBiz.LogLevel = mType;
                    enBiz.Message = msg;
                }
                // Every accepted message is saved at once as its own RecordLog, with no buffering.
                enBiz.Save();
            }
        }
        /// <summary>
        /// Same filtering as the overload above, but the RecordLog is built without a MyContext.
        /// </summary>
        private void RecordMessage(string msg, LogType mType, bool canRecord)
        {
            if (((int)GlobalParam.Default.LogLevel >= (int)mType) && canRecord)
            {
                RecordLog enBiz = new RecordLog(); {
                    enBiz.LogLevel = mType;
                    enBiz.Message = msg;
                }
                enBiz.Save();
            }
        }
    }
    #endregion
}

namespace ZalvaNo.Platform.Security
{
    /// <summary>
    /// Read-only holder for the remaining seconds and remaining connections of one login.
    /// </summary>
    [Serializable]
    public sealed class AccountBiz : ReadOnlyBase<AccountBiz>
    {
        private double accountLeftSecond;
        private int accountLeftconnect;
        public double AccountLeftSecond
        { get { return accountLeftSecond; } set { accountLeftSecond = value; } }
        public int AccountLeftConnect
        { get { return accountLeftconnect; } set { accountLeftconnect = value; } }

        /// <summary>
        /// Returns null when there is no identity or it is not authenticated; otherwise the
        /// identity is cast to CIdentity and its LoginId becomes the fetch criteria.
        /// </summary>
        public static AccountBiz GetAccountInfo()
        {
            if (ApplicationContext.User.Identity == null) return null;
            if (ApplicationContext.User.Identity.IsAuthenticated)
            {
                string userID = (ApplicationContext.User.Identity as CIdentity).LoginId;
                AccountBiz rcBiz = DataPortal.Fetch<AccountBiz>(new SingleCriteria<AccountBiz, string>(userID));
                return rcBiz;
            }
            return null;
        }
        #region DataPortal_Func
        /// <summary>
        /// Reached through DataPortal.Fetch with the login id; both values come from static
        /// CIdentity lookups, not from a query in this class.
        /// </summary>
        private void DataPortal_Fetch(SingleCriteria<AccountBiz, string> Criteria) {
            string UserID = Criteria.Value;
            AccountLeftSecond = ZalvaNo.Platform.Security.CIdentity.GetAccountLeftSecond(UserID);
            AccountLeftConnect = ZalvaNo.Platform.Security.CIdentity.GetAccountLeftConnect(UserID);
        }
        #endregion

    }
}
namespace ZalvaNo.Platform.Permission
{
    /// <summary>
    /// One row of a role's permission grid: a function node and four flags that are stored together
    /// as a single FunLimit string in T_E_Sys_RoleLimit.
    /// </summary>
    [Serializable]
    public sealed class RolePermissionSettingBiz : Core.EditTreeChildItem<RolePermissionSettingBiz>
        , Core.Interface.IPermission, Core.Interface.IRoleAuthorize
    {
        #region Fields
        private string _RoleFunID;
        private string _FunID;
        /// <summary>
        /// All flags start false, so a node with no stored limit grants nothing.
        /// </summary>
        private bool _IsWholeLine = false;
        private bool _IsShow = false;
        private bool _IsAdd = false;
        private bool _IsModify = false;
        private bool _IsDel = false;

        #endregion
        /// <summary>
        /// The fresh GUID is written as RoleFunID when this item is inserted; a fetched item
        /// replaces it with its stored RoleFunID.
        /// </summary>
        public RolePermissionSettingBiz()
        {
            this.Id = Guid.NewGuid().ToString();
        }
        [Core.PropertyBind("功能节点名称", 300, true, 1)]
        [System.ComponentModel.ReadOnly(true)]
        public override string Name
        {
            get
            {
                return _Name;
            }
            set
            {
                if (_Name != value)
                {
                    _Name = value;
                    PropertyHasChanged("Name");
                }
            }
        }
        /// <summary>
        /// Changing IsWholeLine writes the same value into all four flags, but only an IsWholeLine
        /// change is raised, not a change for each flag.
        /// </summary>
        [Core.PropertyBind("整行", 30, true, 3)]
        public bool IsWholeLine
        {
            get { return _IsWholeLine; }
            set
            {
                if (_IsWholeLine != value)
                {
                    _IsWholeLine = value;
                    _IsAdd = value;
                    _IsDel = value;
                    _IsModify = value;
                    _IsShow = value;
                    PropertyHasChanged("IsWholeLine");
                }
            }
        }
        [Core.PropertyBind("显示", 30, true, 4)]
        public bool IsShow
        {
            get
            {
                return _IsShow;
            }
            set
            {
                if (_IsShow != value)
                {
                    _IsShow = value;
                    PropertyHasChanged("IsShow");
                }
            }
        }
        [Core.PropertyBind("新建", 30, true, 5)]
        public bool CanNew
        {
            get
            {
                return _IsAdd;
            }
            set
            {
                if (_IsAdd != value)
                {
                    _IsAdd = value; PropertyHasChanged("CanNew");

                }
            }
        }

        [Core.PropertyBind("修改", 30, true, 6)]
        public bool CanModify
        {
            get
            {
                return _IsModify;
            }
            set
            {
                if (_IsModify != value)
                {
                    _IsModify = value;
                    PropertyHasChanged("CanModify");
                }
            }
        }
        [Core.PropertyBind("删除", 30, true, 7)]
        public bool CanDelete
        {
            get
            {
                return _IsDel;
            }
            set
            {
                if (_IsDel != value)
                {
                    _IsDel = value;
                    PropertyHasChanged("CanDelete");
                }
            }
        }

        public string RoleFunID
        {
            get { return _RoleFunID; }
            set { _RoleFunID = value; }
        }
        public string FunID
        {
            get { return _FunID; }
            set { _FunID = value; }
        }
        #region Overrided Method



        public override string Code
        {
            get
            {
                return _Code;
            }
            set
            {
                _Code = value;
            }
        }


        #endregion




        #region Child Data Protal Methods

        /// <summary>
        /// Builds the FunLimit string in the fixed order show, add, modify, delete; for example
        /// show=true, add=false, mod=true, del=false gives "1010". The list's fetch reads the
        /// characters back in the same order.
        /// </summary>
        private string GetFunlimit(bool show, bool add, bool mod, bool del)
        {
            string txt = "";
            if (show) txt += "1"; else txt += "0";
            if (add) txt += "1"; else txt += "0";
            if (mod) txt += "1"; else txt += "0";
            if (del) txt += "1"; else txt += "0";
            return txt;
        }
        //子集合实现类的InsertUpdate调用此函数插入，Parameters为父集合传递
        protected override void Child_InsertUpdate(bool Exist, params object[] parameters)
        {
            // parameters[0] must be the parent RolePermissionSettingList, which supplies the role
            // the row belongs to.
            string roleID = (parameters[0] as RolePermissionSettingList).RoleID;
            string funlimit = GetFunlimit(this.IsShow, this.CanNew, this.CanModify, this.CanDelete);
            string[] Columns = { "RoleFunID", "FunID", "RoleID", "FunLimit", "DeptLimit", "IsDealOwen" };
            // The item's Id is stored as RoleFunID; DeptLimit and IsDealOwen are written as 0 on
            // every save.
            object[] Values = { this.Id,FunID, roleID, funlimit, 0, 0 };
            string sql = string.Empty;
            // An update targets the row whose RoleFunID equals this Id; otherwise a new row is
            // inserted under that Id.
            if (Exist)//如果记录存在，做update
            {
                sql = Core.Database.GetUpdateSQLString("[T_E_Sys_RoleLimit]", Columns, Columns[0], (string)Values[0]);
            }
            else//不存在，做insert
            {
                sql = Core.Database.GetInsertSQLString("[T_E_Sys_RoleLimit]", Columns);
            }
            Core.Database.ExecuteNonQuery("DBConnect", sql, Columns, Values);
            // Marking the item old makes a later save go the update route instead of inserting
            // again.
            this.MarkOld();
        }


        #endregion
    }


    /// <summary>
    /// Permission grid for one role; the role ID it holds is read by each child when saving.
    /// </summary>
    [Serializable]
    public class RolePermissionSettingList : ConChildBizList<RolePermissionSettingList, RolePermissionSettingBiz>
    {


        private string _RoleID;
        public RolePermissionSettingList()
        { }

        public string RoleID
        {
            set { _RoleID = value; }
            get { return _RoleID; }
        }





        #region DataPortal_Fetch

        /// <summary>
        /// The criteria must be a SingleCriteria holding the role ID; a null value is bound as an
        /// empty string.
        /// </summary>
        protected override void DataPortal_Fetch(object criteria)
        {
            SingleCriteria<RolePermissionSettingList, string> serialCriteria = criteria as SingleCriteria<RolePermissionSettingList, string>;
            Database ddatabase = DatabaseFactory.CreateDatabase("DBConnect");
            // The left join returns every function node, with the role's limit columns filled only
            // where that role has a row, so nodes without a permission row still appear in the
            // grid.
            string sql = "select a.FunID,a.FunName,a.FunPwbs,a.FunWbs,b.RoleFunID,b.FunLimit  From T_E_Sys_FunNode a Left Join T_E_Sys_RoleLimit b on a.FunID=b.FunID And b.RoleID=@RoleID";
            System.Data.Common.DbCommand selectCommand = ddatabase.GetSqlStringCommand(sql);
            ddatabase.AddInParameter(selectCommand, "@RoleID", DbType.String, (string)serialCriteria.Value ?? string.Empty);

            SafeDataReader reader = new SafeDataReader(ddatabase.ExecuteReader(selectCommand));
            // List-change events are suppressed while items are added and turned back on after the
            // loop.
            this.RaiseListChangedEvents = false;
            while (reader.Read())
            {
                RolePermissionSettingBiz current = new RolePermissionSettingBiz();
                current.Name = reader.GetString("FunName");
                current.Wbs = reader.GetString("FunWBS");
                current.Pwbs = reader.GetString("FunPWBS");
                current.FunID = reader.GetString("FunID");
                current.RoleFunID = reader.GetString("RoleFunID");
                string funlimit = reader.GetString("FunLimit");
                // Characters 0 to 3 map to show, new, modify and delete, mirroring GetFunlimit;
                // for example "1101" sets show, new and delete.
                char[] fl = funlimit.ToCharArray();
                if (fl.Length > 0)
                {
                    current.IsShow = fl[0] == '1' ? true : false;
                    current.CanNew = fl[1] == '1' ? true : false;
                    current.CanModify = fl[2] == '1' ? true : false;
                    current.CanDelete = fl[3] == '1' ? true : false;
                    // IsWholeLine is assigned last, from the AND of the four flags: when all are
                    // true its setter rewrites them as true, and when any is false the default
                    // false leaves the setter with nothing to change, so the parsed flags are
                    // kept.
                    current.IsWholeLine = current.CanDelete && current.CanModify && current.CanNew && current.IsShow;
                }

                // An item with a stored RoleFunID takes it as its Id and is marked old, so
                // Child_InsertUpdate updates that row; an empty RoleFunID marks it new, so saving
                // inserts a row.
                if (reader.GetString("RoleFunID") != string.Empty)
                {
                    current.Id = reader.GetString("RoleFunID");
                    current.DoMarkAsOld();
                }
                else
                {
                    current.DoMarkAsNew();
                }
                this.Add(current);

            }
            this.RaiseListChangedEvents = true;
            reader.Close();
        }



        #endregion DataPortal_Fetch


        /// <summary>
        /// The whole child save runs under the requested TransactionScope.
        /// </summary>
        [Transactional(TransactionalTypes.TransactionScope)]

        protected override void DataPortal_Update()
        {
            // The list passes itself, and each child's Child_InsertUpdate reads RoleID from
            // parameters[0].
            this.Child_Update(this);
        }
    }
}



namespace ZalvaNo.Platform.Security
{
    /// <summary>
    /// Changes a login's password. The command first requires that the user name exists, then
    /// updates only a row whose stored password equals the old one given.
    /// </summary>
    [Serializable]
    public sealed class ModifyPasswordCommand : CommandBase
    {
        private string _Password;
        private string _OldPassword;
        private string _LoginId;
        public bool CommandResult = false;
        public ModifyPasswordCommand(string loginid, string oldPwd, string pwd)
        {
            _Password = pwd;
            _OldPassword = oldPwd;
            _LoginId = loginid;
        }
        //比对原密码，成功则更新密码
        protected override void DataPortal_Execute()
        {
            Database ddatabase = DatabaseFactory.CreateDatabase("DBConnect");
            string sql = " SELECT Count(UserName) FROM T_E_Sys_User WHERE UserName =@UserName ";
            System.Data.Common.DbCommand countCommand = ddatabase.GetSqlStringCommand(sql);
            ddatabase.AddInParameter(countCommand, "@UserName", DbType.String, _LoginId ?? string.Empty);
            // The count comes back as an object whose numeric type depends on the provider.
            object exist = ddatabase.ExecuteScalar(countCommand);
            if (exist != DBNull.Value)
            {
                // Both int and long counts are accepted; a count of zero raises the "user does not
                // exist" exception.
                if ((!((exist is int && ((int)exist) > 0) || (exist is long && ((long)exist) > 0))))
                {
                    throw new Exception("不存在该用户!");
                }
            }
            // Matching on the old password makes the update itself the password check.
            sql = " Update T_E_Sys_User set loginPass =@LoginPass where UserName =@UserName AND loginPass=@OldLoginPass";
            System.Data.Common.DbCommand updateCommand = ddatabase.GetSqlStringCommand(sql);
            ddatabase.AddInParameter(updateCommand, "@LoginPass", DbType.String, _Password ?? string.Empty);
            ddatabase.AddInParameter(updateCommand, "@UserName", DbType.String, _LoginId ?? string.Empty);
            ddatabase.AddInParameter(updateCommand, "@OldLoginPass", DbType.String, _OldPassword ?? string.Empty);
            // Anything other than exactly one changed row, such as a wrong old password, raises an
            // exception.
            if (ddatabase.ExecuteNonQuery(updateCommand) != 1)
            {
                throw new Exception("更新密码失败，请确认原密码是否有效！");
            }
            // CommandResult becomes true only on this success path; every failure above ends in an
            // exception.
            CommandResult = true;
        }
    }
}

namespace ZalvaNo.Platform.Security
{
    /// <summary>
    /// Declarations for functions in iptnet.dll with no managed logic. SetLastError lets callers
    /// read the native error through Marshal.GetLastWin32Error, and the int[] arguments of GETALL
    /// are blittable, so native writes land in arrays the caller must allocate before the call.
    /// </summary>
    class DogLock
    {
        /// 检验软件许可证是否合法
        [DllImport( "iptnet.dll", SetLastError = true)]
        public static extern int checkkey();
        /// 返回累计运行的天数
        [DllImport( "iptnet.dll", SetLastError = true)]
        public static extern int getPjV(string pName);
        /// 检验软件许可证《产品编号》是否合法
        [DllImport( "iptnet.dll", SetLastError = true)]
        public static extern void PJCODE(ref Int32 pLen, string pName, ref int Result);
        /// 调用ck_netsg函数对软件设置 ，KK:软件号；k1 到 k4：序列号   NK:返回用户数。    
        [DllImport( "iptnet.dll", SetLastError = true)]
        public static extern int ck_netsg(int KK, int k1, int k2, int k3, int k4, int NK);
        /// 返回软件使用权
        [DllImport( "iptnet.dll", SetLastError = true)]
        public static extern int GETALL(ref int NK, int[] KNO, int[] HDKids, int[] SoftKids, int[] KVER, int[] LostMonths, int[] KRIGHT);
    }
}

namespace ZalvaNo.Platform.Permission
{
    /// <summary>
    /// One software grant for an employee: name and number, grade, optional expiry and the signing
    /// user. Saving and deleting both refresh the VIP user table afterwards.
    /// </summary>
    [Serializable]
    public class SoftByEmployeeBiz : ZalvaNo.Core.BaseInfoBiz<SoftByEmployeeBiz>
    {
        #region Biz Instantiation
        public SoftByEmployeeBiz()
        {
            this.Id = Guid.NewGuid().ToString();
        }
        #endregion

        #region Biz Field
        private string _SoftwareName = "";
        private int _SoftNo = 0;
        private UserGrade _SoftGrade;
        /// <summary>
        /// Null means the grant has no stored expiry.
        /// </summary>
        private SmartDate? _ValidatedDate = null;
        private string _EmployeeID = "";
        private string _SignedUserWBS;
        private string _SignedUserID;
        private string _Remark;

        #endregion

        #region Property
        /// <summary>
        /// 软件名称属性
        /// </summary>
        [Core.PropertyBind("软件名称", 120, true, 1)]
        public string SoftwareName
        {
            get
            {
                return _SoftwareName;
            }
            set
            {
                if (_SoftwareName != value)
                {
                    _SoftwareName = value;
                    PropertyHasChanged("SoftwareName");
                }
            }
        }
        /// <summary>
        /// 软件号
        /// </summary>
        [Core.PropertyBind("软件号", 50, true, 2)]
        public int SoftNo
        {
            get
            {
                return _SoftNo;
            }
            set
            {
                if (_SoftNo != value)
                {
                    _SoftNo = value;
                    PropertyHasChanged("SoftNo");
                }
            }
        }
        /// <summary>
        /// 软件有效期
        /// </summary>
        [Core.PropertyBind("有效期", 100, true, 3)]
        public System.Nullable<SmartDate> ValidatedDate
        {
            get
            {
                return _ValidatedDate;
            }
            set
            {
                // A null value, or any value whose text is empty, is stored as null; other values
                // are kept as they are.
                if (_ValidatedDate != value)
                {
                    if (string.IsNullOrEmpty(value.ToString()))
                    {
                        _ValidatedDate = null;
                    }
                    else
                        _ValidatedDate = value;
                    PropertyHasChanged("ValidateDay");
                }
            }
        }
        /// <summary>
        /// 软件等级
        /// </summary>
        public UserGrade SoftGrade
        {
            get
            {
                return _SoftGrade;
            }
            set
            {
                if (_SoftGrade != value)
                {
                    _SoftGrade = value;
                    PropertyHasChanged("SoftGrade");
                }
            }
        }
        /// <summary>
        /// Read-only display text for the grade, taken from the enum's info attribute.
        /// </summary>
        [Core.PropertyBind("级别", 100, true, 4)]
        public string CSoftGrade
        {
            get { return ZalvaNo.Core.EnumInfoAttribute.GetText(_SoftGrade); }
        }
        /// <summary>
        /// 签定人WBS编码
        /// </summary>
        public string SignedUserWBS
        {
            get { return _SignedUserWBS; }
            set { _SignedUserWBS = value; }
        }
        /// <summary>
        /// 签定人ID
        /// </summary>
        public string SignedUserID
        {
            get { return _SignedUserID; }
            set { _SignedUserID = value; }
        }
        /// <summary>
        /// 备注属性
        /// </summary>
        [Core.PropertyBind("备注", 100, true, 4)]
        public string Remark
        {
            get { return _Remark; }
            set { _Remark = value; }
        }
        public string EmployeeID
        {
            get
            {
                return _EmployeeID;
            }
            set
            {
                if (_EmployeeID != value)
                {
                    _EmployeeID = value;
                    PropertyHasChanged("EmployeeID");
                }
            }
        }
        #endregion

        #region Child Data Protal Implement
        /// <summary>
        /// Fills the signer fields from the current identity and its department WBS, then inserts
        /// or updates the row keyed by T_ID, marks the item old and refreshes the VIP table.
        /// </summary>
        protected override void Child_InsertUpdate(bool Exist, params object[] parameters)
        {
            Database ddatabase = DatabaseFactory.CreateDatabase("DBConnect");

            // The current identity is cast to CIdentity; its Id becomes the signer and is also the
            // employee key for the department lookup below.
            this.SignedUserID = (WCFNet.ApplicationContext.User.Identity as Platform.Security.CIdentity).Id;
            string LoginId = (WCFNet.ApplicationContext.User.Identity as Platform.Security.CIdentity).LoginId;
            string sql2 = "SELECT [T_WBS] FROM [T_E_Department] a Left Join T_E_Sys_DeptEmployee b ON a.T_ID=b.[DeptID] where EmployeeID=@EmployeeID ";
            System.Data.Common.DbCommand wbsCommand = ddatabase.GetSqlStringCommand(sql2);
            ddatabase.AddInParameter(wbsCommand, "@EmployeeID", DbType.String, this.SignedUserID ?? string.Empty);
            // ExecuteScalar gives the first column of the first row, or null when the employee has
            // no department; a database null also becomes null through the as cast.
            this.SignedUserWBS = ddatabase.ExecuteScalar(wbsCommand) as string;

            // The stored software value is the key produced by SoftCommon.GetSoftKeyName from the
            // name and number, not the bare name.
            string sofewareStr = SoftCommon.GetSoftKeyName(this.SoftwareName, this.SoftNo);
            // parameters[0] must be the parent SoftByEmployeeList; its EmployeeID overwrites this
            // item's value on every save.
            this.EmployeeID = (parameters[0] as SoftByEmployeeList).EmployeeID;
            string[] Columns = { "T_ID", "T_Software", "T_UserID","T_SoftGrade", "T_ValidatedDate","T_SignedUserWBS",
                                 "T_SignedUserID", "T_Remark" };
            // The grade is stored as its integer value, and a null expiry is passed through as
            // null.
            object[] Values = { this.Id, sofewareStr, this.EmployeeID,(int)this.SoftGrade,this.ValidatedDate,
                                this.SignedUserWBS, this.SignedUserID, this.Remark };
            string sql = string.Empty;
            // Exist picks the statement: insert when false, otherwise an update of the row whose
            // T_ID is this Id.
            if (!Exist)
                sql = ZalvaNo.Core.Database.GetInsertSQLString("[T_E_Sys_UserSoftlist]", Columns);
            else
                sql = ZalvaNo.Core.Database.GetUpdateSQLString("[T_E_Sys_UserSoftlist]", Columns, Columns[0], (string)Values[0]);
            ZalvaNo.Core.Database.ExecuteNonQuery("DBConnect", sql, Columns, Values);
            this.DoMarkAsOld();
            // Refreshing after the write lets the VIP user table reflect the change just saved.
            Security.CIdentity.RefreshVipUserTable();
        }
        /// <summary>
        /// Deletes this grant's row by T_ID inside the requested TransactionScope; a null Id is
        /// bound as an empty string.
        /// </summary>
        [Transactional(TransactionalTypes.TransactionScope)]
        protected void Child_DeleteSelf()
        {
            Database ddatabase = DatabaseFactory.CreateDatabase("DBConnect");
            string sql = "Delete From [T_E_Sys_UserSoftlist] where T_ID=@Id";
            System.Data.Common.DbCommand dbc = ddatabase.GetSqlStringCommand(sql);
            ddatabase.AddInParameter(dbc, "@Id", DbType.String, this.Id ?? string.Empty);
            ddatabase.ExecuteNonQuery(dbc);
            // After the delete the item is marked old and the VIP user table is refreshed, just as
            // after a save.
            this.DoMarkAsOld();
            Security.CIdentity.RefreshVipUserTable();
        }

        #endregion
    }
}
