/*
 * Keeps one department of the editable department tree as one row of T_E_Department. A new entry
 * is marked as a new child when constructed, and DataPortal_Create gives it a GUID id and its
 * Pwbs. Child_InsertUpdate writes all columns, by insert or by update keyed on T_ID, and then
 * marks the entry old. Deleting removes the department row and its grade-node rows together. Each
 * write or delete clears the department grants kept by CIdentity.
 */
using System;
using System.Text;

using ZalvaNo.Core;
using WCFNet;
using WCFNet.Data;
using System.Security.Permissions;
using System.Security.Principal;

using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Data.Common;
using System.Data;
using ZalvaNo.Platform.Security;

namespace ZalvaNo.Platform
{
    [Serializable]
    public class BaseDeptDirInfo<T>
        : EditTreeChildItem<T>
        where T : BaseDeptDirInfo<T>
    {
        #region 业务属性和方法
        public BaseDeptDirInfo()
        {
            // The entry starts as a new child of its tree list rather than as a loaded item.
            MarkAsChild();
            MarkNew();
        }

        [PropertyBind("级别", 100, true, 5)]
        public string CatalogName
        {
            get
            {
                // Read-only display text of Catalog, taken from the EnumInfoAttribute text of its
                // DepartmentCatalog member.
                return EnumInfoAttribute.GetText(_Catalog);
            }
        }
        private DepartmentCatalog _Catalog;
        public DepartmentCatalog Catalog
        {
            get { return _Catalog; }
            set
            {
                // PropertyHasChanged is called only when the value differs, so assigning the same
                // catalog does not mark the object changed.
                if (_Catalog != value)
                {
                    PropertyHasChanged("Catalog");
                    _Catalog = value;
                }
            }
        }

        private bool _IsAuthorize = true;
        public bool IsAuthorize
        {
            get { return _IsAuthorize; }
            set
            {
                if (_IsAuthorize != value)
                {

                    _IsAuthorize = value;
                }
            }
        }

        private SmartDate _CreateDate = new SmartDate();
        public SmartDate CreateDate
        {
            get { return _CreateDate; }
            set
            {
                if (_CreateDate != value)
                {
                    PropertyHasChanged("CreateDate");
                    _CreateDate = value;
                }
            }
        }

        private string _Remark;
        public string Remark
        {
            get { return _Remark; }
            set
            {
                if (_Remark != value)
                {
                    PropertyHasChanged("Remark");
                    _Remark = value;
                }
            }
        }

        /// <summary>
        /// RunLocal runs the create where it is called; the id is a new GUID string and the
        /// criteria value becomes Pwbs.
        /// </summary>
        [RunLocal]
        protected override void DataPortal_Create(SingleCriteria<T, string> criteria)
        {
            this.Id = Guid.NewGuid().ToString();
            this.Pwbs = criteria.Value;
        }

        #endregion

        #region Data Access
        protected override void Child_InsertUpdate(bool Exist, params object[] parameters)
        {
            // Names and values are paired by position, and T_ID must stay first because the update
            // takes colNames[0] and colValues[0] as its key.
            string[] colNames = new string[] 
            {
                "T_ID",
                "T_Code",
                "T_Name",
                "T_WBS",
                "T_PWBS",
                "T_Catalog",
                "T_CreateDate",
                "T_Remark"
            };

            // Catalog is stored as its int value, and an empty CreateDate is stored as the current
            // time rather than as an empty date.
            object[] colValues = new object[] 
            {
                this.Id,
                this.Code,
                this.Name,
                this.Wbs,
                this.Pwbs,
                (int)this.Catalog,
                this.CreateDate.IsEmpty ? DateTime.Now : this.CreateDate.Date,
                this.Remark
            };

            string sql = string.Empty;
            // Exist chooses between an update of the row whose T_ID equals this Id and an insert
            // of a new row, with the same columns and values for both.
            if (Exist)
            {
                sql = ZalvaNo.Core.Database.GetUpdateSQLString("[T_E_Department]", colNames, colNames[0], (string)colValues[0]);
            }
            else
            {
                sql = ZalvaNo.Core.Database.GetInsertSQLString("[T_E_Department]", colNames);
            }

            ZalvaNo.Core.Database.ExecuteNonQuery("DBConnect", sql, colNames, colValues);
            // Marked old after writing, so later saves treat it as an existing row.
            MarkOld();

            // Department data changed, so the per-software department grants cached in CIdentity
            // are dropped and read again on next use.
            CIdentity.RefreshOrganizeNodeList();
        }

        /// <summary>
        /// Both deletes run in one TransactionScope, so the department row and its
        /// T_E_Sys_DeptGradeNode rows go together or not at all.
        /// </summary>
        [Transactional(TransactionalTypes.TransactionScope)]
        protected override void Child_DeleteSelf(params object[] parameters)
        {
            Microsoft.Practices.EnterpriseLibrary.Data.Database db = DatabaseFactory.CreateDatabase("DBConnect");
            string sql = string.Format("DELETE FROM [T_E_Department] WHERE T_ID={0}", db.BuildParameterName("T_ID"));
            DbCommand command = db.GetSqlStringCommand(sql);
            db.AddInParameter(command, "T_ID", DbType.String, this.Id);
            db.ExecuteNonQuery(command);
            sql = string.Format("DELETE FROM T_E_Sys_DeptGradeNode WHERE (T_DeptID = {0})", db.BuildParameterName("T_DeptID"));
            command = db.GetSqlStringCommand(sql);
            db.AddInParameter(command, "T_DeptID", DbType.String, this.Id);
            db.ExecuteNonQuery(command);

            CIdentity.RefreshOrganizeNodeList();
        }

        /// <summary>
        /// Each matching row overwrites this object's fields, so with several rows the last one is
        /// kept and with none the fields stay unchanged.
        /// </summary>
        protected override void DataPortal_Fetch(string criteria)
        {
            Microsoft.Practices.EnterpriseLibrary.Data.Database db = DatabaseFactory.CreateDatabase("DBConnect");

            StringBuilder sql = new StringBuilder();
            sql.AppendFormat("SELECT T_ID, T_Code,T_Name, T_WBS, T_PWBS, T_Catalog, T_CreateDate, T_Remark FROM T_E_Department WHERE RoleID={0} And IsCatalog=1", db.BuildParameterName("RoleID"));

            DbCommand command = db.GetSqlStringCommand(sql.ToString());
            db.AddInParameter(command, "RoleID", DbType.String, criteria);
            SafeDataReader dr = new SafeDataReader(db.ExecuteReader(command));

            while (dr.Read())
            {
                this.Id = dr.GetString("T_ID");
                this.Code = dr.GetString("T_Code");
                this.Name = dr.GetString("T_Name");
                this.Wbs = dr.GetString("T_WBS");
                this.Pwbs = dr.GetString("T_PWBS");
                int T_Catalog = dr.GetInt32("T_Catalog");
                // A T_Catalog value that matches no DepartmentCatalog member leaves UnKnown
                // instead of casting to an undefined enum value.
                DepartmentCatalog catalog = DepartmentCatalog.UnKnown;
                foreach (DepartmentCatalog s in Enum.GetValues(typeof(DepartmentCatalog)))
                {
                    if (T_Catalog == (int)s)
                        catalog = s;
                }
                this.Catalog = catalog;
                this.CreateDate = dr.GetSmartDate("T_CreateDate");
                this.Remark = dr.GetString("T_Remark");

                MarkOld();

            }
            dr.Close();
        }
        #endregion
    }
}
