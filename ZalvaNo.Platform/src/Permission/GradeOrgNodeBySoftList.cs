/*
 * Builds the editable list of departments and their allotted connection counts for one software,
 * limited to the signed-in user's department. Fetch reads the departments, then looks up each
 * one's stored grade record. Items without a record are marked new, so a later save inserts them.
 * Save and DataPortal_Update write changed items back through each item's own insert, update or
 * delete, and refresh the identity's cached node list when anything changed. MaxCount is pushed
 * into every item so each can compute its share.
 */
using System;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
using ZalvaNo.Core;
using ZalvaNo.Platform.Security;
using WCFNet;
using WCFNet.Core;
using WCFNet.Data;
using Database = Microsoft.Practices.EnterpriseLibrary.Data.Database;
 
namespace ZalvaNo.Platform.Permission
{
    [Serializable]
    public class GradeOrgNodeBySoftList : EditTreeList<GradeOrgNodeBySoftList, GradeOrganizeBiz>
    {
        #region Business Methods
        /// <summary>
        /// 最大级数
        /// </summary>
        private int _MaxCount = 0;
        /// <summary>
        /// Setting a different value copies it into the _MaxConnect of every loaded item, which
        /// PerConnect divides by. Items added later keep their own value until MaxCount changes
        /// again.
        /// </summary>
        public int MaxCount
        {
            get { return _MaxCount; }
            set
            {
                if (_MaxCount != value)
                {
                    _MaxCount = value;
                    foreach (GradeOrganizeBiz item in this)
                    {
                        item._MaxConnect = value;
                    }
                }
            }
        }

