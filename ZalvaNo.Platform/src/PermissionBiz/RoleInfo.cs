/*
 * Represents roles as child items of a tree grouped by catalog, stored in [T_E_Sys_Role], with
 * permission rows in T_E_Sys_RoleLimit. RoleInfo loads one role by id and writes itself back as an
 * INSERT or UPDATE stamped with the current login. It deletes itself together with its permission
 * rows, but refuses to delete the role named admins. RoleInfos loads the non-deleted roles of one
 * catalog, taking the catalog id from the PID of the list instance passed to Get. It saves its
 * children through Child_Update inside a TransactionScope.
 */
using System;
using System.Text;
using System.Xml.Serialization;
using WCFNet;
using Microsoft.Practices.EnterpriseLibrary.Data;
using Database = Microsoft.Practices.EnterpriseLibrary.Data.Database;
using System.Data.Common;
using System.Data;
using WCFNet.Data;
using ZalvaNo.Core;
using ZalvaNo.Core.Interface;

namespace ZalvaNo.Platform.PermissionBiz {
    #region 角色信息
    /// <summary>
    /// 角色信息
    /// </summary>
	[Serializable]
	public sealed class RoleInfo : EditTreeChildItem<RoleInfo>, ICatalog {

        #region Attribute

        /// <summary>
        /// No fetch below ever sets this to true: the single-role fetch forces it to false, and
        /// list loading leaves the default.
        /// </summary>
        private Boolean _IsCatalog = false;
        [PropertyBindAttribute("角色名称", 120, true, 4)]
        public override string Name { get { return _Name; } set { if (_Name != value) { _Name = value; PropertyHasChanged("Name"); } } }
        public override string Code { get { return _Code; } set { if (_Code != value) { _Code = value; PropertyHasChanged("Code"); } } }
        private SmartDate? _CreateDate;
        /// <summary>
        /// A null value, whose ToString is empty, is stored as null, as is any value that prints as
        /// empty; a change notice is raised only on an actual change.
        /// </summary>
        public SmartDate? CreateDate { get { return _CreateDate; } set { if (!_CreateDate.Equals(value)) { if (string.IsNullOrEmpty(value.ToString())) { _CreateDate = null; } else _CreateDate = value; PropertyHasChanged("CreateDate"); } } }
        private Int32 _OrderID = 0;
        public Int32 OrderID { get { return _OrderID; } set { if (!_OrderID.Equals(value)) { _OrderID = value; PropertyHasChanged("OrderID"); } } }
        private Int32 _IsDel = 0;
        public Int32 IsDel { get { return _IsDel; } set { if (!_IsDel.Equals(value)) { _IsDel = value; PropertyHasChanged("IsDelete"); } } }
        private string _UserName;
        public string UserName { get { return _UserName; } set { if (_UserName != value) { _UserName = value; PropertyHasChanged("UserName"); } } }
        [PropertyBindAttribute("角色状态", 100, true, 5)]
        public string SRoleState { get { return EnumInfoAttribute.GetText((EnumClass.RoleState)this._RoleState); } }
        private string _Remark;
        [PropertyBindAttribute("备注", 120, true, 30)]
        public string Remark { get { return _Remark; } set { if (_Remark != value) { _Remark = value; PropertyHasChanged("Remark"); } } }
        /// <summary>
        /// 角色状态
        /// </summary>
        private int _RoleState = 0;
        public Int32 RoleState { get { return _RoleState; } set { if (!_RoleState.Equals(value)) { _RoleState = value; PropertyHasChanged("RoleState"); } } }
        public Boolean IsCatalog { get { return _IsCatalog; } set { _IsCatalog = value; } }
        /// <summary>
        /// Holds the parent catalog id, read from and written to the CatalogID column.
        /// </summary>
        public String PID { get; set; }
        #endregion

