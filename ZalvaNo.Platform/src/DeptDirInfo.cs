/*
 * Loads the department tree list that the signed-in user may see. The login "admin" sees every
 * department that is not deleted and not of catalog 40. Any other user sees only departments whose
 * WBS starts with the WBS of a department he belongs to. Each row becomes a DeptDirInfo marked as
 * an old child and is added in T_WBS order.
 */
using System;
using System.Collections.Generic;
using System.Security.Principal;
using System.Text;

using ZalvaNo.Core;
using WCFNet;
using WCFNet.Data;

using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Data.Common;
using System.Data;
using ZalvaNo.Platform.Security;

namespace ZalvaNo.Platform
{
    [Serializable]
    public class DeptDirInfo : BaseDeptDirInfo<DeptDirInfo>
    {
        public DeptDirInfo()
        {
        }
    }

    [Serializable]
    public sealed class DeptDirInfos : EditTreeList<DeptDirInfos, DeptDirInfo>
    {
        private DeptDirInfos() { }

        protected override void DataPortal_Fetch(object Criteria)
        {
            // The identity must be a signed-in CIdentity, because the casts below rely on it.
            if (ApplicationContext.User == null || ApplicationContext.User.Identity == null || !ApplicationContext.User.Identity.IsAuthenticated) throw new Exception("还未认证身份");

            Microsoft.Practices.EnterpriseLibrary.Data.Database db = DatabaseFactory.CreateDatabase("DBConnect");
            string employeeId = (ApplicationContext.User.Identity as CIdentity).Id;

            string strFilter = string.Empty;
            List<string> wbsPatterns = new List<string>();
            if (!(ApplicationContext.User.Identity as CIdentity).LoginId.Equals("admin"))
            {
                //获取用户所在部门的wbs，并附加条件
                string sql1 = string.Format("SELECT [T_WBS] FROM [T_E_Department] a Left Join T_E_Sys_DeptEmployee b ON a.T_ID=b.[DeptID] where EmployeeID={0}", db.BuildParameterName("EmployeeID"));
                DbCommand wbsCommand = db.GetSqlStringCommand(sql1);
                db.AddInParameter(wbsCommand, "EmployeeID", DbType.String, employeeId);
                StringBuilder wbsFilter = new StringBuilder();
                using (IDataReader wbsReader = db.ExecuteReader(wbsCommand))
                {
                    while (wbsReader.Read())
                    {
                        string strWBS = wbsReader[0] as string;
                        if (!string.IsNullOrEmpty(strWBS))
                        {
                            // Each condition's parameter is numbered by the pattern count before
                            // the pattern is added, so name WBSi stays paired with pattern i. For
                            // example, WBS values 01 and 0203 give WBS0 = 01% and WBS1 = 0203%.
                            wbsFilter.Append(wbsFilter.Length == 0 ? "" : " OR ").AppendFormat("T_WBS LIKE ({0})", db.BuildParameterName("WBS" + wbsPatterns.Count));
                            wbsPatterns.Add(strWBS + "%");
                        }
                    }
                }
                // A user with no department WBS gets AND 1=0, so the list comes back empty instead
                // of unfiltered.
                strFilter = wbsFilter.Length == 0 ? " AND 1=0 " : string.Format(" AND ({0}) ", wbsFilter);
            }
            string sql = string.Format(@"SELECT T_ID, T_Code, T_Name, T_WBS, T_PWBS, T_Catalog, T_CreateDate, T_Remark FROM T_E_Department WHERE T_IsDel <>1 AND T_Catalog <> 40 {0} ORDER BY T_WBS", strFilter);
            DbCommand command = db.GetSqlStringCommand(sql);
            // Parameters are added with the same names and order as the conditions built above.
            for (int i = 0; i < wbsPatterns.Count; i++)
                db.AddInParameter(command, "WBS" + i, DbType.String, wbsPatterns[i]);
            SafeDataReader dr = new SafeDataReader(db.ExecuteReader(command));

            // List change events are off while loading, so no event fires per added item; they are
            // turned back on at the end.
            this.RaiseListChangedEvents = false;
            while (dr.Read())
            {
                DeptDirInfo biz = new DeptDirInfo();

                biz.Id = dr.GetString("T_ID");
                biz.Code = dr.GetString("T_Code");
                biz.Name = dr.GetString("T_Name");
                biz.Wbs = dr.GetString("T_WBS");
                biz.Pwbs = dr.GetString("T_PWBS");
                int T_Catalog = dr.GetInt32("T_Catalog");
                DepartmentCatalog catalog = DepartmentCatalog.UnKnown;
                foreach (DepartmentCatalog s in Enum.GetValues(typeof(DepartmentCatalog)))
                {
                    if (T_Catalog == (int)s)
                        catalog = s;
                }
                biz.Catalog = catalog;
                biz.CreateDate = dr.GetSmartDate("T_CreateDate");
                biz.Remark = dr.GetString("T_Remark");

                // Loaded items count as existing children, not as new ones.
                biz.DoMarkAsChild();
                biz.DoMarkAsOld();

                this.Add(biz);
            }
            dr.Close();
            this.RaiseListChangedEvents = true;
        }
    }
}