        /// <summary>
        /// When the list has changes, every new item is also marked dirty first, so new items that
        /// were never edited are still inserted by the base save.
        /// </summary>
        public override GradeOrgNodeBySoftList Save()
        {
            if (IsDirty)
            {
                foreach (GradeOrganizeBiz item in this)
                {
                    if (item.IsNew) item.DoMarkDirty();
                }
            }
            return base.Save();
        }
        /// <summary>
        /// 强制专用
        /// </summary>
        private string _SoftwareName;
        public string SoftwareName { get => _SoftwareName; set => _SoftwareName = value; }
        #endregion
        #region Data Access
        /// <summary>
        /// 按软件名称加载下级机构及其授权数
        /// </summary>
        protected override void DataPortal_Fetch(object criteria)
        {
            // Fetching needs an authenticated user whose identity is a CIdentity, because its Id
            // selects the department scope below.
            if (ApplicationContext.User == null || ApplicationContext.User.Identity == null || !ApplicationContext.User.Identity.IsAuthenticated)
                throw new Exception("还未认证身份");

            // The criteria must be a SingleCriteria carrying the software name; that name tags
            // every item and filters the grade lookups.
            string softName = (criteria as SingleCriteria<GradeOrgNodeBySoftList, string>).Value;
            Database acc = DatabaseFactory.CreateDatabase("DBConnect");

            string id = (ApplicationContext.User.Identity as CIdentity).Id;

            string TempStr = string.Empty;
            string sql = "SELECT [T_WBS] FROM [T_E_Department] a Left Join T_E_Sys_DeptEmployee b ON a.T_ID=b.[DeptID] where EmployeeID=@EmployeeID";
            DbCommand wbsCmd = acc.GetSqlStringCommand(sql);
            acc.AddInParameter(wbsCmd, "@EmployeeID", DbType.String, id);
            // This is null or empty when the user has no department row. In that case no WBS
            // filter is added, and every non-deleted department whose catalog is not 40 is listed.
            string sWBS = acc.ExecuteScalar(wbsCmd) as string;
            if (!string.IsNullOrEmpty(sWBS))
                TempStr = " AND T_WBS LIKE (@WBS) ";
            string sPro = string.Format("SELECT T_ID, T_Code, T_Name, T_WBS, T_PWBS, T_Catalog, T_CreateDate, T_Remark FROM T_E_Department WHERE T_IsDel <>1 AND T_Catalog <> 40 {0} ORDER BY T_WBS", TempStr);
            DbCommand listCmd = acc.GetSqlStringCommand(sPro);
            // The pattern is the user's WBS plus a dot and four single-character wildcards, so
            // only direct children match: for "0001", "0001.0002" matches while "0001" and
            // "0001.0002.0003" do not.
            if (!string.IsNullOrEmpty(sWBS))
                acc.AddInParameter(listCmd, "@WBS", DbType.String, sWBS + ".____");
            SafeDataReader dr = new SafeDataReader(acc.ExecuteReader(listCmd));
            // List-changed events stay off while items are loaded and are turned back on after the
            // reader closes.
            RaiseListChangedEvents = false;

            while (dr.Read())
            {
                GradeOrganizeBiz obj = new GradeOrganizeBiz();

                obj.DeptID = dr.GetString("T_ID");
                obj.Code = dr.GetString("T_Code");
                obj.Name = dr.GetString("T_Name");
                obj.Wbs = dr.GetString("T_WBS");
                obj.Pwbs = dr.GetString("T_PWBS");
                obj.SoftName = softName;
                int catalog = dr.GetInt32("T_Catalog");
                DepartmentCatalog deptCatalog = DepartmentCatalog.UnKnown;
                // Maps the stored integer to the enum member with that value; a value that matches
                // no member leaves the catalog as UnKnown.
                foreach (DepartmentCatalog ic in Enum.GetValues(typeof(DepartmentCatalog)))
                {
                    if (catalog == (int)ic) deptCatalog = ic;
                }
                obj.Catalog = deptCatalog;
                obj.CreateDate = dr.GetSmartDate("T_CreateDate");
                obj.Remark = dr.GetString("T_Remark");

                DbCommand nodeCmd = acc.GetSqlStringCommand("SELECT T_GradeNode FROM T_E_Sys_DeptGradeNode WHERE T_DeptID=@DeptID AND T_Software=@Software");
                acc.AddInParameter(nodeCmd, "@DeptID", DbType.String, obj.DeptID);
                acc.AddInParameter(nodeCmd, "@Software", DbType.String, softName);
                object o = acc.ExecuteScalar(nodeCmd);
                // With no grade record for this department and software, the count starts at 0 and
                // the item is marked new so saving inserts a row.
                if (o == null)
                {
                    obj.CanConnect = 0;
                    obj.DoMarkAsNew();
                }
                else
                {
                    string encStr = (string)o;
                    // The stored count is encrypted text; after decryption it must parse as an
                    // integer or Convert throws.
                    string decStr = Crypt.DecryptStr(encStr, "","");
                    obj.CanConnect = Convert.ToInt32(decStr);
                    DbCommand idCmd = acc.GetSqlStringCommand("SELECT T_ID FROM T_E_Sys_DeptGradeNode WHERE T_DeptID=@DeptID AND T_Software=@Software");
                    acc.AddInParameter(idCmd, "@DeptID", DbType.String, obj.DeptID);
                    acc.AddInParameter(idCmd, "@Software", DbType.String, softName);
                    // The existing row's T_ID replaces the GUID the constructor assigned, so later
                    // updates and deletes target that row.
                    object OK = acc.ExecuteScalar(idCmd);
                    obj.Id = OK as string;
                    obj.DoMarkAsOld();
                }
                // Marked clean last so a freshly loaded list is not dirty until a count is edited.
                obj.DoMarkClean();
                Add(obj);
            }
            dr.Close();
            RaiseListChangedEvents = true;
        }

        /// <summary>
        /// 保存后，有修改时刷新机构授权节点列表
        /// </summary>
        protected override void DataPortal_Update()
        {
            // Dirtiness is read before Child_Update because saving marks items old. The identity's
            // cached node list is refreshed only when something was saved.
            bool flag = IsDirty; 
            Child_Update();
            if (flag) CIdentity.RefreshOrganizeNodeList();
        }
        #endregion
    }
}