        #region Override
        /// <summary>
        /// Loads a single role by RoleID, sending a null id as an empty string. When no row
        /// matches, the properties keep their current values and the object is not marked old.
        /// </summary>
        protected override void DataPortal_Fetch(string Criteria) {
            Database _DBdatabase = DatabaseFactory.CreateDatabase("DBConnect");
            string strSelect = @"SELECT RoleID,RoleName,RoleState,RoleNotes,CatalogID, IsDel,OrderID,CreateDate,UserName FROM T_E_Sys_Role WHERE RoleID=@RoleID";
            DbCommand dbCommand = _DBdatabase.GetSqlStringCommand(strSelect);
            _DBdatabase.AddInParameter(dbCommand, "@RoleID", DbType.String, Criteria ?? string.Empty);
            using (SafeDataReader dataReader = new SafeDataReader(_DBdatabase.ExecuteReader(dbCommand))) {
                if (dataReader.Read()) {
                    Name = dataReader.GetString("RoleName");
                    RoleState = dataReader.GetInt32("RoleState");
                    IsCatalog = false;
                    OrderID = dataReader.GetInt32("OrderID");
                    CreateDate = dataReader.GetSmartDate("CreateDate");
                    UserName = dataReader.GetString("UserName");
                    this.PID = dataReader.GetString("CatalogID");
                    MarkOld();
                }
            }
        }
       

        
        /// <summary>
        /// The login is taken only when the identity is a CIdentity; any other identity, or none,
        /// writes an empty UserName.
        /// </summary>
        protected override void Child_InsertUpdate(bool Exist, params object[] parameters) {
            string[] columnNames = { "RoleID", "RoleName", "RoleState", "RoleNotes", "IsDel", "OrderID", "CreateDate", "UserName", "CatalogID" };
            string User = "";
            if (ApplicationContext.User.Identity != null) {
                if (ApplicationContext.User.Identity is ZalvaNo.Platform.Security.CIdentity) { User = (ApplicationContext.User.Identity as ZalvaNo.Platform.Security.CIdentity).LoginId; }
            }
            // Every save, insert or update, writes IsDel 0, OrderID 0 and the current login, so an
            // update replaces the stored creator. The creation date is stamped only on insert.
            if (!Exist) CreateDate = DateTime.Now;
            // The values line up with columnNames by position. For example, the fifth and sixth
            // entries land in IsDel and OrderID, and PID goes last into CatalogID. RoleID must
            // stay first because the UPDATE is keyed on it.
            object[] values = { this.Id, this.Name, this.RoleState, this.Remark, 0, 0, this.CreateDate,User,this.PID };
            string strSql = string.Empty;
            if (Exist) {
                strSql = ZalvaNo.Core.Database.GetUpdateSQLString("[T_E_Sys_Role]", columnNames, columnNames[0], values[0] as string);
            } else {
                strSql = ZalvaNo.Core.Database.GetInsertSQLString("[T_E_Sys_Role]", columnNames);
            }
            ZalvaNo.Core.Database.ExecuteNonQuery("DBConnect", strSql, columnNames, values);
            MarkOld();
        }

        /// <summary>
        /// Runs inside a TransactionScope, so both DELETE statements below belong to the same
        /// transaction.
        /// </summary>
        [Transactional(TransactionalTypes.TransactionScope)]
        protected override void Child_DeleteSelf(params object[] parameters) {
            // The role named admins is never deleted: the method returns before any SQL runs and
            // leaves the object's state flags untouched.
            if(Name=="admins") return;
            // 删除主档
            Database database = DatabaseFactory.CreateDatabase("DBConnect");
            string strSQL = " DELETE FROM [T_E_Sys_Role] Where RoleID=@RoleID";
            DbCommand dbCommand = database.GetSqlStringCommand(strSQL);
            database.AddInParameter(dbCommand, "@RoleID", DbType.String, this.Id ?? string.Empty);
            database.ExecuteNonQuery(dbCommand);
            // 删除角色权限
            strSQL = "DELETE FROM T_E_Sys_RoleLimit WHERE RoleID=@RoleID";
            // Permission rows with the same RoleID are removed next, so no T_E_Sys_RoleLimit row
            // is left for a deleted role.
            dbCommand = database.GetSqlStringCommand(strSQL);
            database.AddInParameter(dbCommand, "@RoleID", DbType.String, this.Id ?? string.Empty);
            database.ExecuteNonQuery(dbCommand);
            // 标记为已保存并清除变化
            
            DoMarkAsOld();
            DoMarkClean();
        }
        #endregion

