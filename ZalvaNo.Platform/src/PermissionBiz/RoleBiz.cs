/*
 * Maps role records in the [T_E_Sys_Role] table to business objects and back. RoleBiz holds one
 * role's fields, raising a change notice only when a property's value actually changes. It writes
 * itself as an INSERT or UPDATE through ZalvaNo.Core.Database. RoleList reads every row of the
 * table into RoleBiz items marked as already persisted, and deletes a single role by the id
 * carried in its delete criteria. Both classes open the connection named DBConnect.
 */
using System;
using System.Collections.Generic;
using System.Text;
using WCFNet;
using WCFNet.Data;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
using Database = Microsoft.Practices.EnterpriseLibrary.Data.Database;
using ZalvaNo.Core;

namespace ZalvaNo.Platform.PermissionBiz {

    #region 角色聚合根
    /// <summary>
    /// RoleBiz
    /// </summary>
    [Serializable]
    public sealed class RoleBiz : BaseInfoBiz<RoleBiz> {
        #region Attribute
        private String _Name = "";
        [PropertyBindAttribute("角色名称", 100, true, 4)]
        public string Name { get { return _Name; } set { if (_Name != value) { _Name = value; PropertyHasChanged("Name"); } } }
        private SmartDate? _CreateDate;
        /// <summary>
        /// A null value, whose ToString is empty, is stored as null, as is any value that prints as
        /// empty; a change notice is raised only when the new value differs from the stored one.
        /// </summary>
        public SmartDate? CreateDate { get { return _CreateDate; } set { if (!_CreateDate.Equals(value)) { if (string.IsNullOrEmpty(value.ToString())) { _CreateDate = null; } else _CreateDate = value; PropertyHasChanged("CreateDate"); } } }
        private Int32 _OrderID = 0;
        public Int32 OrderID { get { return _OrderID; } set { if (!_OrderID.Equals(value)) { _OrderID = value; PropertyHasChanged("OrderID"); } } }
        private Int32 _IsDelete = 0;
        public Int32 IsDelete { get { return _IsDelete; } set { if (!_IsDelete.Equals(value)) { _IsDelete = value; PropertyHasChanged("IsDelete"); } } }
        private String _UserName;
        public String UserName { get { return _UserName; } set { if (_UserName != value) { _UserName = value; PropertyHasChanged("UserName"); } } }
        private String _Remark;
        public String Remark { get { return _Remark; } set { if (_Remark != value) { _Remark = value; PropertyHasChanged("Remark"); } } }
        #endregion

        #region Public
        #endregion

        #region Private
        #endregion

        #region Constructors
        public RoleBiz() {
        }
        #endregion

        #region Override Methods

        /// <summary>
        /// 增加或编辑数据
        /// </summary>
        /// <param name="ExistRecord"></param>
        protected override void InsertOrUpdateData(bool ExistRecord) {
            // The column names and the values array below are paired by position, so both must
            // keep the same order. RoleID must stay first because the UPDATE is keyed on the first
            // column and the first value.
            string[] columnNames = { "RoleID", "RoleName", "IsDel", "OrderID", "CreateDate", "RoleNotes", "UserName" };
            // Only a new record gets a timestamp; an update writes back whatever CreateDate the
            // object already holds, such as the value loaded by RoleList.
            if (!ExistRecord) CreateDate = DateTime.Now;
            object[] values = { Id, Name, IsDelete, OrderID, CreateDate, Remark, UserName };
            string strSql = "";
            if (ExistRecord) {
                // Id is passed as a string for the key, and the row whose RoleID equals it is
                // overwritten with all seven columns.
                strSql = ZalvaNo.Core.Database.GetUpdateSQLString("[T_E_Sys_Role]", columnNames, columnNames[0], values[0] as string);
            } else {
                strSql = ZalvaNo.Core.Database.GetInsertSQLString("[T_E_Sys_Role]", columnNames);
            }
            ZalvaNo.Core.Database.ExecuteNonQuery("DBConnect", strSql, columnNames, values);
            // MarkOld records that the object now matches a stored row.
            MarkOld();
        }
        #endregion
    }
    #endregion



    #region MyRegion
    /// <summary>
    /// RoleList
    /// </summary>
    [Serializable]
    public sealed class RoleList : ConChildBizList<RoleList, RoleBiz> {
        #region Attribute

        #endregion
        #region Public
        #endregion

        #region Private
        #endregion

        /// <summary>
        /// The query has no WHERE clause, so every role is loaded whatever its IsDel value. Only
        /// RoleName, IsDel, OrderID, CreateDate, RoleNotes and UserName are copied onto each item
        /// besides the id.
        /// </summary>
        protected override void DataPortal_Fetch(object criteria) {
            SingleCriteria<RoleList, string> _pwbs = criteria as SingleCriteria<RoleList, string>;
            Database _DBdatabase = DatabaseFactory.CreateDatabase("DBConnect");
            string strSelect = @"SELECT RoleID, RoleName, RoleState, RoleNotes, CatalogID, IsDel, OrderID, CreateDate, UserName FROM [T_E_Sys_Role]";
            using (SafeDataReader dataReader = new SafeDataReader(_DBdatabase.ExecuteReader(CommandType.Text, strSelect))) {
                // List-changed events are switched off while rows are added, so listeners do not
                // react to each item, and they are switched back on after the last row.
                RaiseListChangedEvents = false;
                while (dataReader.Read()) {
                    RoleBiz biz = new RoleBiz();
                    biz.Id = dataReader.GetString("RoleID");
                    biz.Name = dataReader.GetString("RoleName");
                    biz.IsDelete = dataReader.GetInt32("IsDel");
                    biz.OrderID = dataReader.GetInt32("OrderID");
                    biz.CreateDate = dataReader.GetSmartDate("CreateDate");
                    biz.Remark = dataReader.GetString("RoleNotes");
                    biz.UserName = dataReader.GetString("UserName");
                    // Marking each item old keeps freshly loaded roles from being treated as new
                    // records that still need inserting.
                    biz.DoMarkAsOld();
                    Add(biz);
                }
                RaiseListChangedEvents = true;
            }
        }

        /// <summary>
        /// Runs inside a TransactionScope.
        /// </summary>
        [Transactional(TransactionalTypes.TransactionScope)]
        protected override void DataPortal_Delete(object criteria) {
            SingleCriteria<RoleList, string> _pwbs = criteria as SingleCriteria<RoleList, string>;
            Database _DBdatabase = DatabaseFactory.CreateDatabase("DBConnect");
            StringBuilder cmdText = new StringBuilder();
            cmdText.Append("DELETE FROM [T_E_Sys_Role] WHERE RoleID=@RoleID");
            DbCommand dbCommand = _DBdatabase.GetSqlStringCommand(cmdText.ToString());
            // A null criteria value is sent as an empty string, so it can only delete a role whose
            // RoleID is empty.
            _DBdatabase.AddInParameter(dbCommand, "@RoleID", DbType.String, _pwbs.Value ?? string.Empty);
            _DBdatabase.ExecuteNonQuery(dbCommand);
            cmdText.Remove(0, cmdText.Length);

        }
    }
    #endregion
}
