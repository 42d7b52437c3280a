/*
 * Loads the department list from T_E_Department, skipping deleted rows and catalog 40, with Flag
 * choosing the query. Get sends the list itself through DataPortal.Fetch as the criteria, so Flag
 * must be set on it first. Flag 0 orders all departments by WBS. Flag 1 limits the list to the
 * current employee's departments and everything below them, using a recursive query on SQL Server
 * 2008 and WBS prefix matches on Oracle. Other Flag values use the unordered default query. Each
 * row becomes a DeptDirInfo child, and for Flag 1 the first row's id is stored in
 * TopOrganizationID.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Security.Principal;
using System.Text;

using ZalvaNo.Core;
using WCFNet;
using WCFNet.Data;
using ZalvaNo.Platform.Security;

using Microsoft.Practices.EnterpriseLibrary.Data;

namespace ZalvaNo.Platform
{
    [Serializable]
    public sealed class DeptQueryList : ConChildBizList<DeptQueryList, DeptDirInfo>
    {
        #region 业务方法

        public static DeptQueryList Get(DeptQueryList biz)
        {
            return DataPortal.Fetch<DeptQueryList>(biz);
        }
        #endregion

        #region Data Access

        /// <summary>
        /// 加载记录
        /// </summary>
        private void DataPortal_Fetch(DeptQueryList criteria)
        {
            Microsoft.Practices.EnterpriseLibrary.Data.Database db = DatabaseFactory.CreateDatabase("DBConnect");
            Dictionary<string, string> parameters = new Dictionary<string, string>();
            string sql = @"SELECT T_ID, T_Code, T_Name, T_WBS, T_PWBS, T_Catalog, T_CreateDate, T_Remark FROM T_E_Department Where  T_IsDel <>1 AND T_Catalog <> 40 ";
                if (criteria.Flag == 0)
                {
                    sql = @"SELECT T_ID, T_Code, T_Name, T_WBS, T_PWBS, T_Catalog, T_CreateDate, T_Remark FROM T_E_Department Where  T_IsDel <>1 AND T_Catalog <> 40 ORDER BY T_WBS";
                }
                if (criteria.Flag == 1)
                {
                    // Flag 1 needs an authenticated user, because the query is built from the
                    // identity's employee id.
                    if (ApplicationContext.User == null || ApplicationContext.User.Identity == null || !ApplicationContext.User.Identity.IsAuthenticated) throw new Exception("还未认证身份");

                    if (ZalvaNo.Core.Database.DataBaseType == DataBaseType.Sql2008)
                    {
                        // The anchor selects the departments linked to the employee; the recursive
                        // part adds rows whose T_PWBS equals a found T_WBS. DISTINCT removes
                        // departments reached through more than one linked ancestor.
                        sql = string.Format(
                            @"WITH ctb AS (SELECT a.T_ID,a.T_Code,a.T_Name,a.T_WBS,a.T_PWBS,a.T_Catalog,a.T_CreateDate,a.T_Remark FROM T_E_Department a INNER JOIN T_E_Sys_DeptEmployee e ON e.DeptID=a.T_ID WHERE e.EmployeeID={0} and a.T_Catalog <> 40 AND a.T_IsDel <>1 UNION ALL SELECT a.T_ID,a.T_Code,a.T_Name,a.T_WBS,a.T_PWBS,a.T_Catalog,a.T_CreateDate,a.T_Remark FROM T_E_Department a,ctb b WHERE a.T_PWBS=b.T_WBS and a.T_Catalog <> 40 AND a.T_IsDel <>1) SELECT distinct * FROM ctb ORDER BY T_WBS", db.BuildParameterName("EmployeeID"));
                        parameters.Add("EmployeeID", (ApplicationContext.User.Identity as CIdentity).Id);
                    }
                    else if (ZalvaNo.Core.Database.DataBaseType == DataBaseType.Oracle)
                    {
                        // A first query reads the WBS codes of the employee's departments; each
                        // code then becomes a prefix match in the main query.
                        string wbsSql = string.Format("SELECT T_WBS FROM T_E_Department a LEFT JOIN T_E_Sys_DeptEmployee e ON e.DeptID=a.T_ID  WHERE e.EmployeeID={0}", db.BuildParameterName("EmployeeID"));
                        DbCommand wbsCommand = db.GetSqlStringCommand(wbsSql);
                        db.AddInParameter(wbsCommand, "EmployeeID", DbType.String, (ApplicationContext.User.Identity as CIdentity).Id);
                        SafeDataReader drWbs = new SafeDataReader(db.ExecuteReader(wbsCommand));
                        sql = @"SELECT T_ID, T_Code, T_Name, T_WBS, T_PWBS, T_Catalog, T_CreateDate, T_Remark FROM T_E_Department ";
                        int i = 0;
                        while (drWbs.Read())
                        {
                            string wbsName = "WBS" + i;
                            if (i == 0)
                                sql += string.Format("WHERE  (T_IsDel <>1 AND T_Catalog <> 40 AND T_WBS LIKE({0})) ", db.BuildParameterName(wbsName));
                            else
                                sql += string.Format("OR (T_WBS LIKE({0}) AND T_IsDel <>1 AND T_Catalog <> 40) ", db.BuildParameterName(wbsName));
                            // Parameters are named WBS0, WBS1 and so on, and each value ends with
                            // '%'. Example: code "001002" matches "001002" and every WBS that
                            // starts with it.
                            parameters.Add(wbsName, drWbs.GetString("T_WBS") + "%");
                            i++;
                        }
                        // The WBS reader is closed before the main command runs.
                        drWbs.Close();
                        // With no linked departments, "WHERE 1=2" returns no rows and leaves no
                        // dangling WHERE.
                        if (i == 0) sql = sql + "WHERE 1=2";
                        sql += " ORDER BY T_WBS";
                    }
                }

            DbCommand command = db.GetSqlStringCommand(sql);
            foreach (KeyValuePair<string, string> parameter in parameters)
                db.AddInParameter(command, parameter.Key, DbType.String, parameter.Value);
            SafeDataReader dr = new SafeDataReader(db.ExecuteReader(command));

            // List change events are suspended during the bulk load and turned back on once it
            // ends.
            this.RaiseListChangedEvents = false;
            int i1 = 0;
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
                // A T_Catalog value that matches no DepartmentCatalog member leaves the item as
                // UnKnown.
                foreach (DepartmentCatalog s in Enum.GetValues(typeof(DepartmentCatalog)))
                {
                    if (T_Catalog == (int)s)
                        catalog = s;
                }
                biz.Catalog = catalog;
                biz.CreateDate = dr.GetSmartDate("T_CreateDate");
                biz.Remark = dr.GetString("T_Remark");

                biz.DoMarkAsOld();
                biz.DoMarkAsChild();

                if (i1 == 0 && criteria.Flag == 1)
                {
                    // For Flag 1 the rows are ordered by T_WBS, so this is the department with the
                    // smallest WBS.
                    TopOrganizationID = biz.Id;
                }
                i1++;
                this.Add(biz);
            }
            this.RaiseListChangedEvents = true;
            dr.Close();
        }

        #endregion


        private int _Flag = 0;
        public int Flag
        {
            get { return _Flag; }
            set
            {
                // Assigns only on a change and raises no change notification.
                if (_Flag != value)
                {

                    _Flag = value;
                }
            }
        }

        private string m_TopOrganizationID = null;
        public string TopOrganizationID
        {
            get { return m_TopOrganizationID; }
            set { m_TopOrganizationID = value; }
        }

        private string m_Filter = null;
        public string Filter
        {
            get { return m_Filter; }
            set { m_Filter = value; }
        }
    }

}