        #region Constructors
        /// <summary>
        /// Every instance starts flagged as new and as a child; the fetch methods then mark the
        /// loaded ones old.
        /// </summary>
        public RoleInfo() {
            // 初始化对象状态
            MarkNew();
            MarkAsChild();
        }
        #endregion
    }
    #endregion




    #region 角色树信息集合
    /// <summary>
    /// RoleInfos
    /// </summary>
    [Serializable]
    public sealed class RoleInfos : EditTreeList<RoleInfos,RoleInfo> {

        #region
        /// <summary>
        /// The list instance itself is the fetch criteria, so set its PID first: DataPortal_Fetch
        /// reads the catalog id from that object.
        /// </summary>
        public static RoleInfos Get(RoleInfos biz) {
            return DataPortal.Fetch<RoleInfos>(biz);
        }
        public String PID { get; set; }
        #endregion
        #region Public
       
        #endregion

        #region Private
        #endregion

        /// <summary>
        /// Returns only roles of one catalog whose IsDel is 0 or NULL. For example, a PID of C1
        /// yields the live roles whose CatalogID is C1, while a null PID is sent as an empty
        /// string.
        /// </summary>
        protected override void DataPortal_Fetch(object Criteria) {
            SingleCriteria<RoleInfos, String> _pwbs = Criteria as SingleCriteria<RoleInfos, String>;
            Database _DBdatabase = DatabaseFactory.CreateDatabase("DBConnect");
            string strSelect = @"SELECT RoleID, RoleName, RoleState, RoleNotes, CatalogID, IsDel, OrderID, CreateDate, UserName FROM [T_E_Sys_Role]" +
                " Where (CatalogID=@CatalogID ) And (IsDel = 0 OR IsDel IS NULL) ";
            DbCommand dbCommand = _DBdatabase.GetSqlStringCommand(strSelect);
            // Criteria must be the RoleInfos passed to Get, because the catalog id comes from its
            // PID.
            _DBdatabase.AddInParameter(dbCommand, "@CatalogID", DbType.String, (Criteria as RoleInfos).PID ?? string.Empty);
            using (SafeDataReader dataReader = new SafeDataReader(_DBdatabase.ExecuteReader(dbCommand))) {
                // Change events are suppressed while rows are added and restored after the loop,
                // so listeners do not react to each item.
                RaiseListChangedEvents = false;
                while (dataReader.Read()) {
                    RoleInfo biz = new RoleInfo();
                    biz.Id = dataReader.GetString("RoleID");
                    biz.Name = dataReader.GetString("RoleName");
                    biz.RoleState = dataReader.GetInt32("RoleState");
                    biz.IsDel = dataReader.GetInt32("IsDel");
                    biz.OrderID = dataReader.GetInt32("OrderID");
                    biz.CreateDate = dataReader.GetSmartDate("CreateDate");
                    biz.Remark = dataReader.GetString("RoleNotes");
                    biz.UserName = dataReader.GetString("UserName");
                    biz.PID = dataReader.GetString("CatalogID");
                    // Marking each loaded role old keeps it from being saved as a new insert.
                    biz.DoMarkAsOld();
                    Add(biz);
                }
                RaiseListChangedEvents = true;
            }
        }



        /// <summary>
        /// Runs inside a TransactionScope and hands the list to Child_Update, so the child writes
        /// it triggers share that transaction.
        /// </summary>
        [Transactional(TransactionalTypes.TransactionScope)]
        protected override void DataPortal_Update() {
            Child_Update(this);
        }
    }
    #endregion
}
